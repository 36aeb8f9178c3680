' Saves a new customer record by reading the form's input controls and sending them to a web
' service insert call. fnSaveCustomer first requires a customer name. It then walks the controls
' in a fixed order, and for each non-blank one appends the text to a caret-delimited value string
' and the matching column name to a parallel column string, so the two stay aligned position by
' position. Dates are moved to noon and converted to UTC text, and an IsActive column is always
' appended last. A success response is parsed for the new RecordID, stored in NewCustomerRecordID,
' and the form hides itself.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Math
Imports System.Xml
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
#End Region

Partial Public Class frmNewCustomerVendor
    Inherits System.Windows.Forms.Form

#Region "Save Customer (with data validation)"
    ''' <summary>
    ''' Returns True only when the service reports success and the RecordID has been stored; a
    ''' missing name, an error response or any exception gives False. On success the form is hidden
    ''' rather than closed, so its fields stay readable afterwards.
    ''' </summary>
    Private Function fnSaveCustomer() As Boolean
        ' A progress marker reassigned as the method advances and printed by the Catch block, so
        ' an exception can be traced to a stage; the values are labels, not an ascending sequence
        ' (40 follows 800).
        Dim iContext As Integer = 10
        ' Never assigned here, so the Catch message always shows it empty.
        Dim sContextInfo As String = ""
        ' Joins both strings and later splits them; every user value has this character removed
        ' with Replace so typed text such as "A^B" becomes "AB" and cannot add an extra array
        ' element that would shift values against their columns.
        Dim sDelimiter As String = "^"

        Try
            Dim ws As New WSS.Service
            Dim sRet As String = ""
            Dim xmlDoc As New System.Xml.XmlDocument()
            Dim xmlNodes As XmlNodeList
            Dim xmlAttr As Xml.XmlAttribute

            ' Stays -1 if a success response carries no RecordID attribute, and that -1 is what
            ' NewCustomerRecordID then receives.
            Dim CustomerRecordID As Long = -1


            ' datData and dtUTC are reused by every date field below; each block overwrites them
            ' before use.
            Dim datData As Date
            Dim dtUTC As Date

            '
            ' data validation
            '

            If txtCustomerName.Text.Trim = "" Then
                ' The check trims, so a name of only spaces counts as missing, and the method
                ' returns before any service call or cursor change.
                MsgBox("The Customer Name is required")
                Return False
            End If


            iContext = 20

            ' Parallel accumulators: each accepted field appends to both in the same step, so
            ' element n of the two split arrays always refers to the same field.
            Dim sSQLData As String = ""
            Dim sSQLColumns As String = ""


            iContext = 30


            ' The name is validated above, so this block always runs and Name is element 0 of both
            ' arrays.
            If txtCustomerName.Text.Trim <> "" Then
                ' Only the blank test trims; the appended value is the raw text, so leading and
                ' trailing spaces reach the service as typed.
                sSQLData = sSQLData & Replace(txtCustomerName.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "Name" & sDelimiter
            End If
            If txtCustomerCompanyName.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerCompanyName.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "CompanyName" & sDelimiter
            End If

            If txtCustomerMrMrs.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerMrMrs.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "Salutation" & sDelimiter
            End If
            If txtCustomerFirstName.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerFirstName.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "FirstName" & sDelimiter
            End If
            If txtCustomerMiddle.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerMiddle.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "MiddleName" & sDelimiter
            End If
            If txtCustomerLastName.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerLastName.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "LastName" & sDelimiter
            End If

            ' Billing address fields; each line is sent only when filled, so a blank Addr2 simply
            ' leaves that column out of the insert.
            If txtCustomerBillTo1.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerBillTo1.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "BillAddressAddr1" & sDelimiter
            End If
            If txtCustomerBillTo2.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerBillTo2.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "BillAddressAddr2" & sDelimiter
            End If
            If txtCustomerBillTo3.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerBillTo3.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "BillAddressAddr3" & sDelimiter
            End If
            If txtCustomerBillToCity.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerBillToCity.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "BillAddressCity" & sDelimiter
            End If
            If txtCustomerBillToState.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerBillToState.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "BillAddressState" & sDelimiter
            End If
            If txtCustomerBillToZipPostal.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerBillToZipPostal.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "BillAddressPostalCode" & sDelimiter
            End If
            If txtCustomerBillToCountry.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerBillToCountry.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "BillAddressCountry" & sDelimiter
            End If

            If txtCustomerContact.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerContact.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "Contact" & sDelimiter
            End If

            If txtCustomerPhone.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerPhone.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "Phone" & sDelimiter
            End If
            If txtCustomerFax.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerFax.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "Fax" & sDelimiter
            End If
            If txtCustomerAltContact.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerAltContact.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "AltContact" & sDelimiter
            End If
            If txtCustomerAltPhone.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerAltPhone.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "AltPhone" & sDelimiter
            End If
            If txtCustomerEmail.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerEmail.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "Email" & sDelimiter
            End If

            If txtCustomerShipTo1.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerShipTo1.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "ShipAddressAddr1" & sDelimiter
            End If
            If txtCustomerShipTo2.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerShipTo2.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "ShipAddressAddr2" & sDelimiter
            End If
            If txtCustomerShipTo3.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerShipTo3.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "ShipAddressAddr3" & sDelimiter
            End If
            iContext = 100

            If txtCustomerShipToCity.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerShipToCity.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "ShipAddressCity" & sDelimiter
            End If
            If txtCustomerShipToState.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerShipToState.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "ShipAddressState" & sDelimiter

            End If
            If txtCustomerShipToZipPostal.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerShipToZipPostal.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "ShipAddressPostalCode" & sDelimiter
            End If
            If txtCustomerShipToCountry.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerShipToCountry.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "ShipAddressCountry" & sDelimiter
            End If
            ' For combo boxes the Text property is sent, which is whatever is shown or typed in
            ' the box, not a separate item value.
            If comboCustomerType.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerType.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "CustomerType" & sDelimiter
            End If

            If comboCustomerTerms.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerTerms.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "Terms" & sDelimiter
            End If
            If comboCustomerRep.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerRep.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "SalesRep" & sDelimiter
            End If
            If comboCustomerSalesTaxCode.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerSalesTaxCode.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "SalesTaxCode" & sDelimiter
            End If
            If comboCustomerSalesTaxItem.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerSalesTaxItem.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "SalesTaxItem" & sDelimiter
            End If
            If comboCustomerResaleNumber.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerResaleNumber.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "ResaleNumber" & sDelimiter
            End If
            If comboCustomerJobOfCustomer.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerJobOfCustomer.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "ParentFullName" & sDelimiter
            End If
            If comboCustomerCampaign.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerCampaign.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "Campaign" & sDelimiter
            End If
            If comboCustomerPriceLevel.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerPriceLevel.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "PriceLevel" & sDelimiter
            End If
            If txtCustomerPortalUserName.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerPortalUserName.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "PortalUserName" & sDelimiter
            End If
            If txtCustomerPortalPassword.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerPortalPassword.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "PortalPassword" & sDelimiter
            End If
            If txtCustomerAccountNo.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerAccountNo.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "AccountNumber" & sDelimiter
            End If
            ' The credit limit goes out as entered text; no numeric conversion is done here.
            If txtCustomerCreditLimit.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerCreditLimit.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "CreditLimit" & sDelimiter
            End If
            iContext = 200

            If comboCustomerPrefPayMethod.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerPrefPayMethod.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "PreferredPaymentMethod" & sDelimiter
            End If
            If comboCustomerJobStatus.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerJobStatus.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "JobStatus" & sDelimiter
            End If
            iContext = 300

            If dtCustomerJobStartDate.Text.Trim <> "" Then
                ' CDate parses the picker text using the current culture, and a failure raises
                ' into the Catch with iContext 300. Adding 12 hours before ToUniversalTime keeps
                ' the UTC calendar date equal to the picked date for any offset within twelve
                ' hours: a picked day at 00:00 in a zone five hours behind UTC becomes 12:00
                ' local, then 17:00 UTC on the same day, whereas midnight in a zone ahead of UTC
                ' would fall back a day.
                datData = DateAdd(DateInterval.Hour, 12, CDate(dtCustomerJobStartDate.Text))
                dtUTC = datData.ToUniversalTime()
                sSQLData = sSQLData & Replace(dtUTC.ToString("yyyy-MM-dd HH:mm:ss"), sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "JobStartDate" & sDelimiter
            End If

            iContext = 400

            If dtCustomerProjEndDate.Text.Trim <> "" Then
                ' Same noon-then-UTC conversion as the start date; a parse failure is reported
                ' with iContext 400.
                datData = DateAdd(DateInterval.Hour, 12, CDate(dtCustomerProjEndDate.Text))
                dtUTC = datData.ToUniversalTime()
                sSQLData = sSQLData & Replace(dtUTC.ToString("yyyy-MM-dd HH:mm:ss"), sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "JobProjectedEndDate" & sDelimiter
            End If
            iContext = 500

            If dtCustomerEndDate.Text.Trim <> "" Then
                ' Same conversion again; a parse failure is reported with iContext 500.
                datData = DateAdd(DateInterval.Hour, 12, CDate(dtCustomerEndDate.Text))
                dtUTC = datData.ToUniversalTime()
                sSQLData = sSQLData & Replace(dtUTC.ToString("yyyy-MM-dd HH:mm:ss"), sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "JobEndDate" & sDelimiter
            End If
            iContext = 600

            If txtCustomerJobDescription.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerJobDescription.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "JobDesc" & sDelimiter
            End If
            If comboCustomerJobType.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerJobType.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & "JobType" & sDelimiter
            End If
            ' Only the Checked state adds the column, with the literal "True"; unchecked or
            ' indeterminate omits IsLeadStatusOnly entirely instead of sending a false value.
            If chkLeadStatus.CheckState = CheckState.Checked Then
                sSQLData = sSQLData & "True" & sDelimiter
                sSQLColumns = sSQLColumns & "IsLeadStatusOnly" & sDelimiter
            End If

            iContext = 700

            ' these custom fields can be entered as straight text fields
            If txtCustomerOtherFieldValue1.Text.Trim <> "" Then
                ' The column name is taken from the paired name combo's text as is, without
                ' delimiter stripping; only the value side is tested for blank.
                sSQLData = sSQLData & Replace(txtCustomerOtherFieldValue1.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & comboCustomerOtherFieldName1.Text & sDelimiter
            End If
            If txtCustomerOtherFieldValue2.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(txtCustomerOtherFieldValue2.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & comboCustomerOtherFieldName2.Text & sDelimiter
            End If

            ' a date custom field needs to be saved in UTC just like the fields above.
            If dtCustomerOtherFieldValue3.Text.Trim <> "" Then
                ' The third custom value is treated as a date and converted exactly like the job
                ' dates, so CDate failure here also lands in the Catch, with iContext 700.
                datData = DateAdd(DateInterval.Hour, 12, CDate(dtCustomerOtherFieldValue3.Text))
                dtUTC = datData.ToUniversalTime()
                sSQLData = sSQLData & Replace(dtUTC.ToString("yyyy-MM-dd HH:mm:ss"), sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & comboCustomerOtherFieldName3.Text & sDelimiter
            End If

            ' the next two custom fields can be entered as straight text fields
            If comboCustomerOtherFieldValue4.Text.Trim <> "" Then
                ' Values four and five come from combo boxes, again using their displayed text.
                sSQLData = sSQLData & Replace(comboCustomerOtherFieldValue4.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & comboCustomerOtherFieldName4.Text & sDelimiter
            End If
            If comboCustomerOtherFieldValue5.Text.Trim <> "" Then
                sSQLData = sSQLData & Replace(comboCustomerOtherFieldValue5.Text, sDelimiter, "") & sDelimiter
                sSQLColumns = sSQLColumns & comboCustomerOtherFieldName5.Text & sDelimiter
            End If

            iContext = 800
            ' IsActive is appended last with no trailing delimiter, so splitting yields no empty
            ' final element. With only a name "Acme": columns "Name^IsActive" give
            ' {"Name","IsActive"} and data "Acme^True" gives {"Acme","True"}.
            sSQLData = sSQLData & "True"
            sSQLColumns = sSQLColumns & "IsActive"


            ' CType of a one-character string to Char takes that character, and Split then
            ' separates on it.
            Dim arrColumnNames As String() = sSQLColumns.Split(CType(sDelimiter, Char))
            Dim arrDataValues As String() = sSQLData.Split(CType(sDelimiter, Char))

            iContext = 40
            ' Set just before the blocking service call; the branches below and the Catch block
            ' set it back to Default.
            Cursor = Cursors.WaitCursor

            ' Inserts into the Customer table using the strDatabase, strLogin and strPassword
            ' values with the aligned column and value arrays; the reply is raw text examined
            ' below.
            sRet = ws.MethodAPIInsertV2(strDatabase, strLogin, strPassword, "", "Customer", arrColumnNames, arrDataValues)

            iContext = 1000
            ' Success is detected by a substring search of the raw reply for response="Success
            ' (quotes doubled in the literal); InStr returns 0 when the text is absent, which
            ' selects the error path.
            If InStr(1, sRet, "MethodAPI response = ""Success") = 0 Then
                ' we have an error                

                iContext = 60
                ' A reply beginning with an XML declaration is parsed for its message; anything
                ' else is shown verbatim.
                If Microsoft.VisualBasic.Left(sRet, Len("<?xml")) = "<?xml" Then
                    'we have an xml result so there was an error returned from MethodAPI
                    'lets extract the error message
                    iContext = 70
                    ' Malformed XML makes LoadXml throw, which reaches the Catch with iContext 70.
                    xmlDoc.LoadXml(sRet)

                    xmlNodes = xmlDoc.GetElementsByTagName("MethodAPI")

                    ' Only the first MethodAPI element is read; if there is none, Item(0) is
                    ' Nothing and the loop throws into the Catch. Only the response attribute is
                    ' displayed.
                    For Each xmlAttr In xmlNodes.Item(0).Attributes
                        iContext = 80
                        If xmlAttr.Name = "response" Then
                            Cursor = Cursors.Default
                            MsgBox(xmlAttr.Value, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")
                        End If
                    Next
                Else
                    'either a localized error or some unexpected error from MethodAPI
                    Cursor = Cursors.Default
                    ' Non-XML replies are shown unparsed so the raw service text is visible.
                    MsgBox(sRet, MsgBoxStyle.Exclamation, "Error returned from MethodAPI")

                End If


            Else
                'success, get the RecordID and return it                   
                xmlDoc.LoadXml(sRet)

                xmlNodes = xmlDoc.GetElementsByTagName("MethodAPI")

                ' Reads the RecordID attribute of the first MethodAPI element; a non-numeric value
                ' makes CLng throw into the Catch while iContext is still 1000.
                For Each xmlAttr In xmlNodes.Item(0).Attributes
                    If xmlAttr.Name = "RecordID" Then
                        CustomerRecordID = CLng(xmlAttr.InnerText)
                    End If
                Next

                Cursor = Cursors.Default

                iContext = 1600

                xmlNodes = Nothing
                xmlDoc = Nothing
                ' CInt narrows the Long; a RecordID beyond Integer range raises an overflow caught
                ' with iContext 1600, before the form is hidden.
                NewCustomerRecordID = CInt(CustomerRecordID)
                Me.Hide()
                Return True

            End If

        Catch exError As Exception

            ' Restores the cursor and shows the stage marker with the exception text; the title
            ' names btnSaveAndClose_Click regardless of which step failed.
            Me.Cursor = Cursors.Default
            MsgBox("iContext=" & iContext & vbCrLf & _
            "sContextInfo=" & sContextInfo & vbCrLf & _
            exError.Message, MsgBoxStyle.Exclamation, _
            "Error from btnSaveAndClose_Click")

        End Try

        ' Reached after any error response or caught exception; the form stays visible so the user
        ' can correct and retry.
        Return False

    End Function


#End Region

End Class
