Imports System.Reflection
Imports SyreVik

''' <summary>The Add form's open, search, layout, account switch, pick, message text and follow-up.</summary>
<TestFixture>
Public Class AddFormTests
    ''' <summary>
    ''' Collects the text of every message box raised while a test runs, and can hand other dialogs
    ''' to a handler. Tests compare All with an exact string, so they clear Texts between steps to
    ''' see only the newest messages.
    ''' </summary>
    Private m_oBoxes As MessageBoxes

    ''' <summary>
    ''' Runs before each test, so no test inherits a saved account or a box collector from an
    ''' earlier one. The open-without-account test relies on this because it never calls UseAccount.
    ''' </summary>
    <SetUp>
    Public Sub SetUp()
        TestSupport.ClearSettings()
        TestSupport.RegisterAddIn()
        m_oBoxes = New MessageBoxes
    End Sub

    <TearDown>
    Public Sub TearDown()
        ' A fresh collector is made in SetUp for each test, so the current one is disposed here
        ' before the forms are closed.
        m_oBoxes.Dispose()
        TestSupport.CloseForms()
    End Sub

    ''' <summary>
    ''' Opening on a mail from a known customer with an account already set should raise no message
    ''' and should show that customer as the only result.
    ''' </summary>
    <Test>
    Public Sub Open_ChoosesAccountAndSearchesForTheSender()
        TestSupport.UseAccount()
        ' The unique prefix keeps the address distinct, so the single-row assertion below holds
        ' even when customers from earlier runs are still in the data.
        Dim strEmail As String = TestSupport.Unique("ann") & "@example.test"
        Dim intRecordID As Integer = TestSupport.AddCustomer("Ann " & strEmail, strEmail)
        Dim oMail = TestSupport.NewMail(strEmail)
        Dim oApp = TestSupport.StartOutlook(oMail)
        Dim oForm As frmAddToMethod = TestSupport.OpenAddForm(oApp, oMail)
        ' An empty All means no message box appeared at any point while the form opened.
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
        Assert.That(oForm.comboCompanyAccount.Text, [Is].EqualTo("democo"))
        ' Both search boxes are seeded with the sender address. The second box is still disabled,
        ' as the Case/Opportunity test shows.
        Assert.That(oForm.txtSearch1.Text, [Is].EqualTo(strEmail))
        Assert.That(oForm.txtSearch2.Text, [Is].EqualTo(strEmail))
        Assert.That(oForm.comboSearch1.Text, [Is].EqualTo("Email"))
        Assert.That(oForm.dgv1.Rows.Count, [Is].EqualTo(1))
        Assert.That(oForm.dgv1.Rows(0).Cells("RecordID").Value, [Is].EqualTo(intRecordID))
    End Sub

    <Test>
    Public Sub Open_WithoutAccount_OpensSettings_WithoutCurrentOne_AsksToChoose()
        Dim strEmail As String = TestSupport.Unique("ben") & "@example.test"
        Dim intRecordID As Integer = TestSupport.AddCustomer("Ben " & strEmail, strEmail)
        Dim oMail = TestSupport.NewMail(strEmail)
        ' oSettings starts as Nothing so the assertion after opening proves that the Settings
        ' dialog really appeared. It is reset before the second open so the null check there
        ' proves Settings stayed closed.
        Dim oSettings As Form = Nothing
        ' The user saves the seed account in Settings and closes it.
        m_oBoxes.OtherForm = Sub(oDialog)
                                 ' Saving the account while the dialog is open lets the form go on
                                 ' to search once Settings closes.
                                 oSettings = oDialog
                                 TestSupport.UseAccount()
                                 oDialog.Close()
                             End Sub
        Dim oForm As frmAddToMethod = TestSupport.OpenAddForm(TestSupport.StartOutlook(oMail), oMail)
        Assert.That(oSettings, [Is].InstanceOf(Of frmSettings)())
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
        Assert.That(oForm.comboCompanyAccount.Text, [Is].EqualTo("democo"))
        Assert.That(GridIDs(oForm.dgv1), [Is].EqualTo({intRecordID}))

        ' Second case: the saved account still exists, but no current one is chosen.
        TestSupport.CloseForms()
        oSettings = Nothing
        ' Blanking only the current server name keeps democo in the list. The form should then
        ' select nothing and ask the user to pick an account.
        SaveSetting("JaldaVex", "CurrentOutlook", "ServerName", "")
        oForm = TestSupport.OpenAddForm(TestSupport.StartOutlook(oMail), oMail)
        Assert.That(oSettings, [Is].Null)
        Assert.That(m_oBoxes.All, Does.Contain("Please select a Company Account in the lower left of this screen."))
        Assert.That(oForm.comboCompanyAccount.Items.Cast(Of String)(), [Is].EqualTo({"democo"}))
        Assert.That(oForm.comboCompanyAccount.Text, [Is].EqualTo(""))
    End Sub

    <Test>
    Public Sub Search_ByChosenField_AndItsMessages()
        TestSupport.UseAccount()
        Dim strName As String = TestSupport.Unique("Cleo")
        Dim strCompany As String = TestSupport.Unique("Firm")
        ' The name and company get separate unique values, so each search field is tested on its
        ' own column. The mail below comes from an unknown address, so the grid starts empty.
        Dim intRecordID As Integer = TestSupport.Insert("Customer", {"Name", "CompanyName", "IsActive"}, {strName, strCompany, "True"})
        Dim oMail = TestSupport.NewMail(TestSupport.Unique("nobody") & "@example.test")
        Dim oForm As frmAddToMethod = TestSupport.OpenAddForm(TestSupport.StartOutlook(oMail), oMail)
        Assert.That(oForm.dgv1.Rows.Count, [Is].EqualTo(0))

        ' Searching the FullName field finds the row stored through the Name column.
        oForm.comboSearch1.Text = "FullName"
        oForm.txtSearch1.Text = strName
        oForm.butSearch.PerformClick()
        Assert.That(GridIDs(oForm.dgv1), [Is].EqualTo({intRecordID}))

        ' The first field of the sorted list is CompanyName.
        oForm.comboSearch1.SelectedIndex = 0
        Assert.That(oForm.comboSearch1.Text, [Is].EqualTo("CompanyName"))
        oForm.txtSearch1.Text = strCompany
        oForm.butSearch.PerformClick()
        Assert.That(GridIDs(oForm.dgv1), [Is].EqualTo({intRecordID}))
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))

        ' A box that holds only spaces counts as having no search text at all.
        oForm.txtSearch1.Text = "  "
        oForm.butSearch.PerformClick()
        Assert.That(m_oBoxes.All, [Is].EqualTo("No search criteria selected: Please enter search criteria."))

        ' Texts is cleared so the next exact comparison sees only the message raised by the next
        ' search.
        m_oBoxes.Texts.Clear()
        oForm.txtSearch1.Text = strName
        ' Search text is present but no field is selected, which gives the other message.
        oForm.comboSearch1.SelectedIndex = -1
        oForm.butSearch.PerformClick()
        Assert.That(m_oBoxes.All, [Is].EqualTo("No search field selected: Please select a field to search for."))
    End Sub

    <Test>
    Public Sub AddActivityFor_CaseOrOpportunity_ChangesLayoutAndSearchesThatTable()
        TestSupport.UseAccount()
        Dim strEmail As String = TestSupport.Unique("dora") & "@example.test"
        Dim strName As String = "Dora " & strEmail
        TestSupport.AddCustomer(strName, strEmail)
        ' Two cases share the sender address, so a search by ContactEmail should return both. The
        ' opportunity is linked only by the customer name.
        Dim intCase As Integer = TestSupport.Insert("Cases", {"Subject", "Entity", "ContactEmail"}, {"Printer", strName, strEmail})
        Dim intCase2 As Integer = TestSupport.Insert("Cases", {"Subject", "Entity", "ContactEmail"}, {"Toner", strName, strEmail})
        Dim intOppt As Integer = TestSupport.Insert("Opportunity", {"Name", "Customer"}, {"Deal", strName})
        Dim oMail = TestSupport.NewMail(strEmail)
        Dim oForm As frmAddToMethod = TestSupport.OpenAddForm(TestSupport.StartOutlook(oMail), oMail)
        ' Index 0 of radAddActivityFor, the default, keeps the second search disabled and its grid
        ' hidden.
        Assert.That(oForm.txtSearch2.Enabled, [Is].False)
        Assert.That(oForm.dgv2.Visible, [Is].False)

        ' Index 1 switches the second search to the Cases table and relabels its controls.
        oForm.radAddActivityFor.SelectedIndex = 1
        Assert.That(oForm.txtSearch2.Enabled, [Is].True)
        Assert.That(oForm.comboSearch2.Enabled, [Is].True)
        Assert.That(oForm.dgv2.Visible, [Is].True)
        Assert.That(oForm.lblSearchField2.Text, [Is].EqualTo("in Case field:"))
        Assert.That(oForm.lblNewActivity.Text, [Is].EqualTo("New Case (double-click to choose):"))
        Assert.That(oForm.lblExistingCaseOpportunity.Text, [Is].EqualTo("Existing Case (double-click to choose):"))
        Assert.That(oForm.comboSearch2.Items, Does.Contain("Case No.").And.Contain("Subject").And.Not.Contain("RecordID"))
        ' The default field is ContactEmail, and txtSearch2 still holds the sender address from
        ' opening, so one click finds both cases in insertion order.
        Assert.That(oForm.comboSearch2.Text, [Is].EqualTo("ContactEmail"))
        oForm.butSearch.PerformClick()
        Assert.That(GridIDs(oForm.dgv2), [Is].EqualTo({intCase, intCase2}))
        ' Case No. searches by record ID. The check only requires intCase present and intCase2
        ' absent, so other rows may also match.
        oForm.comboSearch2.Text = "Case No."
        oForm.txtSearch2.Text = CStr(intCase)
        oForm.butSearch.PerformClick()
        Assert.That(GridIDs(oForm.dgv2), Does.Contain(intCase).And.Not.Contain(intCase2))

        ' Index 2 switches to Opportunity and drops the case results, leaving dgv2 with no data
        ' source.
        oForm.radAddActivityFor.SelectedIndex = 2
        Assert.That(oForm.lblSearchField2.Text, [Is].EqualTo("in Opportunity field:"))
        Assert.That(oForm.lblNewActivity.Text, [Is].EqualTo("New Opportunity (double-click to choose):"))
        Assert.That(oForm.dgv2.DataSource, [Is].Null)
        Assert.That(oForm.comboSearch2.Items, Does.Contain("Oppt. No.").And.Contain("Name").And.Not.Contain("RecordID"))
        Assert.That(oForm.comboSearch2.Text, [Is].EqualTo("CustomerEmail"))
        ' The address is typed in, and the CustomerEmail search reaches the opportunity through
        ' the customer that owns this address.
        oForm.txtSearch2.Text = strEmail
        oForm.butSearch.PerformClick()
        Assert.That(GridIDs(oForm.dgv2), [Is].EqualTo({intOppt}))
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))

        ' Going back to index 0 turns off all the second-search controls again.
        oForm.radAddActivityFor.SelectedIndex = 0
        Assert.That(oForm.txtSearch2.Enabled, [Is].False)
        Assert.That(oForm.comboSearch2.Enabled, [Is].False)
        Assert.That(oForm.dgv2.Visible, [Is].False)
    End Sub

    <Test>
    Public Sub CompanyAccount_ChosenOneBecomesCurrentAndItsLoginIsUsed()
        TestSupport.UseAccount()
        Dim strOtherLogin As String = TestSupport.Unique("olga")
        ' The new user's record ID is kept so the test can switch this login off later.
        Dim intUser As Integer = TestSupport.Insert("Users", {"CompanyAccount", "UserName", "Password", "IsActive"}, {"otherco", strOtherLogin, "pw2", "True"})
        ' The second saved account slot is filled, so the combo lists democo first and otherco
        ' second.
        SaveSetting("JaldaVex", "OutlookAccount", "ServerFile2", "otherco")
        SaveSetting("JaldaVex", "OutlookAccount", "Login2", strOtherLogin)
        ' The password is stored in its encrypted form, as the form reads it back.
        SaveSetting("JaldaVex", "OutlookAccount", "Pass2", Encryption.EncryptText("pw2"))
        Dim strEmail As String = TestSupport.Unique("eve") & "@example.test"
        Dim intRecordID As Integer = TestSupport.AddCustomer("Eve " & strEmail, strEmail)
        Dim oMail = TestSupport.NewMail(TestSupport.Unique("nobody") & "@example.test")
        Dim oForm As frmAddToMethod = TestSupport.OpenAddForm(TestSupport.StartOutlook(oMail), oMail)
        Assert.That(oForm.comboCompanyAccount.Items.Cast(Of String)(), [Is].EqualTo({"democo", "otherco"}))

        ' Selecting an account writes it to CurrentOutlook at once, before any search runs.
        oForm.comboCompanyAccount.SelectedIndex = 1
        Assert.That(GetSetting("JaldaVex", "CurrentOutlook", "ServerName"), [Is].EqualTo("otherco"))
        oForm.txtSearch1.Text = strEmail
        oForm.butSearch.PerformClick()
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
        Assert.That(GridIDs(oForm.dgv1), [Is].EqualTo({intRecordID}))

        ' Denied the Entity table, that login gets the permission failure as its own message.
        TestSupport.Insert("DeniedTable", {"UserName", "TableName"}, {strOtherLogin, "Entity"})
        oForm.butSearch.PerformClick()
        ' StartsWith is used, so any text that follows the permission sentence does not affect the
        ' check.
        Assert.That(m_oBoxes.All, Does.StartWith("Insufficient user permission settings: The user '" & strOtherLogin & "' does not have permission to access the 'Entity' table."))
        m_oBoxes.Texts.Clear()

        ' With that login switched off, the service's failure reply is shown and the grid kept.
        Call New WSS.Service().MethodAPIUpdateV2(TestSupport.Account, TestSupport.Login, TestSupport.Password, "", "Users", {"IsActive"}, {"False"}, CStr(intUser))
        ' The login is switched off above through the seed account's own credentials, so the
        ' update does not depend on the login it disables.
        oForm.butSearch.PerformClick()
        Assert.That(m_oBoxes.All, [Is].EqualTo("Error returned from MethodAPI: Failure. The Company Account, Login or Password is not valid."))
        ' A failed search leaves the earlier results in the grid.
        Assert.That(GridIDs(oForm.dgv1), [Is].EqualTo({intRecordID}))

        m_oBoxes.Texts.Clear()
        ' Returning to index 0 restores democo as current, and its searches succeed again.
        oForm.comboCompanyAccount.SelectedIndex = 0
        Assert.That(GetSetting("JaldaVex", "CurrentOutlook", "ServerName"), [Is].EqualTo("democo"))
        oForm.butSearch.PerformClick()
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
    End Sub

    <Test>
    Public Sub PickCustomer_ShowsActivityDetailsWithListsAndDefaults()
        TestSupport.UseAccount()
        Call New Connect().fnSetDefaultSettingFromRegistry({"ActivityType", "ActivityStatus", "ActivityPriority"}, {"Meeting", "In Progress", "High"})
        Dim strInactive As String = TestSupport.Unique("gone")
        ' An inactive user in the same account must not appear among the assignees.
        TestSupport.Insert("Users", {"CompanyAccount", "UserName", "Password", "IsActive"}, {"democo", strInactive, "x", "False"})
        Dim strEmail As String = TestSupport.Unique("fay") & "@example.test"
        Dim strName As String = "Fay " & strEmail
        TestSupport.AddCustomer(strName, strEmail)
        Dim oMail = TestSupport.NewMail(strEmail, "Please call me back.")
        Dim oForm As frmAddToMethod = TestSupport.OpenAddForm(TestSupport.StartOutlook(oMail), oMail)
        ' Double-clicking the first row picks the customer, and this fills the activity details
        ' tab.
        TestSupport.DoubleClickRow(oForm.dgv1, 0)

        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
        Assert.That(oForm.XtraTabPageActivityDetails.PageVisible, [Is].True)
        Assert.That(oForm.XtraTabControl1.SelectedTabPage, [Is].SameAs(oForm.XtraTabPageActivityDetails))
        ' Each list is expected in alphabetical order.
        Assert.That(oForm.comboActivityType.Items, [Is].EqualTo({"Email", "Meeting", "Phone Call"}))
        Assert.That(oForm.comboActivityFollowUpType.Items, [Is].EqualTo({"Email", "Meeting", "Phone Call"}))
        Assert.That(oForm.comboActivityStatus.Items, [Is].EqualTo({"Completed", "In Progress", "Not Started"}))
        Assert.That(oForm.comboActivityFollowUpStatus.Items, [Is].EqualTo({"Completed", "In Progress", "Not Started"}))
        Assert.That(oForm.comboActivityPriority.Items, [Is].EqualTo({"High", "Low", "Normal"}))
        Assert.That(oForm.comboActivityAssignedTo.Items, Does.Contain("demo").And.Not.Contain(strInactive))
        Assert.That(oForm.comboActivityFollowUpAssignedTo.Items, [Is].EqualTo(oForm.comboActivityAssignedTo.Items))
        Assert.That(oForm.comboActivityAssignedTo.Text, [Is].EqualTo("demo"))
        ' The due date is taken from the clock, so two minutes of tolerance absorb the test's run
        ' time.
        Assert.That(CDate(oForm.dtActivityDueDate.EditValue), [Is].EqualTo(Now).Within(TimeSpan.FromMinutes(2)))
        Assert.That(oForm.txtActivityCustomerVendor.Text, [Is].EqualTo(strName))
        ' These expected contact values assume AddCustomer stores a contact named "Contact " plus
        ' the customer name, with phone 555-0100.
        Assert.That(oForm.txtActivityContactName.Text, [Is].EqualTo("Contact " & strName))
        Assert.That(oForm.txtActivityContactPhone.Text, [Is].EqualTo("555-0100"))
        Assert.That(oForm.txtActivityEmailMessage.Text, [Is].EqualTo("Please call me back."))
        Assert.That(oForm.comboActivityType.Text, [Is].EqualTo("Meeting"))
        Assert.That(oForm.comboActivityStatus.Text, [Is].EqualTo("In Progress"))
        Assert.That(oForm.comboActivityPriority.Text, [Is].EqualTo("High"))
    End Sub

    <Test>
    Public Sub MessageText_AutoTrimResetTrimDownAndCleanUps()
        TestSupport.UseAccount()
        ' Traced against the expected text: the leading tab and space go, and the
        ' non-breaking-space line plus two empty lines collapse into one blank line. The four
        ' spaces become two, the trailing underscores go, the space-only line gives the single
        ' blank line before Ann, and the final space is dropped.
        Dim strBody As String = vbTab & " Thanks," & vbCrLf & Chr(160) & vbCrLf & vbCrLf & vbCrLf & "the parts    arrived. _____ " & vbCrLf & " " & vbCrLf & "Ann" & vbCrLf & "From: Bob" & vbCrLf & "> Where are they?" & vbCrLf & " "
        Dim oForm As frmAddToMethod = PickFromMail(strBody)
        Dim strKept As String = "Thanks," & vbCrLf & vbCrLf & "the parts  arrived." & vbCrLf & vbCrLf & "Ann"
        Assert.That(oForm.txtActivityEmailMessage.Text, [Is].EqualTo(strKept & vbCrLf & "From: Bob" & vbCrLf & "> Where are they?"))

        ' With auto-trim on, everything from the "From:" line onward is removed.
        oForm.chkActivityAutoTrim.Checked = True
        Assert.That(oForm.txtActivityEmailMessage.Text, [Is].EqualTo(strKept))

        ' The caret is set at 7 + 2 + 2 + 10 = 21, just after "the parts ".
        oForm.txtActivityEmailMessage.SelectionStart = Len("Thanks," & vbCrLf & vbCrLf & "the parts ")
        ' The labels have no PerformClick, so their protected OnClick is raised instead. Trim Down
        ' cuts the text at the caret and leaves no trailing space.
        Raise(oForm.lblTrimDown, "OnClick", EventArgs.Empty)
        Assert.That(oForm.txtActivityEmailMessage.Text, [Is].EqualTo("Thanks," & vbCrLf & vbCrLf & "the parts"))
        ' Reset brings back the auto-trimmed text, not the raw body, because auto-trim is still
        ' checked.
        Raise(oForm.lblReset, "OnClick", EventArgs.Empty)
        Assert.That(oForm.txtActivityEmailMessage.Text, [Is].EqualTo(strKept))

        ' The first form is closed before a second one is opened for the next body.
        TestSupport.CloseForms()
        oForm = PickFromMail("Sure, Monday." & vbCrLf & "> Can you come?" & vbCrLf & "> Any day")
        ' Here auto-trim cuts at the first line quoted with ">".
        oForm.chkActivityAutoTrim.Checked = True
        Assert.That(oForm.txtActivityEmailMessage.Text, [Is].EqualTo("Sure, Monday."))
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
    End Sub

    <Test>
    Public Sub FollowUp_TickingFillsBlankFieldsOnly()
        TestSupport.UseAccount()
        Call New Connect().fnSetDefaultSettingFromRegistry({"ActivityFollowUpType"}, {"Phone Call"})
        Dim oForm As frmAddToMethod = PickFromMail("Hello")
        ' Follow-up fields stay blank until the box is ticked.
        Assert.That(oForm.comboActivityFollowUpStatus.Text, [Is].EqualTo(""))

        oForm.chkActivityScheduleFollowUp.Checked = True
        Assert.That(oForm.comboActivityFollowUpAssignedTo.Text, [Is].EqualTo("demo"))
        Assert.That(oForm.comboActivityFollowUpStatus.Text, [Is].EqualTo("Not Started"))
        ' A new follow-up is due seven days from now, with the same two-minute tolerance.
        Assert.That(CDate(oForm.dtActivityFollowUpDate.EditValue), [Is].EqualTo(Now.AddDays(7)).Within(TimeSpan.FromMinutes(2)))
        Assert.That(oForm.comboActivityFollowUpType.Text, [Is].EqualTo("Phone Call"))

        oForm.comboActivityFollowUpStatus.Text = "Completed"
        oForm.comboActivityFollowUpType.Text = "Meeting"
        ' Unticking and ticking again must keep the values the user chose, since only blank fields
        ' are filled.
        oForm.chkActivityScheduleFollowUp.Checked = False
        oForm.chkActivityScheduleFollowUp.Checked = True
        Assert.That(oForm.comboActivityFollowUpStatus.Text, [Is].EqualTo("Completed"))
        Assert.That(oForm.comboActivityFollowUpType.Text, [Is].EqualTo("Meeting"))
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
    End Sub

    ''' <summary>Adds a customer, opens the Add form on a mail from it with this body and double-clicks the customer.</summary>
    Private Function PickFromMail(ByVal strBody As String) As frmAddToMethod
        ' The unique address makes the first grid row this customer, so row 0 is the one
        ' double-clicked.
        Dim strEmail As String = TestSupport.Unique("gus") & "@example.test"
        TestSupport.AddCustomer("Gus " & strEmail, strEmail)
        Dim oMail = TestSupport.NewMail(strEmail, strBody)
        Dim oForm As frmAddToMethod = TestSupport.OpenAddForm(TestSupport.StartOutlook(oMail), oMail)
        TestSupport.DoubleClickRow(oForm.dgv1, 0)
        Return oForm
    End Function

    ''' <summary>
    ''' Reads the RecordID cell of each row in display order, so comparing with EqualTo checks the
    ''' row order as well as the IDs.
    ''' </summary>
    Private Function GridIDs(ByVal oGrid As DataGridView) As Integer()
        Return oGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("RecordID").Value)).ToArray()
    End Function

    ''' <summary>Raises a control's protected On... method, as the user's click does.</summary>
    Private Sub Raise(ByVal oControl As Control, ByVal strMethod As String, ByVal oArgs As EventArgs)
        ' GetMethod needs NonPublic and Instance to find a protected method. If the name is wrong
        ' it returns Nothing, and Invoke then fails with a null reference.
        oControl.GetType().GetMethod(strMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oControl, {oArgs})
    End Sub
End Class
