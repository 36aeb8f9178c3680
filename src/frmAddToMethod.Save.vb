' Sends what the user entered on this form to a remote web service, which inserts or updates an
' Opportunity or Cases record. The click handler of btnAddToVelnoRex picks a save routine from the
' selected option and runs it. It then calls fnSaveActivity, stores the chosen combo values
' through a Connect object and closes the form. Both save functions build a caret-separated string
' of field names and a matching string of values, split them into parallel arrays, and call
' MethodAPIInsertV2 when the record number box is empty or MethodAPIUpdateV2 otherwise. A success
' reply yields a RecordID that is written back into the number box. Any failure is shown in a
' message box and makes the function return False.
Imports System.Xml

Partial Public Class frmAddToMethod
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the opportunity fields, builds parallel field and value arrays and inserts or
    ''' updates the Opportunity record. It returns True only after a success reply has been read;
    ''' validation failures, error replies and exceptions all return False after showing a message.
    ''' </summary>
    Private Function fnSaveOpportunity() As Boolean


        ' iContext marks how far the function got and is shown by the Catch block, so a failure
        ' during the web call reports 210 and one while reading the RecordID reports 220.
        Dim iContext As Integer = 10
        Dim sContextInfo As String = ""
        ' Every field value has this caret removed before it is added, so a typed "A^B" is sent as
        ' "AB" and splitting cannot shift values against their field names.
        Dim strInsertFieldSeparator As String = "^"
        Dim aInsertFields(), aInsertValues() As String ' string arrays used to pass the fields and values
        Dim dblExpectedRevenue As Double
        Dim xAttr As XmlAttribute
        Dim nodeList As XmlNodeList

        Dim iRecordID As Long ' Record ID, in case of choosing to save a new record
        Dim strFieldList, strValueList As String

        Try

            Dim ws As WSS.Service = New WSS.Service
            Dim strMethodAPIReturnXML As String = ""
            Dim xdoc As XmlDocument = New XmlDocument

            iRecordID = -1

            ' Each missing required value stops the save before any field is built or any web call
            ' is made, and the message names the field that is needed.
            If txtOpportunityName.Text = "" Then
                MsgBox("The Opportunity Name is required")
                Return False
            End If

            If comboOpportunityStage.Text = "" Then
                MsgBox("The Opportunity Stage is required")
                Return False
            End If

            If comboOpportunityAssignedTo.Text = "" Then
                MsgBox("The Opportunity Assigned To is required")
                Return False
            End If

            iContext = 20

            strFieldList = ""
            strValueList = ""

            iContext = 30

            ' Field "Name" is required
            If txtOpportunityName.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(txtOpportunityName.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "Name" & strInsertFieldSeparator
            End If
            If comboOpportunityAssignedTo.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(comboOpportunityAssignedTo.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "AssignedTo" & strInsertFieldSeparator
            End If
            If comboOpportunityStage.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(comboOpportunityStage.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "OpportunityStage" & strInsertFieldSeparator
            End If

            ' The displayed close date is parsed with CDate, shifted from local time to UTC and
            ' written as "yyyy-MM-dd HH:mm:ss"; at UTC+2 a local 14:30 is sent as 12:30.
            If dtOpportunityCloseDate.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(CDate(dtOpportunityCloseDate.Text).ToUniversalTime.ToString("yyyy-MM-dd HH:mm:ss"), strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "CloseDate" & strInsertFieldSeparator
            End If
            If comboOpportunityCampaign.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(comboOpportunityCampaign.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "Campaign" & strInsertFieldSeparator
            End If

            If comboOpportunityType.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(comboOpportunityType.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "OpportunityType" & strInsertFieldSeparator
            End If

            If txtOpportunityProbabilityPercent.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(txtOpportunityProbabilityPercent.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "ProbabilityPercent" & strInsertFieldSeparator
            End If

            If txtOpportunityAmount.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(txtOpportunityAmount.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "Amount" & strInsertFieldSeparator
            End If

            If comboOpportunityLeadSource.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(comboOpportunityLeadSource.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "LeadSource" & strInsertFieldSeparator
            End If

            If txtOpportunityNextStep.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(txtOpportunityNextStep.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "NextStep" & strInsertFieldSeparator
            End If
            If txtOpportunityDescription.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(txtOpportunityDescription.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "Description" & strInsertFieldSeparator
            End If

            ' Example: Amount 5000 and probability 20 give 5000 * 20 / 100 = 1000. A non-numeric
            ' amount leaves 0, and a numeric amount with a non-numeric probability sends the full
            ' amount unchanged.
            dblExpectedRevenue = 0
            ' Calculate the ExpectedRevenue as Amount*ProbabilityPercent
            If IsNumeric(txtOpportunityAmount.Text) Then
                dblExpectedRevenue = CDbl(txtOpportunityAmount.Text)
            End If
            If IsNumeric(txtOpportunityProbabilityPercent.Text) Then
                dblExpectedRevenue = dblExpectedRevenue * CDbl(txtOpportunityProbabilityPercent.Text) / 100
            End If

            iContext = 40
            ' ExpectedRevenue is always sent, as 0 when no numeric amount was given.
            strValueList = strValueList & dblExpectedRevenue & strInsertFieldSeparator
            strFieldList = strFieldList & "ExpectedRevenue" & strInsertFieldSeparator


            iContext = 50

            ' Customer is the last pair and gets no trailing caret, so the split below yields no
            ' empty trailing element. It is always sent, and an empty box gives an empty final
            ' value.
            strValueList = strValueList & Replace(txtActivityCustomerVendor.Text, strInsertFieldSeparator, "")
            strFieldList = strFieldList & "Customer"


            iContext = 200

            ' With the example above, the field array becomes Name, AssignedTo, OpportunityStage,
            ' ExpectedRevenue, Customer, and the value array has the same five entries in the same
            ' order.
            aInsertFields = strFieldList.Split(strInsertFieldSeparator)
            aInsertValues = strValueList.Split(strInsertFieldSeparator)

            iContext = 210

            Me.Cursor = Cursors.WaitCursor
            ' An empty number box means no record exists yet, so a new Opportunity is inserted;
            ' otherwise the trimmed number is passed as the key of the record to update.
            If txtOpportunityNo.Text = "" Then
                ' Inserting a new Opportunity
                strMethodAPIReturnXML = ws.MethodAPIInsertV2(strDatabase, strLogin, strPassword, "", "Opportunity", aInsertFields, aInsertValues)
            Else
                ' Updating an existing Opportunity
                strMethodAPIReturnXML = ws.MethodAPIUpdateV2(strDatabase, strLogin, strPassword, "", "Opportunity", aInsertFields, aInsertValues, txtOpportunityNo.Text.Trim)
            End If

            iContext = 220
            ' InStr returns 0 when the success marker text is absent from the reply, so any reply
            ' lacking it, XML or not, is handled as an error.
            If InStr(1, strMethodAPIReturnXML, "MethodAPI response = ""Success") = 0 Then ' If we didn't get a success response back from the MethodAPI, then something went wrong
                iContext = 230
                ' See if there is an XML(error) message in the response
                If Microsoft.VisualBasic.Left(strMethodAPIReturnXML, Len("<?xml")) = "<?xml" Then
                    ' If the MethodAPI responds with a string of XML, load into an XML object to read the response
                    iContext = 240
                    xdoc.LoadXml(strMethodAPIReturnXML)
                    nodeList = xdoc.GetElementsByTagName("MethodAPI")
                    ' Only the "response" attribute of the first MethodAPI element is shown. The
                    ' permission failure is matched case-insensitively by upper-casing both
                    ' strings, and it is replaced with a message naming the login and the
                    ' Opportunity table.
                    For Each xAttr In nodeList.Item(0).Attributes
                        iContext = 250
                        If xAttr.Name = "response" Then
                            Me.Cursor = Cursors.Default
                            If xAttr.Value.ToUpper.Contains("Failure. The User account specified does not have permissions on this table.".ToUpper) Then
                                MsgBox("The user '" & strLogin & "' does not have permission to access the '" & "Opportunity" & "' table.  The administrator can grant this permission in Method under Customize > Users.", vbExclamation, "Insufficient user permission settings")
                            Else
                                MsgBox(xAttr.Value, vbExclamation, "Error returned from MethodAPI")
                            End If
                        End If
                    Next
                Else
                    Me.Cursor = Cursors.Default
                    MsgBox(strMethodAPIReturnXML, vbExclamation, "Error returned from MethodAPI")
                End If
                ' Exit Function leaves without assigning a result, so the Boolean function returns
                ' its default of False and the caller treats the save as failed.
                Exit Function
            End If

            ' On success the RecordID attribute is written into txtOpportunityNo, so the next save
            ' from this form takes the update path. If the reply carries no RecordID, the box
            ' keeps its value.
            xdoc.LoadXml(strMethodAPIReturnXML)
            nodeList = xdoc.GetElementsByTagName("MethodAPI")
            For Each xAttr In nodeList.Item(0).Attributes ' Read the RecordID from the response to update txtOpportunityNo.Text
                If xAttr.Name = "RecordID" Then
                    ' The attribute text is converted implicitly to Long; text that does not
                    ' convert throws and lands in the Catch with iContext still 220.
                    iRecordID = xAttr.InnerText
                    txtOpportunityNo.Text = iRecordID
                End If
            Next

            Me.Cursor = Cursors.Default

            iContext = 500

            ' Release our objects
            nodeList = Nothing
            xdoc = Nothing

            Return True

        Catch ex As Exception
            ' The cursor is reset here because the exception may have been thrown while the wait
            ' cursor set before the web call was showing.
            Me.Cursor = Cursors.Default

            MsgBox("iContext=" & iContext & vbCrLf & _
                   "sContextInfo=" & sContextInfo & vbCrLf & _
                   ex.Message, vbExclamation, "Error from fnSaveOpportunity")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Follows the same flow as fnSaveOpportunity but for the Cases table, with five required
    ''' fields, extra handling for a Closed status, and a Description that carries the running
    ''' comment thread.
    ''' </summary>
    Private Function fnSaveCase() As Boolean

        Dim iContext As Integer = 10
        Dim sContextInfo As String = ""
        Dim strInsertFieldSeparator As String = "^"
        Dim aInsertFields(), aInsertValues() As String ' string arrays used to pass the fields and values
        Dim xAttr As XmlAttribute
        Dim nodeList As XmlNodeList

        Dim iRecordID As Long ' Record ID, in case of choosing to save a new record
        Dim strFieldList, strValueList As String

        Try

            Dim ws As WSS.Service = New WSS.Service
            Dim strMethodAPIReturnXML As String = ""
            Dim xdoc As XmlDocument = New XmlDocument

            iRecordID = -1

            ' Each missing required value stops the save before any field is built or any web call
            ' is made.
            If txtCaseSubject.Text = "" Then
                MsgBox("The Case Subject is required")
                Return False
            End If

            If comboCaseStatus.Text = "" Then
                MsgBox("The Case Status is required")
                Return False
            End If

            If comboCaseOrigin.Text = "" Then
                MsgBox("The Case Origin is required")
                Return False
            End If

            If comboCaseAssignedTo.Text = "" Then
                MsgBox("The Case Assigned To is required")
                Return False
            End If

            If txtActivityComments.Text = "" Then
                MsgBox("The Activity Comments are required")
                Return False
            End If

            iContext = 20

            strFieldList = ""
            strValueList = ""

            iContext = 30

            ' Choosing "Closed" ensures a close date: when the date box does not hold a valid date
            ' it is set to Now, so the ClosedDate branch below always sends one for a closed case.
            If comboCaseStatus.Text.Trim() = "Closed" Then
                If Not IsDate(dtCaseCloseDate.Text) Then
                    dtCaseCloseDate.Text = Now
                End If

                ' An intLastCaseNoSelected of -1 marks a case not yet saved, so
                ' IsClosedWhenCreated is sent only on creation and only when the status is already
                ' Closed.
                If intLastCaseNoSelected = -1 Then
                    ' We are creating a new Case record, and the initial Case Status was already set to "Closed", so set IsClosedWhenCreated to True
                    strValueList = strValueList & "True" & strInsertFieldSeparator
                    strFieldList = strFieldList & "IsClosedWhenCreated" & strInsertFieldSeparator
                End If
            End If

            If txtCaseSubject.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(txtCaseSubject.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "Subject" & strInsertFieldSeparator
            End If

            If comboCaseAssignedTo.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(comboCaseAssignedTo.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "AssignedTo" & strInsertFieldSeparator
            End If

            If txtCaseContactName.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(txtCaseContactName.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "ContactName" & strInsertFieldSeparator
            End If

            ' As with the opportunity close date, this text is parsed locally, converted to UTC
            ' and formatted "yyyy-MM-dd HH:mm:ss" before it is sent as ClosedDate.
            If dtCaseCloseDate.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(CDate(dtCaseCloseDate.Text).ToUniversalTime.ToString("yyyy-MM-dd HH:mm:ss"), strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "ClosedDate" & strInsertFieldSeparator
            End If

            If txtCaseContactEmail.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(txtCaseContactEmail.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "ContactEmail" & strInsertFieldSeparator
            End If
            If txtCaseContactPhone.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(txtCaseContactPhone.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "ContactPhone" & strInsertFieldSeparator
            End If
            If comboCaseStatus.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(comboCaseStatus.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "CaseStatus" & strInsertFieldSeparator
            End If
            If comboCaseOrigin.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(comboCaseOrigin.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "CaseOrigin" & strInsertFieldSeparator
            End If
            If comboCasePriority.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(comboCasePriority.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "CasePriority" & strInsertFieldSeparator
            End If
            If comboCaseType.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(comboCaseType.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "CaseType" & strInsertFieldSeparator
            End If
            If comboCaseReason.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(comboCaseReason.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "CaseReason" & strInsertFieldSeparator
            End If
            ' The case comments box is sent as InternalComments, while the activity comments below
            ' build the Description.
            If txtCaseComments.Text.Trim() <> "" Then
                strValueList = strValueList & Replace(txtCaseComments.Text, strInsertFieldSeparator, "") & strInsertFieldSeparator
                strFieldList = strFieldList & "InternalComments" & strInsertFieldSeparator
            End If

            iContext = 40
            ' The activity comment is wrapped as an HTML entry headed by the current local time,
            ' the activity's assigned user and "(staff)". It is then appended after
            ' strCasePreviousComments, so Description holds the whole thread. Example: "Called
            ' back" from user1 becomes
            ' "<p><b>[time],&nbsp;user1&nbsp;(staff)&nbsp;wrote:</b></p><p>Called back</p>".
            Dim strComments As String = ""
            strComments = txtActivityComments.Text
            strComments = "<p><b>" & Now.ToString("yyyy-MM-dd HH:mm:ss") & ",&nbsp;" & comboActivityAssignedTo.Text & "&nbsp;(staff)&nbsp;wrote:</b></p>" & "<p>" & strComments & "</p>"
            ' Carets are stripped from the combined previous and new text, because Description is
            ' not the last pair and a caret would misalign the split.
            strValueList = strValueList & Replace(strCasePreviousComments & strComments, strInsertFieldSeparator, "") & strInsertFieldSeparator
            strFieldList = strFieldList & "Description" & strInsertFieldSeparator


            iContext = 50

            ' Entity is the final pair and, as in the opportunity save, has no trailing caret, so
            ' both splits give equal lengths.
            strValueList = strValueList & Replace(txtActivityCustomerVendor.Text, strInsertFieldSeparator, "")
            strFieldList = strFieldList & "Entity"


            iContext = 200

            aInsertFields = strFieldList.Split(strInsertFieldSeparator)
            aInsertValues = strValueList.Split(strInsertFieldSeparator)

            iContext = 210


            Me.Cursor = Cursors.WaitCursor
            ' The table name passed here is "Cases"; an empty txtCaseNo inserts a new case,
            ' otherwise the trimmed number identifies the case to update.
            If txtCaseNo.Text = "" Then
                ' Inserting a new Case
                strMethodAPIReturnXML = ws.MethodAPIInsertV2(strDatabase, strLogin, strPassword, "", "Cases", aInsertFields, aInsertValues)
            Else
                ' Updating an existing Case
                strMethodAPIReturnXML = ws.MethodAPIUpdateV2(strDatabase, strLogin, strPassword, "", "Cases", aInsertFields, aInsertValues, txtCaseNo.Text.Trim)
            End If

            iContext = 220
            ' Error handling matches fnSaveOpportunity: a reply without the success marker is
            ' shown to the user and the function ends returning False.
            If InStr(1, strMethodAPIReturnXML, "MethodAPI response = ""Success") = 0 Then ' If we didn't get a success response back from the MethodAPI, then something went wrong
                iContext = 230
                ' See if there is an XML(error) message in the response
                If Microsoft.VisualBasic.Left(strMethodAPIReturnXML, Len("<?xml")) = "<?xml" Then
                    ' If the MethodAPI responds with a string of XML, load into an XML object to read the response
                    iContext = 240
                    xdoc.LoadXml(strMethodAPIReturnXML)
                    nodeList = xdoc.GetElementsByTagName("MethodAPI")
                    For Each xAttr In nodeList.Item(0).Attributes
                        iContext = 250
                        If xAttr.Name = "response" Then
                            Me.Cursor = Cursors.Default
                            If xAttr.Value.ToUpper.Contains("Failure. The User account specified does not have permissions on this table.".ToUpper) Then
                                ' This permission message names the Cases table instead of
                                ' Opportunity.
                                MsgBox("The user '" & strLogin & "' does not have permission to access the '" & "Cases" & "' table.  The administrator can grant this permission in Method under Customize > Users.", vbExclamation, "Insufficient user permission settings")
                            Else
                                MsgBox(xAttr.Value, vbExclamation, "Error returned from MethodAPI")
                            End If
                        End If
                    Next
                Else
                    Me.Cursor = Cursors.Default
                    MsgBox(strMethodAPIReturnXML, vbExclamation, "Error returned from MethodAPI")
                End If
                Exit Function
            End If

            xdoc.LoadXml(strMethodAPIReturnXML)
            nodeList = xdoc.GetElementsByTagName("MethodAPI")
            ' The returned RecordID fills txtCaseNo, so later saves from this form update that
            ' case instead of inserting another.
            For Each xAttr In nodeList.Item(0).Attributes ' Read the RecordID from the response to update txtCaseNo.Text
                If xAttr.Name = "RecordID" Then
                    iRecordID = xAttr.InnerText
                    txtCaseNo.Text = iRecordID
                End If
            Next

            Me.Cursor = Cursors.Default

            iContext = 500

            ' Release our objects
            nodeList = Nothing
            xdoc = Nothing

            Return True


        Catch ex As Exception
            Me.Cursor = Cursors.Default

            MsgBox("iContext=" & iContext & vbCrLf & _
                   "sContextInfo=" & sContextInfo & vbCrLf & _
                   ex.Message, vbExclamation, "Error from fnSaveCase")
        End Try
        Return False
    End Function


    ''' <summary>
    ''' Saves the chosen parent record, then the activity, then stores the current combo selections
    ''' as defaults and closes the form. Any failure re-enables the button and keeps the form open.
    ''' </summary>
    Private Sub btnAddToVelnoRex_Click(ByVal sender As System.Object, _
                                                            ByVal e As System.EventArgs) Handles btnAddToVelnoRex.Click

        Dim aSetFields() As String
        Dim aSetValues() As String
        Dim clsConnect As Connect
        Dim strMsg As String = ""
        Dim strAddActivityFor As String = ""

        Try

            clsConnect = New Connect
            strMsg = ""
            strAddActivityFor = ""

            ' The button stays disabled during the save so a second click cannot start another
            ' insert; every failure path below turns it back on.
            btnAddToVelnoRex.Enabled = False

            ' The selected radio item's Value is a lowercase key such as "case", "opportunity" or
            ' "customervendor".
            strAddActivityFor = CType(radAddActivityFor.Properties.Items(radAddActivityFor.SelectedIndex).Value, String)

            Me.Cursor = Cursors.Default

            ' A hidden activity details page means no entry has been chosen yet. The key is mapped
            ' to a display word only for the message, so "customervendor" is shown as "Activity".
            If XtraTabPageActivityDetails.PageVisible = False Then

                If strAddActivityFor = "opportunity" Then
                    strAddActivityFor = "Opportunity"
                End If

                If strAddActivityFor = "customervendor" Then
                    strAddActivityFor = "Activity"
                End If

                If strAddActivityFor = "case" Then
                    strAddActivityFor = "Case"
                End If

                MsgBox("You must first double-click on the entry you want to add this " & strAddActivityFor & " to, fill out required fields, and then click Add to Method.", vbInformation, strAddActivityFor & " not chosen")
                btnAddToVelnoRex.Enabled = True
                Exit Sub
            End If

            ' Both sides are upper-cased so the lowercase keys match. "customervendor" matches
            ' neither case and goes straight to the activity save.
            Select Case strAddActivityFor.ToUpper
                Case "Case".ToUpper
                    If fnSaveCase() = False Then
                        btnAddToVelnoRex.Enabled = True
                        Exit Sub
                    End If
                Case "Opportunity".ToUpper
                    If fnSaveOpportunity() = False Then
                        btnAddToVelnoRex.Enabled = True
                        Exit Sub
                    End If
            End Select

            ' The activity is saved only after its parent case or opportunity saved, so a failed
            ' parent save never goes on to an activity save.
            If fnSaveActivity() = False Then
                btnAddToVelnoRex.Enabled = True
                Exit Sub
            End If

            Dim strFieldList As String = ""
            Dim strValueList As String = ""

            ' These values are joined without removing carets, so the field and value arrays line
            ' up only when the combo texts contain no caret.
            strFieldList = "ActivityType" & "^" & "ActivityStatus" & "^" & "ActivityPriority"

            strValueList = "" & comboActivityType.Text & "^" & comboActivityStatus.Text & "^" & comboActivityPriority.Text

            If chkActivityScheduleFollowUp.CheckState = CheckState.Checked Then
                strFieldList = strFieldList & "^" & "ActivityFollowUpType"
                strValueList = strValueList & "^" & comboActivityFollowUpType.Text
            End If

            Select Case strAddActivityFor.ToUpper
                Case "Case".ToUpper
                    ' Case defaults are remembered only when the case was new, as marked by an
                    ' intLastCaseNoSelected of -1; the opportunity branch uses
                    ' intLastOpportunityNoSelected the same way.
                    If intLastCaseNoSelected = -1 Then
                        ' Creating a new Case
                        strFieldList = strFieldList & "^" & "CaseStatus"
                        strValueList = strValueList & "^" & comboCaseStatus.Text
                        strFieldList = strFieldList & "^" & "CaseOrigin"
                        strValueList = strValueList & "^" & comboCaseOrigin.Text
                        strFieldList = strFieldList & "^" & "CasePriority"
                        strValueList = strValueList & "^" & comboCasePriority.Text
                        strFieldList = strFieldList & "^" & "CaseType"
                        strValueList = strValueList & "^" & comboCaseType.Text
                        strFieldList = strFieldList & "^" & "CaseReason"
                        strValueList = strValueList & "^" & comboCaseReason.Text
                    End If
                Case "Opportunity".ToUpper
                    If intLastOpportunityNoSelected = -1 Then
                        strFieldList = strFieldList & "^" & "OpportunityType"
                        strValueList = strValueList & "^" & comboOpportunityType.Text
                        strFieldList = strFieldList & "^" & "OpportunityStage"
                        strValueList = strValueList & "^" & comboOpportunityStage.Text
                        strFieldList = strFieldList & "^" & "OpportunityLeadSource"
                        strValueList = strValueList & "^" & comboOpportunityLeadSource.Text
                        strFieldList = strFieldList & "^" & "OpportunityCampaign"
                        strValueList = strValueList & "^" & comboOpportunityCampaign.Text
                    End If
            End Select

            ' Both lists are split into parallel arrays. With follow-up checked and a new
            ' opportunity, the field array has 3 + 1 + 4 = 8 entries.
            aSetFields = strFieldList.Split("^")
            aSetValues = strValueList.Split("^")

            ' The chosen values are handed to fnSetDefaultSettingFromRegistry as parallel arrays,
            ' and its returned text is stored in strMsg.
            strMsg = clsConnect.fnSetDefaultSettingFromRegistry(aSetFields, aSetValues)

            ' The form closes only after every save step has succeeded; the button is not
            ' re-enabled on this path.
            Me.Close()

        Catch ex As Exception

            ' Any exception re-enables the button so the user can try again with the form still
            ' open.
            btnAddToVelnoRex.Enabled = True

            MsgBox(ex.Message, vbExclamation, "Error from btnAddToVelnoRex_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Empty handler; clicking cell content in dgv1 does nothing.
    ''' </summary>
    Private Sub dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick

    End Sub

    ''' <summary>
    ''' Empty handler; clicking cell content in dgv2 does nothing.
    ''' </summary>
    Private Sub dgv2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv2.CellContentClick

    End Sub

End Class
