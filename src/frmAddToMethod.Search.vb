' Searches a remote service for entity records and, depending on the chosen radio option, for
' matching case or opportunity records, then shows the results in two grids. subSearch builds LIKE
' filters from the search boxes and runs the entity query into dgv1 first; only if that succeeds
' does it run the case or opportunity query into dgv2. The search button and Enter in any of the
' four search controls all route to subSearch. subLoadActivityDefaults fills the activity fields
' for a chosen entity, applies stored defaults only where a combo is still empty, and records that
' entity in form-level fields.
Partial Public Class frmAddToMethod
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Success is only recognised when the reply text contains the exact phrase MethodAPI response
    ''' = "Success" (case-sensitive); anything else is treated as an error and stops the search.
    ''' Errors are shown in message boxes, not raised, and intStep records how far the routine got
    ''' so the Catch message can locate the failure.
    ''' </summary>
    Sub subSearch()
        Dim intStep As Integer = 0
        Dim strEventInfo As String = ""
        Dim strEntityType As String = ""
        Try

            Dim wsMethod As New WSS.Service
            Dim strResponse As String = ""
            Dim xmlDoc As New System.Xml.XmlDocument


            Dim ds As New DataSet
            Dim ds2 As New DataSet
            Dim ds3 As New DataSet

            ' These column lists fix the grid layout below: each grid later addresses these exact
            ' column names, so a renamed or removed column here makes that lookup fail and lands
            ' in the Catch.
            Dim strEntitySelectColumns As String = "RecordID,EntityType,FullName,CompanyName,Contact,Email,Phone"
            Dim strEntitySelectCriteria As String = ""

            Dim strCaseSelectColumns As String = "RecordID,CaseStatus,AssignedTo,Subject,Entity,ContactEmail"
            Dim strCaseSelectCriteria As String = ""

            Dim strOpptSelectColumns As String = "RecordID,OpportunityStage,AssignedTo,Name,Customer,CustomerEmail"
            Dim strOpptSelectCriteria As String = ""

            ' Returns quietly if either grid has already been disposed, for example when Enter
            ' arrives while the form is closing.
            If dgv1.IsDisposed = True Then Exit Sub
            If dgv2.IsDisposed = True Then Exit Sub

            ' Only the trimmed text must be non-empty; the untrimmed text goes into the filter.
            If txtSearch1.Text.Trim = "" Then
                MsgBox("Please enter search criteria.", MsgBoxStyle.Exclamation, "No search criteria selected")
                Exit Sub
            ElseIf comboSearch1.SelectedIndex >= 0 Then
                ' Builds a contains-match on the field chosen in comboSearch1, doubling single
                ' quotes so they stay inside the literal; e.g. field FullName and text O'Brien
                ' give "FullName like '%O''Brien%' ".
                strEntitySelectCriteria = "" & comboSearch1.GetItemText(comboSearch1.SelectedItem) & " like '%" & txtSearch1.Text.Replace("'", "''") & "%' "
            Else
                MsgBox("Please select a field to search for.", MsgBoxStyle.Exclamation, "No search field selected")
                Exit Sub
            End If

            ' The second search box is only checked and used while comboSearch2 is enabled; when
            ' disabled, the case and opportunity criteria stay empty strings and are passed as
            ' such.
            If comboSearch2.Enabled = True Then
                If txtSearch2.Text.Trim = "" Then
                    MsgBox("Please enter case/opportunity search criteria.", MsgBoxStyle.Exclamation, "No search criteria selected")
                    Exit Sub

                ElseIf comboSearch2.SelectedIndex >= 0 Then

                    ' Upper-casing both sides makes this branch selection case-insensitive, unlike
                    ' the later Select Case that chooses which query to run.
                    strEntityType = radAddActivityFor.Properties.Items(radAddActivityFor.SelectedIndex).Value

                    intStep = 30

                    Dim strSearch2Field As String = comboSearch2.GetItemText(comboSearch2.SelectedItem)

                    Select Case strEntityType.ToUpper

                        Case "case".ToUpper
                            ' The grid label "Case No." is mapped back to the RecordID column; any
                            ' other label is used directly as the column name, so the combo items
                            ' must match real column names.
                            strCaseSelectCriteria = "" & IIf(strSearch2Field = "Case No.", "RecordID", strSearch2Field) & " like '%" & txtSearch2.Text.Replace("'", "''") & "%' "

                        Case "opportunity".ToUpper
                            ' Same mapping as for cases, with "Oppt. No." standing for RecordID.
                            strOpptSelectCriteria = "" & IIf(strSearch2Field = "Oppt. No.", "RecordID", strSearch2Field) & " like '%" & txtSearch2.Text.Replace("'", "''") & "%' "

                    End Select

                Else
                    MsgBox("Please select a case/opportunity field to search for.", MsgBoxStyle.Exclamation, "No search field selected")
                    Exit Sub
                End If
            End If

            intStep = 40

            Cursor = Cursors.WaitCursor
            ' Fills ds with matching Entity rows ordered by RecordID; the returned string reports
            ' success or failure and is checked next.
            strResponse = wsMethod.MethodAPISelect_DataSetV2(strDatabase, strLogin, strPassword, "", ds, "Entity", strEntitySelectColumns, strEntitySelectCriteria, "", "", "RecordID")
            Cursor = Cursors.Default
            intStep = 50

            If InStr(1, strResponse, "MethodAPI response = ""Success""", CompareMethod.Binary) = 0 Then
                intStep = 60
                ' Only a reply starting with "<?xml" is parsed; other failure text is shown to the
                ' user unchanged.
                If Microsoft.VisualBasic.Left(strResponse, Len("<?xml")) = "<?xml" Then
                    intStep = 70
                    xmlDoc.LoadXml(strResponse)
                    Dim xmlElements As System.Xml.XmlNodeList
                    xmlElements = xmlDoc.GetElementsByTagName("MethodAPI")
                    ' Reads the attributes of the first MethodAPI element; if the reply has no
                    ' such element, Item(0) is Nothing, the Attributes access throws, and the
                    ' outer Catch reports it.
                    For Each xAttribute As System.Xml.XmlAttribute In xmlElements.Item(0).Attributes
                        intStep = 80
                        If xAttribute.Name = "response" Then
                            Cursor = Cursors.Default
                            ' The permission failure is matched ignoring case and replaced by a
                            ' friendlier message naming the table; any other response value is
                            ' shown as returned.
                            If xAttribute.Value.ToUpper.Contains("Failure. The User account specified does not have permissions on this table.".ToUpper) = True Then
                                MsgBox("The user '" & strLogin & "' does not have permission to access the 'Entity' table.  The administrator can grant this permission in Method under Customize > Users.", MsgBoxStyle.Exclamation, "Insufficient user permission settings")
                            Else
                                MsgBox(xAttribute.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                            End If
                        End If
                    Next
                Else
                    Cursor = Cursors.Default
                    MsgBox(strResponse, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                End If
                ' A failed entity query ends the search, so dgv2 is left as it was.
                Exit Sub

            Else
                Dim bindingSource1 As New BindingSource
                bindingSource1.DataSource = ds
                ' Binds to the first table in the DataSet, so a success reply must come with at
                ' least one table filled.
                bindingSource1.DataMember = ds.Tables(0).TableName
                dgv1.DataSource = bindingSource1
                dgv1.Visible = True
                dgv1.AllowUserToAddRows = False
                dgv1.AllowUserToDeleteRows = False
                dgv1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

                ' Widths are fractions of the grid width, converted to Integer on assignment; with
                ' a 900-pixel grid the visible columns get 90, 100, 200, 155, 140 and 140, leaving
                ' room for the row header and scrollbar.
                dgv1.Columns("RecordID").Width = (dgv1.Width / 9) - 10
                dgv1.Columns("EntityType").Width = (dgv1.Width / 6) - 50
                dgv1.Columns("EntityType").HeaderText = "Type"
                dgv1.Columns("FullName").Width = (dgv1.Width / 6) + 50
                dgv1.Columns("FullName").HeaderText = "Full name"
                dgv1.Columns("CompanyName").Width = (dgv1.Width / 6) + 5
                dgv1.Columns("CompanyName").HeaderText = "Company name"
                dgv1.Columns("Contact").Width = (dgv1.Width / 6) - 10
                dgv1.Columns("Email").Width = (dgv1.Width / 6) - 10
                ' Phone is fetched but hidden.
                dgv1.Columns("Phone").Visible = False
                dgv1.Refresh()


            End If


            ' Read again from the radio group to pick the second query; this Select compares
            ' exactly, so only the lowercase values "customervendor", "case" and "opportunity"
            ' match a branch.
            strEntityType = radAddActivityFor.Properties.Items(radAddActivityFor.SelectedIndex).Value

            intStep = 30
            Select Case strEntityType

                ' A customer/vendor search needs no second query, so dgv2 is not touched.
                Case "customervendor"
                    intStep = 40

                Case "case"

                    intStep = 40
                    Cursor = Cursors.WaitCursor
                    ' Runs the Cases query with the criteria built earlier and handles its reply
                    ' the same way as the entity query, naming the Cases table in the permission
                    ' message.
                    strResponse = wsMethod.MethodAPISelect_DataSetV2(strDatabase, strLogin, strPassword, "", ds2, "Cases", strCaseSelectColumns, strCaseSelectCriteria, "", "", "RecordID")
                    Cursor = Cursors.Default
                    intStep = 50

                    If InStr(1, strResponse, "MethodAPI response = ""Success""", CompareMethod.Binary) = 0 Then
                        intStep = 60
                        If Microsoft.VisualBasic.Left(strResponse, Len("<?xml")) = "<?xml" Then
                            intStep = 70
                            xmlDoc.LoadXml(strResponse)
                            Dim xmlElements As System.Xml.XmlNodeList
                            xmlElements = xmlDoc.GetElementsByTagName("MethodAPI")
                            For Each xAttribute As System.Xml.XmlAttribute In xmlElements.Item(0).Attributes
                                intStep = 80
                                If xAttribute.Name = "response" Then
                                    Cursor = Cursors.Default
                                    If xAttribute.Value.ToUpper.Contains("Failure. The User account specified does not have permissions on this table.".ToUpper) = True Then
                                        MsgBox("The user '" & strLogin & "' does not have permission to access the 'Cases' table.  The administrator can grant this permission in Method under Customize > Users.", MsgBoxStyle.Exclamation, "Insufficient user permission settings")
                                    Else
                                        MsgBox(xAttribute.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                                    End If
                                End If
                            Next
                        Else
                            Cursor = Cursors.Default
                            MsgBox(strResponse, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                        End If
                        ' On failure dgv1 keeps the entity results that were already bound.
                        Exit Sub

                    Else
                        Dim bindingSource2 As New BindingSource
                        bindingSource2.DataSource = ds2
                        bindingSource2.DataMember = ds2.Tables(0).TableName
                        dgv2.DataSource = bindingSource2
                        dgv2.Visible = True
                        dgv2.AllowUserToAddRows = False
                        dgv2.AllowUserToDeleteRows = False
                        dgv2.SelectionMode = DataGridViewSelectionMode.FullRowSelect

                        ' Case columns are sized as sixths of the grid width with small
                        ' adjustments, e.g. a 600-pixel grid gives 70, 90, 70, 90, 120 and 90.
                        dgv2.Columns("RecordID").Width = (dgv2.Width / 6) - 30
                        dgv2.Columns("RecordID").HeaderText = "Case No."
                        dgv2.Columns("AssignedTo").Width = (dgv2.Width / 6) - 10
                        dgv2.Columns("AssignedTo").HeaderText = "Assigned To"
                        dgv2.Columns("CaseStatus").Width = (dgv2.Width / 6) - 30
                        dgv2.Columns("CaseStatus").HeaderText = "Status"
                        dgv2.Columns("Subject").Width = (dgv2.Width / 6) - 10
                        dgv2.Columns("Entity").Width = (dgv2.Width / 6) + 20
                        dgv2.Columns("Entity").HeaderText = "Customer / Vendor"
                        dgv2.Columns("ContactEmail").Width = (dgv2.Width / 6) - 10
                        dgv2.Refresh()
                    End If

                Case "opportunity"


                    Cursor = Cursors.WaitCursor
                    ' Same pattern as the Cases query, against the Opportunity table into ds3.
                    strResponse = wsMethod.MethodAPISelect_DataSetV2(strDatabase, strLogin, strPassword, "", ds3, "Opportunity", strOpptSelectColumns, strOpptSelectCriteria, "", "", "RecordID")
                    Cursor = Cursors.Default
                    intStep = 50

                    If InStr(1, strResponse, "MethodAPI response = ""Success""", CompareMethod.Binary) = 0 Then
                        intStep = 60
                        If Microsoft.VisualBasic.Left(strResponse, Len("<?xml")) = "<?xml" Then
                            intStep = 70
                            xmlDoc.LoadXml(strResponse)
                            Dim xmlElements As System.Xml.XmlNodeList
                            xmlElements = xmlDoc.GetElementsByTagName("MethodAPI")
                            For Each xAttribute As System.Xml.XmlAttribute In xmlElements.Item(0).Attributes
                                intStep = 80
                                If xAttribute.Name = "response" Then
                                    Cursor = Cursors.Default
                                    If xAttribute.Value.ToUpper.Contains("Failure. The User account specified does not have permissions on this table.".ToUpper) = True Then
                                        MsgBox("The user '" & strLogin & "' does not have permission to access the 'Opportunity' table.  The administrator can grant this permission in Method under Customize > Users.", MsgBoxStyle.Exclamation, "Insufficient user permission settings")
                                    Else
                                        MsgBox(xAttribute.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                                    End If
                                End If
                            Next
                        Else
                            Cursor = Cursors.Default
                            MsgBox(strResponse, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                        End If
                        Exit Sub

                    Else
                        ' Reuses dgv2, replacing any earlier case results with the opportunity
                        ' table.
                        Dim bindingSource2 As New BindingSource
                        bindingSource2.DataSource = ds3
                        bindingSource2.DataMember = ds3.Tables(0).TableName
                        dgv2.DataSource = bindingSource2
                        dgv2.Visible = True
                        dgv2.AllowUserToAddRows = False
                        dgv2.AllowUserToDeleteRows = False
                        dgv2.SelectionMode = DataGridViewSelectionMode.FullRowSelect

                        ' Column 0 is RecordID because it comes first in strOpptSelectColumns;
                        ' reordering that list would relabel a different column.
                        dgv2.Columns(0).Width = (dgv2.Width / 6) - 30
                        dgv2.Columns(0).HeaderText = "Oppt. No."
                        dgv2.Columns("OpportunityStage").Width = (dgv2.Width / 6) - 30
                        dgv2.Columns("OpportunityStage").HeaderText = "Stage"
                        dgv2.Columns("AssignedTo").Width = (dgv2.Width / 6) - 10
                        dgv2.Columns("AssignedTo").HeaderText = "Assigned To"
                        dgv2.Columns("Name").Width = (dgv2.Width / 6) + 20
                        dgv2.Columns("Customer").Width = (dgv2.Width / 6)
                        dgv2.Columns("CustomerEmail").Width = (dgv2.Width / 6) - 20
                        dgv2.Columns("CustomerEmail").HeaderText = "Email"
                        dgv2.Refresh()
                    End If

            End Select

        Catch ex As Exception
            ' Resets the cursor, since an exception can occur between setting the wait cursor and
            ' restoring it.
            Cursor = Cursors.Default
            ' The title always names butSearch_Click, even when the search was started by a key
            ' press.
            MsgBox("iContext=" & intStep & vbCrLf & "sContextInfo=" & strEventInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error from butSearch_Click")
        End Try
    End Sub

#Region "Search Fields"

    ''' <summary>
    ''' The search button and the Enter handlers below all call the same routine, so validation and
    ''' error reporting are shared.
    ''' </summary>
    Private Sub butSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSearch.Click
        subSearch()
    End Sub
    Private Sub txtSearch1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch1.KeyDown
        Try
            ' Only Enter starts a search; other keys pass through. subSearch traps its own errors,
            ' so this Catch only sees what escapes it.
            If e.KeyCode = Windows.Forms.Keys.Enter Then subSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error in txtSearch1_KeyDown")
        End Try
    End Sub

    Private Sub txtSearch1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch1.KeyPress

    End Sub

    Private Sub txtSearch1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch1.TextChanged

    End Sub
    Private Sub txtSearch2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch2.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.Enter Then subSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error in txtSearch2_KeyDown")
        End Try
    End Sub
    Private Sub comboSearch1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles comboSearch1.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.Enter Then subSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error in comboSearch1_KeyDown")
        End Try
    End Sub
    Private Sub comboSearch2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles comboSearch2.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.Enter Then subSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error in comboSearch2_KeyDown")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Fills the activity entry fields for the entity just chosen and remembers that entity; the
    ''' phone, contact and full name come from the caller and are copied into the text boxes as
    ''' given.
    ''' </summary>
    Sub subLoadActivityDefaults(ByVal EntityRecordID As Integer, ByVal strFullName As String, ByVal strPhone As String, ByVal strContact As String, ByVal strEntityType As String)

        Try

            ' The combos are loaded first so that the stored defaults and the login name assigned
            ' below pick from filled lists; assigned-to users are limited to rows where IsActive
            ' is non-zero.
            subLoadCombo(comboActivityType, "ActivityType", "ActivityType", "")
            subLoadCombo(comboActivityStatus, "ActivityStatus", "ActivityStatus", "")
            subLoadCombo(comboActivityAssignedTo, "Users", "UserName", "IsActive<>0")
            subLoadCombo(comboActivityPriority, "ActivityPriority", "ActivityPriority", "")
            ' The logged-in user is preset as the assignee.
            comboActivityAssignedTo.Text = strLogin

            ' Due date starts at the current date and time, set through the control's Text.
            dtActivityDueDate.Text = Now

            txtActivityCustomerVendor.Text = strFullName
            txtActivityContactName.Text = strContact
            txtActivityContactPhone.Text = strPhone

            subEnterEmailIntoActivity(1)


            Dim clsConnect As New Connect
            Dim strDefault As String = ""
            With clsConnect
                ' Each stored default is applied only when it exists ("notfound" marks a missing
                ' setting) and the combo is still empty, so a value already present in the combo
                ' is never overwritten.
                strDefault = .fnGetDefaultSettingFromRegistry("ActivityType", False, 0)
                If strDefault <> "notfound" And comboActivityType.Text = "" Then comboActivityType.Text = strDefault
                strDefault = .fnGetDefaultSettingFromRegistry("ActivityStatus", False, 0)
                If strDefault <> "notfound" And comboActivityStatus.Text = "" Then comboActivityStatus.Text = strDefault
                strDefault = .fnGetDefaultSettingFromRegistry("ActivityPriority", False, 0)
                If strDefault <> "notfound" And comboActivityPriority.Text = "" Then comboActivityPriority.Text = strDefault
            End With


            ' Kept in form-level fields so later steps know which entity and type the activity
            ' belongs to; they are only set if everything above ran without an exception.
            intLastEntityRecordIDSelected = EntityRecordID
            strLastEntityTypeSelected = strEntityType


        Catch ex As Exception
            ' Errors while loading defaults are reported and leave the fields partly filled rather
            ' than closing the form.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "subLoadActivityDefaults")
        End Try

    End Sub

End Class
