Imports Microsoft.Office.Core
Imports SyreVik
Imports Outlook = Microsoft.Office.Interop.Outlook

''' <summary>The add-in as Outlook loads it, its toolbar and its shutdown.</summary>
<TestFixture>
Public Class ConnectTests
    ''' <summary>
    ''' Recreated for every test, so its All text holds only the message boxes raised by that test;
    ''' an empty All means no box appeared.
    ''' </summary>
    Private m_oBoxes As MessageBoxes
    ''' <summary>
    ''' Receives the add-in's Trace output through m_oListener, so tests can check which handlers
    ''' ran and how often.
    ''' </summary>
    Private m_oLog As IO.StringWriter
    Private m_oListener As TextWriterTraceListener

    ''' <summary>
    ''' The order matters: settings are cleared and the add-in is registered without
    ''' WriteDiagnostics before the listener is attached, so the log starts empty and stays empty
    ''' unless a test registers again with diagnostics on.
    ''' </summary>
    <SetUp>
    Public Sub SetUp()
        TestSupport.ClearSettings()
        TestSupport.RegisterAddIn()
        m_oBoxes = New MessageBoxes
        m_oLog = New IO.StringWriter
        m_oListener = New TextWriterTraceListener(m_oLog)
        Trace.Listeners.Add(m_oListener)
    End Sub

    ''' <summary>
    ''' The listener is removed so later fixtures do not write into this writer; the boxes' timer is
    ''' stopped before forms close, so it cannot answer boxes raised while they close.
    ''' </summary>
    <TearDown>
    Public Sub TearDown()
        Trace.Listeners.Remove(m_oListener)
        m_oBoxes.Dispose()
        TestSupport.CloseForms()
    End Sub

    Private Function Log() As String
        ' Flush first, so trace text still buffered in the listener reaches the StringWriter
        ' before it is read.
        m_oListener.Flush()
        Return m_oLog.ToString()
    End Function

    ''' <summary>
    ''' CommandBars.Item throws ArgumentException when no bar has that name, and this turns that
    ''' into False so a test can assert the bar was deleted; other exceptions still escape.
    ''' </summary>
    Private Function HasBar(ByVal oBars As CommandBars) As Boolean
        Try
            Return oBars.Item("VelnoRex") IsNot Nothing
        Catch ex As ArgumentException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike HasBar this throws when the bar is missing, so use it only where the bar must exist.
    ''' </summary>
    Private Function Bar(ByVal oApp As Outlook.Application) As CommandBar
        Return oApp.ActiveExplorer.CommandBars.Item("VelnoRex")
    End Function

    <Test>
    Public Sub Start_BuildsTheBarAndHandsItselfToOutlook()
        Dim oApp As Outlook.Application = TestSupport.StartOutlook()
        Dim oBar As CommandBar = Bar(oApp)
        Dim oAdd As CommandBarButton = TestSupport.ToolbarButton(oApp, "OutlookSyreVikAddToMethod")
        Dim oSync As CommandBarButton = TestSupport.ToolbarButton(oApp, "OutlookSyreVikSync")
        Assert.That(oBar.Controls.Count, [Is].EqualTo(3))
        Assert.That(oAdd.Caption, [Is].EqualTo("&Add to VelnoRex..."))
        Assert.That(oSync.Caption, [Is].EqualTo("&Synchronize"))
        Assert.That(TestSupport.ToolbarButton(oApp, "OutlookSyreVikSetup").Caption, [Is].EqualTo("&Setup..."))
        ' After a plain start the Inbox is the current folder, so Add is enabled and Synchronize
        ' is not, the same state FolderSwitch checks after returning to the Inbox.
        Assert.That(oAdd.Enabled And Not oSync.Enabled, [Is].True)
        ' The add-in's Object is this Connect instance only when the add-in gave itself to Outlook
        ' while connecting.
        Assert.That(TypeOf oApp.COMAddIns.Item("VelnoRex.Connect").Object Is Connect, [Is].True)
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))

    End Sub

    ''' <summary>
    ''' A bar with one Setup-tagged button exists before loading. The count still being three shows
    ''' the add-in reuses the bar and that button instead of adding a duplicate, and executing the
    ''' old button opening Settings shows its click handler was attached.
    ''' </summary>
    <Test>
    Public Sub Start_ReusesTheBarOfAnEarlierSession()
        Dim oApp As New Outlook.Application
        Dim oEarlier As CommandBarButton = oApp.ActiveExplorer.CommandBars.Add("VelnoRex").Controls.Add(MsoControlType.msoControlButton)
        oEarlier.Tag = "OutlookSyreVikSetup"
        oApp.LoadAddIn("VelnoRex.Connect")
        Assert.That(Bar(oApp).Controls.Count, [Is].EqualTo(3))
        oEarlier.Execute()
        Assert.That(Application.OpenForms.OfType(Of frmSettings)().Count(), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub Start_FollowsTheFolderAndNeedsAWindow()
        Dim oApp As New Outlook.Application
        ' The Calendar is selected before loading, so the first button states must come from the
        ' folder current at load time, not from a later folder switch.
        oApp.ActiveExplorer.SelectFolder(oApp.Calendar)
        oApp.LoadAddIn("VelnoRex.Connect")
        Assert.That(TestSupport.ToolbarButton(oApp, "OutlookSyreVikAddToMethod").Enabled, [Is].False)
        Assert.That(TestSupport.ToolbarButton(oApp, "OutlookSyreVikSync").Enabled, [Is].True)

        Dim oNoWindow As New Outlook.Application
        ' With no explorer window when loading, the add-in's Object stays Nothing.
        oNoWindow.ActiveExplorer.CloseWindow()
        oNoWindow.LoadAddIn("VelnoRex.Connect")
        Assert.That(oNoWindow.COMAddIns.Item("VelnoRex.Connect").Object, [Is].Null)
    End Sub

    <Test>
    Public Sub FolderSwitch_EnablesAddInMailAndSyncInCalendar()
        Dim oApp As Outlook.Application = TestSupport.StartOutlook()
        Dim oAdd As CommandBarButton = TestSupport.ToolbarButton(oApp, "OutlookSyreVikAddToMethod")
        Dim oSync As CommandBarButton = TestSupport.ToolbarButton(oApp, "OutlookSyreVikSync")
        oApp.ActiveExplorer.SelectFolder(oApp.Calendar)
        ' False from "Add enabled Or Sync disabled" means both halves are false: in the Calendar,
        ' Add is off and Synchronize is on.
        Assert.That(oAdd.Enabled Or Not oSync.Enabled, [Is].False)
        oApp.ActiveExplorer.SelectFolder(oApp.Inbox)
        Assert.That(oAdd.Enabled And Not oSync.Enabled, [Is].True)
    End Sub

    <Test>
    Public Sub AddToVelnoRex_HandsEverySelectedMailToTheForm()
        TestSupport.UseAccount()
        Dim oFirst As Outlook.MailItem = TestSupport.NewMail("/O=ORG/OU=ADMIN/CN=RECIPIENTS/CN=Bob", "First body")
        Dim oSecond As Outlook.MailItem = TestSupport.NewMail("/O=ORG/OU=ADMIN/CN=RECIPIENTS/CN=Bob", "Second body")
        oSecond.CC = "cc@example.test"
        oSecond.Importance = Outlook.OlImportance.olImportanceHigh
        ' The domain default is stored after UseAccount makes an account current, because defaults
        ' are kept per account, and before Outlook starts, so the Add form finds it when it opens.
        Call New Connect().fnSetDefaultSettingFromRegistry({"OutlookExchangeDomain"}, {"corp.example"})
        Dim oApp As Outlook.Application = TestSupport.StartOutlook(oFirst, oSecond)

        Dim oForm As frmAddToMethod = TestSupport.OpenAddForm(oApp, oFirst, oSecond)
        Assert.That(oForm.Visible, [Is].True)
        ' The form's per-mail arrays start at index 1: index 1 is the first selected mail and
        ' index 2 the second.
        Assert.That(oForm.iAddCount, [Is].EqualTo(2))
        ' The sender's directory-style address becomes its last CN value in lower case, then "@",
        ' then the stored OutlookExchangeDomain default.
        Assert.That(oForm.strSenderEmailAddress(1), [Is].EqualTo("bob@corp.example"))
        Assert.That(oForm.strBody(2), [Is].EqualTo("Second body"))
        Assert.That(oForm.strHTMLBody(2), [Is].EqualTo("<p>Second body</p>"))
        Assert.That(oForm.strCC(2), [Is].EqualTo("cc@example.test"))
        ' Importance reaches the form as the enum member's name, not its number.
        Assert.That(oForm.strImportance(2), [Is].EqualTo("olImportanceHigh"))
        Assert.That(oForm.strSenderName(1), [Is].EqualTo(oFirst.SenderName))
        Assert.That(oForm.strSubject(2), [Is].EqualTo(oSecond.Subject))
        Assert.That(oForm.strTo(1), [Is].EqualTo("me@example.test"))
    End Sub

    <Test>
    Public Sub AddToVelnoRex_RefusesWhatItCannotAdd()
        Dim oAnn As Outlook.MailItem = TestSupport.NewMail("ann@example.test")
        Dim oBob As Outlook.MailItem = TestSupport.NewMail("bob@example.test")
        Dim oApp As Outlook.Application = TestSupport.StartOutlook(oAnn, oBob)

        ' With no mail selected no form opens, so OpenAddForm gives Nothing and only the message
        ' is recorded.
        Assert.That(TestSupport.OpenAddForm(oApp), [Is].Null)
        Assert.That(m_oBoxes.All, Does.Contain("Please select an email to add to Method."))
        ' Two mails from different sender addresses are refused as a group.
        Assert.That(TestSupport.OpenAddForm(oApp, oAnn, oBob), [Is].Null)
        Assert.That(m_oBoxes.All, Does.Contain("they are all from the same sender email address"))
        oApp.ActiveExplorer.SelectFolder(oApp.Calendar)
        ' Outside mail folders, executing Add gives a message instead of opening the form.
        TestSupport.ToolbarButton(oApp, "OutlookSyreVikAddToMethod").Execute()
        Assert.That(m_oBoxes.All, Does.Contain("This option is currently only used to send mail items to Method!"))
        Assert.That(Application.OpenForms.OfType(Of frmAddToMethod)().Any(), [Is].False)
    End Sub

    <Test>
    Public Sub Setup_OpensSettings()
        Dim oApp As Outlook.Application = TestSupport.StartOutlook()
        TestSupport.ToolbarButton(oApp, "OutlookSyreVikSetup").Execute()
        Assert.That(Application.OpenForms.OfType(Of frmSettings)().Single().Visible, [Is].True)
    End Sub

    ''' <summary>
    ''' Diagnostics are on so the UnInitHandler trace can be counted. Closing the explorer while an
    ''' inspector is still open must keep the bar. Closing that last window deletes it, with the
    ''' shutdown handler running once.
    ''' </summary>
    <Test>
    Public Sub Shutdown_DeletesTheBarOnceWhenTheLastWindowCloses()
        TestSupport.RegisterAddIn(True)
        Dim oMail As Outlook.MailItem = TestSupport.NewMail("ann@example.test")
        Dim oApp As Outlook.Application = TestSupport.StartOutlook(oMail)
        Dim oBars As CommandBars = oApp.ActiveExplorer.CommandBars
        Dim oInspector As Outlook.Inspector = oApp.ActiveExplorer.OpenMail(oMail)

        oApp.ActiveExplorer.CloseWindow()
        Assert.That(HasBar(oBars), [Is].True)
        oInspector.CloseWindow()
        Assert.That(HasBar(oBars), [Is].False)
        ' Split gives one more piece than there are matches: a log with one "UnInitHandler Called"
        ' splits into two pieces, so the count is 2 - 1 = 1.
        Assert.That(Split(Log(), "UnInitHandler Called").Length - 1, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub Shutdown_WhenTheUserRemovesTheAddIn()
        TestSupport.RegisterAddIn(True)
        Dim oApp As Outlook.Application = TestSupport.StartOutlook()
        Dim oBars As CommandBars = oApp.ActiveExplorer.CommandBars
        ' Removing the add-in deletes the bar at once; closing the window afterwards must not run
        ' the shutdown handler a second time.
        oApp.RemoveAddIn("VelnoRex.Connect")
        Assert.That(HasBar(oBars), [Is].False)
        oApp.ActiveExplorer.CloseWindow()
        Assert.That(Split(Log(), "UnInitHandler Called").Length - 1, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub Diagnostics_WrittenOnlyWithWriteDiagnostics()
        TestSupport.StartOutlook()
        ' Without the WriteDiagnostics value under the add-in's key, starting writes nothing to
        ' the trace.
        Assert.That(Log(), [Is].EqualTo(""))
        ' The value only has to exist; the empty string RegisterAddIn stores is enough for the
        ' next start to trace.
        TestSupport.RegisterAddIn(True)
        TestSupport.StartOutlook()
        Assert.That(Log(), Does.Contain("OnConnection Called"))
        Assert.That(Log(), Does.Contain("InitHandler Called"))
    End Sub
End Class
