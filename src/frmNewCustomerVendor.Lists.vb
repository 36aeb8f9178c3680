' Fills the drop-down lists on the new customer/vendor form the first time each tab is shown, and
' saves the entry as a customer or a vendor depending on the radio group. A tab change calls
' subLoadCombo, which reads one column of a table through the SyreVik.WSS.Service select call, and
' subLoadOtherVendorFields, which splits the vendor field list across five combos by data type. A
' combo's Tag is set to "loaded" after a successful fill, and that flag stops later service calls
' for the same combo. Saving passes the new record ID to the MyfrmAddToMethod form, which must be
' assigned before the save button is clicked.
Partial Public Class frmNewCustomerVendor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The save handler compares this with -1. An Integer field starts at 0, so the search on the
    ''' calling form runs unless this is set to -1 before the save handler checks it.
    ''' </summary>
    Public NewCustomerRecordID As Integer
    ''' <summary>
    ''' Calling form that receives the new record ID after saving. If it is Nothing when saving, the
    ''' save handler hits an exception in its Catch path and the form stays open.
    ''' </summary>
    Public MyfrmAddToMethod As frmAddToMethod

    ''' <summary>
    ''' These controls are declared WithEvents so the Handles clauses below can attach to them. The
    ''' tab page names matter because XtraTabControl1_SelectedPageChanged matches on them as
    ''' strings.
    ''' </summary>
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageCustomerAdditionalInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents radNewLeadCustomerVendor As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents XtraTabPageCustomerPaymentAndJobInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents comboCustomerSalesTaxCode As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerPriceLevel As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerCampaign As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerJobOfCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerRep As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerTerms As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerType As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerSalesTaxItem As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerJobStatus As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerPrefPayMethod As System.Windows.Forms.ComboBox
    Friend WithEvents comboCustomerJobType As System.Windows.Forms.ComboBox
    Friend WithEvents XtraTabPageVendorAdditionalInfo As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' The five vendor "other field" combos are filled together by subLoadOtherVendorFields. Only
    ''' comboVendorOtherFieldName1.Tag records that they are loaded.
    ''' </summary>
    Friend WithEvents comboVendorOtherFieldName3 As System.Windows.Forms.ComboBox
    Friend WithEvents comboVendorOtherFieldName5 As System.Windows.Forms.ComboBox
    Friend WithEvents comboVendorOtherFieldName4 As System.Windows.Forms.ComboBox
    Friend WithEvents comboVendorOtherFieldName2 As System.Windows.Forms.ComboBox
    Friend WithEvents comboVendorOtherFieldName1 As System.Windows.Forms.ComboBox
    Friend WithEvents comboVendorTerms As System.Windows.Forms.ComboBox
    Friend WithEvents comboVendorType As System.Windows.Forms.ComboBox
    Friend WithEvents XtraTabPageCustomerOtherFIelds As DevExpress.XtraTab.XtraTabPage

    ''' <summary>
    ''' Asks the service for the vendor field list and sorts each offered field into combos by its
    ''' DataType. DATETIME fields go to combo 3, DROPDOWN fields go to combos 4 and 5, PICTURE
    ''' fields are dropped, and every other type goes to combos 1 and 2.
    ''' </summary>
    Sub subLoadOtherVendorFields()
        ' iContext marks how far the method got and is shown in the Catch message, so a failure
        ' can be traced to a step.
        Dim iContext As Integer = 0
        Dim sContextInfo As String = ""
        Try
            iContext = 10

            ' Make a Web object.
            Dim MyService As New SyreVik.WSS.Service
            Dim XMLResponse As String = ""
            ' Make an XML DOM object.
            Dim XMLDom As New System.Xml.XmlDocument
            Dim recList As System.Xml.XmlNodeList
            Dim rec As System.Xml.XmlNode
            Dim recAtr As System.Xml.XmlAttribute
            iContext = 20

            ' The first combo's Tag acts as the flag for all five lists. It is only set after a
            ' full successful parse, so a failed load is retried on the next visit to the tab.
            If comboVendorOtherFieldName1.Tag = "loaded" Then
                Exit Sub
            End If

            comboVendorOtherFieldName1.Items.Clear()
            comboVendorOtherFieldName2.Items.Clear()
            comboVendorOtherFieldName3.Items.Clear()
            comboVendorOtherFieldName4.Items.Clear()
            comboVendorOtherFieldName5.Items.Clear()

            iContext = 30

            ' With Sorted set, each Add below is placed in alphabetical order, so the order of the
            ' records in the response does not matter.
            comboVendorOtherFieldName1.Sorted = True
            comboVendorOtherFieldName2.Sorted = True
            comboVendorOtherFieldName3.Sorted = True
            comboVendorOtherFieldName4.Sorted = True
            comboVendorOtherFieldName5.Sorted = True

            iContext = 40
            Me.Cursor = Cursors.WaitCursor

            ' The wait cursor covers only this service call and is reset straight after it,
            ' including when the call returns an error text.
            XMLResponse = MyService.MethodAPIFieldListV2(strDatabase, strLogin, strPassword, "", "Vendor")

            Me.Cursor = Cursors.Default
            iContext = 50

            ' Success is detected by finding the exact text MethodAPI response = "Success" (with
            ' spaces around the equals sign) anywhere in the reply. Anything else is treated as an
            ' error and the lists are left empty.
            If InStr(1, XMLResponse, "MethodAPI response = ""Success""") = 0 Then
                iContext = 60
                ' A reply that does not start with "<?xml" is plain error text and is shown as it
                ' is. Otherwise the response attribute of the first MethodAPI element is shown. If
                ' no such element exists, recList.Item(0) is Nothing and the Catch reports
                ' iContext 70.
                If Strings.Left(XMLResponse, Len("<?xml")) <> "<?xml" Then
                    'MethodAPI code failure.  Most likely a license limitation or improper loading of the MethodAPI wsdl causing not license errors.
                    Me.Cursor = Cursors.Default
                    MsgBox(XMLResponse, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                Else
                    iContext = 70
                    XMLDom.LoadXml(XMLResponse)
                    recList = XMLDom.GetElementsByTagName("MethodAPI")
                    For Each recAtr In recList.Item(0).Attributes
                        iContext = 80
                        If recAtr.Name = "response" Then
                            Me.Cursor = Cursors.Default
                            MsgBox(recAtr.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                        End If
                    Next
                End If
                Exit Sub
            End If

            iContext = 100
            XMLDom.LoadXml(XMLResponse)
            iContext = 110
            recList = XMLDom.GetElementsByTagName("Record")
            iContext = 120
            Dim MyFieldName As String = ""
            ' Each Record's children are read in order. The DataType child acts on whatever
            ' MyFieldName holds at that moment, so FieldName must come before DataType within a
            ' record. MyFieldName is not cleared between records, so a record without FieldName
            ' reuses the previous record's name.
            For i = 0 To recList.Count - 1
                iContext = 130
                For Each rec In recList.Item(i).ChildNodes
                    iContext = 140
                    Select Case UCase(rec.Name)
                        Case UCase("FieldName")
                            MyFieldName = rec.InnerText
                        ' These children are recognised but not used. Listing them keeps them out
                        ' of the Case Else below.
                        Case UCase("SupportsAdd"), UCase("SupportsEdit"), UCase("IsRequired"), UCase("MaxSize")
                        Case UCase("DataType")
                            ' Every name listed here is kept out of the lists. Only names that
                            ' reach Case Else are offered.
                            Select Case MyFieldName.ToUpper()
                                Case "RecordID".ToUpper()
                                Case "FullName".ToUpper()
                                Case "EntityType".ToUpper()
                                Case "Name".ToUpper()
                                Case "CompanyName".ToUpper()
                                Case "Salutation".ToUpper()
                                Case "FirstName".ToUpper()
                                Case "MiddleName".ToUpper()
                                Case "LastName".ToUpper()
                                Case "VendorAddressAddr1".ToUpper()
                                Case "VendorAddressAddr2".ToUpper()
                                Case "VendorAddressAddr3".ToUpper()
                                Case "VendorAddressCity".ToUpper()
                                Case "VendorAddressState".ToUpper()
                                Case "VendorAddressPostalCode".ToUpper()
                                Case "VendorAddressCountry".ToUpper()
                                Case "Contact".ToUpper()
                                Case "Phone".ToUpper()
                                Case "Fax".ToUpper()
                                Case "AltContact".ToUpper()
                                Case "AltPhone".ToUpper()
                                Case "Email".ToUpper()
                                Case "PrintAs".ToUpper()
                                Case "NameOnCheck".ToUpper()
                                Case "VendorType".ToUpper()
                                Case "Terms".ToUpper()
                                Case "AccountNumber".ToUpper()
                                Case "VendorTaxIdent".ToUpper()
                                Case "CreditLimit".ToUpper()
                                Case "IsVendorEligibleFor1099".ToUpper()
                                Case "IsLeadStatusOnly".ToUpper()
                                Case "IsActive".ToUpper()
                                Case "Balance".ToUpper()
                                Case "Sublevel".ToUpper()
                                Case "TotalBalance".ToUpper()
                                Case Else
                                    iContext = 150
                                    ' Example: a record with FieldName "ShipDate" and DataType
                                    ' "DateTime" is compared after UCase, so it lands only in
                                    ' comboVendorOtherFieldName3. A record with DataType "Text"
                                    ' lands in combos 1 and 2.
                                    If UCase(rec.InnerText) = "DATETIME" Then
                                        comboVendorOtherFieldName3.Items.Add(MyFieldName)
                                    ElseIf UCase(rec.InnerText) = "PICTURE" Then
                                        'do nothing with these
                                    ElseIf UCase(rec.InnerText) = "DROPDOWN" Then
                                        comboVendorOtherFieldName4.Items.Add(MyFieldName)
                                        comboVendorOtherFieldName5.Items.Add(MyFieldName)
                                    Else
                                        comboVendorOtherFieldName1.Items.Add(MyFieldName)
                                        comboVendorOtherFieldName2.Items.Add(MyFieldName)
                                    End If
                            End Select
                        Case Else
                            'do nothing
                    End Select
                Next
            Next i
            iContext = 160
            recList = Nothing
            XMLDom = Nothing
            ' The flag is set only on this success path. The error exits above leave it unset.
            comboVendorOtherFieldName1.Tag = "loaded"
            Exit Sub

        Catch ex As Exception

            Me.Cursor = Cursors.Default
            MsgBox("iContext=" & iContext & vbCrLf & _
            "sContextInfo=" & sContextInfo & vbCrLf & _
            ex.Message, _
            MsgBoxStyle.Exclamation, "Error from subLoadOtherVendorFields")
        End Try
    End Sub

    ''' <summary>
    ''' Fills MyCombo with the sField column of sTableName, filtered by sWhere. It returns at once
    ''' if the combo's Tag is already "loaded", so callers can call it on every tab visit at no
    ''' cost.
    ''' </summary>
    Sub subLoadCombo(ByVal MyCombo As ComboBox, ByVal sTableName As String, ByVal sField As String, ByVal sWhere As String)
        '-------------------------------------------
        'fills the Combo Box with the Table specified, the Field specified, and the Where specified
        'example call subLoadCombo(comboCustomerType, "CustomerType", "FullName", "IsActive=1")
        '-------------------------------------------
        Dim iContext As Integer = 10
        Dim sContextInfo As String = ""
        Try

            Dim MyRow As DataRow

            If MyCombo.Tag = "loaded" Then
                Exit Sub
            End If

            Dim MyService As New SyreVik.WSS.Service
            Dim XMLResponse As String = ""
            ' Make an XML DOM object.
            Dim XMLDom As New System.Xml.XmlDocument
            Dim recList As System.Xml.XmlNodeList
            Dim recAtr As System.Xml.XmlAttribute

            Dim ds As New DataSet
            iContext = 20

            ' The list is cleared before the call, so a failed call leaves the combo empty and its
            ' Tag unset, and the next call tries again.
            MyCombo.Items.Clear()

            iContext = 40
            Me.Cursor = Cursors.WaitCursor
            ' The rows are read from ds afterwards, so this relies on the call putting the result
            ' table into ds. sField is passed both as the column to select and as the last
            ' argument.
            XMLResponse = MyService.MethodAPISelect_DataSetV2(strDatabase, strLogin, strPassword, "", ds, sTableName, sField, sWhere, "", "", sField)

            iContext = 50
            If InStr(1, XMLResponse, "MethodAPI response = ""Success""") = 0 Then
                iContext = 60
                ' The error is handled the same way as in subLoadOtherVendorFields: plain text is
                ' shown directly, and an XML error shows the response attribute of the first
                ' MethodAPI element.
                If Strings.Left(XMLResponse, Len("<?xml")) <> "<?xml" Then
                    'MethodAPI code failure.  Most likely a license limitation or improper loading of the MethodAPI wsdl causing not license errors.
                    Me.Cursor = Cursors.Default
                    MsgBox(XMLResponse, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                Else
                    iContext = 70
                    XMLDom.LoadXml(XMLResponse)
                    recList = XMLDom.GetElementsByTagName("MethodAPI")
                    For Each recAtr In recList.Item(0).Attributes
                        iContext = 80
                        If recAtr.Name = "response" Then
                            Me.Cursor = Cursors.Default
                            MsgBox(recAtr.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                        End If
                    Next
                End If
                Exit Sub
            End If

            iContext = 160
            recList = Nothing
            XMLDom = Nothing
            ' Reads Tables(0). If the DataSet has no table, an exception is reported with iContext
            ' 160 and the Tag stays unset. A DBNull value turns into an empty string item.
            For Each MyRow In ds.Tables(0).Rows
                MyCombo.Items.Add(MyRow.Item(sField).ToString)
            Next MyRow
            Me.Cursor = Cursors.Default
            MyCombo.Tag = "loaded"

        Catch ex As Exception

            Me.Cursor = Cursors.Default
            MsgBox("iContext=" & iContext & vbCrLf & _
            "sContextInfo=" & sContextInfo & vbCrLf & _
            ex.Message, _
            MsgBoxStyle.Exclamation, "Error from subLoadCombo")
        End Try
    End Sub

    ''' <summary>
    ''' Runs on both check and uncheck. The load only calls the service the first time, and the
    ''' combo is enabled in either case.
    ''' </summary>
    Private Sub chkJobOfCustomer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJobOfCustomer.CheckedChanged
        Dim iContext As Integer = 10
        Dim sContextInfo As String = ""
        Try

            ' Fills the job-parent list with the FullName of each active customer.
            subLoadCombo(comboCustomerJobOfCustomer, "Customer", "FullName", "IsActive=1")
            comboCustomerJobOfCustomer.Enabled = True

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("iContext=" & iContext & vbCrLf & _
            "sContextInfo=" & sContextInfo & vbCrLf & _
            ex.Message, _
            MsgBoxStyle.Exclamation, "Error from chkJobOfCustomer_CheckedChanged")
        End Try
    End Sub

    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        Dim iContext As Integer = 10
        Dim sContextInfo As String = ""
        Try
            iContext = 20
            ' The Nothing checks return quietly, which covers a page-change event that arrives
            ' with no page selected.
            If XtraTabControl1 Is Nothing Then
                Exit Sub
            End If

            If XtraTabControl1.SelectedTabPage Is Nothing Then
                Exit Sub
            End If

            ' Matching is on the page's Name string, so renaming a page in the designer stops its
            ' lists from loading. "XtraTabPageCustomerOtherFIelds" must match its exact spelling,
            ' including the capital I.
            Select Case XtraTabControl1.SelectedTabPage.Name
                Case "XtraTabPageCustomerAdditionalInfo"
                    iContext = 30
                    subLoadCombo(comboCustomerType, "CustomerType", "FullName", "IsActive=1")
                    subLoadCombo(comboCustomerTerms, "Terms", "Name", "IsActive=1")
                    ' Sales reps are listed by their Initial column rather than a name column.
                    subLoadCombo(comboCustomerRep, "SalesRep", "Initial", "IsActive=1")
                    subLoadCombo(comboCustomerSalesTaxCode, "SalesTaxCode", "Name", "IsActive=1")
                    subLoadCombo(comboCustomerSalesTaxItem, "ItemSalesTax", "Name", "IsActive=1")
                    subLoadCombo(comboCustomerCampaign, "Campaign", "Name", "IsActive=1")
                    subLoadCombo(comboCustomerPriceLevel, "PriceLevel", "Name", "IsActive=1")
                    iContext = 100
                Case "XtraTabPageCustomerPaymentAndJobInfo"
                    iContext = 200
                    subLoadCombo(comboCustomerPrefPayMethod, "PaymentMethod", "Name", "IsActive=1")
                    ' JobStatus is read from a column of the same name with an empty filter, so no
                    ' IsActive condition applies to this list.
                    subLoadCombo(comboCustomerJobStatus, "JobStatus", "JobStatus", "")
                    subLoadCombo(comboCustomerJobType, "JobType", "FullName", "IsActive=1")
                Case "XtraTabPageVendorAdditionalInfo"
                    iContext = 300
                    subLoadCombo(comboVendorType, "VendorType", "FullName", "IsActive=1")
                    subLoadCombo(comboVendorTerms, "Terms", "Name", "IsActive=1")
                    ' The vendor field lists come from the field-list call, not from a table, so
                    ' they use their own loader and flag.
                    subLoadOtherVendorFields()
                Case "XtraTabPageCustomerOtherFIelds"
                    subLoadOtherCustomerFields()
                Case Else

            End Select

        Catch ex As Exception

            Me.Cursor = Cursors.Default
            MsgBox("iContext=" & iContext & vbCrLf & _
            "sContextInfo=" & sContextInfo & vbCrLf & _
            ex.Message, _
            MsgBoxStyle.Exclamation, "Error from XtraTabControl1_SelectedPageChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the entry through the customer or vendor branch, moves the calling form's search to
    ''' the new record, then closes. Any exception is shown in a message and the form stays open.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Dim iContext As Integer = 10
        Dim sContextInfo As String = ""
        Dim sCustomerOrVendor As String = ""
        Try

            '----------------------------------------------
            'write to Actor to create the customer
            '----------------------------------------------

            sCustomerOrVendor = CType(radNewLeadCustomerVendor.Properties.Items(radNewLeadCustomerVendor.SelectedIndex).Value, String)
            ' The comparison is case-sensitive against "customer" and "vendor". Any other value
            ' saves nothing but still runs the search and closes the form.
            Select Case sCustomerOrVendor
                Case "customer"
                    fnSaveCustomer()
                Case "vendor"
                    fnSaveVendor()
            End Select
            If NewCustomerRecordID <> -1 Then
                'switch to the customer
                MyfrmAddToMethod.txtSearch1.Text = NewCustomerRecordID
                MyfrmAddToMethod.comboSearch1.Text = "RecordID"
                MyfrmAddToMethod.subSearch()
            End If

            ' Close is reached only when every step above succeeded. On an error the form stays
            ' open with its entries intact.
            Me.Close()
            Exit Sub

        Catch ex As Exception

            Me.Cursor = Cursors.Default
            MsgBox("iContext=" & iContext & vbCrLf & _
            "sContextInfo=" & sContextInfo & vbCrLf & _
            ex.Message, _
            MsgBoxStyle.Exclamation, "Error from btnSaveAndClose_Click")
        End Try
    End Sub

End Class
