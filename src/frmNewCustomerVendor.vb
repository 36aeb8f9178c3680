' Lets a form offer extra customer fields in pickers, using the customer field list returned by
' the SyreVik.WSS.Service web method MethodAPIFieldListV2. subLoadOtherCustomerFields sorts each
' field without a dedicated input into five combo boxes by its data type, and loads them only once
' per form. subLoadDropdownValueOtherFields fetches the same list again, finds the field chosen in
' one combo, and fills a companion combo through subLoadCombo, using that field's source table and
' display column. Both methods use the database and login fields for the service call, and both
' show an error reply in a message box instead of throwing.
Imports Microsoft.Office.Interop
Imports System.Xml

Partial Public Class frmNewCustomerVendor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both loaders pass these to every MethodAPIFieldListV2 call, so the caller must set them
    ''' before either method runs.
    ''' </summary>
    Public strDatabase As String
    Public strLogin As String
    Public strPassword As String
    Public sNewEmailAddress As String
    Public sNewName As String

    ''' <summary>
    ''' Pickers filled by subLoadOtherCustomerFields: 1 and 2 take plain fields, 3 takes date-time
    ''' fields, and 4 and 5 take dropdown fields. The Tag of picker 1 records that the whole set has
    ''' been loaded.
    ''' </summary>
    Friend WithEvents comboCustomerOtherFieldName3 As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerOtherFieldName5 As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerOtherFieldName4 As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerOtherFieldName2 As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerOtherFieldName1 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Builds the picker lists in one pass over the service's Record elements, reading each
    ''' record's child nodes in document order.
    ''' </summary>
    Public Sub subLoadOtherCustomerFields()
        ' Set to a higher number before each stage so the error message shows how far the method
        ' got; for example, 70 means the failure came while parsing an error reply.
        Dim iContext As Integer = 0
        Dim sContextInfo As String = ""

        Try

            iContext = 10

            Dim objXmlAttribute As XmlAttribute
            Dim objXmlNode As XmlNode
            Dim objXmlNodeList As XmlNodeList

            Dim wsMethod As New SyreVik.WSS.Service
            Dim sFieldListXML As String = ""
            Dim doc As New XmlDocument
            iContext = 20
            ' After one successful load, later calls return at once and keep the lists and the
            ' user's selections; clearing this Tag forces a reload.
            If comboCustomerOtherFieldName1.Tag = "loaded" Then
                Exit Sub
            End If

            ' Clears the lists first so a reload does not add a second copy of every field name.
            comboCustomerOtherFieldName1.Items.Clear()
            comboCustomerOtherFieldName2.Items.Clear()
            comboCustomerOtherFieldName3.Items.Clear()
            comboCustomerOtherFieldName4.Items.Clear()
            comboCustomerOtherFieldName5.Items.Clear()

            iContext = 30
            ' With sorting on, the pickers are alphabetical whatever order the service returns the
            ' records in.
            comboCustomerOtherFieldName1.Sorted = True
            comboCustomerOtherFieldName2.Sorted = True
            comboCustomerOtherFieldName3.Sorted = True
            comboCustomerOtherFieldName4.Sorted = True
            comboCustomerOtherFieldName5.Sorted = True


            iContext = 40
            ' The service call blocks the UI thread, so the wait cursor is shown until it returns.
            Me.Cursor = Cursors.WaitCursor

            ' The "Customer" argument asks for the customer entity's field list.
            sFieldListXML = wsMethod.MethodAPIFieldListV2(strDatabase, strLogin, strPassword, "", "Customer")

            Me.Cursor = Cursors.Default

            iContext = 50
            ' A reply counts as success only if it contains this exact text, including the spaces
            ' around the equals sign; any other reply takes the error path.
            If InStr(1, sFieldListXML, "MethodAPI response = ""Success""") = 0 Then
                iContext = 60
                ' An error reply may be XML or plain text, so the first five characters decide
                ' which way to report it.
                If Strings.Left(sFieldListXML, Len("<?xml")) = "<?xml" Then

                    iContext = 70
                    doc.LoadXml(sFieldListXML)

                    objXmlNodeList = doc.GetElementsByTagName("MethodAPI")
                    ' Only the first MethodAPI element is read, and only its response attribute is
                    ' shown.
                    For Each objXmlAttribute In objXmlNodeList.Item(0).Attributes
                        iContext = 80
                        If objXmlAttribute.Name = "response" Then
                            Me.Cursor = Cursors.Default

                            MsgBox(objXmlAttribute.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                        End If
                    Next objXmlAttribute
                Else

                    ' no xml is returned from MethodAPI, this was an error or a message
                    Me.Cursor = Cursors.Default

                    MsgBox(sFieldListXML, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")

                End If

                ' Returns without setting the loaded marker, so the next call tries the service
                ' again.
                Exit Sub
            End If

            iContext = 100
            doc.LoadXml(sFieldListXML)
            iContext = 110
            objXmlNodeList = doc.GetElementsByTagName("Record")
            iContext = 120

            Dim sFieldName As String = ""
            ' With zero records the loop does not run and the pickers stay empty, but they are
            ' still marked as loaded.
            For iCount As Integer = 0 To objXmlNodeList.Count - 1
                iContext = 130
                For Each objXmlNode In objXmlNodeList.Item(iCount).ChildNodes()

                    iContext = 140
                    ' Tag names are compared in upper case, so letter case does not matter. Only
                    ' FieldName and DataType have any effect; the other matched tags are ignored.
                    Select Case UCase(objXmlNode.Name)
                        Case UCase("FieldName")
                            sFieldName = objXmlNode.InnerText
                        Case UCase("SupportsAdd")
                        Case UCase("SupportsEdit")
                        Case UCase("IsRequired")
                        Case UCase("MaxSize")
                        ' The field is sorted into pickers when its DataType node is reached,
                        ' using the most recent FieldName. This depends on FieldName coming before
                        ' DataType in the record, because sFieldName is not reset between records.
                        Case UCase("DataType") ' eg., Integer, Varchar(20), Datetime etc.

                            ' Any name matched here is left out of all five pickers. Names are
                            ' compared in upper case, so "email" and "Email" are both skipped.
                            Select Case sFieldName.ToUpper
                                Case "RecordID".ToUpper
                                    ' skip these
                                Case "Name".ToUpper
                                    ' skip, not a text field
                                Case "CompanyName".ToUpper
                                    ' skip, has own field
                                Case "Salutation".ToUpper
                                    ' skip, has own field
                                Case "FirstName".ToUpper
                                    ' skip, has own field
                                Case "MiddleName".ToUpper
                                    ' skip, has own field
                                Case "LastName".ToUpper
                                    ' skip, has own field
                                Case "BillAddressAddr1".ToUpper
                                    ' skip, has own field
                                Case "BillAddressAddr2".ToUpper
                                    ' skip, has own field
                                Case "BillAddressAddr3".ToUpper
                                    ' skip, has own field
                                Case "BillAddressCity".ToUpper
                                    ' skip, has own field
                                Case "BillAddressState".ToUpper
                                    ' skip, has own field
                                Case "BillAddressPostalCode".ToUpper
                                    ' skip, has own field
                                Case "BillAddressCountry".ToUpper
                                    ' skip, has own field
                                Case "Contact".ToUpper
                                    ' skip, has own field
                                Case "Phone".ToUpper
                                    ' skip, has own field
                                Case "Fax".ToUpper
                                    ' skip, has own field

                                Case "AltContact".ToUpper
                                    ' skip, has own field
                                Case "AltPhone".ToUpper
                                    ' skip, has own field
                                Case "Email".ToUpper
                                    ' skip, has own field
                                Case "ShipAddressAddr1".ToUpper
                                    ' skip, has own field
                                Case "ShipAddressAddr2".ToUpper
                                    ' skip, has own field
                                Case "ShipAddressAddr3".ToUpper
                                    ' skip, has own field
                                Case "ShipAddressCity".ToUpper
                                    ' skip, has own field
                                Case "ShipAddressState".ToUpper
                                    ' skip, has own field
                                Case "ShipAddressPostalCode".ToUpper
                                    ' skip, has own field
                                Case "ShipAddressCountry".ToUpper
                                    ' skip, has own field
                                Case "CustomerType".ToUpper
                                    ' skip, has own field
                                Case "Terms".ToUpper
                                    ' skip, has own field
                                Case "SalesRep".ToUpper
                                    ' skip, has own field
                                Case "SalesTaxCode".ToUpper
                                    ' skip, has own field
                                Case "SalesTaxItem".ToUpper
                                    ' skip, has own field
                                Case "ResaleNumber".ToUpper
                                    ' skip, has own field
                                Case "ParentFullName".ToUpper
                                    ' skip, has own field
                                Case "Campaign".ToUpper
                                    ' skip, has own field
                                Case "PriceLevel".ToUpper
                                    ' skip, has own field
                                Case "PortalUserName".ToUpper
                                    ' skip, has own field
                                Case "PortalPassword".ToUpper
                                    ' skip, has own field
                                Case "AccountNumber".ToUpper
                                    ' skip, has own field
                                Case "CreditLimit".ToUpper
                                    ' skip, has own field
                                Case "PreferredPaymentMethod".ToUpper
                                    ' skip, has own field
                                Case "JobStatus".ToUpper
                                    ' skip, has own field
                                Case "JobStartDate".ToUpper
                                    ' skip, has own field
                                Case "JobProjectedEndDate".ToUpper
                                    ' skip, has own field
                                Case "JobEndDate".ToUpper
                                    ' skip, has own field
                                Case "JobDesc".ToUpper
                                    ' skip, has own field
                                Case "JobType".ToUpper
                                    ' skip, has own field
                                Case "IsLeadStatusOnly".ToUpper
                                    ' skip, has own field
                                Case "IsActive".ToUpper
                                    ' skip, has own field
                                Case "Balance".ToUpper
                                    ' skip, has own field
                                Case "EntityType".ToUpper
                                    ' skip, has own field
                                Case "FullName".ToUpper
                                    ' skip, has own field
                                Case "Sublevel".ToUpper
                                    ' skip, has own field
                                Case "TotalBalance".ToUpper
                                    ' skip, has own field

                                Case Else
                                    iContext = 150
                                    ' Worked example: a record with FieldName Birthday and
                                    ' DataType Datetime goes to picker 3 only; one with DataType
                                    ' Dropdown goes to 4 and 5; one with Picture goes to none.
                                    If UCase(objXmlNode.InnerText) = "DATETIME" Then
                                        comboCustomerOtherFieldName3.Items.Add(sFieldName)

                                    ElseIf UCase(objXmlNode.InnerText) = "PICTURE" Then

                                    ElseIf UCase(objXmlNode.InnerText) = "DROPDOWN" Then
                                        comboCustomerOtherFieldName4.Items.Add(sFieldName)
                                        comboCustomerOtherFieldName5.Items.Add(sFieldName)
                                    Else
                                        ' Every other data type, for example Integer or
                                        ' Varchar(20), goes to both plain-field pickers.
                                        comboCustomerOtherFieldName1.Items.Add(sFieldName)
                                        comboCustomerOtherFieldName2.Items.Add(sFieldName)
                                    End If
                            End Select

                    End Select
                Next

            Next

            iContext = 160
            objXmlNodeList = Nothing
            doc = Nothing
            ' The marker is set only after every record has been processed, so a failure partway
            ' through leaves the lists to be rebuilt on the next call.
            comboCustomerOtherFieldName1.Tag = "loaded"

        Catch ex As Exception
            ' An exception can be raised between setting the wait cursor and restoring it, so the
            ' cursor is restored here as well.
            Me.Cursor = Cursors.Default
            ' Reports the last iContext value with the exception text instead of passing the error
            ' on, so callers never see an exception from this method.
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error from subLoadComboSearch1")
        End Try

    End Sub

    ''' <summary>
    ''' Fills MyComboValue with the allowed values of the dropdown field currently named in
    ''' MyCombo's text. It fetches the full field list again instead of reusing anything loaded
    ''' earlier.
    ''' </summary>
    Public Sub subLoadDropdownValueOtherFields(ByVal MyCombo As ComboBox, ByVal MyComboValue As ComboBox)
        Dim iContext As Integer = 0
        Dim sContextInfo As String = ""

        Try

            iContext = 10

            Dim objXmlAttribute As XmlAttribute
            Dim objXmlNode As XmlNode
            Dim objXmlNodeList As XmlNodeList

            Dim wsMethod As New SyreVik.WSS.Service
            Dim sFieldListXML As String = ""
            Dim doc As New XmlDocument
            iContext = 20

            ' Clears the value picker before the service call, so an error or a missing match
            ' leaves it empty rather than showing values for the previously chosen field.
            MyComboValue.Items.Clear()
            MyComboValue.Text = ""
            MyComboValue.Tag = ""

            iContext = 40
            Me.Cursor = Cursors.WaitCursor

            ' Sends the same request as subLoadOtherCustomerFields, so every change of selected
            ' field costs one more round trip.
            sFieldListXML = wsMethod.MethodAPIFieldListV2(strDatabase, strLogin, strPassword, "", "Customer")

            Me.Cursor = Cursors.Default

            iContext = 50
            If InStr(1, sFieldListXML, "MethodAPI response = ""Success""") = 0 Then
                iContext = 60
                If Strings.Left(sFieldListXML, Len("<?xml")) = "<?xml" Then

                    iContext = 70
                    doc.LoadXml(sFieldListXML)

                    objXmlNodeList = doc.GetElementsByTagName("MethodAPI")
                    For Each objXmlAttribute In objXmlNodeList.Item(0).Attributes
                        iContext = 80
                        If objXmlAttribute.Name = "response" Then
                            Me.Cursor = Cursors.Default

                            MsgBox(objXmlAttribute.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                        End If
                    Next objXmlAttribute
                Else

                    ' no xml is returned from MethodAPI, this was an error or a message
                    Me.Cursor = Cursors.Default

                    MsgBox(sFieldListXML, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")

                End If

                ' The value picker stays empty after an error reply.
                Exit Sub
            End If

            iContext = 100
            doc.LoadXml(sFieldListXML)
            iContext = 110
            objXmlNodeList = doc.GetElementsByTagName("Record")
            iContext = 120

            Dim sFieldName As String = ""
            Dim sDropDownDisplayField As String = ""
            Dim sDropDownTable As String = ""

            For iCount As Integer = 0 To objXmlNodeList.Count - 1
                iContext = 130
                ' Resets the three values for each record, so a record without dropdown tags
                ' cannot inherit the table or display column of an earlier record.
                sFieldName = "" : sDropDownDisplayField = "" : sDropDownTable = ""
                For Each objXmlNode In objXmlNodeList.Item(iCount).ChildNodes()

                    iContext = 140
                    Select Case UCase(objXmlNode.Name)
                        Case UCase("FieldName")
                            sFieldName = objXmlNode.InnerText
                        Case UCase("DropdownDisplayField")
                            sDropDownDisplayField = objXmlNode.InnerText
                        Case UCase("DropdownFromTable")
                            sDropDownTable = objXmlNode.InnerText
                    End Select
                Next
                ' The check runs only after all of a record's child nodes are read. Exit For then
                ' keeps that record's table and display column; for example, if MyCombo shows
                ' "region" and a record's FieldName is "Region", the two match regardless of case.
                If sFieldName.ToUpper = MyCombo.Text.ToUpper Then
                    Exit For
                End If
            Next

            ' The source table and display column come from the matched record's dropdown
            ' metadata; with no match, or no metadata, the value picker stays empty.
            If sFieldName.ToUpper = MyCombo.Text.ToUpper And sDropDownTable <> "" Then subLoadCombo(MyComboValue, sDropDownTable, sDropDownDisplayField, "")

            ' Releases the parsed document and node list; MyComboValue keeps whatever subLoadCombo
            ' put in it.
            iContext = 160
            objXmlNodeList = Nothing
            doc = Nothing

        Catch ex As Exception
            ' Restores the cursor in case the failure came while the wait cursor was showing.
            Me.Cursor = Cursors.Default
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error from subLoadComboSearch1")
        End Try

    End Sub

End Class
