' Supplies the data loading and event handling for the form that files an email into an external
' system. Combo lists are filled through a web service select call, which returns rows in a
' DataSet and a separate status string. A record's screen URL is fetched the same way and opened
' in the browser. Grid double-clicks send the chosen row to a tab loader picked by the radio
' selection. Choosing an account loads stored credentials into the shared strDatabase, strLogin
' and strPassword fields, and every later web call passes those fields.
Imports Microsoft.Office.Interop
Imports System.Xml
Imports System.Web
Imports System.Text.RegularExpressions
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Runtime.InteropServices.Marshal
Partial Public Class frmAddToMethod
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills MyCombo with one column of sTableName, filtered by sWhere, and marks it "loaded" so
    ''' later calls skip the web call. The three activity combos also copy every value into their
    ''' follow-up counterparts, so both lists stay identical.
    ''' </summary>
    Sub subLoadCombo(ByVal MyCombo As ComboBox, ByVal sTableName As String, ByVal sField As String, ByVal sWhere As String)
        'iContext Listing:
        '10-100 = subLoadCombo
        Dim iContext As Int32 = 10
        Dim sContextInfo As String = ""

        Try
            ' Tag is set only at the end of a successful fill, so any earlier failure leaves the
            ' combo open to a retry. Clearing Tag forces a reload.
            If MyCombo.Tag = "loaded" Then Exit Sub

            Dim wsMethod As New WSS.Service
            Dim strResponse As String = ""
            Dim xDoc As New System.Xml.XmlDocument
            Dim myDataSet As New DataSet
            Dim xNodes As System.Xml.XmlNodeList

            iContext = 20
            MyCombo.Items.Clear()
            iContext = 30
            ' The follow-up partner is cleared here because the loop below appends to it row by
            ' row, and old items would otherwise be duplicated.
            If MyCombo.Name.ToUpper = "comboActivityType".ToUpper Then
                comboActivityFollowUpType.Items.Clear()
            ElseIf MyCombo.Name.ToUpper = "comboActivityStatus".ToUpper Then
                comboActivityFollowUpStatus.Items.Clear()
            ElseIf MyCombo.Name.ToUpper = "comboActivityAssignedTo".ToUpper Then
                comboActivityFollowUpAssignedTo.Items.Clear()
            End If

            iContext = 40
            Me.Cursor = Cursors.WaitCursor
            ' Rows arrive in myDataSet while strResponse carries only the status. sField is passed
            ' both as the column to select and as the final argument.
            strResponse = wsMethod.MethodAPISelect_DataSetV2(strDatabase, strLogin, strPassword, "", myDataSet, sTableName, sField, sWhere, "", "", sField)

            'Version History
            'Version 7.0.6 - Tolerance of results without <MethodAPI> tags
            iContext = 50
            ' Success is found by a literal substring search, so the exact spacing and quotes of
            ' response = "Success" matter. Any reply without that text is treated as a failure.
            If InStr(1, strResponse, "MethodAPI response = ""Success""") = 0 Then
                iContext = 60
                ' An XML failure reply has its response attribute shown. Any other text is shown
                ' whole in the Else branch.
                If Strings.Left(strResponse, Len("<?xml")) = "<?xml" Then
                    iContext = 70
                    'Try to convert stream to xml
                    xDoc.LoadXml(strResponse)
                    ' If no MethodAPI element exists, Item(0) is Nothing and reading Attributes
                    ' throws, so the Catch reports iContext 70.
                    xNodes = xDoc.GetElementsByTagName("MethodAPI")
                    Dim xAttr As System.Xml.XmlAttribute
                    For Each xAttr In xNodes.Item(0).Attributes
                        iContext = 80
                        If xAttr.Name = "response" Then
                            Me.Cursor = Cursors.Default
                            'Version 7.0.6 - Improved Error Handling for "Failure. The User account specified does not have permissions on this table."
                            'Version 7.0.7 - Improved Error Handling formatting for "Failure. The User account specified does not have permissions on this table."
                            If xAttr.Value.ToUpper.Contains("Failure. The User account specified does not have permissions on this table.".ToUpper) = True Then
                                MsgBox("The user '" & strLogin & "' does not have permission to access the '" & sTableName & "' table.  The administrator can grant this permission in Method under Customize > Users.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Insufficient user permission settings")
                            Else
                                MsgBox(xAttr.Value, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error returned from MethodAPI")
                            End If

                        End If
                    Next
                Else
                    Me.Cursor = Cursors.Default
                    MsgBox(strResponse, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error returned from MethodAPI")
                End If
                ' Every failure path returns here, before Tag is set.
                Exit Sub
            End If
            iContext = 160
            xNodes = Nothing
            xDoc = Nothing
            Dim MyRow As DataRow
            ' Each row's value becomes a string item. A DBNull value's ToString is empty, so such
            ' a row adds an empty item rather than being skipped.
            For Each MyRow In myDataSet.Tables(0).Rows
                MyCombo.Items.Add(MyRow(sField).ToString)
                If MyCombo.Name.ToUpper = "comboActivityType".ToUpper Then
                    comboActivityFollowUpType.Items.Add(MyRow(sField).ToString)
                ElseIf MyCombo.Name.ToUpper = "comboActivityStatus".ToUpper Then
                    comboActivityFollowUpStatus.Items.Add(MyRow(sField).ToString)
                ElseIf MyCombo.Name.ToUpper = "comboActivityAssignedTo".ToUpper Then
                    comboActivityFollowUpAssignedTo.Items.Add(MyRow(sField).ToString)
                End If
            Next
            Me.Cursor = Cursors.Default

            MyCombo.Tag = "loaded"

        Catch ex As Exception
            ' The wait cursor set before the web call is restored here, because an exception skips
            ' the normal reset.
            Me.Cursor = Cursors.Default
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error from subLoadCombo")
        End Try
    End Sub

    ''' <summary>
    ''' Asks the web service for the screen URL of sRecordID on the given tab and opens that URL
    ''' with the shell's default handler.
    ''' </summary>
    Sub subLoadViewInBrowser(ByVal strTabName As String, ByVal strTabLinkName As String, ByVal sRecordID As String)
        'iContext Listing:
        '10-100 = subLoadCombo
        Dim iContext As Int32 = 10
        Dim sContextInfo As String = ""

        Try
            Dim wsMethod As New WSS.Service
            Dim strResponse As String = ""
            Dim xDoc As New System.Xml.XmlDocument
            Dim strSRSURL As String = ""

            iContext = 40
            Me.Cursor = Cursors.WaitCursor
            strResponse = wsMethod.MethodAPIGetScreenURLV2(strDatabase, strLogin, strPassword, "", strTabLinkName, strTabName, sRecordID)

            'Version History
            'Version 7.0.6 - Tolerance of results without <MethodAPI> tags
            iContext = 50
            ' The same literal success test as in subLoadCombo applies here.
            If InStr(1, strResponse, "MethodAPI response = ""Success""") = 0 Then
                iContext = 60
                If Strings.Left(strResponse, Len("<?xml")) = "<?xml" Then
                    iContext = 70
                    'Try to convert stream to xml
                    xDoc.LoadXml(strResponse)
                    Dim xNodes As System.Xml.XmlNodeList
                    xNodes = xDoc.GetElementsByTagName("MethodAPI")
                    Dim xAttr As System.Xml.XmlAttribute
                    For Each xAttr In xNodes.Item(0).Attributes
                        iContext = 80
                        If xAttr.Name = "response" Then
                            Me.Cursor = Cursors.Default
                            MsgBox(xAttr.Value, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error returned from MethodAPI")
                        End If
                    Next
                Else
                    Me.Cursor = Cursors.Default
                    MsgBox(strResponse, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error returned from MethodAPI")
                End If
                Exit Sub
            End If
            'Looking for the SRSURL
            xDoc.LoadXml(strResponse)
            Dim xNodes2 As System.Xml.XmlNodeList
            xNodes2 = xDoc.GetElementsByTagName("MethodAPI")
            Dim xAttr2 As System.Xml.XmlAttribute
            For Each xAttr2 In xNodes2.Item(0).Attributes
                iContext = 80
                If xAttr2.Name = "URL" Then
                    Me.Cursor = Cursors.Default
                    strSRSURL = xAttr2.Value
                End If
            Next

            iContext = 160
            xNodes2 = Nothing
            xDoc = Nothing

            ' If the reply had no URL attribute, strSRSURL is still empty, Process.Start throws,
            ' and the Catch reports iContext 160.
            System.Diagnostics.Process.Start(strSRSURL)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error from subLoadCombo")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the row the user double-clicked, choosing the tab loader from the selected radio
    ''' value. Search options are switched by subChangeSearchOptions(True) before any loader runs.
    ''' </summary>
    Private Sub dgv1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellDoubleClick
        Try
            Dim RowIndex As Int32 = 0
            RowIndex = e.RowIndex
            ' Index -1 is the column header row, which has no record to open.
            If RowIndex = -1 Then
                Exit Sub
            End If
            Dim My_Screen As String = ""
            ' If no radio item is selected, SelectedIndex is -1 and the indexer throws, which the
            ' Catch shows as a message.
            My_Screen = CStr(radAddActivityFor.Properties.Items(radAddActivityFor.SelectedIndex).Value)
            subChangeSearchOptions(True)
            Select Case My_Screen.ToUpper
                Case "Case".ToUpper
                    ' Every branch needs cells named RecordID, FullName, Phone, Contact and
                    ' EntityType. A cell whose Value is Nothing throws on ToString. The Case and
                    ' Opportunity loaders take -1 as their last argument.
                    subLoadCasesTab(dgv1.Rows(RowIndex).Cells("RecordID").Value, dgv1.Rows(RowIndex).Cells("FullName").Value.ToString, dgv1.Rows(RowIndex).Cells("Phone").Value.ToString, dgv1.Rows(RowIndex).Cells("Contact").Value.ToString, dgv1.Rows(RowIndex).Cells("EntityType").Value.ToString, -1)
                Case "Opportunity".ToUpper
                    ' Only the Opportunity branch converts RecordID to an integer, so a
                    ' non-numeric value fails here.
                    subLoadOpportunityTab(CInt(dgv1.Rows(RowIndex).Cells("RecordID").Value.ToString), dgv1.Rows(RowIndex).Cells("FullName").Value.ToString, dgv1.Rows(RowIndex).Cells("Phone").Value.ToString, dgv1.Rows(RowIndex).Cells("Contact").Value.ToString, dgv1.Rows(RowIndex).Cells("EntityType").Value.ToString, -1)
                Case Else
                    subLoadActivityTab(dgv1.Rows(RowIndex).Cells("RecordID").Value, dgv1.Rows(RowIndex).Cells("FullName").Value.ToString, dgv1.Rows(RowIndex).Cells("Phone").Value.ToString, dgv1.Rows(RowIndex).Cells("Contact").Value.ToString, dgv1.Rows(RowIndex).Cells("EntityType").Value.ToString)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error in dgv1_CellDoubleClick")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike dgv1, this grid passes only RecordID as the last loader argument, with -1 and empty
    ''' strings for the entity details.
    ''' </summary>
    Private Sub dgv2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv2.CellDoubleClick
        Try
            Dim RowIndex As Int32 = 0
            RowIndex = e.RowIndex
            If RowIndex = -1 Then
                Exit Sub
            End If
            'For this DataGridView, we are always showing the Activities with an AssociationID and AssociationType so clicking on one in this grid should load the Entity tab available 
            Dim My_Screen As String = ""
            My_Screen = CStr(radAddActivityFor.Properties.Items(radAddActivityFor.SelectedIndex).Value)
            subChangeSearchOptions(True)
            Select Case My_Screen.ToUpper
                Case "Case".ToUpper
                    subLoadCasesTab(-1, "", "", "", "", dgv2.Rows(RowIndex).Cells("RecordID").Value)
                Case "Opportunity".ToUpper
                    subLoadOpportunityTab(-1, "", "", "", "", dgv2.Rows(RowIndex).Cells("RecordID").Value)
                ' For any screen other than Case or Opportunity, a double-click in this grid does
                ' nothing.
                Case Else

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error in dgv2_CellDoubleClick")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the chosen account among stored slots 1 to 10 and copies its login and decrypted
    ''' password into the shared connection fields.
    ''' </summary>
    Private Sub comboCompanyAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles comboCompanyAccount.SelectedIndexChanged
        'Version History:
        'Version 5.9.3 - Changed the event to SelectedIndexChanged to give a chance for the parent to auto-select without triggering the event
        'Reference 1 = Added iContext positioned Error Handling
        'Reference 2 = Adding error handling for blank Login information
        Dim iContext As Int32 = 0
        Dim sContextInfo As String = ""

        'Defined for help in logging down the issue
        Dim sLogin As String = ""
        Dim sPassword As String = ""

        'Initialize Variables
        Dim strServerFile As String = ""
        Dim iCount As Int32

        Try
            iContext = 30
            'Load the Reg File
            For iCount = 1 To 10
                iContext = 40
                strServerFile = GetSetting("JaldaVex", "OutlookAccount", "ServerFile" & iCount, "")
                ' Blank combo text never matches. The loop does not stop at a match, so if two
                ' slots store the same server file, the higher slot's credentials win. With no
                ' match, the previous credentials stay in place.
                If comboCompanyAccount.Text.Trim <> "" And comboCompanyAccount.Text.Trim = strServerFile Then
                    iContext = 50
                    sLogin = GetSetting("JaldaVex", "OutlookAccount", "Login" & iCount, "")
                    iContext = 60
                    sPassword = Encryption.DecryptText(GetSetting("JaldaVex", "OutlookAccount", "Pass" & iCount, ""))
                    strDatabase = strServerFile
                    strLogin = sLogin
                    strPassword = sPassword
                    ' The selected server is saved as the current one in the registry.
                    SaveSetting("JaldaVex", "CurrentOutlook", "ServerName", strDatabase)
                End If
            Next
            iContext = 200

        Catch ex As Exception
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error from comboCompanyAccount_DropDownClosed")
        End Try
    End Sub

    Private Sub butNewCustomerVendor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNewCustomerVendor.Click
        'Version History
        'Version 5.8.1 - iContext added to capture Error handling 
        Dim iContext As Int32 = 0
        Dim sContextInfo As String = ""
        ' The form is created outside the Try. It receives the sender at index 1 of the sender
        ' arrays, the current credentials, and a reference back to this form.
        Dim frm As New frmNewCustomerVendor
        Try
            frm.NewCustomerRecordID = -1

            frm.sNewEmailAddress = strSenderEmailAddress(1)
            frm.sNewName = strSenderName(1)
            frm.strDatabase = strDatabase
            frm.strLogin = strLogin
            frm.strPassword = strPassword

            frm.MyfrmAddToMethod = Me
            ' Show is modeless, so this form stays usable while the new customer/vendor form is
            ' open.
            frm.Show()
        Catch ex As Exception
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error from butNewCustomerVendor_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Fills defaults only into follow-up fields that are still empty, so values the user entered
    ''' survive toggling. It runs on both check and uncheck.
    ''' </summary>
    Private Sub chkActivityScheduleFollowUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActivityScheduleFollowUp.CheckedChanged
        'Version History
        'Version 6.1.5 - Added the Default FollowUp Type
        'Version 5.8.1 - iContext added to capture Error handling 
        'Version 5.4.4 - Added the Default Status
        Dim iContext As Int32 = 0
        Dim sContextInfo As String = ""
        Try

            If comboActivityFollowUpAssignedTo.Text = "" Then comboActivityFollowUpAssignedTo.Text = strLogin
            If comboActivityFollowUpStatus.Text = "" Then comboActivityFollowUpStatus.Text = "Not Started"
            ' DateAdd gives a Date seven days after the current time, and assigning it to Text
            ' converts it to a string in the current culture.
            If dtActivityFollowUpDate.Text = "" Then dtActivityFollowUpDate.Text = DateAdd(DateInterval.Day, 7, Now) 'Set the follow-up date to 7 days in the future
            'DefaultSettingsSet
            Dim clsConnect As New Connect
            Dim strDefaultSetting As String = ""
            ' "notfound" is the value this check treats as having no stored default, and in that
            ' case the type is left as it is.
            strDefaultSetting = clsConnect.fnGetDefaultSettingFromRegistry("ActivityFollowUpType", False, 0)
            If strDefaultSetting <> "notfound" And comboActivityFollowUpType.Text = "" Then comboActivityFollowUpType.Text = strDefaultSetting
        Catch ex As Exception
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error from chkActivityScheduleFollowUp_CheckedChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Toggling auto-trim rebuilds the message text through subEnterEmailIntoActivity(1). That is
    ''' the same call lblReset makes and the same index 1 used for the sender arrays.
    ''' </summary>
    Private Sub chkActivityAutoTrim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActivityAutoTrim.CheckedChanged
        Try
            subEnterEmailIntoActivity(1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error from chkActivityAutoTrim_CheckedChanged")
        End Try
    End Sub
    Private Sub lblReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReset.Click
        Try
            subEnterEmailIntoActivity(1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error from lblReset_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the text before the caret and drops the rest. With the caret at 120 in a 500-character
    ''' message, the first 120 characters remain, and then outer whitespace is trimmed.
    ''' </summary>
    Private Sub lblTrimDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTrimDown.Click
        Try
            Dim StartPosition As Int32 = txtActivityEmailMessage.SelectionStart
            txtActivityEmailMessage.Text = Strings.Left(txtActivityEmailMessage.Text, StartPosition)
            txtActivityEmailMessage.Text = Trim(txtActivityEmailMessage.Text)
            ' A value past the end of the text puts the caret at the end of whatever text remains.
            txtActivityEmailMessage.SelectionStart = 99999
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error from lblTrimDown_Click")
        End Try
    End Sub

End Class
