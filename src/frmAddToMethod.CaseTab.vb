Imports System.Xml

Partial Public Class frmAddToMethod
    Inherits System.Windows.Forms.Form


    'Passed variables to subs


    Sub subLoadCasesTab(ByVal EntityRecordID As Integer, ByVal strFullName As String, ByVal strPhone As String, ByVal strContact As String, ByVal strEntityType As String, ByVal intExistingCaseNumber As Integer)
        ' iContext is raised to a new checkpoint value before each step, so the catch handler can
        ' report how far the load got. sContextInfo is shown next to it in that message.
        Dim iContext As Integer
        iContext = 10
        Dim sContextInfo As String
        sContextInfo = ""
        Try

            Dim wsMethod As WSS.Service
            wsMethod = New WSS.Service
            Dim sResult As String
            sResult = ""
            Dim oXMLDoc As XmlDocument
            oXMLDoc = New XmlDocument
            Dim aXMLNode As XmlNodeList

            Dim oDs As DataSet
            oDs = New DataSet
            Dim sTable As String
            Dim sFields As String
            Dim sCriteria As String
            Dim sSessionID As String
            sSessionID = ""

            Dim strEntity As String

            strEntity = ""

            iContext = 20
            ' All six lookup combos are filled before either branch runs. An existing case's
            ' stored values, or the registry defaults, are then written into combos that already
            ' hold their lists. Only active users are offered for AssignedTo.
            subLoadCombo(comboCaseOrigin, "CaseOrigin", "CaseOrigin", "")
            subLoadCombo(comboCaseStatus, "CaseStatus", "CaseStatus", "")
            subLoadCombo(comboCaseAssignedTo, "Users", "UserName", "IsActive<>0")
            subLoadCombo(comboCasePriority, "CasePriority", "CasePriority", "")
            subLoadCombo(comboCaseType, "CaseType", "CaseType", "")
            subLoadCombo(comboCaseReason, "CaseReason", "CaseReason", "")

            iContext = 100
            ' A case number of -1 means a new case. Any other value is the RecordID of an existing
            ' case, which is read back from the Cases table.
            If intExistingCaseNumber <> -1 Then
                iContext = 110
                Me.Cursor = Cursors.WaitCursor

                sTable = "Cases"

                sFields = "RecordID,AssignedTo,CaseOrigin,CasePriority,CaseReason,CaseStatus,CaseType,ClosedDate,ContactEmail,ContactName,ContactPhone,CreatedBy,CreatedDate,Description,Entity,InternalComments,LastModifiedBy,LastModifiedDate,Subject"
                sCriteria = "RecordID=" & intExistingCaseNumber
                iContext = 120
                ' The selection returns an XML string. Success is recognised only by the literal
                ' MethodAPI response = "Success" text appearing in it.
                sResult = wsMethod.MethodAPISelect_XMLV2(strDatabase, strLogin, strPassword, sSessionID, sTable, sFields, sCriteria, "", "", "")

                iContext = 130
                ' On failure, an XML reply has its response attribute shown, and the permission
                ' failure is reworded to name the login and the table. A non-XML reply is shown as
                ' it is. Either way the sub exits, so the tab is neither filled nor selected.
                If InStr(1, sResult, "MethodAPI response = ""Success""") = 0 Then
                    iContext = 140
                    ' A reply counts as XML only when its first five characters are "<?xml".
                    If Strings.Left(sResult, Len("<?xml")) = "<?xml" Then
                        iContext = 150
                        oXMLDoc.LoadXml(sResult)
                        aXMLNode = oXMLDoc.GetElementsByTagName("MethodAPI") 'returns only one item
                        Dim attItem As XmlAttribute
                        For Each attItem In aXMLNode.Item(0).Attributes
                            iContext = 160
                            If attItem.Name = "response" Then
                                Me.Cursor = Cursors.Default
                                ' Both sides are upper-cased, so the permission text matches
                                ' regardless of case.
                                If attItem.Value.ToUpper.Contains("Failure. The User account specified does not have permissions on this table.".ToUpper) = True Then
                                    MsgBox("The user '" & strLogin & "' does not have permission to access the '" & sTable & "' table.  The administrator can grant this permission in Method under Customize > Users.", MsgBoxStyle.Exclamation, "Insufficient user permission settings")
                                Else
                                    MsgBox(attItem.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                                End If
                            End If
                        Next
                    Else
                        Me.Cursor = Cursors.Default
                        MsgBox(sResult, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                    End If
                    Exit Sub
                End If

                iContext = 200
                Dim strCaseCreatedDate As String
                Dim strCaseLastModifiedDate As String
                strCaseCreatedDate = ""
                strCaseLastModifiedDate = ""

                iContext = 210
                oXMLDoc.LoadXml(sResult)
                iContext = 220
                aXMLNode = oXMLDoc.GetElementsByTagName("Record")

                iContext = 230
                ' Only the first Record element is read, since the criteria match a single
                ' RecordID. Each child element is routed by name to its control or holding
                ' variable, and elements with other names are ignored.
                For Each oXMLNode As XmlNode In aXMLNode.Item(0).ChildNodes
                    iContext = 240
                    Select Case oXMLNode.Name
                        Case "RecordID" : txtCaseNo.Text = oXMLNode.InnerText
                        Case "AssignedTo" : comboCaseAssignedTo.Text = oXMLNode.InnerText
                        Case "CaseOrigin" : comboCaseOrigin.Text = oXMLNode.InnerText
                        Case "CasePriority" : comboCasePriority.Text = oXMLNode.InnerText
                        Case "CaseReason" : comboCaseReason.Text = oXMLNode.InnerText
                        Case "CaseStatus" : comboCaseStatus.Text = oXMLNode.InnerText
                        Case "CaseType" : comboCaseType.Text = oXMLNode.InnerText
                        ' An empty ClosedDate leaves the date control untouched, so a case with no
                        ' close date keeps whatever the control already shows.
                        Case "ClosedDate" : If oXMLNode.InnerText <> "" Then dtCaseCloseDate.Text = fnReturnLocalTimeFromServerUTC(oXMLNode.InnerText)
                        Case "ContactEmail" : txtCaseContactEmail.Text = oXMLNode.InnerText
                        Case "ContactName" : txtCaseContactName.Text = oXMLNode.InnerText
                        Case "ContactPhone" : txtCaseContactPhone.Text = oXMLNode.InnerText
                        Case "CreatedBy" : lblCaseCreatedBy.Text = oXMLNode.InnerText
                        Case "CreatedDate" : strCaseCreatedDate = oXMLNode.InnerText
                        ' The Description is kept in the form-level field strCasePreviousComments
                        ' and is also rendered in the browser control.
                        Case "Description" : strCasePreviousComments = oXMLNode.InnerText : Me.WebBrowser1.DocumentText = strCasePreviousComments
                        ' Entity holds the entity's FullName, which becomes the key for the entity
                        ' lookup below.
                        Case "Entity" : strEntity = oXMLNode.InnerText
                        Case "InternalComments" : txtCaseComments.Text = oXMLNode.InnerText
                        Case "LastModifiedBy" : lblCaseLastModifiedBy.Text = oXMLNode.InnerText
                        Case "LastModifiedDate" : strCaseLastModifiedDate = oXMLNode.InnerText
                        Case "Subject" : txtCaseSubject.Text = oXMLNode.InnerText
                    End Select

                Next

                iContext = 400
                ' The dates are collected during the loop and appended only afterwards, because
                ' the labels must first hold the CreatedBy and LastModifiedBy names. Each label
                ' ends up as a name, a space, then the local time.
                Me.lblCaseCreatedBy.Text = Me.lblCaseCreatedBy.Text & " " & fnReturnLocalTimeFromServerUTC(strCaseCreatedDate)
                Me.lblCaseLastModifiedBy.Text = Me.lblCaseLastModifiedBy.Text & " " & fnReturnLocalTimeFromServerUTC(strCaseLastModifiedDate)

                iContext = 410
                sTable = "Entity"
                sFields = "RecordID,FullName,Phone,Contact,EntityType"
                ' Single quotes in the name are doubled so the quoted criteria stay intact. For
                ' example, A'B is sent as FullName='A''B'.
                sCriteria = "FullName='" & Replace(strEntity, "'", "''") & "'"

                ' This second selection fills oDs instead of returning the records as XML. sResult
                ' still carries the status text, which is checked below the same way as in the
                ' first call.
                iContext = 420
                'get the entity details of the case
                sResult = wsMethod.MethodAPISelect_DataSetV2(strDatabase, strLogin, strPassword, sSessionID, oDs, sTable, sFields, sCriteria, "", "", "")

                iContext = 430
                ' Failures are handled exactly as for the Cases query, except that the permission
                ' message names the Entity table.
                If InStr(1, sResult, "MethodAPI response = ""Success""") = 0 Then
                    iContext = 440
                    If Strings.Left(sResult, Len("<?xml")) = "<?xml" Then
                        iContext = 450
                        oXMLDoc.LoadXml(sResult)
                        aXMLNode = oXMLDoc.GetElementsByTagName("MethodAPI") 'returns only one item
                        Dim attItem As XmlAttribute
                        For Each attItem In aXMLNode.Item(0).Attributes
                            iContext = 460
                            If attItem.Name = "response" Then
                                Me.Cursor = Cursors.Default
                                If attItem.Value.ToUpper.Contains("Failure. The User account specified does not have permissions on this table.".ToUpper) = True Then
                                    MsgBox("The user '" & strLogin & "' does not have permission to access the '" & sTable & "' table.  The administrator can grant this permission in Method under Customize > Users.", MsgBoxStyle.Exclamation, "Insufficient user permission settings")
                                Else
                                    MsgBox(attItem.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                                End If
                            End If
                        Next
                    Else
                        Me.Cursor = Cursors.Default
                        MsgBox(sResult, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                    End If
                    Exit Sub
                End If
                iContext = 470
                'clean up
                aXMLNode = Nothing
                oXMLDoc = Nothing

                ' Each matching row overwrites the ByVal entity arguments, so if several entities
                ' share the FullName, the last row's values win. With no rows, the caller's values
                ' are kept. RecordID arrives as text and is converted implicitly to the Integer
                ' parameter.
                For Each oDsDestRow As DataRow In oDs.Tables(0).Rows
                    iContext = 480
                    EntityRecordID = oDsDestRow("RecordID").ToString
                    strFullName = oDsDestRow("FullName").ToString
                    strPhone = oDsDestRow("Phone").ToString
                    strContact = oDsDestRow("Contact").ToString
                    strEntityType = oDsDestRow("EntityType").ToString
                Next

            Else 'set default (or last) values for new case

                iContext = 500
                Dim strSetting As String
                ' For a new case, AssignedTo defaults to the current login only when the combo
                ' shows nothing.
                If comboCaseAssignedTo.Text.Trim = "" Then comboCaseAssignedTo.Text = strLogin

                iContext = 510
                Dim objConnect As Connect
                objConnect = New Connect
                strSetting = objConnect.fnGetDefaultSettingFromRegistry("CaseStatus", False, 0)
                ' Each registry default is applied only when a setting was found and the combo is
                ' still empty, so any value the combo already holds takes precedence.
                If strSetting <> "notfound" And comboCaseStatus.Text = "" Then comboCaseStatus.Text = strSetting
                strSetting = objConnect.fnGetDefaultSettingFromRegistry("CaseOrigin", False, 0)
                If strSetting <> "notfound" And comboCaseOrigin.Text = "" Then comboCaseOrigin.Text = strSetting
                strSetting = objConnect.fnGetDefaultSettingFromRegistry("CasePriority", False, 0)
                If strSetting <> "notfound" And comboCasePriority.Text = "" Then comboCasePriority.Text = strSetting
                strSetting = objConnect.fnGetDefaultSettingFromRegistry("CaseType", False, 0)
                If strSetting <> "notfound" And comboCaseType.Text = "" Then comboCaseType.Text = strSetting
                strSetting = objConnect.fnGetDefaultSettingFromRegistry("CaseReason", False, 0)
                If strSetting <> "notfound" And comboCaseReason.Text = "" Then comboCaseReason.Text = strSetting

                iContext = 520
                Me.lblCaseCreatedBy.Text = ""
                Me.txtCaseNo.Text = ""
                Me.txtCaseComments.Text = "" : Me.WebBrowser1.DocumentText = ""
                Me.lblCaseLastModifiedBy.Text = ""
                Me.txtCaseSubject.Text = ""
                ' Contact details come from the first sender slot strSenderEmailAddress(1) and
                ' from the entity arguments. The case number, subject, comments and audit labels
                ' are cleared.
                Me.txtCaseContactEmail.Text = strSenderEmailAddress(1)
                Me.txtCaseContactName.Text = strContact
                Me.txtCaseContactPhone.Text = strPhone

            End If

            iContext = 600
            ' For an existing case, these arguments now hold the case's own entity, which need not
            ' be the one the caller passed.
            subLoadActivityDefaults(EntityRecordID, strFullName, strPhone, strContact, strEntityType)

            iContext = 610
            ' The entity, its type and the case number (-1 for a new case) are recorded in
            ' form-level fields.
            intLastEntityRecordIDSelected = EntityRecordID
            strLastEntityTypeSelected = strEntityType
            intLastCaseNoSelected = intExistingCaseNumber

            iContext = 620
            ' An existing case goes straight to the activity page at index 3. A new case opens the
            ' case page at index 1 so it can be filled in.
            If intExistingCaseNumber <> -1 Then
                XtraTabControl1.SelectedTabPageIndex = 3 'this is the activity tab page
            Else
                XtraTabControl1.SelectedTabPageIndex = 1  'this is the case tab page
            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' Any exception resets the cursor and reports the last checkpoint reached. For
            ' example, 420 means the entity selection call itself threw.
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error from subLoadCasesTab")
        End Try
    End Sub

    ''' <summary>
    ''' Cuts a trailing time-zone offset off a server timestamp, then converts the remaining text to
    ''' local time as if it were UTC.
    ''' </summary>
    Function fnReturnLocalTimeFromServerUTC(ByVal sDateContainingUTC As String) As Date
        Try
            Dim iPosition As Integer
            iPosition = 0
            ' The last "+" is searched first. Failing that, the search takes the last "-", which
            ' lies after the time for a negative offset and inside the date for text with no
            ' offset.
            iPosition = InStrRev(sDateContainingUTC, "+", , vbTextCompare)
            If iPosition < 1 Then
                iPosition = InStrRev(sDateContainingUTC, "-", , vbTextCompare)
            End If
            ' A "-" before the time belongs to the date, so a text without an offset is read whole.
            If iPosition <= InStr(sDateContainingUTC, ":") Then iPosition = Len(sDateContainingUTC) + 1
            ' For text shaped like yyyy-mm-ddThh:mm:ss-hh:mm, the last "-" comes after the first
            ' ":". Everything from that "-" onward is dropped, leaving only the date and time.
            sDateContainingUTC = Strings.Left(sDateContainingUTC, iPosition - 1)
            ' The parsed Date carries no kind, and ToLocalTime treats such a value as UTC. The
            ' offset-free server time is therefore shifted into the machine's time zone.
            fnReturnLocalTimeFromServerUTC = CType(sDateContainingUTC, Date).ToLocalTime
        Catch ex As Exception
            ' After the message, the function returns the default Date value, because no result
            ' was assigned.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "fnReturnLocalTimeFromServerUTC")
        End Try
    End Function

    ''' <summary>
    ''' Opens the activity page for an entity with no case. It fills the activity defaults and
    ''' selects tab index 3. Unlike subLoadCasesTab, it leaves the case fields and the
    ''' remembered-selection fields unchanged.
    ''' </summary>
    Sub subLoadActivityTab(ByVal EntityRecordID As Integer, ByVal strFullName As String, ByVal strPhone As String, ByVal strContact As String, ByVal strEntityType As String)
        Try


            subLoadActivityDefaults(EntityRecordID, strFullName, strPhone, strContact, strEntityType)
            XtraTabControl1.SelectedTabPageIndex = 3
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "subLoadActivityTab")
        End Try
    End Sub

    ''' <summary>
    ''' Copies body number intEmailIndex from strBody into the activity message box and tidies it.
    ''' Every clean-up step rewrites the text box's Text directly, so each step works on the output
    ''' of the one before.
    ''' </summary>
    Sub subEnterEmailIntoActivity(ByVal intEmailIndex As Integer)

        Try

            Dim iPosition As Integer
            iPosition = 0

            ' With auto trim on, the body is cut before the first line starting "From: ", or
            ' failing that before the first line starting "> ", so quoted earlier messages are
            ' dropped. Both searches ignore case.
            If Me.chkActivityAutoTrim.CheckState = CheckState.Unchecked Then
                txtActivityEmailMessage.Text = strBody(intEmailIndex)
            Else
                iPosition = InStr(strBody(intEmailIndex), vbCrLf & "From: ", vbTextCompare)
                If iPosition > 0 Then
                    txtActivityEmailMessage.Text = Strings.Left(strBody(intEmailIndex), iPosition - 1)
                Else
                    iPosition = InStr(strBody(intEmailIndex), vbCrLf & "> ", vbTextCompare)
                    If iPosition > 0 Then
                        txtActivityEmailMessage.Text = Strings.Left(strBody(intEmailIndex), iPosition - 1)
                    Else
                        txtActivityEmailMessage.Text = strBody(intEmailIndex)
                    End If
                End If

            End If

            'remove bad text
            iPosition = 99
            ' One Replace pass clears every current match, but joining the text around a removed
            ' match can form a new one. The loop therefore repeats until InStr finds none.
            ' Starting iPosition at 99 only forces the first pass.
            While iPosition >= 1
                iPosition = InStr(txtActivityEmailMessage.Text, " _____ ", vbTextCompare)
                If iPosition > 0 Then
                    txtActivityEmailMessage.Text = Replace(txtActivityEmailMessage.Text, " _____ ", "", , , vbTextCompare)
                End If
            End While

            'remove extra spaces
            iPosition = 99
            ' Runs of three or more spaces shrink to two. For example, five spaces become four
            ' after one pass, then three, then two, and the loop stops.
            While iPosition >= 1
                iPosition = InStr(txtActivityEmailMessage.Text, "   ", vbTextCompare)
                If iPosition > 0 Then
                    txtActivityEmailMessage.Text = Replace(txtActivityEmailMessage.Text, "   ", "  ", , , vbTextCompare)
                End If
            End While

            'remove CRLF with extra spaces
            iPosition = 99
            ' A line holding only Chr(160) becomes an empty line. This happens before the
            ' line-break collapse below so that the collapse can also merge it.
            While iPosition >= 1
                iPosition = InStr(txtActivityEmailMessage.Text, vbCrLf & Chr(160) & vbCrLf, vbTextCompare)
                If iPosition > 0 Then
                    txtActivityEmailMessage.Text = Replace(txtActivityEmailMessage.Text, vbCrLf & Chr(160) & vbCrLf, vbCrLf & vbCrLf, , , vbTextCompare)
                End If
            End While

            'remove CRLF with extra spaces
            iPosition = 99
            ' The same is done for lines holding a single space, so they too take part in the
            ' collapse that follows.
            While iPosition >= 1
                iPosition = InStr(txtActivityEmailMessage.Text, vbCrLf & " " & vbCrLf, vbTextCompare)
                If iPosition > 0 Then
                    txtActivityEmailMessage.Text = Replace(txtActivityEmailMessage.Text, vbCrLf & " " & vbCrLf, vbCrLf & vbCrLf, , , vbTextCompare)
                End If
            End While

            'remove extra CRLF
            iPosition = 99
            ' Three or more line breaks in a row collapse to two, leaving at most one blank line
            ' between paragraphs.
            While iPosition >= 1
                iPosition = InStr(txtActivityEmailMessage.Text, vbCrLf & vbCrLf & vbCrLf, vbTextCompare)
                If iPosition > 0 Then
                    txtActivityEmailMessage.Text = Replace(txtActivityEmailMessage.Text, vbCrLf & vbCrLf & vbCrLf, vbCrLf & vbCrLf, , , vbTextCompare)
                End If
            End While

            'remove space or vbcrlf from beginning and end
            Dim aTrimChars() As Char
            ' An upper bound of 4 gives the five trim characters set below.
            ReDim aTrimChars(4)
            aTrimChars(0) = " "
            aTrimChars(1) = Chr(160)
            aTrimChars(2) = vbCr
            aTrimChars(3) = vbLf
            aTrimChars(4) = vbTab
            ' TrimStart and TrimEnd strip any mix of these characters from both ends, removing
            ' leading blank lines and trailing blanks left by the quote cut.
            txtActivityEmailMessage.Text = txtActivityEmailMessage.Text.TrimStart(aTrimChars)
            txtActivityEmailMessage.Text = txtActivityEmailMessage.Text.TrimEnd(aTrimChars)

            'force place to beginning of email
            Me.txtActivityEmailMessage.SelectionStart = 0
            ' Putting the caret at position 0 with no selection makes the box show the top of the
            ' message.
            Me.txtActivityEmailMessage.SelectionLength = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "subEnterEmailIntoActivity")
        End Try
    End Sub
End Class
