' Fills the search-field combo boxes and lays out the search area of the form for adding an item
' to Method, based on the record type picked in radAddActivityFor. Field lists come from the
' MethodAPIFieldListV2 web call, using the form-level strDatabase, strLogin and strPassword.
' subLoadAccountFromRegistry sets those three from the saved accounts, so it has to run before any
' field list is requested. A change of record type goes through subChangeSearchOptions, which
' reloads the second combo when the type is Case or Opportunity. Each routine records a numeric
' iContext step so its error box shows how far it got.
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors
Imports System.Xml
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports DevExpress.Utils
Partial Public Class frmAddToMethod
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads comboSearch1 with the searchable fields of the Entity table, and preselects the Email
    ''' field when it is present.
    ''' </summary>
    Public Sub subLoadComboSearch1()
        ' iContext is moved forward before each risky step and shown in the catch message, so a
        ' failure can be traced to a section of the routine.
        Dim iContext As Integer = 0
        Dim sContextInfo As String = ""

        Try
            Dim xNode As XmlNode
            Dim xNodeList As XmlNodeList
            Dim xAttribute As XmlAttribute
            Dim strFieldName As String

            iContext = 10
            Dim methodApi As SyreVik.WSS.Service = New SyreVik.WSS.Service()
            Dim result As String = ""
            Dim xmlDoc As XmlDocument = New XmlDocument()
            Dim iRowIndex As Integer

            iContext = 20
            Me.comboSearch1.Items.Clear()
            iContext = 30
            Me.comboSearch1.Sorted = True
            iContext = 40

            Me.Cursor = Cursors.WaitCursor
            ' The wait cursor covers only the web call; every exit path below also resets the
            ' cursor to Default.
            result = methodApi.MethodAPIFieldListV2(strDatabase, strLogin, strPassword, "", "Entity")
            Me.Cursor = Cursors.Default
            iContext = 50

            ' Any reply that lacks the exact Success marker text is treated as a failure, and the
            ' combo is left cleared.
            If InStr(1, result, "MethodAPI response = ""Success""") = 0 Then
                iContext = 60
                ' An error reply that is XML carries its message in the response attribute of the
                ' first MethodAPI element; any other reply is shown as raw text.
                If Microsoft.VisualBasic.Left(result, Len("<?xml")) = "<?xml" Then
                    iContext = 70
                    xmlDoc.LoadXml(result)
                    xNodeList = xmlDoc.GetElementsByTagName("MethodAPI")

                    For Each xAttribute In xNodeList.Item(0).Attributes
                        iContext = 80
                        If xAttribute.Name = "response" Then
                            Me.Cursor = Cursors.Default
                            ' The permission failure is matched case-insensitively on its message
                            ' text and replaced by a hint naming the user and the Entity table.
                            If (xAttribute.Value.ToUpper().Contains("Failure. The User account specified does not have permissions on this table.".ToUpper())) Then
                                MsgBox("The user '" + strLogin + "' does not have permission to access the 'Entity' table.  The administrator can grant this permission in Method under Customize > Users.", MsgBoxStyle.Exclamation, "Insufficient user permission settings")
                            Else
                                MsgBox(xAttribute.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                            End If
                        End If
                    Next
                Else
                    Me.Cursor = Cursors.Default
                    MsgBox(result, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                End If
                ' Leaving here keeps the combo empty but still cleared, so the earlier list is not
                ' reused.
                Exit Sub
            End If

            iContext = 100
            xmlDoc.LoadXml(result)

            iContext = 110
            ' Each Record element describes one field of the table.
            xNodeList = xmlDoc.GetElementsByTagName("Record")
            iContext = 120
            strFieldName = ""
            For iRowIndex = 0 To xNodeList.Count - 1
                iContext = 130
                ' A field is added when its DataType child is reached, using the last FieldName
                ' seen, so FieldName must come before DataType inside a Record.
                For Each xNode In xNodeList.Item(iRowIndex).ChildNodes
                    iContext = 140
                    Select Case UCase(xNode.Name)
                        Case UCase("FieldName")
                            strFieldName = xNode.InnerText
                        ' These children are matched only so they do nothing.
                        Case UCase("SupportsAdd"), UCase("SupportsEdit"), UCase("IsRequired"), UCase("MaxSize")
                        Case UCase("DataType")
                            iContext = 150
                            ' Continue For moves on to the next child node, so DateTime and
                            ' Picture fields never reach the combo. For example, a Record with
                            ' FieldName Email and DataType Text is added, while one with DataType
                            ' DateTime is not.
                            If UCase(xNode.InnerText) = "DATETIME" Then
                                Continue For
                            End If
                            If UCase(xNode.InnerText) = "PICTURE" Then
                                Continue For
                            End If
                            comboSearch1.Items.Add(strFieldName)
                            ' The comparison ignores case, so any casing of Email becomes the
                            ' selected search field.
                            If strFieldName.ToUpper() = "EMAIL" Then
                                comboSearch1.Text = strFieldName
                            End If
                    End Select
                Next
            Next
            iContext = 160
            xNodeList = Nothing
            xmlDoc = Nothing

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("iContext=" + CStr(iContext) + vbNewLine + "sContextInfo=" + sContextInfo + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "Error from subLoadComboSearch1")
        End Try
    End Sub
    ''' <summary>
    ''' Loads comboSearch2 with the fields of the Cases or Opportunity table, chosen from the record
    ''' type currently picked in radAddActivityFor.
    ''' </summary>
    Public Sub subLoadComboSearch2()
        Dim iContext As Integer = 0
        Dim sContextInfo As String = ""

        Try
            Dim xNode As XmlNode
            Dim xNodeList As XmlNodeList
            Dim xAttribute As XmlAttribute
            Dim strFieldName As String

            iContext = 10
            Dim methodApi As SyreVik.WSS.Service = New SyreVik.WSS.Service()
            Dim result As String = ""
            Dim xmlDoc As XmlDocument = New XmlDocument()
            Dim iRowIndex As Integer

            iContext = 20
            Me.comboSearch2.Items.Clear()
            iContext = 30
            Me.comboSearch2.Sorted = True
            Dim strValue As String
            Dim strTableName As String

            iContext = 20
            Me.Cursor = Cursors.WaitCursor
            ' The selected radio item's Value decides which table's fields are requested.
            strValue = CStr(Me.radAddActivityFor.Properties.Items(Me.radAddActivityFor.SelectedIndex).Value)
            Me.Cursor = Cursors.Default
            strTableName = ""
            ' The match ignores case. Any other value, such as customervendor, leaves the table
            ' name empty, and that empty name is still sent to the service.
            Select Case strValue.ToUpper
                Case "Case".ToUpper
                    strTableName = "Cases"
                Case "Opportunity".ToUpper
                    strTableName = "Opportunity"
            End Select

            result = methodApi.MethodAPIFieldListV2(strDatabase, strLogin, strPassword, "", strTableName)
            iContext = 50

            If InStr(1, result, "MethodAPI response = ""Success""") = 0 Then
                iContext = 60
                If Microsoft.VisualBasic.Left(result, Len("<?xml")) = "<?xml" Then
                    iContext = 70
                    xmlDoc.LoadXml(result)
                    xNodeList = xmlDoc.GetElementsByTagName("MethodAPI")

                    For Each xAttribute In xNodeList.Item(0).Attributes
                        iContext = 80
                        If xAttribute.Name = "response" Then
                            Me.Cursor = Cursors.Default
                            If (xAttribute.Value.ToUpper().Contains("Failure. The User account specified does not have permissions on this table.".ToUpper())) Then
                                MsgBox("The user '" + strLogin + "' does not have permission to access the '" + strTableName + "' table.  The administrator can grant this permission in Method under Customize > Users.", MsgBoxStyle.Exclamation, "Insufficient user permission settings")
                            Else
                                MsgBox(xAttribute.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                            End If
                        End If
                    Next
                Else
                    Me.Cursor = Cursors.Default
                    MsgBox(result, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                End If
                Exit Sub
            End If

            iContext = 100
            xmlDoc.LoadXml(result)

            iContext = 110
            xNodeList = xmlDoc.GetElementsByTagName("Record")
            iContext = 120
            strFieldName = ""
            For iRowIndex = 0 To xNodeList.Count - 1
                iContext = 130
                For Each xNode In xNodeList.Item(iRowIndex).ChildNodes
                    iContext = 140
                    Select Case UCase(xNode.Name)
                        Case UCase("FieldName")
                            strFieldName = xNode.InnerText
                        Case UCase("SupportsAdd"), UCase("SupportsEdit"), UCase("IsRequired"), UCase("MaxSize")
                        Case UCase("DataType")
                            iContext = 150
                            If UCase(xNode.InnerText) = "DATETIME" Then
                                Continue For
                            End If
                            If UCase(xNode.InnerText) = "PICTURE" Then
                                Continue For
                            End If
                            ' The record type is read again for each field so the right display
                            ' rules are applied.
                            strValue = CStr(Me.radAddActivityFor.Properties.Items(Me.radAddActivityFor.SelectedIndex).Value)

                            Select Case strValue.ToUpper
                                Case "Case".ToUpper
                                    ' For Case, ContactEmail becomes the default selection. For
                                    ' Opportunity, CustomerEmail is used instead.
                                    If strFieldName.ToUpper() = "CONTACTEMAIL" Then
                                        comboSearch2.Items.Add(strFieldName)
                                        comboSearch2.Text = strFieldName
                                    ElseIf strFieldName.ToUpper() = "RECORDID" Then
                                        ' RecordID is listed under a friendlier label, "Case No."
                                        ' or "Oppt. No.", rather than under its field name.
                                        comboSearch2.Items.Add("Case No.")
                                    Else
                                        comboSearch2.Items.Add(strFieldName)

                                    End If
                                Case "Opportunity".ToUpper
                                    If strFieldName.ToUpper() = "CustomerEmail".ToUpper Then
                                        comboSearch2.Items.Add(strFieldName)
                                        comboSearch2.Text = strFieldName
                                    ElseIf strFieldName.ToUpper() = "RECORDID" Then
                                        comboSearch2.Items.Add("Oppt. No.")
                                    Else
                                        comboSearch2.Items.Add(strFieldName)
                                    End If
                            End Select
                    End Select
                Next
            Next
            iContext = 160
            xNodeList = Nothing
            xmlDoc = Nothing

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("iContext=" + CStr(iContext) + vbNewLine + "sContextInfo=" + sContextInfo + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "Error from subLoadComboSearch1")
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the form for the chosen record type. With False it rearranges the search controls
    ''' and grids and hides every tab page. With True it changes only which tab pages are visible.
    ''' </summary>
    Public Sub subChangeSearchOptions(ByVal blnForShowingTabPages As Boolean)
        Dim iContext As Integer = 0
        Dim sContextInfo As String = ""

        Try
            Dim strValue As String
            Me.Cursor = Cursors.WaitCursor
            iContext = 20
            strValue = CStr(Me.radAddActivityFor.Properties.Items(Me.radAddActivityFor.SelectedIndex).Value)
            iContext = 30
            ' The comparison here is exact and lowercase, unlike the case-insensitive checks in
            ' subLoadComboSearch2. A value that matches no branch leaves the layout unchanged.
            Select Case strValue
                Case "customervendor"
                    iContext = 40
                    If Not blnForShowingTabPages Then
                        Me.txtSearch2.Enabled = False
                        Me.lblExistingCaseOpportunity.Visible = False
                        Me.dgv2.Visible = False
                        ' dgv1 grows so its bottom lines up with the bottom of the hidden dgv2.
                        ' For example, with dgv1.Top 100, dgv2.Top 300 and dgv2.Height 150,
                        ' dgv1.Height becomes 350, ending at 450.
                        Me.dgv1.Height = Me.dgv2.Top - Me.dgv1.Top + Me.dgv2.Height
                        Me.lblNewActivity.Text = "New Activity (double-click to choose):"
                        Me.XtraTabPageActivityDetails.PageVisible = False
                        Me.XtraTabPageCase.PageVisible = False
                        Me.XtraTabPageOpportunity.PageVisible = False
                    Else
                        ' With True, Activity Details is always visible, and only the tab for the
                        ' chosen type is shown beside it.
                        Me.XtraTabPageActivityDetails.PageVisible = True
                        Me.XtraTabPageCase.PageVisible = False
                        Me.XtraTabPageOpportunity.PageVisible = False
                    End If
                Case "case"
                    iContext = 50
                    If Not blnForShowingTabPages Then
                        Me.txtSearch2.Enabled = True
                        Me.lblSearchField2.Text = "in Case field:"
                        ' The field list is reloaded each time because Case and Opportunity use
                        ' different tables.
                        subLoadComboSearch2()
                        ' dgv1 is shortened to end 5 pixels above the label for existing records.
                        ' For example, with the label at Top 280 and dgv1.Top 100, the height
                        ' becomes 175.
                        Me.dgv1.Height = Me.lblExistingCaseOpportunity.Top - Me.dgv1.Top - 5
                        Me.dgv2.Visible = True
                        ' Clearing the data source stops results from the previous type staying in
                        ' dgv2.
                        Me.dgv2.DataSource = Nothing
                        Me.lblExistingCaseOpportunity.Visible = True
                        Me.lblNewActivity.Text = "New Case (double-click to choose):"
                        Me.lblExistingCaseOpportunity.Text = "Existing Case (double-click to choose):"
                        Me.XtraTabPageActivityDetails.PageVisible = False
                        Me.XtraTabPageCase.PageVisible = False
                        Me.XtraTabPageOpportunity.PageVisible = False
                    Else
                        Me.XtraTabPageActivityDetails.PageVisible = True
                        Me.XtraTabPageCase.PageVisible = True
                        Me.XtraTabPageOpportunity.PageVisible = False
                    End If
                Case "opportunity"
                    iContext = 60
                    If Not blnForShowingTabPages Then
                        Me.txtSearch2.Enabled = True
                        Me.lblSearchField2.Text = "in Opportunity field:"
                        subLoadComboSearch2()
                        Me.dgv1.Height = Me.lblExistingCaseOpportunity.Top - Me.dgv1.Top - 5
                        Me.dgv2.Visible = True
                        Me.dgv2.DataSource = Nothing
                        Me.lblExistingCaseOpportunity.Visible = True
                        Me.lblNewActivity.Text = "New Opportunity (double-click to choose):"
                        Me.lblExistingCaseOpportunity.Text = "Existing Opportunity (double-click to choose):"
                        Me.XtraTabPageActivityDetails.PageVisible = False
                        Me.XtraTabPageCase.PageVisible = False
                        Me.XtraTabPageOpportunity.PageVisible = False
                    Else
                        Me.XtraTabPageActivityDetails.PageVisible = True
                        Me.XtraTabPageCase.PageVisible = False
                        Me.XtraTabPageOpportunity.PageVisible = True
                    End If
            End Select
            iContext = 70
            ' The second search row is enabled or disabled as a unit, following txtSearch2.
            Me.comboSearch2.Enabled = Me.txtSearch2.Enabled
            Me.lblSearchField2.Enabled = Me.txtSearch2.Enabled
            Me.lblSearchText2.Enabled = Me.txtSearch2.Enabled
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("iContext=" + CStr(iContext) + vbNewLine + "sContextInfo=" + sContextInfo + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "Error from subChangeSearchOptions")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the settings dialog modally and then reloads the saved accounts, so any changes made
    ''' there take effect on this form.
    ''' </summary>
    Private Sub butSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSettings.Click
        Dim iContext As Integer
        Dim sContextInfo As String

        Dim frmSettingsInstance As frmSettings

        iContext = 0
        sContextInfo = ""
        frmSettingsInstance = New frmSettings()
        Try
            frmSettingsInstance.ShowDialog()
            frmSettingsInstance.Dispose()
            subLoadAccountFromRegistry()
        Catch ex As Exception
            MsgBox("iContext=" + CStr(iContext) + vbNewLine + "sContextInfo=" + sContextInfo + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "Error from butSettings_Click")
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds comboCompanyAccount from up to ten saved account slots. When the remembered current
    ''' server is found, it copies that slot's server name, login and decrypted password into the
    ''' form-level fields used by the web calls.
    ''' </summary>
    Public Sub subLoadAccountFromRegistry()
        Dim iContext As Integer
        Dim strServerFile As String
        Dim strLogin As String
        Dim sContextInfo As String
        Dim strPassword As String
        Dim strServerName As String
        Dim strSelectedServer As String
        Dim i As Integer
        Dim strScrambledPassword As String

        strServerFile = ""
        strSelectedServer = ""
        strServerName = ""
        strLogin = ""
        strPassword = ""
        iContext = 0
        sContextInfo = ""
        Try
            iContext = 10
            Me.comboCompanyAccount.Items.Clear()
            Me.comboCompanyAccount.Sorted = True
            Me.comboCompanyAccount.Text = ""
            iContext = 20
            ' This value comes from the CurrentOutlook section and names the account to select. If
            ' it is empty or matches no slot, the form-level credentials keep their previous
            ' values.
            strSelectedServer = Microsoft.VisualBasic.GetSetting("JaldaVex", "CurrentOutlook", "ServerName", "")
            iContext = 30
            ' The slots are numbered 1 to 10, and a slot with an empty ServerFile value is
            ' skipped.
            For i = 1 To 10
                iContext = 40
                strServerName = Microsoft.VisualBasic.GetSetting("JaldaVex", "OutlookAccount", "ServerFile" & i, "")
                If strServerName <> "" Then
                    iContext = 50
                    strLogin = Microsoft.VisualBasic.GetSetting("JaldaVex", "OutlookAccount", "Login" & i, "")

                    iContext = 60
                    strScrambledPassword = Microsoft.VisualBasic.GetSetting("JaldaVex", "OutlookAccount", "Pass" & i, "")
                    ' Passwords are stored scrambled and are passed through Encryption.DecryptText
                    ' before use.
                    strPassword = Encryption.DecryptText(strScrambledPassword)
                    iContext = 80
                    Me.comboCompanyAccount.Items.Add(strServerName)
                    iContext = 90
                    ' The match ignores case. If two slots share the matching name, both are
                    ' listed and the later slot's credentials win.
                    If strServerName.ToUpper() = strSelectedServer.ToUpper() Then
                        iContext = 100
                        Me.comboCompanyAccount.Text = strServerName
                        strDatabase = strServerName
                        ' The local strLogin and strPassword hide the form fields of the same
                        ' name, so Me. is needed to assign the fields.
                        Me.strLogin = strLogin
                        Me.strPassword = strPassword
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox("iContext=" + CStr(iContext) + vbNewLine + "sContextInfo=" + sContextInfo + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "Error from subLoadAccountFromRegistry")
        End Try
    End Sub
    Private Sub comboCompanyAccount_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboCompanyAccount.DropDownClosed

    End Sub

    ''' <summary>
    ''' Closes the form without adding anything.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim iContext As Integer
        Dim sContextInfo As String

        iContext = 0
        sContextInfo = ""
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox("iContext=" + CStr(iContext) + vbNewLine + "sContextInfo=" + sContextInfo + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "Error from btnCancel_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Each change of record type rebuilds the search layout through the False path of
    ''' subChangeSearchOptions.
    ''' </summary>
    Private Sub radAddActivityFor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAddActivityFor.SelectedIndexChanged
        subChangeSearchOptions(False)
    End Sub

End Class
