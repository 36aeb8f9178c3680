' Implements an Outlook COM add-in that adds a command bar with three buttons and keeps it in step
' with the user's folder and window activity. OnConnection reads the add-in's registry key to set
' the diagnostics flag, exposes this instance through its COMAddIn entry, then calls InitHandler,
' which stores the application, explorer and inspectors before CreateUI builds or finds the
' buttons. Folder switches enable or disable buttons by the folder's default item type, and the
' add button copies the selected mails into arrays on a form. Closing the last window, or a user
' disconnect, runs UnInitHandler once to delete the bar and release COM references. Settings live
' as CRLF-separated "name:value" lines in a per-server slot, read and written by the two registry
' functions.
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.Office.Interop
Imports Outlook = Microsoft.Office.Interop.Outlook

''' <summary>
''' Outlook loads this COM-visible class by its ProgId and drives it through the IDTExtensibility2
''' callbacks.
''' </summary>
<Guid("226B28B1-02F7-41B6-B1B7-2EF030019ACF"), ProgId("VelnoRex.Connect")> _
Public Class Connect : Implements Extensibility.IDTExtensibility2
    Private applicationObject As Object
    Private addInInstance As Object
    ''' <summary>
    ''' Set as soon as UnInitHandler starts, so a second call (a disconnect after a close event, for
    ''' example) returns at once.
    ''' </summary>
    Private m_blnRunUnInitHandler As Boolean
    ''' <summary>
    ''' Assigning these WithEvents fields attaches the Close, NewInspector and BeforeFolderSwitch
    ''' handlers below; reassigning one detaches the handlers from the previous object.
    ''' </summary>
    Private WithEvents m_olOutlook As Outlook.Application
    Private WithEvents m_olExplorer As Outlook.Explorer
    Private WithEvents m_olInspector As Outlook.Inspector
    Private WithEvents m_olInspectors As Outlook.Inspectors
    ''' <summary>
    ''' CreateUI assigns these, whether it finds existing buttons or adds new ones, so their Click
    ''' handlers are wired to whatever is on the bar.
    ''' </summary>
    Private WithEvents cbbAddToMethod As Microsoft.Office.Core.CommandBarButton
    Private WithEvents cbbSync As Microsoft.Office.Core.CommandBarButton
    Private WithEvents cbbSetup As Microsoft.Office.Core.CommandBarButton
    ''' <summary>
    ''' Deleted in UnInitHandler, so the next start builds the bar again.
    ''' </summary>
    Private cbVelnoRex As Microsoft.Office.Core.CommandBar
    Private Const APP_TITLE = "Outlook Add-in for JaldaVex"

    ''' <summary>
    ''' Required by the interface; these callbacks have nothing to do here.
    ''' </summary>
    Public Sub OnBeginShutdown(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnBeginShutdown

    End Sub

    Public Sub OnAddInsUpdate(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnAddInsUpdate

    End Sub

    Public Sub OnStartupComplete(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnStartupComplete

    End Sub

    ''' <summary>
    ''' Only a user-initiated disconnection cleans up here; in every other mode cleanup comes from
    ''' the explorer and inspector Close handlers.
    ''' </summary>
    Public Sub OnDisconnection(ByVal RemoveMode As Extensibility.ext_DisconnectMode, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnDisconnection
        Try
            If RemoveMode = Extensibility.ext_DisconnectMode.ext_dm_UserClosed Then
                UnInitHandler()
            End If
        Catch ex As SystemException
            DebugWriter("OnDisconnection Exception: {0}", ex.Message)
        End Try
    End Sub

    Private Sub OnConnection(ByVal application As Object, ByVal connectMode As Extensibility.ext_ConnectMode, ByVal addInInst As Object, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnConnection
        Try
            Dim objType As Type
            Dim strProgID As String
            Dim oRegOutlook As Microsoft.Win32.RegistryKey
            Dim strKeyName As String
            Dim oOutlookApp As Outlook.Application

            objType = addInInst.GetType()
            ' addInInst is late-bound, so its ProgID is read by reflection; the same string names
            ' the registry key, the COMAddIns entry and the buttons' OnAction.
            strProgID = CType(objType.InvokeMember("ProgID", BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.GetField Or BindingFlags.GetProperty, Nothing, addInInst, Nothing), String)
            strKeyName = "Software\Microsoft\Office\Outlook\Addins\" & strProgID
            ' OpenSubKey returns Nothing when the key is absent; GetValueNames then throws, the
            ' exception is logged, and no UI is built.
            oRegOutlook = Registry.CurrentUser.OpenSubKey(strKeyName)
            Dim aValues As Array
            aValues = oRegOutlook.GetValueNames()

            ' Only the presence of a value named WriteDiagnostics counts, whatever its data; the
            ' flag is set before the first DebugWriter call below.
            If System.Array.IndexOf(aValues, "WriteDiagnostics") < 0 Then   'Not Found
                m_blnWriteDiagnostics = False
            Else
                m_blnWriteDiagnostics = True
            End If
            oRegOutlook.Close()

            DebugWriter("OnConnection Called", "")

            oOutlookApp = CType(application, Outlook.Application)

            ' With no explorer and no inspector open, the method returns before exposing the
            ' instance or building anything.
            If oOutlookApp.Explorers.Count = 0 And oOutlookApp.Inspectors.Count = 0 Then
                Exit Sub
            End If

            ' Setting Object on the add-in's COMAddIn entry makes this instance reachable through
            ' Outlook's COMAddIns collection.
            oOutlookApp.COMAddIns.Item(strProgID).Object = Me

            InitHandler(oOutlookApp, strProgID)

        Catch ex As SystemException
            DebugWriter("OnConnection Exception: {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The fields must be assigned before CreateUI, which reads m_olApp, m_ProgID and m_olExplorer;
    ''' an exception skips every later step, including CreateUI.
    ''' </summary>
    Private Sub InitHandler(ByVal oApp As Outlook.Application, ByVal strProgID As String)
        DebugWriter("InitHandler Called", "")

        Try
            m_olOutlook = oApp
            m_olApp = oApp
            m_ProgID = strProgID
            m_olExplorer = m_olApp.ActiveExplorer
            ' Holding Inspectors in a WithEvents field is what lets NewInspector fire.
            m_olInspectors = m_olApp.Inspectors

            CreateUI()

        Catch ex As SystemException
            DebugWriter("InitHandler Exception: {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs at most once per instance because of the flag. The outer Finally executes even when the
    ''' guard exits early, so GC is forced on every call.
    ''' </summary>
    Private Sub UnInitHandler()
        Try
            Try
                If m_blnRunUnInitHandler = True Then
                    Exit Sub
                End If

                m_blnRunUnInitHandler = True

                DebugWriter("UnInitHandler Called", "")

                If Not cbVelnoRex Is Nothing Then
                    cbVelnoRex.Delete()
                End If

                ' Releasing each wrapper lets Outlook drop its references to this add-in;
                ' m_olOutlook and m_olApp hold the same application object.
                DisposeObject(m_olExplorer)
                DisposeObject(m_olInspector)
                DisposeObject(m_olInspectors)
                DisposeObject(m_olOutlook)
                DisposeObject(m_olApp)

            Catch ex As SystemException
                DebugWriter("UnInitHandler Exception: {0}", ex.Message)
            End Try
        Finally
            ' Collecting and then waiting for finalizers makes released runtime callable wrappers
            ' finalize now rather than at some later collection.
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Try
    End Sub

    ''' <summary>
    ''' "&amp;" is replaced first so the entities added by later steps are not escaped again:
    ''' "&lt;a&gt;" becomes "&amp;lt;a&amp;gt;", whereas escaping "&amp;" last would give
    ''' "&amp;amp;lt;a&amp;amp;gt;". None of the patterns is a regex metacharacter, so each Replace
    ''' is a literal substitution.
    ''' </summary>
    Private Function CreateValidXML(ByVal strXML As String) As String
        strXML = Regex.Replace(strXML, "&", "&amp;")
        strXML = Regex.Replace(strXML, "'", "&apos;")
        strXML = Regex.Replace(strXML, "<", "&lt;")
        strXML = Regex.Replace(strXML, ">", "&gt;")
        strXML = Regex.Replace(strXML, """", "&quot;")
        CreateValidXML = strXML
    End Function

    Private Sub CreateUI()
        ' Every failing statement is skipped and the next one runs, so one failed property or
        ' button does not stop the rest of the bar being built.
        On Error Resume Next

        Dim cbControls As Microsoft.Office.Core.CommandBars

        ' The bar is attached to the explorer that is active when CreateUI runs.
        cbControls = m_olApp.ActiveExplorer.CommandBars

        ' Item raises an error when no bar has that name; the error is skipped, and on a first run
        ' cbVelnoRex stays Nothing, so the bar is created.
        cbVelnoRex = cbControls.Item("VelnoRex")

        If cbVelnoRex Is Nothing Then
            cbVelnoRex = cbControls.Add("VelnoRex")
            cbVelnoRex.Position = MsoBarPosition.msoBarTop
        End If

        ' FindControl is searched by Tag alone, which finds a button left from an earlier session;
        ' its properties are set only when the button is newly added, and its enabled state is
        ' otherwise left to BeforeFolderSwitch.
        cbbAddToMethod = cbVelnoRex.FindControl(, , "OutlookSyreVikAddToMethod")
        If cbbAddToMethod Is Nothing Then
            cbbAddToMethod = cbVelnoRex.Controls.Add(MsoControlType.msoControlButton)
            With cbbAddToMethod
                .Caption = "&Add to VelnoRex..."
                .Style = MsoButtonStyle.msoButtonIconAndCaption
                .FaceId = 65
                .Picture = getImage(My.Resources.methodoutlookAdd)
                .Mask = getImage(My.Resources.methodoutlookAddMask)
                .TooltipText = "Add Activity / Case / Opportunity to VelnoRex..."
                .BeginGroup = False
                .Tag = "OutlookSyreVikAddToMethod"
                ' The "!<ProgID>" form of OnAction binds the button to the COM add-in registered
                ' under that ProgID.
                .OnAction = "!<" & m_ProgID & ">"
                .Visible = True
                ' The add button starts enabled only when the current folder holds mail items by
                ' default.
                If m_olExplorer.CurrentFolder.DefaultItemType = Outlook.OlItemType.olMailItem Then
                    .Enabled = True
                Else
                    .Enabled = False
                End If
            End With
        End If

        cbbSync = cbVelnoRex.FindControl(, , "OutlookSyreVikSync")
        If cbbSync Is Nothing Then
            cbbSync = cbVelnoRex.Controls.Add(MsoControlType.msoControlButton)
            With cbbSync
                .Caption = "&Synchronize"
                .Style = MsoButtonStyle.msoButtonIconAndCaption
                .FaceId = 65
                .Picture = getImage(My.Resources.methodoutlookSync)
                .Mask = getImage(My.Resources.methodoutlookSyncMask)
                .TooltipText = "Synchronize Calendar with VelnoRex"
                .BeginGroup = False
                .Tag = "OutlookSyreVikSync"
                .OnAction = "!<" & m_ProgID & ">"
                .Visible = True
                ' The sync button starts enabled only in folders whose default item type is
                ' appointments.
                If m_olExplorer.CurrentFolder.DefaultItemType = Outlook.OlItemType.olAppointmentItem Then
                    .Enabled = True
                Else
                    .Enabled = False
                End If
            End With
        End If

        cbbSetup = cbVelnoRex.FindControl(, , "OutlookSyreVikSetup")
        If cbbSetup Is Nothing Then
            cbbSetup = cbVelnoRex.Controls.Add(MsoControlType.msoControlButton)
            With cbbSetup
                .Caption = "&Setup..."
                .Style = MsoButtonStyle.msoButtonIconAndCaption
                .FaceId = 65
                .Picture = getImage(My.Resources.methodoutlookSetup)
                .Mask = getImage(My.Resources.methodoutlookSetupMask)
                .TooltipText = "Setup Preferences for Outlook Add-in for VelnoRex"
                ' BeginGroup puts a separator before the Setup button.
                .BeginGroup = True
                .Tag = "OutlookSyreVikSetup"
                .OnAction = "!<" & m_ProgID & ">"
                .Visible = True
            End With
        End If

        ' Shown even when the bar already existed, in case it was hidden.
        cbVelnoRex.Visible = True
    End Sub

    ''' <summary>
    ''' The bitmap goes into an ImageList, and ImageList.Images(0) is passed to
    ''' ConvertImage.Convert. On any exception a message box appears and Nothing is returned.
    ''' </summary>
    Private Function getImage(ByVal newIcon As Bitmap) As stdole.IPictureDisp
        getImage = Nothing

        Try
            Dim ImageList As New ImageList

            ImageList.Images.Add(newIcon)

            getImage = ConvertImage.Convert(ImageList.Images(0))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Release is repeated until the count returns 0, so every reference held by the wrapper is
    ''' dropped. For example, if the first release returns 2, the loop releases twice more. A
    ''' Nothing argument returns at once.
    ''' </summary>
    Private Sub DisposeObject(ByVal obj As Object)
        DebugWriter("DisposeObject Called", "")

        Try
            Dim refcount As Integer

            Try
                If obj Is Nothing Then
                    Exit Sub
                End If

                refcount = Marshal.ReleaseComObject(obj)
                DebugWriter(String.Format("DisposeObject - Release {0}, RefCount: {1}", obj.ToString, refcount), "")

                While refcount > 0
                    refcount = Marshal.ReleaseComObject(obj)
                End While

            Catch ex As SystemException
                DebugWriter("DisposeObject Exception: {0}", ex.Message)
            End Try
        Finally
            obj = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' DBNull maps to ""; any other value is cast to String.
    ''' </summary>
    Private Function CheckNull(ByVal oValue As Object) As String
        On Error Resume Next
        If oValue Is System.DBNull.Value Then
            Return ("")
        Else
            Return (CType(oValue, String))
        End If
    End Function

    ''' <summary>
    ''' Nothing maps to ""; any other value is cast to String and escaped by CreateValidXML.
    ''' </summary>
    Private Function CheckNothing(ByVal oValue As Object) As String
        On Error Resume Next
        If oValue Is Nothing Then
            Return ("")
        Else
            Return (CreateValidXML(CType(oValue, String)))
        End If
    End Function

    ''' <summary>
    ''' Only the latest inspector is watched, and assigning it unhooks the previous one's Close
    ''' handler.
    ''' </summary>
    Private Sub m_olInspectors_NewInspector(ByVal Inspector As Outlook.Inspector) Handles m_olInspectors.NewInspector
        Try
            m_olInspector = Inspector
        Catch ex As Exception
            DebugWriter("Inspectors_NewInspector Exception: {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' If another explorer remains, it becomes the watched one; cleanup runs only when no explorer
    ''' and no inspector is left.
    ''' </summary>
    Private Sub m_olExplorer_Close() Handles m_olExplorer.Close
        Try
            DebugWriter("Explorer_Close Called", "")

            m_olExplorer = m_olApp.ActiveExplorer

            If m_olExplorer Is Nothing And m_olApp.Inspectors.Count = 0 Then
                UnInitHandler()
            End If
        Catch ex As SystemException
            DebugWriter("Explorer_Close Exception: {0}", ex.Message)
        End Try
    End Sub

    Private Sub m_olInspector_Close() Handles m_olInspector.Close
        Try
            DebugWriter("Inspector_Close Called", "")

            ' The limit is 1 here, not 0 as in the explorer handler, so the inspector raising this
            ' Close event may still be counted.
            If m_olApp.ActiveExplorer() Is Nothing And m_olApp.Inspectors.Count <= 1 Then
                UnInitHandler()
            End If
        Catch ex As SystemException
            DebugWriter("Inspector_Close Exception: {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Both buttons are re-evaluated from the new folder's default item type; a Nothing folder
    ''' leaves their states unchanged.
    ''' </summary>
    Private Sub m_olExplorer_BeforeFolderSwitch(ByVal NewFolder As Object, ByRef Cancel As Boolean) Handles m_olExplorer.BeforeFolderSwitch
        On Error Resume Next
        Dim objFolder As Outlook.MAPIFolder

        objFolder = CType(NewFolder, Outlook.MAPIFolder)

        If objFolder Is Nothing Then
            Exit Sub
        End If

        If objFolder.DefaultItemType = Outlook.OlItemType.olAppointmentItem Then
            cbbSync.Enabled = True
        Else
            cbbSync.Enabled = False
        End If

        If objFolder.DefaultItemType = Outlook.OlItemType.olMailItem Then
            cbbAddToMethod.Enabled = True
        Else
            cbbAddToMethod.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' intWhere records how far the handler has got, and it appears in the error title to locate a
    ''' failure. The form is created before any check.
    ''' </summary>
    Private Sub cbbAddToMethod_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean) Handles cbbAddToMethod.Click
        Dim intCount As Integer
        Dim frmMailItem As frmAddToMethod
        Dim intWhere As Integer

        intWhere = 10

        frmMailItem = New frmAddToMethod
        Dim objFolder As Outlook.MAPIFolder
        Dim objMailItem As Outlook.MailItem

        Dim strSenderAddress As String = ""

        Try
            objFolder = m_olExplorer.CurrentFolder
            intWhere = 20

            If objFolder Is Nothing Then
                Exit Sub
            End If

            intWhere = 30

            If objFolder.DefaultItemType <> Outlook.OlItemType.olMailItem Then
                MsgBox("This option is currently only used to send mail items to Method!", MsgBoxStyle.Exclamation, APP_TITLE)
                Exit Sub
            End If

            intWhere = 40
            If m_olExplorer.Selection.Count = 0 Then
                MsgBox("Please select an email to add to Method.", MsgBoxStyle.Exclamation, APP_TITLE)
                Exit Sub
            End If

            ' For a multiple selection, the first item's sender is the reference, and any
            ' differing sender aborts. Each selected item is cast to MailItem by the For Each, so
            ' a non-mail item throws and is reported by the Catch.
            If m_olExplorer.Selection.Count > 1 Then
                intWhere = 60
                For Each objMailItem In m_olExplorer.Selection
                    intWhere = 80
                    If strSenderAddress = "" Then
                        intWhere = 90
                        strSenderAddress = objMailItem.SenderEmailAddress.ToString
                    Else
                        intWhere = 100
                        If Not strSenderAddress = objMailItem.SenderEmailAddress.ToString Then
                            MsgBox("When selecting multiple emails, please sure that they are all from the same sender email address.", MsgBoxStyle.Exclamation, APP_TITLE)
                            Exit Sub
                        End If
                    End If
                Next
            End If
            intWhere = 110
            Dim strSenderDomain As String
            strSenderDomain = ""

            intCount = 0
            Dim intSlash As Integer

            ' intCount is incremented before use, so the form's parallel arrays are filled from
            ' index 1 upward in selection order.
            For Each objMailItem In m_olExplorer.Selection
                intWhere = 120
                intCount = intCount + 1
                intWhere = 130
                If Not objMailItem.BCC Is Nothing Then
                    frmMailItem.strBCC(intCount) = objMailItem.BCC.ToString
                Else
                    frmMailItem.strBCC(intCount) = ""
                End If
                intWhere = 140
                frmMailItem.strBody(intCount) = objMailItem.Body.ToString
                intWhere = 150
                frmMailItem.strBodyFormat(intCount) = objMailItem.BodyFormat.ToString
                intWhere = 160
                frmMailItem.strCC(intCount) = objMailItem.CC
                intWhere = 170
                frmMailItem.strHTMLBody(intCount) = objMailItem.HTMLBody.ToString
                intWhere = 180
                frmMailItem.strImportance(intCount) = objMailItem.Importance.ToString
                intWhere = 190
                frmMailItem.strReceivedTime(intCount) = objMailItem.ReceivedTime
                intWhere = 210
                intSlash = -1
                Dim strSender As String = ""
                ' With no sender address, the first recipient's address is used instead.
                If objMailItem.SenderEmailAddress Is Nothing Then
                    intWhere = 21010
                    strSender = objMailItem.Recipients.Item(1).Address
                Else
                    strSender = objMailItem.SenderEmailAddress.ToString
                End If
                intWhere = 21020
                ' An address containing "/CN=" is treated as Exchange-style, and the text after
                ' its last "/CN=" becomes the address. For "/O=A/CN=ABC" (length 11), intSlash is
                ' 5, Right takes 11-5-4+1=3 characters, and the result is "abc".
                intSlash = InStrRev(strSender, "/CN=", -1, CompareMethod.Text)
                intWhere = 212
                If intSlash <= 0 Then
                    intWhere = 214
                    frmMailItem.strSenderEmailAddress(intCount) = strSender
                Else
                    intWhere = 216
                    ' The stored OutlookExchangeDomain is appended after "@"; when it is
                    ' "notfound" or empty, only the lowercased name is kept.
                    strSenderDomain = fnGetDefaultSettingFromRegistry("OutlookExchangeDomain", False)
                    If Not (strSenderDomain = "notfound") And Not (strSenderDomain = "") Then
                        intWhere = 218
                        frmMailItem.strSenderEmailAddress(intCount) = LCase(Right(strSender, Len(strSender) - intSlash - Len("/CN=") + 1) & "@" & strSenderDomain)
                    Else
                        intWhere = 220
                        frmMailItem.strSenderEmailAddress(intCount) = LCase(Right(strSender, Len(strSender) - intSlash - Len("/CN=") + 1))
                    End If
                End If
                intWhere = 225
                frmMailItem.strSenderName(intCount) = objMailItem.SenderName.ToString
                intWhere = 226
                frmMailItem.strSentOn(intCount) = objMailItem.SentOn
                intWhere = 227
                If objMailItem.Subject Is Nothing Then
                    frmMailItem.strSubject(intCount) = ""
                Else
                    frmMailItem.strSubject(intCount) = objMailItem.Subject.ToString
                End If
                intWhere = 228
                frmMailItem.strTo(intCount) = objMailItem.To
            Next

            ' iAddCount tells the form how many array slots were filled.
            frmMailItem.iAddCount = intCount
            intWhere = 230

            frmMailItem.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error on cbbAddToMethod_Click: Context=" & intWhere)
        End Try
    End Sub

    ''' <summary>
    ''' The settings form opens modeless; a failure of Show is ignored.
    ''' </summary>
    Private Sub cbbSetup_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean) Handles cbbSetup.Click
        Dim frmSettingsInstance As SyreVik.frmSettings
        frmSettingsInstance = New SyreVik.frmSettings

        On Error Resume Next
        frmSettingsInstance.Show()
    End Sub

    ''' <summary>
    ''' Names and values are paired by index, so sSettingvalue needs at least as many elements as
    ''' sSettingname. The slot number comes from the lookup; with no matching server slot, iSlot
    ''' keeps -1 and the text is saved under "Defaults-1". The function returns "Success" or the
    ''' exception message.
    ''' </summary>
    Public Function fnSetDefaultSettingFromRegistry(ByVal sSettingname() As String, ByVal sSettingvalue() As String) As String
        Dim iContext As Integer
        iContext = 0
        Dim sContextInfo As String = ""

        Dim sSettings As String
        Dim iSlot As Integer

        sSettings = ""
        Dim sAllSettings As String = ""
        iSlot = -1
        Try
            sAllSettings = fnGetDefaultSettingFromRegistry("", True, iSlot)

            If sAllSettings = "notfound" Then
                fnSetDefaultSettingFromRegistry = "notfound"
                Exit Function
            End If

            sSettings = sAllSettings
            If sSettings = "" Then
                ' The header line guarantees that every entry is preceded by CRLF, which the
                ' CRLF-name-colon search depends on.
                sSettings = "Default Settings" & vbCrLf
            End If
            Dim iEntryStart As Integer
            Dim iEntryEnd As Integer
            iEntryStart = 0
            iEntryEnd = 0
            For intRow As Integer = LBound(sSettingname) To UBound(sSettingname)
                ' An existing entry is removed and then appended again, matching the name without
                ' regard to case. For "Default Settings"+CRLF+"A:1"+CRLF+"B:2"+CRLF, updating A
                ' gives iEntryStart=17 and iEntryEnd=22. Left(17) joined to Right(6) leaves
                ' "Default Settings"+CRLF+"B:2"+CRLF, and then "A:new" is added.
                iEntryStart = InStr(sSettings, vbCrLf & sSettingname(intRow) & ":", CompareMethod.Text)
                iEntryEnd = iEntryStart + Len(vbCrLf & sSettingname(intRow) & ":")
                If iEntryStart > 0 Then
                    iEntryEnd = InStr(iEntryEnd, sSettings, vbCrLf, CompareMethod.Text)
                    If iEntryEnd > 0 Then
                        sSettings = Left(sSettings, iEntryStart) & Right(sSettings, Len(sSettings) - iEntryEnd)
                    End If
                End If
                ' The pair is appended whether or not an old entry was removed, and each entry
                ' ends in CRLF, which the reader needs.
                sSettings = sSettings & sSettingname(intRow) & ":" & sSettingvalue(intRow) & vbCrLf

                ' Saving happens after each pair, so an exception part way through leaves the
                ' earlier pairs stored.
                SaveSetting("JaldaVex", "OutlookAccount", "Defaults" & iSlot, sSettings)
            Next
            fnSetDefaultSettingFromRegistry = "Success"
        Catch ex As Exception
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error from fnGetDefaultSettingFromRegistry")
            fnSetDefaultSettingFromRegistry = ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Server slots ServerFile1 to ServerFile10 are scanned. The first one equal to
    ''' CurrentOutlook\ServerName, ignoring case, supplies the defaults, and its number is returned
    ''' in iSlot. With no match, blnGetAll returns "" and a named lookup returns "notfound".
    ''' </summary>
    Public Function fnGetDefaultSettingFromRegistry(ByVal sSettingname As String, ByVal blnGetAll As Boolean, Optional ByRef iSlot As Integer = 0) As String
        'returns notfound if nothing found
        Dim sOutlookServerName As String = ""
        Dim sServerFile As String = ""
        Dim sMethodDefaults As String = ""

        Try
            ' Both GetSetting calls return "" when the value is absent.
            sOutlookServerName = GetSetting("JaldaVex", "CurrentOutlook", "ServerName", "")

            For intLoc As Integer = 1 To 10
                sServerFile = GetSetting("JaldaVex", "OutlookAccount", "ServerFile" & intLoc, "")
                ' Empty slots are skipped, so an empty ServerName never matches an unused slot.
                If Not sServerFile = "" Then
                    If sServerFile.ToUpper = sOutlookServerName.ToUpper Then
                        sMethodDefaults = GetSetting("JaldaVex", "OutlookAccount", "Defaults" & intLoc, "")
                        iSlot = intLoc
                        Exit For
                    End If
                End If
            Next

            ' Returns the whole slot text, which is "" when no slot matched.
            If blnGetAll Then
                fnGetDefaultSettingFromRegistry = sMethodDefaults
                Exit Function
            End If

            Dim iValueStart As Integer = 0
            Dim iValueEnd As Integer = 0
            ' The match is case-insensitive. For "Default Settings"+CRLF+"A:1"+CRLF and the name
            ' "a", InStr gives 17, the value starts at 17+4=21, the next CRLF is at 22, and Mid
            ' returns "1".
            iValueStart = InStr(sMethodDefaults, vbCrLf & sSettingname & ":", CompareMethod.Text)
            If iValueStart > 0 Then
                iValueStart = iValueStart + Len(vbCrLf & sSettingname & ":")
                iValueEnd = InStr(iValueStart, sMethodDefaults, vbCrLf, CompareMethod.Text)
                ' A last entry with no trailing CRLF is reported as "notfound".
                If iValueEnd > 0 Then
                    fnGetDefaultSettingFromRegistry = Mid(sMethodDefaults, iValueStart, iValueEnd - iValueStart)
                    Exit Function
                Else
                    fnGetDefaultSettingFromRegistry = "notfound"
                    Exit Function
                End If
            Else
                fnGetDefaultSettingFromRegistry = "notfound"
                Exit Function
            End If
        Catch
            ' Any exception also yields "notfound", so a failure cannot be told apart from a
            ' missing setting.
            fnGetDefaultSettingFromRegistry = "notfound"
        End Try


    End Function


End Class
