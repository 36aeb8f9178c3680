' Fills the opportunity tab of the form, either from an existing Opportunity record read through
' the WSS web service or with defaults for a new one. The lookup combos are loaded before any
' value is written into them. For an existing record, the Opportunity row is fetched as XML and
' copied field by field into the controls. Its Customer name is then used to fetch the matching
' Entity row as a DataSet, whose values replace the entity details passed in. For a new record,
' defaults come from the login name, the clock and registry settings read through Connect. In both
' cases the entity details go to subLoadActivityDefaults, are remembered in form-level fields, and
' a tab page is selected; any exception is shown with the iContext step reached.
Imports System.Xml

Partial Public Class frmAddToMethod
    Inherits System.Windows.Forms.Form

    Public Sub subLoadOpportunityTab(ByVal EntityRecordID As Integer, ByVal strFullName As String, ByVal strPhone As String, ByVal strContact As String, ByVal strEntityType As String, ByVal intExistingOpportunityNumber As Integer)

        ' A step marker is updated before each stage and shown by the Catch, so an error message
        ' tells which stage failed; for example, 230 means the Record list was being read.
        Dim iContext As Integer = 10
        Dim sContextInfo As String = ""

        Dim NodeAtt As XmlAttribute
        Dim Node As XmlNode
        Dim NodeList As XmlNodeList
        Dim strTables As String
        Dim strFields As String
        Dim strWhere As String

        Try
            Dim wsMethod As New WSS.Service
            Dim strXMLResults As String = ""
            Dim xmlDoc As New XmlDocument
            Dim EntityDS As New DataSet
            Dim strCustomer As String = ""

            iContext = 20
            'Populate combo boxes
            subLoadCombo(comboOpportunityType, "OpportunityType", "OpportunityType", "") 'Select Combos- Type
            subLoadCombo(comboOpportunityStage, "OpportunityStage", "OpportunityStage", "") 'Select Combos- Stage
            subLoadCombo(comboOpportunityAssignedTo, "Users", "UserName", "IsActive<>0") 'Select Combos- AssignedTo
            subLoadCombo(comboOpportunityLeadSource, "LeadSource", "LeadSource", "") 'Select Combos- LeadSource
            subLoadCombo(comboOpportunityCampaign, "Campaign", "Name", "") 'Select Combos- Campaign

            iContext = 100
            If intExistingOpportunityNumber <> -1 Then
                iContext = 110
                Me.Cursor = Cursors.WaitCursor
                'Get Records from Opportunity
                strTables = "Opportunity" 'Select Opportunity
                strFields = "RecordID,Amount,AssignedTo,Campaign,CloseDate,CreatedBy,CreatedDate,Customer,Description,ExpectedRevenue,LastModifiedBy,LastModifiedDate,LeadSource,Name,NextStep,OpportunityStage,OpportunityType,ProbabilityPercent"
                strWhere = "RecordID=" & intExistingOpportunityNumber
                iContext = 120
                ' Reads the single Opportunity row whose RecordID is the given number; the reply
                ' is an XML string that either carries the success marker or describes the error.
                strXMLResults = wsMethod.MethodAPISelect_XMLV2(strDatabase, strLogin, strPassword, "", strTables, strFields, strWhere, "", "", "")
                iContext = 130
                ' The text must contain the literal marker with spaces around the equals sign;
                ' when it is absent, the reply is treated as an error, shown to the user, and the
                ' method exits before any control is filled.
                If InStr(1, strXMLResults, "MethodAPI response = ""Success""") = 0 Then
                    iContext = 140
                    ' An XML reply carries its error in the response attribute of the first
                    ' MethodAPI element; any other reply is shown as raw text.
                    If Strings.Left(strXMLResults, Len("<?xml")) = "<?xml" Then
                        iContext = 150
                        xmlDoc.LoadXml(strXMLResults) 'Load the results into the XML Document
                        NodeList = xmlDoc.GetElementsByTagName("MethodAPI") 'Get a list of nodes
                        For Each NodeAtt In NodeList.Item(0).Attributes
                            iContext = 160
                            If NodeAtt.Name = "response" Then
                                'Probably failure we couldn't log in
                                Me.Cursor = Cursors.Default
                                ' Upper-casing both sides makes the match case-insensitive; the
                                ' server's permission failure is replaced by a message naming the
                                ' login and the table.
                                If NodeAtt.Value.ToUpper.Contains("Failure. The User account specified does not have permissions on this table.".ToUpper) Then
                                    MsgBox("The user '" & strLogin & "' does not have permission to access the '" & strTables & "' table.  The administrator can grant this permission in Method under Customize > Users.", MsgBoxStyle.Exclamation, "Insufficient user permission settings")
                                Else
                                    MsgBox(NodeAtt.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                                End If
                            End If
                        Next NodeAtt
                    Else
                        Me.Cursor = Cursors.Default
                        'Error has occured, display error Message
                        MsgBox(strXMLResults, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                    End If
                    Exit Sub
                End If

                'Response is in xml let us parse
                iContext = 200
                Dim strCreatedDate As String = ""
                Dim strLastModifiedDate As String = ""
                iContext = 210
                xmlDoc.LoadXml(strXMLResults) 'Load the results into the XML Document
                iContext = 220
                ' Only the first Record element is read, since the query selects by one RecordID;
                ' if none is present, Item(0) is Nothing and the resulting exception reaches the
                ' Catch with iContext 230.
                NodeList = xmlDoc.GetElementsByTagName("Record") 'Get a list of nodes
                iContext = 230
                ' Each child element is matched by name to its control; unmatched names are
                ' ignored, and elements absent from the reply leave their control unchanged.
                For Each Node In NodeList.Item(0).ChildNodes
                    iContext = 240
                    Select Case Node.Name
                        Case "Amount"
                            txtOpportunityAmount.Text = Node.InnerText
                        Case "AssignedTo"
                            comboOpportunityAssignedTo.Text = Node.InnerText
                        Case "Campaign"
                            comboOpportunityCampaign.Text = Node.InnerText
                        Case "CloseDate"
                            iContext = 260
                            ' An empty CloseDate leaves the picker untouched instead of passing
                            ' blank text to the conversion.
                            If Node.InnerText <> "" Then dtOpportunityCloseDate.Text = fnReturnLocalTimeFromServerUTC(Node.InnerText)
                        Case "CreatedDate"
                            ' The two dates are held until after the loop because they are
                            ' appended to the CreatedBy and LastModifiedBy labels, which the loop
                            ' may set in either order.
                            strCreatedDate = Node.InnerText
                        Case "CreatedBy"
                            lblOpportunityCreatedBy.Text = Node.InnerText
                        Case "Customer"
                            ' Customer holds a name, not an ID; it is used below to find the
                            ' Entity row.
                            strCustomer = Node.InnerText
                        Case "RecordID"
                            txtOpportunityNo.Text = Node.InnerText
                        Case "Description"
                            txtOpportunityDescription.Text = Node.InnerText
                        Case "LastModifiedDate"
                            strLastModifiedDate = Node.InnerText
                        Case "LastModifiedBy"
                            lblOpportunityLastModifiedBy.Text = Node.InnerText
                        Case "LeadSource"
                            comboOpportunityLeadSource.Text = Node.InnerText
                        Case "Name"
                            txtOpportunityName.Text = Node.InnerText
                        Case "NextStep"
                            txtOpportunityNextStep.Text = Node.InnerText
                        Case "OpportunityStage"
                            comboOpportunityStage.Text = Node.InnerText
                        Case "OpportunityType"
                            comboOpportunityType.Text = Node.InnerText
                        Case "ProbabilityPercent"
                            txtOpportunityProbabilityPercent.Text = Node.InnerText
                    End Select
                Next Node

                iContext = 400
                ' Produces label text of the form user name, a space, then the converted time,
                ' relying on the loop having set the user name first.
                lblOpportunityCreatedBy.Text &= " " & fnReturnLocalTimeFromServerUTC(strCreatedDate)
                lblOpportunityLastModifiedBy.Text &= " " & fnReturnLocalTimeFromServerUTC(strLastModifiedDate)

                iContext = 410
                strTables = "Entity"
                strFields = "RecordID,FullName,Phone,Contact,EntityType"
                ' Single quotes are doubled so the name stays one SQL literal; for example, Bob's
                ' Shop becomes FullName='Bob''s Shop'.
                strWhere = "FullName='" & Replace(strCustomer, "'", "''") & "'"
                iContext = 420
                ' This variant fills EntityDS with the rows. The returned string is still checked
                ' for the success marker.
                strXMLResults = wsMethod.MethodAPISelect_DataSetV2(strDatabase, strLogin, strPassword, "", EntityDS, strTables, strFields, strWhere, "", "", "")
                iContext = 430
                ' Same error handling as for the Opportunity query, now naming the Entity table in
                ' the permission message.
                If InStr(1, strXMLResults, "MethodAPI response = ""Success""") = 0 Then
                    iContext = 440
                    If Strings.Left(strXMLResults, Len("<?xml")) = "<?xml" Then
                        iContext = 450
                        xmlDoc.LoadXml(strXMLResults) 'Load the results into the XML Document
                        NodeList = xmlDoc.GetElementsByTagName("MethodAPI") 'Get a list of nodes
                        For Each NodeAtt In NodeList.Item(0).Attributes
                            iContext = 460
                            If NodeAtt.Name = "response" Then
                                'Probably failure we couldn't log in
                                Me.Cursor = Cursors.Default
                                If NodeAtt.Value.ToUpper.Contains("Failure. The User account specified does not have permissions on this table.".ToUpper) Then
                                    MsgBox("The user '" & strLogin & "' does not have permission to access the '" & strTables & "' table.  The administrator can grant this permission in Method under Customize > Users.", MsgBoxStyle.Exclamation, "Insufficient user permission settings")
                                Else
                                    MsgBox(NodeAtt.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                                End If
                            End If
                        Next NodeAtt
                    Else
                        Me.Cursor = Cursors.Default
                        'Error has occured, display error Message
                        MsgBox(strXMLResults, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                    End If
                    Exit Sub
                End If

                iContext = 470
                NodeList = Nothing
                xmlDoc = Nothing
                ' If several entities share the FullName, the values of the last row win; if none
                ' match, the values passed in are kept.
                For Each EntityDR As DataRow In EntityDS.Tables(0).Rows
                    iContext = 480

                    ' These assignments overwrite the ByVal parameters, so the change reaches only
                    ' the calls and fields below, not the caller.
                    EntityRecordID = EntityDR("RecordID").ToString
                    strFullName = EntityDR("FullName").ToString
                    strPhone = EntityDR("Phone").ToString
                    strContact = EntityDR("Contact").ToString
                    strEntityType = EntityDR("EntityType").ToString
                Next EntityDR
            Else
                iContext = 500
                'Set defaults we have no Opportunity
                If comboOpportunityAssignedTo.Text.Trim = "" Then
                    comboOpportunityAssignedTo.Text = strLogin
                End If
                If dtOpportunityCloseDate.Text.Trim = "" Then
                    ' The close date defaults to seven days after the current time.
                    dtOpportunityCloseDate.Text = DateAdd(DateInterval.Day, 7, Now)
                End If
                iContext = 510
                Dim Reg As New Connect
                ' Each registry lookup returns the text notfound when no default is stored; a
                ' setting is used only when its combo is still empty.
                strXMLResults = Reg.fnGetDefaultSettingFromRegistry("OpportunityType", False, 0)
                If strXMLResults <> "notfound" And comboOpportunityType.Text = "" Then
                    'There is a setting
                    comboOpportunityType.Text = strXMLResults
                End If
                strXMLResults = Reg.fnGetDefaultSettingFromRegistry("OpportunityStage", False, 0)
                If strXMLResults <> "notfound" And comboOpportunityStage.Text = "" Then
                    'There is a setting
                    comboOpportunityStage.Text = strXMLResults
                End If
                strXMLResults = Reg.fnGetDefaultSettingFromRegistry("OpportunityLeadSource", False, 0)
                If strXMLResults <> "notfound" And comboOpportunityLeadSource.Text = "" Then
                    'There is a setting
                    comboOpportunityLeadSource.Text = strXMLResults
                End If
                strXMLResults = Reg.fnGetDefaultSettingFromRegistry("OpportunityCampaign", False, 0)
                If strXMLResults <> "notfound" And comboOpportunityCampaign.Text = "" Then
                    'There is a setting
                    comboOpportunityCampaign.Text = strXMLResults
                End If
                iContext = 520
                ' Unlike the combos, these fields are reset unconditionally: amount 0, probability
                ' 10, and blank text for the rest.
                txtOpportunityAmount.Text = "0"
                lblOpportunityCreatedBy.Text = ""
                txtOpportunityNo.Text = ""
                txtOpportunityDescription.Text = ""
                lblOpportunityLastModifiedBy.Text = ""
                txtOpportunityName.Text = ""
                txtOpportunityNextStep.Text = ""
                txtOpportunityProbabilityPercent.Text = "10"
            End If
            iContext = 600
            ' Passes the entity details, which for an existing opportunity are those of its
            ' Customer rather than the arguments received.
            subLoadActivityDefaults(EntityRecordID, strFullName, strPhone, strContact, strEntityType)

            iContext = 610
            ' Form-level fields remember the last entity, its type and the opportunity number,
            ' with -1 meaning a new opportunity.
            intLastEntityRecordIDSelected = EntityRecordID
            strLastEntityTypeSelected = strEntityType
            intLastOpportunityNoSelected = intExistingOpportunityNumber

            iContext = 620
            ' Page index 3 is shown for an existing opportunity and 2 for a new one.
            If intExistingOpportunityNumber <> -1 Then
                XtraTabControl1.SelectedTabPageIndex = 3
            Else
                XtraTabControl1.SelectedTabPageIndex = 2
            End If
            ' Restores the cursor that was set to waiting in the existing-record branch.
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("iContext=" & iContext & vbCrLf &
                   "sContextInfo=" & sContextInfo & vbCrLf &
                   ex.Message, MsgBoxStyle.Exclamation, "Error from subLoadOpportunityTab")
        End Try

    End Sub

End Class
