Imports SyreVik

''' <summary>
''' Drives the new customer/vendor form the way a user reaches it: from a selected mail, through the
''' Add form's button. Saved records are then checked by reading them back from the service. Each
''' test uses Unique sender addresses, so rows from earlier runs never match its Email filters.
''' </summary>
<TestFixture>
Public Class NewCustomerVendorTests
    ''' <summary>
    ''' Answers and records every message box, so a test can assert that no box appeared or that
    ''' exactly the expected ones did.
    ''' </summary>
    Private m_oBoxes As MessageBoxes

    ''' <summary>
    ''' The add-in is registered on each run, but an account is chosen in each test through
    ''' UseAccount, because the service calls need it.
    ''' </summary>
    <SetUp>
    Public Sub SetUp()
        TestSupport.ClearSettings()
        TestSupport.RegisterAddIn()
        m_oBoxes = New MessageBoxes
    End Sub

    <TearDown>
    Public Sub TearDown()
        m_oBoxes.Dispose()
        TestSupport.CloseForms()
    End Sub

    <Test>
    Public Sub Open_FillsSenderAndEachTabsListsOnce()
        TestSupport.UseAccount()
        Dim strEmail As String = TestSupport.Unique("nora") & "@example.test"
        Dim strParent As String = TestSupport.Unique("Parent ")
        ' The parent customer is inserted before the form opens, so it already exists on the
        ' service when the job-of-customer list loads.
        TestSupport.AddCustomer(strParent, TestSupport.Unique("p") & "@example.test")
        Dim oAdd As frmAddToMethod = Nothing
        Dim oForm As frmNewCustomerVendor = OpenNewForm(strEmail, oAdd)
        Assert.That(oForm.txtCustomerName.Text, [Is].EqualTo("Sender " & strEmail))
        Assert.That(oForm.txtCustomerEmail.Text, [Is].EqualTo(strEmail))
        Assert.That(oForm.txtVendorName.Text, [Is].EqualTo("Sender " & strEmail))
        Assert.That(oForm.txtVendorEmail.Text, [Is].EqualTo(strEmail))

        ' The tab's lists load only when the tab is first shown, so before that the type combo is
        ' empty.
        Assert.That(oForm.comboCustomerType.Items.Count, [Is].EqualTo(0))
        oForm.XtraTabControl1.SelectedTabPage = oForm.XtraTabPageCustomerAdditionalInfo
        Assert.That(Items(oForm.comboCustomerType), [Is].EqualTo({"Retail", "Wholesale"}))
        Assert.That(Items(oForm.comboCustomerRep), [Is].EqualTo({"DE", "JS"}))
        Assert.That(Items(oForm.comboCustomerSalesTaxItem), [Is].EqualTo({"City Tax", "State Tax"}))
        ' The second item is chosen here so the return visit below can show the choice survived.
        oForm.comboCustomerType.SelectedIndex = 1
        oForm.XtraTabControl1.SelectedTabPage = oForm.XtraTabPageCustomerPaymentAndJobInfo
        Assert.That(Items(oForm.comboCustomerPrefPayMethod), [Is].EqualTo({"Cash", "Check", "Visa"}))
        Assert.That(Items(oForm.comboCustomerJobStatus), [Is].EqualTo({"Closed", "In progress", "Pending"}))
        ' A second visit keeps what was chosen: the lists are not loaded again.
        oForm.XtraTabControl1.SelectedTabPage = oForm.XtraTabPageCustomerAdditionalInfo
        Assert.That(oForm.comboCustomerType.SelectedIndex, [Is].EqualTo(1))

        ' The parent-customer combo stays disabled until "job of customer" is checked, and
        ' checking it fills the combo with existing customers.
        Assert.That(oForm.comboCustomerJobOfCustomer.Enabled, [Is].False)
        oForm.chkJobOfCustomer.Checked = True
        Assert.That(oForm.comboCustomerJobOfCustomer.Enabled, [Is].True)
        Assert.That(Items(oForm.comboCustomerJobOfCustomer), Has.Member(strParent))
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
    End Sub

    <Test>
    Public Sub OtherFields_PickersFollowDataTypeAndDropdownLoadsValues()
        TestSupport.UseAccount()
        Dim oAdd As frmAddToMethod = Nothing
        Dim oForm As frmNewCustomerVendor = OpenNewForm(TestSupport.Unique("olga") & "@example.test", oAdd)
        ' Each other-field slot offers only fields suited to its value control: slot 1 has a text
        ' box and slot 3 a date picker (both used in the customer save test), and slots 4 and 5
        ' have value combos.
        oForm.XtraTabControl1.SelectedTabPage = oForm.XtraTabPageCustomerOtherFIelds
        Assert.That(Items(oForm.comboCustomerOtherFieldName1), [Is].EqualTo({"Website"}))
        Assert.That(Items(oForm.comboCustomerOtherFieldName2), [Is].EqualTo({"Website"}))
        Assert.That(Items(oForm.comboCustomerOtherFieldName3), [Is].EqualTo({"FirstContactDate"}))
        Assert.That(Items(oForm.comboCustomerOtherFieldName4), [Is].EqualTo({"LeadSource"}))
        Assert.That(Items(oForm.comboCustomerOtherFieldName5), [Is].EqualTo({"LeadSource"}))
        ' Choosing a list field in a slot fills that slot's value combo with the field's allowed
        ' values.
        oForm.comboCustomerOtherFieldName4.SelectedIndex = 0
        Assert.That(Items(oForm.comboCustomerOtherFieldValue4), [Is].EqualTo({"Referral", "Trade Show", "Web"}))

        oForm.XtraTabControl1.SelectedTabPage = oForm.XtraTabPageVendorAdditionalInfo
        Assert.That(Items(oForm.comboVendorType), [Is].EqualTo({"Contractor", "Supplier"}))
        ' On the vendor tab slot 1 offers no field at all, while slot 5 still offers the list
        ' field.
        Assert.That(Items(oForm.comboVendorOtherFieldName1), [Is].Empty)
        Assert.That(Items(oForm.comboVendorOtherFieldName5), [Is].EqualTo({"LeadSource"}))
        oForm.comboVendorOtherFieldName5.SelectedIndex = 0
        Assert.That(Items(oForm.comboVendorOtherFieldValue5), [Is].EqualTo({"Referral", "Trade Show", "Web"}))
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
    End Sub

    <Test>
    Public Sub Address_CompanyNameFillsEmptyBillTo1AndCopyFillsShipTo()
        TestSupport.UseAccount()
        Dim oAdd As frmAddToMethod = Nothing
        Dim oForm As frmNewCustomerVendor = OpenNewForm(TestSupport.Unique("pia") & "@example.test", oAdd)
        ' Setting Text alone does not fire the box's leave handling, so LeaveCompanyName moves the
        ' focus as a user would.
        oForm.txtCustomerCompanyName.Text = "Acme Ltd"
        LeaveCompanyName(oForm)
        Assert.That(oForm.txtCustomerBillTo1.Text, [Is].EqualTo("Acme Ltd"))
        ' A second company name does not overwrite BillTo1, because the name is copied only while
        ' BillTo1 is empty.
        oForm.txtCustomerCompanyName.Text = "Other Ltd"
        LeaveCompanyName(oForm)
        Assert.That(oForm.txtCustomerBillTo1.Text, [Is].EqualTo("Acme Ltd"))

        oForm.txtCustomerBillTo2.Text = "1 Main St"
        oForm.txtCustomerBillTo3.Text = "Suite 2"
        oForm.txtCustomerBillToCity.Text = "Springfield"
        oForm.txtCustomerBillToState.Text = "IL"
        oForm.txtCustomerBillToZipPostal.Text = "62701"
        oForm.txtCustomerBillToCountry.Text = "USA"
        ' The copy button puts all seven bill-to boxes into the matching ship-to boxes, including
        ' BillTo1, which the company name filled.
        oForm.butCopyBillTo.PerformClick()
        Assert.That({oForm.txtCustomerShipTo1.Text, oForm.txtCustomerShipTo2.Text, oForm.txtCustomerShipTo3.Text, oForm.txtCustomerShipToCity.Text,
                     oForm.txtCustomerShipToState.Text, oForm.txtCustomerShipToZipPostal.Text, oForm.txtCustomerShipToCountry.Text},
                    [Is].EqualTo({"Acme Ltd", "1 Main St", "Suite 2", "Springfield", "IL", "62701", "USA"}))
    End Sub

    <Test>
    Public Sub SaveAndClose_Customer_InsertsFieldsAndAddFormFindsIt()
        TestSupport.UseAccount()
        Dim strEmail As String = TestSupport.Unique("quin") & "@example.test"
        Dim oAdd As frmAddToMethod = Nothing
        Dim oForm As frmNewCustomerVendor = OpenNewForm(strEmail, oAdd)
        ' Index 0 of the radio group saves a customer, and index 1 a vendor.
        oForm.radNewLeadCustomerVendor.SelectedIndex = 0
        oForm.txtCustomerCompanyName.Text = "Quin Co"
        oForm.dtCustomerJobStartDate.EditValue = New Date(2024, 3, 5)
        oForm.XtraTabControl1.SelectedTabPage = oForm.XtraTabPageCustomerOtherFIelds
        oForm.comboCustomerOtherFieldName1.SelectedIndex = 0
        oForm.txtCustomerOtherFieldValue1.Text = "www.quin.test"
        oForm.comboCustomerOtherFieldName3.SelectedIndex = 0
        oForm.dtCustomerOtherFieldValue3.EditValue = New Date(2024, 1, 31)
        oForm.comboCustomerOtherFieldName4.SelectedIndex = 0
        oForm.comboCustomerOtherFieldValue4.SelectedIndex = 0
        ' DoEvents lets the form finish closing and the Add form refresh its search before the
        ' assertions run.
        oForm.btnSaveAndClose.PerformClick()
        Application.DoEvents()
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
        Assert.That(oForm.IsDisposed, [Is].True)

        ' The unique sender address as the filter makes exactly one row the expected result.
        Dim oRows As DataTable = TestSupport.SelectRows("Customer", "RecordID, Name, CompanyName, JobStartDate, Website, FirstContactDate, LeadSource, IsLeadStatusOnly, IsActive", "Email = '" & strEmail & "'")
        Assert.That(oRows.Rows.Count, [Is].EqualTo(1))
        Dim oRow As DataRow = oRows.Rows(0)
        Assert.That(oRow("Name"), [Is].EqualTo("Sender " & strEmail))
        Assert.That(oRow("CompanyName"), [Is].EqualTo("Quin Co"))
        ' A date chosen at midnight is stored as noon of that day converted to UTC, so the
        ' expected value is built the same way on the test machine's time zone.
        Assert.That(CDate(oRow("JobStartDate")), [Is].EqualTo(New Date(2024, 3, 5, 12, 0, 0).ToUniversalTime()))
        Assert.That(oRow("Website"), [Is].EqualTo("www.quin.test"))
        Assert.That(CDate(oRow("FirstContactDate")), [Is].EqualTo(New Date(2024, 1, 31, 12, 0, 0).ToUniversalTime()))
        Assert.That(oRow("LeadSource"), [Is].EqualTo("Referral"))
        ' The lead-status box is left untouched in this test and still saves True, which shows it
        ' starts checked.
        Assert.That(CBool(oRow("IsLeadStatusOnly")), [Is].True)
        Assert.That(CBool(oRow("IsActive")), [Is].True)

        ' After a save the Add form searches by RecordID, so its grid shows only the new record.
        Assert.That(oAdd.comboSearch1.Text, [Is].EqualTo("RecordID"))
        Assert.That(oAdd.dgv1.Rows.Count, [Is].EqualTo(1))
        Assert.That(CInt(oAdd.dgv1.Rows(0).Cells("RecordID").Value), [Is].EqualTo(CInt(oRow("RecordID"))))
    End Sub

    <Test>
    Public Sub SaveAndClose_Vendor_InsertsWith1099FlagAndAddFormFindsIt()
        TestSupport.UseAccount()
        Dim strEmail As String = TestSupport.Unique("ravi") & "@example.test"
        Dim oAdd As frmAddToMethod = Nothing
        Dim oForm As frmNewCustomerVendor = OpenNewForm(strEmail, oAdd)
        oForm.radNewLeadCustomerVendor.SelectedIndex = 1
        oForm.txtVendorCompanyName.Text = "Ravi Supplies"
        ' Both boxes are cleared to show how unchecked flags are saved: the 1099 flag as False,
        ' the lead flag as no value.
        oForm.chkVendorEligiblefor1099.Checked = False
        oForm.chkLeadStatus.Checked = False
        oForm.btnSaveAndClose.PerformClick()
        Application.DoEvents()
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
        Assert.That(oForm.IsDisposed, [Is].True)

        Dim oRows As DataTable = TestSupport.SelectRows("Vendor", "RecordID, Name, CompanyName, IsVendorEligibleFor1099, IsLeadStatusOnly, IsActive", "Email = '" & strEmail & "'")
        Assert.That(oRows.Rows.Count, [Is].EqualTo(1))
        Dim oRow As DataRow = oRows.Rows(0)
        Assert.That(oRow("Name"), [Is].EqualTo("Sender " & strEmail))
        Assert.That(oRow("CompanyName"), [Is].EqualTo("Ravi Supplies"))
        Assert.That(CBool(oRow("IsVendorEligibleFor1099")), [Is].False)
        ' An unchecked lead status leaves the field unset, so the row holds DBNull rather than
        ' False.
        Assert.That(oRow("IsLeadStatusOnly"), [Is].EqualTo(DBNull.Value))
        Assert.That(CBool(oRow("IsActive")), [Is].True)
        ' Saving a vendor writes no Customer row for the same address.
        Assert.That(TestSupport.SelectRows("Customer", "RecordID", "Email = '" & strEmail & "'").Rows.Count, [Is].EqualTo(0))
        Assert.That(oAdd.dgv1.Rows.Count, [Is].EqualTo(1))
        Assert.That(CInt(oAdd.dgv1.Rows(0).Cells("RecordID").Value), [Is].EqualTo(CInt(oRow("RecordID"))))
    End Sub

    ''' <summary>
    ''' Two missing-name refusals, a failure reply from the service and a cancel are run in turn.
    ''' None of them saves a row, and the cancel shows no box, so exactly three texts are recorded
    ''' in all.
    ''' </summary>
    <Test>
    Public Sub SaveAndClose_NameRequiredFailureReplyAndCancel_SaveNothing()
        TestSupport.UseAccount()
        Dim strEmail As String = TestSupport.Unique("sven") & "@example.test"
        Dim oAdd As frmAddToMethod = Nothing
        Dim oForm As frmNewCustomerVendor = OpenNewForm(strEmail, oAdd)
        oForm.radNewLeadCustomerVendor.SelectedIndex = 0
        oForm.txtCustomerName.Text = ""
        oForm.btnSaveAndClose.PerformClick()
        Assert.That(m_oBoxes.All, Does.Contain("The Customer Name is required"))

        ' Each step opens a new form from the same Add form; NewForm takes the last visible one,
        ' so a form left open by a refusal is not reused.
        oForm = NewForm(oAdd)
        oForm.radNewLeadCustomerVendor.SelectedIndex = 1
        oForm.txtVendorName.Text = ""
        oForm.btnSaveAndClose.PerformClick()
        Assert.That(m_oBoxes.All, Does.Contain("The Vendor Name is required"))

        oForm = NewForm(oAdd)
        oForm.radNewLeadCustomerVendor.SelectedIndex = 0
        ' Text that is not a money amount is passed on, and the service's failure reply is shown
        ' after the "Error returned from MethodAPI:" prefix.
        oForm.txtCustomerCreditLimit.Text = "lots"
        oForm.btnSaveAndClose.PerformClick()
        Assert.That(m_oBoxes.All, Does.Contain("Error returned from MethodAPI: Failure. The value 'lots' does not fit the Money field 'CreditLimit'."))

        oForm = NewForm(oAdd)
        oForm.radNewLeadCustomerVendor.SelectedIndex = 0
        oForm.btnCancel.PerformClick()
        Assert.That(oForm.Visible, [Is].False)

        Assert.That(m_oBoxes.Texts.Count, [Is].EqualTo(3))
        ' Since nothing was saved, the Add form keeps searching by Email instead of switching to
        ' RecordID.
        Assert.That(oAdd.comboSearch1.Text, [Is].EqualTo("Email"))
        Assert.That(TestSupport.SelectRows("Customer", "RecordID", "Email = '" & strEmail & "'").Rows.Count, [Is].EqualTo(0))
        Assert.That(TestSupport.SelectRows("Vendor", "RecordID", "Email = '" & strEmail & "'").Rows.Count, [Is].EqualTo(0))
    End Sub

    ''' <summary>Opens the Add form on a mail from this sender and clicks its new customer/vendor button.</summary>
    Private Function OpenNewForm(ByVal strEmail As String, ByRef oAdd As frmAddToMethod) As frmNewCustomerVendor
        Dim oMail = TestSupport.NewMail(strEmail)
        Dim oApp = TestSupport.StartOutlook(oMail)
        ' oAdd is handed back ByRef so a test can check the Add form's search and grid after
        ' saving.
        oAdd = TestSupport.OpenAddForm(oApp, oMail)
        Return NewForm(oAdd)
    End Function

    Private Function NewForm(ByVal oAdd As frmAddToMethod) As frmNewCustomerVendor
        oAdd.butNewCustomerVendor.PerformClick()
        ' DoEvents lets the new form finish loading and show before it is looked up among the open
        ' forms.
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of frmNewCustomerVendor)().Last(Function(f) f.Visible)
    End Function

    Private Function Items(ByVal oCombo As ComboBox) As String()
        ' Items are turned into strings so the combo contents can be compared with a string array
        ' in order.
        Return oCombo.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray()
    End Function

    ''' <summary>Moves the focus into the company name box and on to the next box, as a user tabbing through does.</summary>
    Private Sub LeaveCompanyName(ByVal oForm As frmNewCustomerVendor)
        ' The form is activated first so the Focus calls take effect, and DoEvents after each one
        ' lets the box's enter and leave events run before the next step.
        oForm.Activate()
        oForm.txtCustomerCompanyName.Focus()
        Application.DoEvents()
        oForm.txtCustomerBillTo2.Focus()
        Application.DoEvents()
    End Sub
End Class
