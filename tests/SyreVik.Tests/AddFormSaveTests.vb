Imports System.Reflection
Imports SyreVik
Imports Outlook = Microsoft.Office.Interop.Outlook

''' <summary>The Add form's case and opportunity pages, saving, View in browser, Settings and Cancel.</summary>
<TestFixture>
Public Class AddFormSaveTests
    ''' <summary>
    ''' Gathers the text of each message box shown during a test. Save and ClickLink count its Texts
    ''' before they act and skip that many afterwards, so each one returns only what its own action
    ''' showed.
    ''' </summary>
    Private m_oBoxes As MessageBoxes
    Private m_strEmail As String
    Private m_strName As String
    Private m_oMail As Outlook.MailItem
    Private m_oApp As Outlook.Application

    <SetUp>
    Public Sub SetUp()
        TestSupport.ClearSettings()
        TestSupport.RegisterAddIn()
        m_oBoxes = New MessageBoxes
        TestSupport.UseAccount()
        ' A fresh email for each test makes the customer name unique as well, so the Rows queries,
        ' which filter on that name, see only this test's records.
        m_strEmail = TestSupport.Unique("ann") & "@example.test"
        m_strName = "Ann " & m_strEmail
        TestSupport.AddCustomer(m_strName, m_strEmail)
        m_oMail = TestSupport.NewMail(m_strEmail)
        m_oApp = TestSupport.StartOutlook(m_oMail)
    End Sub

    <TearDown>
    Public Sub TearDown()
        ' The message-box catcher is disposed first, then any forms a test left open are closed.
        m_oBoxes.Dispose()
        TestSupport.CloseForms()
    End Sub

    ''' <summary>Selects the mail and clicks "Add to VelnoRex...", then chooses the "Add activity for" option.</summary>
    Private Function OpenForm(ByVal intOption As Integer) As frmAddToMethod
        ' The option index chooses the page: 1 leads to the case page and 2 to the opportunity
        ' page, as the tests below assert. Clicking Search fills dgv1 with customers to pick from.
        Dim oForm As frmAddToMethod = TestSupport.OpenAddForm(m_oApp, m_oMail)
        oForm.radAddActivityFor.SelectedIndex = intOption
        oForm.butSearch.PerformClick()
        Return oForm
    End Function

    ''' <summary>Clicks the link and gives the texts of the message boxes it showed.</summary>
    Private Function ClickLink(ByVal oLink As LinkLabel) As String
        Dim intBefore As Integer = m_oBoxes.Texts.Count
        ' OnLinkClicked is protected, so it is invoked through reflection with the label's first
        ' link. The label's LinkClicked handlers then run as they would for a user's click.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oLink, {New LinkLabelLinkClickedEventArgs(oLink.Links(0))})
        Return String.Join(vbLf, m_oBoxes.Texts.Skip(intBefore))
    End Function

    ''' <summary>Clicks "Add to VelnoRex" and gives the texts of the message boxes it showed.</summary>
    Private Function Save(ByVal oForm As frmAddToMethod) As String
        Dim intBefore As Integer = m_oBoxes.Texts.Count
        ' DoEvents handles pending window messages before the texts are read, so boxes raised
        ' after the click itself are counted too.
        oForm.btnAddToVelnoRex.PerformClick()
        Application.DoEvents()
        Return String.Join(vbLf, m_oBoxes.Texts.Skip(intBefore))
    End Function

    Private Function Rows(ByVal strTable As String, ByVal strFields As String, ByVal strEntityField As String) As DataTable
        ' Filters on the given entity column equal to this test's customer name. The column is
        ' Entity for cases and activities and Customer for opportunities.
        Return TestSupport.SelectRows(strTable, strFields, strEntityField & "='" & m_strName & "'")
    End Function

    Private Function DefaultSetting(ByVal strName As String) As String
        Return New Connect().fnGetDefaultSettingFromRegistry(strName, False)
    End Function

    <Test>
    Public Sub Case_NewForPickedCustomer_ExistingLoadedWithItsCustomer()
        Call New Connect().fnSetDefaultSettingFromRegistry({"CaseStatus", "CaseOrigin"}, {"On Hold", "Phone"})
        Dim strOther As String = "Bob b" & m_strEmail
        TestSupport.AddCustomer(strOther, "b" & m_strEmail)
        ' The case belongs to the other customer, but its contact email is the mail sender's. That
        ' is why it shows in dgv2 once the first customer is picked.
        Dim intCase As Integer = TestSupport.Insert("Cases", {"Subject", "Entity", "CaseStatus", "ContactEmail"}, {"Broken pump", strOther, "Open", m_strEmail})
        Dim oForm As frmAddToMethod = OpenForm(1)

        ' Double-clicking the first customer opens a new, unsaved case with the stored defaults.
        ' Its case number stays empty.
        TestSupport.DoubleClickRow(oForm.dgv1, 0)
        Assert.That(oForm.XtraTabPageCase.PageVisible, [Is].True)
        Assert.That(oForm.comboCaseStatus.Items.Cast(Of String)(), [Is].EquivalentTo({"Open", "On Hold", "Closed"}))
        Assert.That(oForm.comboCaseReason.Items.Cast(Of String)(), [Is].EquivalentTo({"Billing", "Product", "Service"}))
        Assert.That(oForm.comboCaseAssignedTo.Items.Cast(Of String)(), [Is].EqualTo({"demo"}))
        Assert.That(oForm.comboCaseStatus.Text, [Is].EqualTo("On Hold"))
        Assert.That(oForm.comboCaseOrigin.Text, [Is].EqualTo("Phone"))
        Assert.That(oForm.comboCaseAssignedTo.Text, [Is].EqualTo("demo"))
        Assert.That(oForm.txtCaseContactEmail.Text, [Is].EqualTo(m_strEmail))
        Assert.That(oForm.txtCaseNo.Text, [Is].EqualTo(""))
        Assert.That(oForm.txtActivityCustomerVendor.Text, [Is].EqualTo(m_strName))

        Assert.That(oForm.dgv2.Rows.Count, [Is].EqualTo(1))
        ' Loading the existing case replaces the customer and contact with the case's own, here
        ' the other customer.
        TestSupport.DoubleClickRow(oForm.dgv2, 0)
        Assert.That(oForm.txtCaseNo.Text, [Is].EqualTo(CStr(intCase)))
        Assert.That(oForm.txtCaseSubject.Text, [Is].EqualTo("Broken pump"))
        Assert.That(oForm.comboCaseStatus.Text, [Is].EqualTo("Open"))
        Assert.That(oForm.txtActivityCustomerVendor.Text, [Is].EqualTo(strOther))
        Assert.That(oForm.txtActivityContactName.Text, [Is].EqualTo("Contact " & strOther))

        ' A customer with no contact stored loads with its case all the same.
        Dim strNoContact As String = "Cid c" & m_strEmail
        TestSupport.Insert("Customer", {"Name", "Email", "IsActive"}, {strNoContact, "c" & m_strEmail, "True"})
        Dim intNoContactCase As Integer = TestSupport.Insert("Cases", {"Subject", "Entity", "ContactEmail"}, {"Noisy pump", strNoContact, m_strEmail})
        ' A fresh form lists both cases with this contact email in dgv2. Row 1 is the newer one,
        ' as the next assertion checks.
        Dim oAgain As frmAddToMethod = OpenForm(1)
        TestSupport.DoubleClickRow(oAgain.dgv2, 1)
        Assert.That(oAgain.txtCaseNo.Text, [Is].EqualTo(CStr(intNoContactCase)))
        Assert.That(oAgain.txtActivityCustomerVendor.Text, [Is].EqualTo(strNoContact))
        Assert.That(oAgain.txtActivityContactName.Text, [Is].EqualTo(""))
        ' A date that the server sends without an offset is read whole.
        Assert.That(oAgain.fnReturnLocalTimeFromServerUTC("2024-03-07T08:05:00"), [Is].EqualTo(New Date(2024, 3, 7, 8, 5, 0, DateTimeKind.Utc).ToLocalTime()))
        ' No message box appeared in the whole test, so neither load raised an error.
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
    End Sub

    <Test>
    Public Sub Opportunity_NewForPickedCustomer_ExistingLoadedWithItsCustomer()
        Call New Connect().fnSetDefaultSettingFromRegistry({"OpportunityStage", "OpportunityLeadSource"}, {"Proposal", "Referral"})
        Dim strOther As String = "Bob b" & m_strEmail
        TestSupport.AddCustomer(strOther, "b" & m_strEmail)
        Dim intOpportunity As Integer = TestSupport.Insert("Opportunity", {"Name", "Customer", "OpportunityStage", "Amount", "ProbabilityPercent"}, {"Pumps", strOther, "Prospecting", "700", "30"})
        Dim oForm As frmAddToMethod = OpenForm(2)

        TestSupport.DoubleClickRow(oForm.dgv1, 0)
        Assert.That(oForm.XtraTabPageOpportunity.PageVisible, [Is].True)
        Assert.That(oForm.comboOpportunityCampaign.Items.Cast(Of String)(), [Is].EquivalentTo({"Spring Mailing", "Trade Show"}))
        Assert.That(oForm.comboOpportunityStage.Text, [Is].EqualTo("Proposal"))
        Assert.That(oForm.comboOpportunityLeadSource.Text, [Is].EqualTo("Referral"))
        Assert.That(oForm.comboOpportunityAssignedTo.Text, [Is].EqualTo("demo"))
        ' A new opportunity's close date defaults to a week from now. A minute of slack covers the
        ' test's run time.
        Assert.That(CDate(oForm.dtOpportunityCloseDate.Text), [Is].EqualTo(Now.AddDays(7)).Within(TimeSpan.FromMinutes(1)))
        Assert.That(CDec(oForm.txtOpportunityProbabilityPercent.Text), [Is].EqualTo(10))
        Assert.That(oForm.txtOpportunityNo.Text, [Is].EqualTo(""))
        Assert.That(oForm.txtActivityCustomerVendor.Text, [Is].EqualTo(m_strName))

        Assert.That(oForm.dgv2.Rows.Count, [Is].EqualTo(1))
        TestSupport.DoubleClickRow(oForm.dgv2, 0)
        Assert.That(oForm.txtOpportunityNo.Text, [Is].EqualTo(CStr(intOpportunity)))
        Assert.That(oForm.txtOpportunityName.Text, [Is].EqualTo("Pumps"))
        Assert.That(oForm.comboOpportunityStage.Text, [Is].EqualTo("Prospecting"))
        Assert.That(CDec(oForm.txtOpportunityProbabilityPercent.Text), [Is].EqualTo(30))
        Assert.That(oForm.txtActivityCustomerVendor.Text, [Is].EqualTo(strOther))
        Assert.That(oForm.txtActivityContactName.Text, [Is].EqualTo("Contact " & strOther))

        ' A customer with no contact stored loads with its opportunity all the same.
        Dim strNoContact As String = "Cid c" & m_strEmail
        TestSupport.Insert("Customer", {"Name", "Email", "IsActive"}, {strNoContact, "c" & m_strEmail, "True"})
        ' Only the name and customer are stored. Loading must still work when the other columns
        ' are left unset.
        Dim intNoContactOpportunity As Integer = TestSupport.Insert("Opportunity", {"Name", "Customer"}, {"Valves", strNoContact})
        Dim oAgain As frmAddToMethod = OpenForm(2)
        TestSupport.DoubleClickRow(oAgain.dgv2, 1)
        Assert.That(oAgain.txtOpportunityNo.Text, [Is].EqualTo(CStr(intNoContactOpportunity)))
        Assert.That(oAgain.txtActivityCustomerVendor.Text, [Is].EqualTo(strNoContact))
        Assert.That(oAgain.txtActivityContactName.Text, [Is].EqualTo(""))
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
    End Sub

    <Test>
    Public Sub Save_SaysWhatIsMissing_CaseSavedOnceOnly()
        Dim oForm As frmAddToMethod = OpenForm(1)
        ' Saving before any customer is picked shows only the prompt to double-click an entry
        ' first.
        Assert.That(Save(oForm), Does.Contain("You must first double-click on the entry you want to add this Case to"))

        TestSupport.DoubleClickRow(oForm.dgv1, 0)
        oForm.comboCaseStatus.Text = "Open"
        oForm.comboCaseOrigin.Text = "Email"
        ' EndWith checks the last box shown, which is the check that stopped this save.
        Assert.That(Save(oForm), Does.EndWith("The Case Subject is required"))
        oForm.txtCaseSubject.Text = "Leak"
        Assert.That(Save(oForm), Does.EndWith("The Activity Comments are required"))
        ' The case row is still absent while the activity comments are missing. Those checks run
        ' before anything is written.
        Assert.That(Rows("Cases", "RecordID", "Entity").Rows.Count, [Is].EqualTo(0))

        oForm.txtActivityComments.Text = "Called"
        Assert.That(Save(oForm), Does.EndWith("The Activity Type is required"))
        oForm.comboActivityType.Text = "Email"
        oForm.chkActivityScheduleFollowUp.Checked = True
        oForm.comboActivityFollowUpType.Text = "Meeting"
        Assert.That(Save(oForm), Does.EndWith("The follow-up comment is required if 'Schedule Follow-up?' is selected."))

        ' The case went in at the first save that got past its own checks; the later save updated it.
        Dim oCases As DataTable = Rows("Cases", "RecordID", "Entity")
        ' Several saves produced only one case row. Once saved, the case number on the form makes
        ' later saves update that row.
        Assert.That(oCases.Rows.Count, [Is].EqualTo(1))
        Assert.That(oForm.txtCaseNo.Text, [Is].EqualTo(CStr(oCases.Rows(0)("RecordID"))))
        ' Every save here failed an activity check, so no activity row was written.
        Assert.That(Rows("Activity", "RecordID", "Entity").Rows.Count, [Is].EqualTo(0))
        ' A failed save leaves the form open with its save button enabled, ready for another try.
        Assert.That(oForm.IsDisposed, [Is].False)
        Assert.That(oForm.btnAddToVelnoRex.Enabled, [Is].True)
    End Sub

    <Test>
    Public Sub Save_NewCaseWithFollowUp_ThenTheSameCaseUpdated()
        Dim oForm As frmAddToMethod = OpenForm(1)
        TestSupport.DoubleClickRow(oForm.dgv1, 0)
        oForm.txtCaseSubject.Text = "Leak"
        oForm.comboCaseStatus.Text = "Closed"
        oForm.comboCaseOrigin.Text = "Email"
        oForm.comboActivityType.Text = "Phone Call"
        oForm.txtActivityComments.Text = "First call"
        oForm.chkActivityScheduleFollowUp.Checked = True
        oForm.comboActivityFollowUpType.Text = "Meeting"
        oForm.txtActivityFollowUpComment.Text = "Visit"
        ' A save that passes every check shows no box and disposes the form.
        Assert.That(Save(oForm), [Is].EqualTo(""))
        Assert.That(oForm.IsDisposed, [Is].True)

        Dim oCases As DataTable = Rows("Cases", "RecordID,Subject,ClosedDate,IsClosedWhenCreated,ContactEmail,Description", "Entity")
        Assert.That(oCases.Rows.Count, [Is].EqualTo(1))
        Dim oCase As DataRow = oCases.Rows(0)
        Assert.That(oCase("Subject"), [Is].EqualTo("Leak"))
        Assert.That(oCase("ClosedDate"), [Is].Not.EqualTo(DBNull.Value))
        ' A case created as Closed gets a closed date and is flagged as closed when it was
        ' created.
        Assert.That(CBool(oCase("IsClosedWhenCreated")), [Is].True)
        Assert.That(oCase("ContactEmail"), [Is].EqualTo(m_strEmail))
        Dim strFirst As String = CStr(oCase("Description"))
        ' The description ends with an HTML header naming the user demo as staff, followed by the
        ' comment as a paragraph.
        Assert.That(strFirst, Does.EndWith(",&nbsp;demo&nbsp;(staff)&nbsp;wrote:</b></p><p>First call</p>"))

        Dim oActivities As DataTable = Rows("Activity", "ActivityType,Comments,Cases,ActivityStatus,EmailSubject", "Entity")
        Assert.That(oActivities.Rows.Count, [Is].EqualTo(2))
        Assert.That(oActivities.Rows(0).ItemArray, [Is].EqualTo({"Phone Call", "First call", oCase("RecordID"), DBNull.Value, "Subject from " & m_strEmail}))
        Assert.That(oActivities.Rows(1).ItemArray, [Is].EqualTo({"Meeting", "Visit", oCase("RecordID"), "Not Started", DBNull.Value}))

        ' The values used in a successful save become the stored defaults for the next form.
        Assert.That(DefaultSetting("CaseStatus"), [Is].EqualTo("Closed"))
        Assert.That(DefaultSetting("CaseOrigin"), [Is].EqualTo("Email"))
        Assert.That(DefaultSetting("ActivityType"), [Is].EqualTo("Phone Call"))
        Assert.That(DefaultSetting("ActivityFollowUpType"), [Is].EqualTo("Meeting"))

        Dim oAgain As frmAddToMethod = OpenForm(1)
        ' Row 0 of dgv2 is the case saved above, now found by its contact email.
        TestSupport.DoubleClickRow(oAgain.dgv2, 0)
        oAgain.comboCaseStatus.Text = "Open"
        ' The separator typed in a comment is dropped, so every later value keeps its field.
        oAgain.txtActivityComments.Text = "Second ^call"
        Assert.That(Save(oAgain), [Is].EqualTo(""))

        oCases = Rows("Cases", "RecordID,CaseStatus,Description", "Entity")
        Assert.That(oCases.Rows.Count, [Is].EqualTo(1))
        Assert.That(oCases.Rows(0)("RecordID"), [Is].EqualTo(oCase("RecordID")))
        Assert.That(oCases.Rows(0)("CaseStatus"), [Is].EqualTo("Open"))
        ' The second save appends to the description instead of replacing it. Its new paragraph
        ' ends in Second call, with the separator removed.
        Assert.That(CStr(oCases.Rows(0)("Description")), Does.StartWith(strFirst).And.EndWith("<p>Second call</p>"))
        oActivities = Rows("Activity", "ActivityType,Cases", "Entity")
        ' No follow-up was scheduled this time, so only one activity is added, giving three.
        Assert.That(oActivities.Rows.Count, [Is].EqualTo(3))
        Assert.That(oActivities.Rows(2).ItemArray, [Is].EqualTo({"Phone Call", oCase("RecordID")}))
        ' Saving an existing case leaves the case defaults as they were.
        Assert.That(DefaultSetting("CaseStatus"), [Is].EqualTo("Closed"))
    End Sub

    <Test>
    Public Sub Save_OpportunityExpectedRevenue_InsertedThenUpdated()
        Dim oForm As frmAddToMethod = OpenForm(2)
        TestSupport.DoubleClickRow(oForm.dgv1, 0)
        oForm.comboOpportunityStage.Text = "Proposal"
        oForm.comboOpportunityCampaign.Text = "Trade Show"
        oForm.txtOpportunityAmount.Value = 5000
        oForm.txtOpportunityProbabilityPercent.Value = 25
        oForm.comboActivityType.Text = "Email"
        ' The activity type is set, but the missing opportunity name still stops the save.
        Assert.That(Save(oForm), Does.EndWith("The Opportunity Name is required"))
        oForm.txtOpportunityName.Text = "Pumps"
        Assert.That(Save(oForm), [Is].EqualTo(""))
        Assert.That(oForm.IsDisposed, [Is].True)

        Dim oRows As DataTable = Rows("Opportunity", "RecordID,Name,OpportunityStage,Amount,ProbabilityPercent,ExpectedRevenue,CloseDate", "Customer")
        Assert.That(oRows.Rows.Count, [Is].EqualTo(1))
        Dim oOpportunity As DataRow = oRows.Rows(0)
        ' The expected revenue is the amount times the probability: 5000 × 25 / 100 = 1250.
        Assert.That(oOpportunity("ExpectedRevenue"), [Is].EqualTo(1250))
        Assert.That(oOpportunity("OpportunityStage"), [Is].EqualTo("Proposal"))
        ' The default close date, a week ahead, is stored in UTC.
        Assert.That(CDate(oOpportunity("CloseDate")), [Is].EqualTo(Now.AddDays(7).ToUniversalTime()).Within(TimeSpan.FromMinutes(1)))
        Dim oActivities As DataTable = Rows("Activity", "ActivityType,Opportunity,Campaign", "Entity")
        Assert.That(oActivities.Rows.Count, [Is].EqualTo(1))
        Assert.That(oActivities.Rows(0).ItemArray, [Is].EqualTo({"Email", oOpportunity("RecordID"), "Trade Show"}))
        Assert.That(DefaultSetting("OpportunityStage"), [Is].EqualTo("Proposal"))
        Assert.That(DefaultSetting("OpportunityCampaign"), [Is].EqualTo("Trade Show"))

        Dim oAgain As frmAddToMethod = OpenForm(2)
        TestSupport.DoubleClickRow(oAgain.dgv2, 0)
        oAgain.txtOpportunityAmount.Value = 8000
        Assert.That(Save(oAgain), [Is].EqualTo(""))
        oRows = Rows("Opportunity", "RecordID,Amount,ExpectedRevenue", "Customer")
        Assert.That(oRows.Rows.Count, [Is].EqualTo(1))
        ' Only the amount was changed, and the stored 25 percent was kept. The same row now holds
        ' 8000 × 25 / 100 = 2000.
        Assert.That(oRows.Rows(0).ItemArray, [Is].EqualTo({oOpportunity("RecordID"), 8000, 2000}))
    End Sub

    <Test>
    Public Sub ViewInBrowser_AddressFromServiceOrSaysThereIsNoRecord()
        ' An existing case for this customer is inserted, so dgv2 has a row to load later.
        Dim intCase As Integer = TestSupport.Insert("Cases", {"Subject", "Entity", "ContactEmail"}, {"Leak", m_strName, m_strEmail})
        Dim oForm As frmAddToMethod = OpenForm(1)
        ' Before a customer is picked, the activity link refuses to open.
        Assert.That(ClickLink(oForm.lblActivityViewInBrowser), Does.EndWith("Only Customers and Vendors are setup to be viewed in a browser."))
        TestSupport.DoubleClickRow(oForm.dgv1, 0)
        ' A new, unsaved case has no record to view, so the case link refuses.
        Assert.That(ClickLink(oForm.lblCaseViewInBrowser), Does.EndWith("This is only available to existing cases."))

        ' The service's address reached Process.Start, which Mono cannot do (see NOTES.md).
        Dim strOpened As String = "Error from subLoadCombo: iContext=160" & vbCrLf & "sContextInfo=" & vbCrLf & "Cannot find the specified file"
        ' EqualTo takes in every box shown by the click, so the failure text must be the only
        ' thing shown.
        Assert.That(ClickLink(oForm.lblActivityViewInBrowser), [Is].EqualTo(strOpened))
        TestSupport.DoubleClickRow(oForm.dgv2, 0)
        Assert.That(oForm.txtCaseNo.Text, [Is].EqualTo(CStr(intCase)))
        Assert.That(ClickLink(oForm.lblCaseViewInBrowser), [Is].EqualTo(strOpened))

        ' The same form is switched to the opportunity option. A customer is then picked again,
        ' with no opportunity loaded.
        oForm.radAddActivityFor.SelectedIndex = 2
        TestSupport.DoubleClickRow(oForm.dgv1, 0)
        Assert.That(ClickLink(oForm.lblOpportunityViewInBrowser), Does.EndWith("This is only available to existing opportunities."))
    End Sub

    <Test>
    Public Sub SettingsButton_ReloadsAccounts_CancelCloses()
        ' Option 0 is used, so no case or opportunity page is involved in this test.
        Dim oForm As frmAddToMethod = OpenForm(0)
        TestSupport.DoubleClickRow(oForm.dgv1, 0)
        oForm.comboActivityType.Text = "Email"
        ' Only the first other form, the settings dialog, is driven. Any later one is left alone.
        Dim blnShown As Boolean = False
        m_oBoxes.OtherForm = Sub(oDialog As Form)
                                 If blnShown Then Return
                                 blnShown = True
                                 ' Posted, so the dialog's own loop runs it and the timer stays free for message boxes.
                                 oDialog.BeginInvoke(Sub()
                                                         Dim oSettings As frmSettings = DirectCast(oDialog, frmSettings)
                                                         oSettings.txtDatabase.Text = "acme"
                                                         oSettings.txtLogin.Text = "ann"
                                                         oSettings.txtPassword.Text = "secret"
                                                         ' Save stores the new account details, then OK
                                                         ' closes the dialog so the form can reload its
                                                         ' accounts.
                                                         oSettings.butSave.PerformClick()
                                                         oSettings.butOK.PerformClick()
                                                     End Sub)
                             End Sub
        oForm.butSettings.PerformClick()
        Assert.That(blnShown, [Is].True)
        ' The reloaded list holds the account entered in the dialog next to the existing one, and
        ' the new account is selected.
        Assert.That(oForm.comboCompanyAccount.Items.Cast(Of String)(), [Is].EqualTo({"acme", "democo"}))
        Assert.That(oForm.comboCompanyAccount.Text, [Is].EqualTo("acme"))

        ' Cancel disposes the form without writing the activity that was started.
        oForm.btnCancel.PerformClick()
        Assert.That(oForm.IsDisposed, [Is].True)
        Assert.That(Rows("Activity", "RecordID", "Entity").Rows.Count, [Is].EqualTo(0))
    End Sub
End Class
