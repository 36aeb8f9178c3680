Imports Microsoft.Office.Core
Imports Microsoft.Win32
Imports Outlook = Microsoft.Office.Interop.Outlook

''' <summary>
''' Settings, the Outlook stand-in host and the CRM stand-in's seed account, shared by the tests.
''' </summary>
Public Module TestSupport
    ''' <summary>The CRM stand-in's address; tests/run.sh starts it there.</summary>
    Public ReadOnly ServiceUrl As String = If(Environment.GetEnvironmentVariable("CRM_SERVICE_URL"), "http://127.0.0.1:8731/Service.asmx")
    Public Const Account As String = "democo"
    Public Const Login As String = "demo"
    Public Const Password As String = "demo123"
    Public Const AddInKey As String = "Software\Microsoft\Office\Outlook\Addins\VelnoRex.Connect"

    ''' <summary>Forgets every setting of the add-in and points it at the stand-in service.</summary>
    Public Sub ClearSettings()
        Try
            DeleteSetting("JaldaVex")
        Catch ex As ArgumentException
        End Try
        SaveSetting("JaldaVex", "Service", "Url", ServiceUrl)
    End Sub

    ''' <summary>Saves the seed account as preset 1 and makes it current, as Settings does.</summary>
    Public Sub UseAccount(Optional ByVal strPassword As String = Password)
        SaveSetting("JaldaVex", "OutlookAccount", "ServerFile1", Account)
        SaveSetting("JaldaVex", "OutlookAccount", "Login1", Login)
        SaveSetting("JaldaVex", "OutlookAccount", "Pass1", SyreVik.Encryption.EncryptText(strPassword))
        SaveSetting("JaldaVex", "CurrentOutlook", "ServerName", Account)
    End Sub

    ''' <summary>A text unique to this run, so records made by one test don't show in another's search.</summary>
    Public Function Unique(ByVal strPrefix As String) As String
        Return strPrefix & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>Inserts a record through the add-in's own SOAP client and returns its RecordID.</summary>
    Public Function Insert(ByVal strTable As String, ByVal aFields() As String, ByVal aValues() As String) As Integer
        Dim oDoc As New Xml.XmlDocument
        oDoc.LoadXml(New SyreVik.WSS.Service().MethodAPIInsertV2(Account, Login, Password, "", strTable, aFields, aValues))
        Return CInt(oDoc.GetElementsByTagName("MethodAPI")(0).Attributes("RecordID").Value)
    End Function

    Public Function AddCustomer(ByVal strName As String, ByVal strEmail As String) As Integer
        Return Insert("Customer", {"Name", "Email", "Contact", "Phone", "IsActive"}, {strName, strEmail, "Contact " & strName, "555-0100", "True"})
    End Function

    ''' <summary>Selects rows through the add-in's own SOAP client.</summary>
    Public Function SelectRows(ByVal strTable As String, ByVal strFields As String, ByVal strWhere As String) As DataTable
        Dim ds As New DataSet
        Call New SyreVik.WSS.Service().MethodAPISelect_DataSetV2(Account, Login, Password, "", ds, strTable, strFields, strWhere, "", "", "RecordID")
        Return ds.Tables(0)
    End Function

    ''' <summary>Registers the add-in as its installer does, with or without WriteDiagnostics.</summary>
    Public Sub RegisterAddIn(Optional ByVal blnDiagnostics As Boolean = False)
        Dim oKey As RegistryKey = Registry.CurrentUser.CreateSubKey(AddInKey)
        oKey.SetValue("LoadBehavior", 3)
        If blnDiagnostics Then
            oKey.SetValue("WriteDiagnostics", "")
        Else
            oKey.DeleteValue("WriteDiagnostics", False)
        End If
        oKey.Close()
    End Sub

    Public Function NewMail(ByVal strSenderAddress As String, Optional ByVal strBody As String = "Hello") As Outlook.MailItem
        Dim oMail As New Outlook.MailItem
        oMail.SenderEmailAddress = strSenderAddress
        oMail.SenderName = "Sender " & strSenderAddress
        oMail.Subject = "Subject from " & strSenderAddress
        oMail.Body = strBody
        oMail.HTMLBody = "<p>" & strBody & "</p>"
        oMail.To = "me@example.test"
        oMail.SentOn = Now
        oMail.ReceivedTime = Now
        Return oMail
    End Function

    ''' <summary>Outlook with these mails in its Inbox and the add-in loaded by its ProgID.</summary>
    Public Function StartOutlook(ByVal ParamArray aMails() As Outlook.MailItem) As Outlook.Application
        Dim oApp As New Outlook.Application
        oApp.Inbox.Items.AddRange(aMails)
        oApp.ActiveExplorer.Display()
        oApp.LoadAddIn("VelnoRex.Connect")
        Return oApp
    End Function

    Public Function ToolbarButton(ByVal oApp As Outlook.Application, ByVal strTag As String) As CommandBarButton
        Return oApp.ActiveExplorer.CommandBars.Item("VelnoRex").FindControl(Tag:=strTag)
    End Function

    ''' <summary>Selects the mails and clicks "Add to VelnoRex...", as the user does; gives the form it opened.</summary>
    Public Function OpenAddForm(ByVal oApp As Outlook.Application, ByVal ParamArray aMails() As Outlook.MailItem) As SyreVik.frmAddToMethod
        oApp.ActiveExplorer.SelectMails(aMails)
        ToolbarButton(oApp, "OutlookSyreVikAddToMethod").Execute()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of SyreVik.frmAddToMethod)().LastOrDefault()
    End Function

    ''' <summary>Raises the grid's CellDoubleClick for a row, as the user's double-click does.</summary>
    Public Sub DoubleClickRow(ByVal oGrid As DataGridView, ByVal intRow As Integer)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oGrid, {New DataGridViewCellEventArgs(0, intRow)})
        Application.DoEvents()
    End Sub

    Public Sub CloseForms()
        For Each oForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            oForm.Close()
            oForm.Dispose()
        Next
        Application.DoEvents()
    End Sub
End Module
