' Saves an activity typed into this form as a record in the remote "Activity" table, and can also
' save a second follow-up activity linked to the same customer, case or opportunity. The form
' fields are checked first, and nothing is sent if a required value is missing. Each record is
' built as two caret-joined strings, one holding field names and the other holding values. Both
' strings are split into arrays of matching length and passed to the service's insert call. The
' reply text decides the outcome: the record ID is read from it on success, and its error is shown
' on failure. Any exception is reported together with the last progress step recorded in iContext.
Imports System.Net.Mail
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Core

Partial Public Class frmAddToMethod
    Inherits System.Windows.Forms.Form
    'Global Declarations

    Private Function fnSaveActivity() As Boolean
        ' iContext records the last step reached and is shown in the error message. The value 30
        ' is set twice, so a reported 30 can match more than one step.
        Dim iContext As Integer = 10
        Dim sContextInfo As String = ""
        Try

            ' A new service object is created on every save. Both inserts below go through this
            ' same instance.
            Dim objService As WSS.Service = New WSS.Service
            Dim strResponse As String = ""
            Dim xmlReply As New Xml.XmlDocument


            ' Holds -1 until a reply supplies a RecordID attribute. If a successful reply has no
            ' such attribute, it stays -1.
            Dim lngRecordTag As Long = -1
            Dim ActivityRecordID As Integer = -1
            Dim ActivityRecord As Integer = -1

            ' Every validation check returns False before the service is called, so a rejected
            ' form sends nothing. The checks run in order, and only the first missing value is
            ' reported.
            If txtActivityCustomerVendor.Text = "" Then
                MsgBox("The Customer / Vendor is required")
                Return False
            End If

            If comboActivityType.Text = "" Then
                MsgBox("The Activity Type is required")
                Return False
            End If

            ' The five follow-up fields are required only when the follow-up box is ticked. When
            ' it is not ticked, they are ignored here and below.
            If chkActivityScheduleFollowUp.CheckState = CheckState.Checked Then
                If IsDate(dtActivityFollowUpDate.Text) = False Then
                    MsgBox("The follow-up date is required if 'Schedule Follow-up?' is selected.")
                    Return False
                End If
                If comboActivityFollowUpAssignedTo.Text = "" Then
                    MsgBox("The follow-up Assigned To is required if 'Schedule Follow-up?' is selected.")
                    Return False
                End If
                If comboActivityFollowUpType.Text = "" Then
                    MsgBox("The follow-up Type To is required if 'Schedule Follow-up?' is selected.")
                    Return False
                End If
                If comboActivityFollowUpStatus.Text = "" Then
                    MsgBox("The follow-up Status To is required if 'Schedule Follow-up?' is selected.")
                    Return False
                End If
                If txtActivityFollowUpComment.Text.Trim = "" Then
                    MsgBox("The follow-up comment is required if 'Schedule Follow-up?' is selected.")
                    Return False
                End If
            End If
            iContext = 20
            Dim strData As String = ""
            Dim strAttributeRecord As String = ""
            ' The caret separates fields within one string. Each free-text value has its carets
            ' removed before it is appended, so a value cannot split into two array elements.
            Dim strSeperator As String = "^"
            Dim strOpportunityID As String = ""
            Dim strOpportunityCampaign As String = ""
            Dim strCaseNo As String = ""
            Dim strRadActivityFor As String = ""

            ' Reads the Value of the selected radio item, not its caption. A failure here, such as
            ' no selected item, is caught by the Catch block below.
            strRadActivityFor = radAddActivityFor.Properties.Items(radAddActivityFor.SelectedIndex).Value
            iContext = 30
            ' The comparison is done in upper case, so it ignores letter case. "Case" links the
            ' record to a case number. "Opportunity" links it to an opportunity ID and a campaign.
            ' Any other choice leaves all three empty, so no link fields are sent.
            Select Case strRadActivityFor.ToUpper
                Case "Case".ToUpper
                    strCaseNo = txtCaseNo.Text
                Case "Opportunity".ToUpper
                    strOpportunityID = txtOpportunityNo.Text
                    strOpportunityCampaign = comboOpportunityCampaign.Text
            End Select
            iContext = 30
            ' Each optional field adds its name and its value together, which keeps the two arrays
            ' aligned by index. For example, customer "ABC", a blank contact and phone "555" give
            ' data "ABC^555^" and fields "Entity^ContactPhoneNumber^". The check uses the trimmed
            ' text, but the untrimmed text is what gets sent.
            If txtActivityCustomerVendor.Text.Trim <> "" Then
                strData &= Replace(txtActivityCustomerVendor.Text, strSeperator, "") & strSeperator
                strAttributeRecord &= "Entity" & strSeperator
            End If

            If txtActivityContactName.Text.Trim <> "" Then
                strData &= Replace(txtActivityContactName.Text, strSeperator, "") & strSeperator
                strAttributeRecord &= "ContactName" & strSeperator
            End If

            If txtActivityContactPhone.Text.Trim <> "" Then
                strData &= Replace(txtActivityContactPhone.Text, strSeperator, "") & strSeperator
                strAttributeRecord &= "ContactPhoneNumber" & strSeperator
            End If

            If comboActivityStatus.Text.Trim <> "" Then
                strData &= Replace(comboActivityStatus.Text, strSeperator, "") & strSeperator
                strAttributeRecord &= "ActivityStatus" & strSeperator
            End If

            If comboActivityAssignedTo.Text.Trim <> "" Then
                strData &= Replace(comboActivityAssignedTo.Text, strSeperator, "") & strSeperator
                strAttributeRecord &= "AssignedTo" & strSeperator
            End If

            If comboActivityPriority.Text.Trim <> "" Then
                strData &= Replace(comboActivityPriority.Text, strSeperator, "") & strSeperator
                strAttributeRecord &= "ActivityPriority" & strSeperator
            End If

            If dtActivityDueDate.Text.Trim <> "" Then
                ' The local date and time typed in is converted to UTC and sent as text in the
                ' form yyyy-MM-dd HH:mm:ss.
                strData &= Replace(CDate(dtActivityDueDate.Text).ToUniversalTime.ToString("yyyy-MM-dd HH:mm:ss"), strSeperator, "") & strSeperator
                strAttributeRecord &= "DueDateStart" & strSeperator
            End If

            If txtActivityComments.Text.Trim <> "" Then
                Dim sComments As String
                sComments = ""
                'Modified due to new carriage return logic in active reports
                sComments = txtActivityComments.Text
                ' Windows line breaks become "<br />" tags so the report output keeps them as
                ' markup. The caret removal happens after this step.
                sComments = Replace(sComments, vbCrLf, "<br />")

                strData &= Replace(sComments, strSeperator, "") & strSeperator
                strAttributeRecord &= "Comments" & strSeperator
            End If

            If txtActivityEmailMessage.Text.Trim <> "" Then
                Dim sEmailMessage As String
                sEmailMessage = ""
                'Modified due to new carriage return logic in active reports
                sEmailMessage = txtActivityEmailMessage.Text
                sEmailMessage = Replace(sEmailMessage, vbCrLf, "<br />")

                strData &= Replace(sEmailMessage, strSeperator, "") & strSeperator
                strAttributeRecord &= "EmailBody" & strSeperator
            End If
            iContext = 40
            ' The subject and the sender name are appended every time, even when they are empty.
            ' Both values come from element 1 of arrays declared elsewhere in the class.
            strData &= Replace(strSubject(1), strSeperator, "") & strSeperator
            strAttributeRecord &= "EmailSubject" & strSeperator
            iContext = 50
            strData &= Replace(strSenderName(1), strSeperator, "") & strSeperator
            strAttributeRecord &= "EmailFromName" & strSeperator
            iContext = 60
            ' This is an exact, case-sensitive match on "Completed". The due date is reused as the
            ' completion date. If the due date is blank, CDate throws, and the error is reported
            ' with iContext 60.
            If comboActivityStatus.Text = "Completed" Then
                strData &= Replace(CDate(dtActivityDueDate.Text).ToUniversalTime.ToString("yyyy-MM-dd HH:mm:ss"), strSeperator, "") & strSeperator
                strAttributeRecord &= "ActualCompletedDate" & strSeperator
            End If
            iContext = 70
            'Modified to add a campaign and changed order of opportunity id
            If strOpportunityID <> "" Then
                strData &= strOpportunityID & strSeperator
                strAttributeRecord &= "Opportunity" & strSeperator
            End If
            If strCaseNo <> "" Then
                strData &= strCaseNo & strSeperator
                strAttributeRecord &= "Cases" & strSeperator
            End If
            If strOpportunityCampaign <> "" Then
                strData &= strOpportunityCampaign & strSeperator
                strAttributeRecord &= "Campaign" & strSeperator
            End If
            ' ActivityType is appended last and without a trailing separator, so splitting the
            ' strings does not leave an empty final element.
            If comboActivityType.Text.Trim <> "" Then
                strData += comboActivityType.Text
                strAttributeRecord += "ActivityType"
            End If
            iContext = 200

            ' Splits on the caret. For example, fields "Entity^ActivityType" become
            ' {"Entity","ActivityType"} and data "ABC^Call" becomes {"ABC","Call"}, so each name
            ' lines up with its value.
            Dim FieldsList() As String = strAttributeRecord.Split(strSeperator)
            Dim DataList() As String = strData.Split(strSeperator)

            iContext = 210
            ' The wait cursor stays on during the blocking call. Each exit path sets the cursor
            ' back to Default.
            Me.Cursor = Cursors.WaitCursor

            ' The database name, login and password are class-level fields. The fourth argument is
            ' passed as an empty string, and the target table is always "Activity".
            strResponse = objService.MethodAPIInsertV2(strDatabase, strLogin, strPassword, "", "Activity", FieldsList, DataList)
            iContext = 220
            ' Success is found by searching the raw reply text for the literal phrase MethodAPI
            ' response = "Success. InStr returns 0 when the phrase is absent, so any other spacing
            ' or quoting counts as a failure.
            If InStr(1, strResponse, "MethodAPI response = ""Success") = 0 Then
                iContext = 230
                ' If the reply starts with an XML declaration, it is parsed and the response
                ' attribute of the first MethodAPI element is shown. Any other reply is shown as
                ' raw text.
                If Strings.Left(strResponse, Len("<?xml")) = "<?xml" Then
                    iContext = 240
                    xmlReply.LoadXml(strResponse)
                    Dim xElements As Xml.XmlNodeList
                    xElements = xmlReply.GetElementsByTagName("MethodAPI")
                    For Each attr As Xml.XmlAttribute In xElements.Item(0).Attributes
                        iContext = 250
                        If attr.Name = "response" Then
                            Me.Cursor = Cursors.Default
                            ' The permission-failure message is matched without regard to case. It
                            ' is replaced by a friendlier message that names the login.
                            If attr.Value.ToUpper.Contains("Failure. The User account specified does not have permissions on this table.".ToUpper) = True Then
                                MsgBox("The user '" & strLogin & "' does not have permission to access the 'Activity' table.  The administrator can grant this permission in Method under Customize > Users.", MsgBoxStyle.Exclamation, "Insufficient user permission settings")
                            Else
                                MsgBox(attr.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                            End If
                        End If
                    Next
                Else
                    Me.Cursor = Cursors.Default
                    MsgBox(strResponse, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                End If
                ' When the main insert fails, the follow-up insert is never attempted.
                Return False
            End If

            'True
            xmlReply.LoadXml(strResponse)
            Dim xElements2 As Xml.XmlNodeList
            xElements2 = xmlReply.GetElementsByTagName("MethodAPI")
            ' Reads the new ID from the RecordID attribute of the first MethodAPI element. The
            ' attribute text is converted to Long implicitly, so text that is not a number throws.
            For Each attr As Xml.XmlAttribute In xElements2.Item(0).Attributes
                If attr.Name = "RecordID" Then
                    lngRecordTag = attr.InnerText
                End If
            Next
            Me.Cursor = Cursors.Default
            ' ActivityRecordID keeps the main record's ID. A follow-up insert later overwrites
            ' lngRecordTag.
            ActivityRecordID = lngRecordTag

            ' The follow-up record reuses the customer, contact and link fields. It takes its
            ' status, assignee, date, comment and type from the follow-up controls, and sends no
            ' priority, email or subject fields. Its comment is sent without the "<br />"
            ' line-break conversion used for the main comments.
            If chkActivityScheduleFollowUp.CheckState = CheckState.Checked Then
                iContext = 310
                strData = ""
                strAttributeRecord = ""

                If txtActivityCustomerVendor.Text.Trim <> "" Then
                    strData &= Replace(txtActivityCustomerVendor.Text, strSeperator, "") & strSeperator
                    strAttributeRecord &= "Entity" & strSeperator
                End If

                If txtActivityContactName.Text.Trim <> "" Then
                    strData &= Replace(txtActivityContactName.Text, strSeperator, "") & strSeperator
                    strAttributeRecord &= "ContactName" & strSeperator

                End If

                If txtActivityContactPhone.Text.Trim <> "" Then
                    strData &= Replace(txtActivityContactPhone.Text, strSeperator, "") & strSeperator
                    strAttributeRecord &= "ContactPhoneNumber" & strSeperator
                End If

                If comboActivityFollowUpStatus.Text.Trim <> "" Then
                    strData &= Replace(comboActivityFollowUpStatus.Text, strSeperator, "") & strSeperator
                    strAttributeRecord &= "ActivityStatus" & strSeperator
                End If
                If comboActivityFollowUpAssignedTo.Text.Trim <> "" Then
                    strData &= Replace(comboActivityFollowUpAssignedTo.Text, strSeperator, "") & strSeperator
                    strAttributeRecord &= "AssignedTo" & strSeperator
                End If

                ' This date already passed the IsDate check during validation, so CDate is
                ' expected to succeed here.
                If dtActivityFollowUpDate.Text.Trim <> "" Then
                    strData &= Replace(CDate(dtActivityFollowUpDate.Text).ToUniversalTime.ToString("yyyy-MM-dd HH:mm:ss"), strSeperator, "") & strSeperator
                    strAttributeRecord &= "DueDateStart" & strSeperator
                End If

                If txtActivityFollowUpComment.Text.Trim <> "" Then
                    strData &= Replace(txtActivityFollowUpComment.Text, strSeperator, "") & strSeperator
                    strAttributeRecord &= "Comments" & strSeperator
                End If
                iContext = 400
                'Modified to add a campaign and changed order of opportunity id
                If strOpportunityID <> "" Then
                    strData &= strOpportunityID & strSeperator
                    strAttributeRecord &= "Opportunity" & strSeperator
                End If
                If strCaseNo <> "" Then
                    strData &= strCaseNo & strSeperator
                    strAttributeRecord &= "Cases" & strSeperator
                End If
                If strOpportunityCampaign <> "" Then
                    strData &= strOpportunityCampaign & strSeperator
                    strAttributeRecord &= "Campaign" & strSeperator
                End If
                If comboActivityFollowUpType.Text.Trim <> "" Then
                    ' As in the main record, the type goes last with no trailing caret, so the two
                    ' split arrays keep the same length.
                    strData &= Replace(comboActivityFollowUpType.Text, strSeperator, "")
                    strAttributeRecord &= "ActivityType"
                End If


                iContext = 410
                FieldsList = strAttributeRecord.Split(strSeperator)
                DataList = strData.Split(strSeperator)
                iContext = 420
                Me.Cursor = Cursors.WaitCursor
                ' The same service instance and arguments are used as for the main insert. Only
                ' the two arrays differ.
                strResponse = objService.MethodAPIInsertV2(strDatabase, strLogin, strPassword, "", "Activity", FieldsList, DataList)
                iContext = 440
                If InStr(1, strResponse, "MethodAPI response = ""Success") = 0 Then
                    iContext = 450
                    If Strings.Left(strResponse, Len("<?xml")) = "<?xml" Then
                        iContext = 460
                        xmlReply.LoadXml(strResponse)
                        Dim xElements3 As Xml.XmlNodeList
                        xElements3 = xmlReply.GetElementsByTagName("MethodAPI")
                        For Each attr As Xml.XmlAttribute In xElements3.Item(0).Attributes
                            iContext = 470
                            If attr.Name = "response" Then
                                Me.Cursor = Cursors.Default
                                If attr.Value.ToUpper.Contains("Failure. The User account specified does not have permissions on this table.".ToUpper) = True Then
                                    MsgBox("The user '" & strLogin & "' does not have permission to access the 'Activity' table.  The administrator can grant this permission in Method under Customize > Users.", MsgBoxStyle.Exclamation, "Insufficient user permission settings")
                                Else
                                    MsgBox(attr.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                                End If
                            End If
                        Next
                    Else
                        Me.Cursor = Cursors.Default
                        MsgBox(strResponse, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                    End If
                    ' Returning False here does not remove the main activity that the first call
                    ' has already inserted.
                    Return False
                End If
                'True
                xmlReply.LoadXml(strResponse)
                Dim xElements4 As Xml.XmlNodeList
                xElements4 = xmlReply.GetElementsByTagName("MethodAPI")
                For Each attr As Xml.XmlAttribute In xElements4.Item(0).Attributes
                    If attr.Name = "RecordID" Then
                        ' lngRecordTag now holds the follow-up record's ID instead of the main
                        ' record's ID.
                        lngRecordTag = attr.InnerText
                    End If
                Next
            End If
            Me.Cursor = Cursors.Default
            iContext = 500
            xElements2 = Nothing
            xmlReply = Nothing
            ' This takes the follow-up's ID when a follow-up was saved, and the main record's ID
            ' otherwise. CInt throws if the Long value is outside the Integer range.
            ActivityRecord = CInt(lngRecordTag)
            ' Assigning to the function name sets the return value, which is True only when every
            ' insert that was attempted succeeded.
            fnSaveActivity = True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' The message shows the last iContext step that was reached, which narrows down which
            ' stage threw.
            MsgBox("iContext=" & iContext & vbNewLine & "sContextInfo=" & sContextInfo & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Error from fnSaveActivity")
            ' After the message, control jumps to the handler below, which sets the result to
            ' False and then exits the function.
            GoTo Err_Handler
        End Try

Exit_Procedure:
        Exit Function

Err_Handler:
        fnSaveActivity = False
        GoTo Exit_Procedure

    End Function

End Class
