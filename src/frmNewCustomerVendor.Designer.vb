Partial Class frmNewCustomerVendor
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewCustomerVendor))
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageCustomerAddressInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.txtCustomerEmail = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtCustomerAltPhone = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtCustomerAltContact = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCustomerFax = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCustomerPhone = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtCustomerContact = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCustomerShipToCountry = New System.Windows.Forms.TextBox()
        Me.txtCustomerShipToZipPostal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtCustomerShipToState = New System.Windows.Forms.TextBox()
        Me.txtCustomerShipToCity = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtCustomerShipTo3 = New System.Windows.Forms.TextBox()
        Me.txtCustomerShipTo2 = New System.Windows.Forms.TextBox()
        Me.txtCustomerShipTo1 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtCustomerBillToCountry = New System.Windows.Forms.TextBox()
        Me.txtCustomerBillToZipPostal = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtCustomerBillToState = New System.Windows.Forms.TextBox()
        Me.txtCustomerBillToCity = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtCustomerBillTo3 = New System.Windows.Forms.TextBox()
        Me.txtCustomerBillTo2 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCustomerMiddle = New System.Windows.Forms.TextBox()
        Me.txtCustomerBillTo1 = New System.Windows.Forms.TextBox()
        Me.txtCustomerLastName = New System.Windows.Forms.TextBox()
        Me.txtCustomerFirstName = New System.Windows.Forms.TextBox()
        Me.txtCustomerName = New System.Windows.Forms.TextBox()
        Me.txtCustomerMrMrs = New System.Windows.Forms.TextBox()
        Me.txtCustomerCompanyName = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.butCopyBillTo = New DevExpress.XtraEditors.SimpleButton()
        Me.lblSearchText2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.XtraTabPageCustomerAdditionalInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.chkJobOfCustomer = New DevExpress.XtraEditors.CheckEdit()
        Me.comboCustomerResaleNumber = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtCustomerPortalPassword = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtCustomerPortalUserName = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.comboCustomerSalesTaxItem = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.comboCustomerSalesTaxCode = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.comboCustomerPriceLevel = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.comboCustomerCampaign = New System.Windows.Forms.ComboBox()
        Me.comboCustomerJobOfCustomer = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.comboCustomerRep = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.comboCustomerTerms = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.comboCustomerType = New System.Windows.Forms.ComboBox()
        Me.XtraTabPageCustomerPaymentAndJobInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.comboCustomerJobType = New System.Windows.Forms.ComboBox()
        Me.txtCustomerJobDescription = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.dtCustomerEndDate = New DevExpress.XtraEditors.DateEdit()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.dtCustomerJobStartDate = New DevExpress.XtraEditors.DateEdit()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.dtCustomerProjEndDate = New DevExpress.XtraEditors.DateEdit()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.comboCustomerJobStatus = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.comboCustomerPrefPayMethod = New System.Windows.Forms.ComboBox()
        Me.txtCustomerCreditLimit = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtCustomerAccountNo = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.XtraTabPageVendorAddressInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.txtVendorPrintonCheckAs = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtVendorEmail = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtVendorAltPhone = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtVendorAltContact = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtVendorFax = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtVendorPhone = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtVendorContact = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtVendorAddressCountry = New System.Windows.Forms.TextBox()
        Me.txtVendorAddressZipPostal = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtVendorAddressState = New System.Windows.Forms.TextBox()
        Me.txtVendorAddressCity = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtVendorAddress3 = New System.Windows.Forms.TextBox()
        Me.txtVendorAddress2 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtVendorMI = New System.Windows.Forms.TextBox()
        Me.txtVendorAddress1 = New System.Windows.Forms.TextBox()
        Me.txtVendorLastName = New System.Windows.Forms.TextBox()
        Me.txtVendorFirstName = New System.Windows.Forms.TextBox()
        Me.txtVendorName = New System.Windows.Forms.TextBox()
        Me.txtVendorMrMrs = New System.Windows.Forms.TextBox()
        Me.txtVendorCompanyName = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.XtraTabPageVendorAdditionalInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkVendorEligiblefor1099 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtVendorAccountNo = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtVendorOtherFieldValue3 = New DevExpress.XtraEditors.DateEdit()
        Me.comboVendorOtherFieldName3 = New System.Windows.Forms.ComboBox()
        Me.comboVendorOtherFieldValue5 = New System.Windows.Forms.ComboBox()
        Me.comboVendorOtherFieldName5 = New System.Windows.Forms.ComboBox()
        Me.comboVendorOtherFieldValue4 = New System.Windows.Forms.ComboBox()
        Me.comboVendorOtherFieldName4 = New System.Windows.Forms.ComboBox()
        Me.txtVendorOtherFieldValue2 = New System.Windows.Forms.TextBox()
        Me.comboVendorOtherFieldName2 = New System.Windows.Forms.ComboBox()
        Me.txtVendorOtherFieldValue1 = New System.Windows.Forms.TextBox()
        Me.comboVendorOtherFieldName1 = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtVendorCreditLimit = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtVendorTaxID = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.comboVendorTerms = New System.Windows.Forms.ComboBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.comboVendorType = New System.Windows.Forms.ComboBox()
        Me.XtraTabPageCustomerOtherFIelds = New DevExpress.XtraTab.XtraTabPage()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.dtCustomerOtherFieldValue3 = New DevExpress.XtraEditors.DateEdit()
        Me.comboCustomerOtherFieldName3 = New System.Windows.Forms.ComboBox()
        Me.comboCustomerOtherFieldValue5 = New System.Windows.Forms.ComboBox()
        Me.comboCustomerOtherFieldName5 = New System.Windows.Forms.ComboBox()
        Me.comboCustomerOtherFieldValue4 = New System.Windows.Forms.ComboBox()
        Me.comboCustomerOtherFieldName4 = New System.Windows.Forms.ComboBox()
        Me.txtCustomerOtherFieldValue2 = New System.Windows.Forms.TextBox()
        Me.comboCustomerOtherFieldName2 = New System.Windows.Forms.ComboBox()
        Me.txtCustomerOtherFieldValue1 = New System.Windows.Forms.TextBox()
        Me.comboCustomerOtherFieldName1 = New System.Windows.Forms.ComboBox()
        Me.radNewLeadCustomerVendor = New DevExpress.XtraEditors.RadioGroup()
        Me.btnSaveAndClose = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.chkLeadStatus = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPageCustomerAddressInfo.SuspendLayout()
        Me.XtraTabPageCustomerAdditionalInfo.SuspendLayout()
        CType(Me.chkJobOfCustomer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageCustomerPaymentAndJobInfo.SuspendLayout()
        CType(Me.dtCustomerEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCustomerEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCustomerJobStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCustomerJobStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCustomerProjEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCustomerProjEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageVendorAddressInfo.SuspendLayout()
        Me.XtraTabPageVendorAdditionalInfo.SuspendLayout()
        CType(Me.chkVendorEligiblefor1099.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtVendorOtherFieldValue3.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtVendorOtherFieldValue3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageCustomerOtherFIelds.SuspendLayout()
        CType(Me.dtCustomerOtherFieldValue3.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCustomerOtherFieldValue3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radNewLeadCustomerVendor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLeadStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'XtraTabControl1
        Me.XtraTabControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XtraTabControl1.Appearance.Options.UseBackColor = True
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 60)
        Me.XtraTabControl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPageCustomerAddressInfo
        Me.XtraTabControl1.Size = New System.Drawing.Size(797, 455)
        Me.XtraTabControl1.TabIndex = 11
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageCustomerAddressInfo, Me.XtraTabPageCustomerAdditionalInfo, Me.XtraTabPageCustomerPaymentAndJobInfo, Me.XtraTabPageVendorAddressInfo, Me.XtraTabPageVendorAdditionalInfo, Me.XtraTabPageCustomerOtherFIelds})
        'XtraTabPageCustomerAddressInfo
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerEmail)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label35)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerAltPhone)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label34)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerAltContact)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label33)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerFax)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label32)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerPhone)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label31)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerContact)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label30)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label1)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerShipToCountry)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerShipToZipPostal)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label7)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label27)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerShipToState)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerShipToCity)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label28)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerShipTo3)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerShipTo2)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerShipTo1)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label29)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label25)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerBillToCountry)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerBillToZipPostal)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label26)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label23)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerBillToState)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerBillToCity)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label24)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerBillTo3)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerBillTo2)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label22)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerMiddle)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerBillTo1)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerLastName)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerFirstName)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerName)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerMrMrs)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.txtCustomerCompanyName)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label21)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label20)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label19)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label4)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.butCopyBillTo)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.lblSearchText2)
        Me.XtraTabPageCustomerAddressInfo.Controls.Add(Me.Label5)
        Me.XtraTabPageCustomerAddressInfo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraTabPageCustomerAddressInfo.Name = "XtraTabPageCustomerAddressInfo"
        Me.XtraTabPageCustomerAddressInfo.Size = New System.Drawing.Size(788, 421)
        Me.XtraTabPageCustomerAddressInfo.Text = "Address Info"
        'txtCustomerEmail
        Me.txtCustomerEmail.Location = New System.Drawing.Point(559, 166)
        Me.txtCustomerEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerEmail.Name = "txtCustomerEmail"
        Me.txtCustomerEmail.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerEmail.TabIndex = 19
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(445, 166)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(42, 17)
        Me.Label35.TabIndex = 85
        Me.Label35.Text = "Email"
        'txtCustomerAltPhone
        Me.txtCustomerAltPhone.Location = New System.Drawing.Point(559, 135)
        Me.txtCustomerAltPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerAltPhone.Name = "txtCustomerAltPhone"
        Me.txtCustomerAltPhone.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerAltPhone.TabIndex = 18
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(444, 138)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(69, 17)
        Me.Label34.TabIndex = 83
        Me.Label34.Text = "Alt Phone"
        'txtCustomerAltContact
        Me.txtCustomerAltContact.Location = New System.Drawing.Point(559, 108)
        Me.txtCustomerAltContact.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerAltContact.Name = "txtCustomerAltContact"
        Me.txtCustomerAltContact.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerAltContact.TabIndex = 17
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(444, 108)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(76, 17)
        Me.Label33.TabIndex = 81
        Me.Label33.Text = "Alt Contact"
        'txtCustomerFax
        Me.txtCustomerFax.Location = New System.Drawing.Point(560, 78)
        Me.txtCustomerFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerFax.Name = "txtCustomerFax"
        Me.txtCustomerFax.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerFax.TabIndex = 16
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(444, 78)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(30, 17)
        Me.Label32.TabIndex = 79
        Me.Label32.Text = "Fax"
        'txtCustomerPhone
        Me.txtCustomerPhone.Location = New System.Drawing.Point(560, 50)
        Me.txtCustomerPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerPhone.Name = "txtCustomerPhone"
        Me.txtCustomerPhone.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerPhone.TabIndex = 15
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(443, 48)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(49, 17)
        Me.Label31.TabIndex = 77
        Me.Label31.Text = "Phone"
        'txtCustomerContact
        Me.txtCustomerContact.Location = New System.Drawing.Point(559, 20)
        Me.txtCustomerContact.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerContact.Name = "txtCustomerContact"
        Me.txtCustomerContact.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerContact.TabIndex = 14
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(443, 15)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 17)
        Me.Label30.TabIndex = 75
        Me.Label30.Text = "Contact"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(653, 340)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Country"
        'txtCustomerShipToCountry
        Me.txtCustomerShipToCountry.Location = New System.Drawing.Point(715, 340)
        Me.txtCustomerShipToCountry.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerShipToCountry.Name = "txtCustomerShipToCountry"
        Me.txtCustomerShipToCountry.Size = New System.Drawing.Size(55, 22)
        Me.txtCustomerShipToCountry.TabIndex = 26
        'txtCustomerShipToZipPostal
        Me.txtCustomerShipToZipPostal.Location = New System.Drawing.Point(532, 340)
        Me.txtCustomerShipToZipPostal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerShipToZipPostal.Name = "txtCustomerShipToZipPostal"
        Me.txtCustomerShipToZipPostal.Size = New System.Drawing.Size(113, 22)
        Me.txtCustomerShipToZipPostal.TabIndex = 25
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(445, 340)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 17)
        Me.Label7.TabIndex = 71
        Me.Label7.Text = "Zip / Postal"
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(653, 308)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 17)
        Me.Label27.TabIndex = 70
        Me.Label27.Text = "State"
        'txtCustomerShipToState
        Me.txtCustomerShipToState.Location = New System.Drawing.Point(715, 308)
        Me.txtCustomerShipToState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerShipToState.Name = "txtCustomerShipToState"
        Me.txtCustomerShipToState.Size = New System.Drawing.Size(55, 22)
        Me.txtCustomerShipToState.TabIndex = 24
        'txtCustomerShipToCity
        Me.txtCustomerShipToCity.Location = New System.Drawing.Point(532, 308)
        Me.txtCustomerShipToCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerShipToCity.Name = "txtCustomerShipToCity"
        Me.txtCustomerShipToCity.Size = New System.Drawing.Size(113, 22)
        Me.txtCustomerShipToCity.TabIndex = 23
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(445, 308)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(31, 17)
        Me.Label28.TabIndex = 67
        Me.Label28.Text = "City"
        'txtCustomerShipTo3
        Me.txtCustomerShipTo3.Location = New System.Drawing.Point(448, 278)
        Me.txtCustomerShipTo3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerShipTo3.Name = "txtCustomerShipTo3"
        Me.txtCustomerShipTo3.Size = New System.Drawing.Size(323, 22)
        Me.txtCustomerShipTo3.TabIndex = 22
        'txtCustomerShipTo2
        Me.txtCustomerShipTo2.Location = New System.Drawing.Point(448, 249)
        Me.txtCustomerShipTo2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerShipTo2.Name = "txtCustomerShipTo2"
        Me.txtCustomerShipTo2.Size = New System.Drawing.Size(323, 22)
        Me.txtCustomerShipTo2.TabIndex = 21
        'txtCustomerShipTo1
        Me.txtCustomerShipTo1.Location = New System.Drawing.Point(448, 218)
        Me.txtCustomerShipTo1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerShipTo1.Name = "txtCustomerShipTo1"
        Me.txtCustomerShipTo1.Size = New System.Drawing.Size(323, 22)
        Me.txtCustomerShipTo1.TabIndex = 20
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(445, 194)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(57, 17)
        Me.Label29.TabIndex = 63
        Me.Label29.Text = "Ship To"
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(227, 340)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(57, 17)
        Me.Label25.TabIndex = 62
        Me.Label25.Text = "Country"
        'txtCustomerBillToCountry
        Me.txtCustomerBillToCountry.Location = New System.Drawing.Point(288, 340)
        Me.txtCustomerBillToCountry.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerBillToCountry.Name = "txtCustomerBillToCountry"
        Me.txtCustomerBillToCountry.Size = New System.Drawing.Size(55, 22)
        Me.txtCustomerBillToCountry.TabIndex = 13
        'txtCustomerBillToZipPostal
        Me.txtCustomerBillToZipPostal.Location = New System.Drawing.Point(105, 340)
        Me.txtCustomerBillToZipPostal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerBillToZipPostal.Name = "txtCustomerBillToZipPostal"
        Me.txtCustomerBillToZipPostal.Size = New System.Drawing.Size(113, 22)
        Me.txtCustomerBillToZipPostal.TabIndex = 12
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(19, 340)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 17)
        Me.Label26.TabIndex = 59
        Me.Label26.Text = "Zip / Postal"
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(227, 308)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(41, 17)
        Me.Label23.TabIndex = 58
        Me.Label23.Text = "State"
        'txtCustomerBillToState
        Me.txtCustomerBillToState.Location = New System.Drawing.Point(288, 308)
        Me.txtCustomerBillToState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerBillToState.Name = "txtCustomerBillToState"
        Me.txtCustomerBillToState.Size = New System.Drawing.Size(55, 22)
        Me.txtCustomerBillToState.TabIndex = 11
        'txtCustomerBillToCity
        Me.txtCustomerBillToCity.Location = New System.Drawing.Point(105, 308)
        Me.txtCustomerBillToCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerBillToCity.Name = "txtCustomerBillToCity"
        Me.txtCustomerBillToCity.Size = New System.Drawing.Size(113, 22)
        Me.txtCustomerBillToCity.TabIndex = 10
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(19, 308)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(31, 17)
        Me.Label24.TabIndex = 55
        Me.Label24.Text = "City"
        'txtCustomerBillTo3
        Me.txtCustomerBillTo3.Location = New System.Drawing.Point(20, 278)
        Me.txtCustomerBillTo3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerBillTo3.Name = "txtCustomerBillTo3"
        Me.txtCustomerBillTo3.Size = New System.Drawing.Size(323, 22)
        Me.txtCustomerBillTo3.TabIndex = 9
        'txtCustomerBillTo2
        Me.txtCustomerBillTo2.Location = New System.Drawing.Point(20, 249)
        Me.txtCustomerBillTo2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerBillTo2.Name = "txtCustomerBillTo2"
        Me.txtCustomerBillTo2.Size = New System.Drawing.Size(323, 22)
        Me.txtCustomerBillTo2.TabIndex = 8
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(252, 108)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(30, 17)
        Me.Label22.TabIndex = 52
        Me.Label22.Text = "M.I."
        'txtCustomerMiddle
        Me.txtCustomerMiddle.Location = New System.Drawing.Point(301, 108)
        Me.txtCustomerMiddle.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerMiddle.Name = "txtCustomerMiddle"
        Me.txtCustomerMiddle.Size = New System.Drawing.Size(41, 22)
        Me.txtCustomerMiddle.TabIndex = 5
        'txtCustomerBillTo1
        Me.txtCustomerBillTo1.Location = New System.Drawing.Point(20, 218)
        Me.txtCustomerBillTo1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerBillTo1.Name = "txtCustomerBillTo1"
        Me.txtCustomerBillTo1.Size = New System.Drawing.Size(323, 22)
        Me.txtCustomerBillTo1.TabIndex = 7
        'txtCustomerLastName
        Me.txtCustomerLastName.Location = New System.Drawing.Point(133, 138)
        Me.txtCustomerLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerLastName.Name = "txtCustomerLastName"
        Me.txtCustomerLastName.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerLastName.TabIndex = 6
        'txtCustomerFirstName
        Me.txtCustomerFirstName.Location = New System.Drawing.Point(133, 108)
        Me.txtCustomerFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerFirstName.Name = "txtCustomerFirstName"
        Me.txtCustomerFirstName.Size = New System.Drawing.Size(111, 22)
        Me.txtCustomerFirstName.TabIndex = 4
        'txtCustomerName
        Me.txtCustomerName.Location = New System.Drawing.Point(132, 20)
        Me.txtCustomerName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerName.TabIndex = 1
        'txtCustomerMrMrs
        Me.txtCustomerMrMrs.Location = New System.Drawing.Point(132, 78)
        Me.txtCustomerMrMrs.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerMrMrs.Name = "txtCustomerMrMrs"
        Me.txtCustomerMrMrs.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerMrMrs.TabIndex = 3
        'txtCustomerCompanyName
        Me.txtCustomerCompanyName.Location = New System.Drawing.Point(133, 48)
        Me.txtCustomerCompanyName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerCompanyName.Name = "txtCustomerCompanyName"
        Me.txtCustomerCompanyName.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerCompanyName.TabIndex = 2
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(20, 194)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 17)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "Bill To"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(17, 138)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 17)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "Last Name"
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(19, 108)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 17)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = "First Name"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 50)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 17)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Company Name"
        'butCopyBillTo
        Me.butCopyBillTo.Location = New System.Drawing.Point(267, 370)
        Me.butCopyBillTo.Margin = New System.Windows.Forms.Padding(4)
        Me.butCopyBillTo.Name = "butCopyBillTo"
        Me.butCopyBillTo.Size = New System.Drawing.Size(77, 28)
        Me.butCopyBillTo.TabIndex = 40
        Me.butCopyBillTo.Text = "Copy >>"
        'lblSearchText2
        Me.lblSearchText2.AutoSize = True
        Me.lblSearchText2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchText2.Location = New System.Drawing.Point(17, 78)
        Me.lblSearchText2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSearchText2.Name = "lblSearchText2"
        Me.lblSearchText2.Size = New System.Drawing.Size(70, 17)
        Me.lblSearchText2.TabIndex = 33
        Me.lblSearchText2.Text = "Mr./Ms./..."
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(17, 20)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 17)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Name*"
        'XtraTabPageCustomerAdditionalInfo
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.chkJobOfCustomer)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.comboCustomerResaleNumber)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.Label46)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.txtCustomerPortalPassword)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.Label45)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.txtCustomerPortalUserName)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.Label44)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.Label43)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.comboCustomerSalesTaxItem)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.Label42)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.comboCustomerSalesTaxCode)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.Label41)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.comboCustomerPriceLevel)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.Label40)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.comboCustomerCampaign)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.comboCustomerJobOfCustomer)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.Label38)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.comboCustomerRep)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.Label36)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.comboCustomerTerms)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.Label37)
        Me.XtraTabPageCustomerAdditionalInfo.Controls.Add(Me.comboCustomerType)
        Me.XtraTabPageCustomerAdditionalInfo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraTabPageCustomerAdditionalInfo.Name = "XtraTabPageCustomerAdditionalInfo"
        Me.XtraTabPageCustomerAdditionalInfo.Size = New System.Drawing.Size(788, 421)
        Me.XtraTabPageCustomerAdditionalInfo.Text = "Additional Info"
        'chkJobOfCustomer
        Me.chkJobOfCustomer.Location = New System.Drawing.Point(411, 23)
        Me.chkJobOfCustomer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkJobOfCustomer.Name = "chkJobOfCustomer"
        Me.chkJobOfCustomer.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!)
        Me.chkJobOfCustomer.Properties.Appearance.Options.UseFont = True
        Me.chkJobOfCustomer.Properties.Caption = "Job of Customer"
        Me.chkJobOfCustomer.Size = New System.Drawing.Size(115, 20)
        Me.chkJobOfCustomer.TabIndex = 74
        'comboCustomerResaleNumber
        Me.comboCustomerResaleNumber.Location = New System.Drawing.Point(132, 180)
        Me.comboCustomerResaleNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerResaleNumber.Name = "comboCustomerResaleNumber"
        Me.comboCustomerResaleNumber.Size = New System.Drawing.Size(211, 22)
        Me.comboCustomerResaleNumber.TabIndex = 32
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(19, 180)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(106, 17)
        Me.Label46.TabIndex = 71
        Me.Label46.Text = "Resale Number"
        'txtCustomerPortalPassword
        Me.txtCustomerPortalPassword.Location = New System.Drawing.Point(529, 148)
        Me.txtCustomerPortalPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerPortalPassword.Name = "txtCustomerPortalPassword"
        Me.txtCustomerPortalPassword.Size = New System.Drawing.Size(240, 22)
        Me.txtCustomerPortalPassword.TabIndex = 37
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(411, 148)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(110, 17)
        Me.Label45.TabIndex = 69
        Me.Label45.Text = "Portal Password"
        'txtCustomerPortalUserName
        Me.txtCustomerPortalUserName.Location = New System.Drawing.Point(529, 116)
        Me.txtCustomerPortalUserName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerPortalUserName.Name = "txtCustomerPortalUserName"
        Me.txtCustomerPortalUserName.Size = New System.Drawing.Size(240, 22)
        Me.txtCustomerPortalUserName.TabIndex = 36
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(411, 116)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(116, 17)
        Me.Label44.TabIndex = 67
        Me.Label44.Text = "Portal UserName"
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(19, 148)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(100, 17)
        Me.Label43.TabIndex = 65
        Me.Label43.Text = "Sales Tax Item"
        'comboCustomerSalesTaxItem
        Me.comboCustomerSalesTaxItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerSalesTaxItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerSalesTaxItem.FormattingEnabled = True
        Me.comboCustomerSalesTaxItem.Location = New System.Drawing.Point(132, 148)
        Me.comboCustomerSalesTaxItem.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerSalesTaxItem.Name = "comboCustomerSalesTaxItem"
        Me.comboCustomerSalesTaxItem.Size = New System.Drawing.Size(211, 24)
        Me.comboCustomerSalesTaxItem.TabIndex = 31
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(17, 116)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(107, 17)
        Me.Label42.TabIndex = 63
        Me.Label42.Text = "Sales Tax Code"
        'comboCustomerSalesTaxCode
        Me.comboCustomerSalesTaxCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerSalesTaxCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerSalesTaxCode.FormattingEnabled = True
        Me.comboCustomerSalesTaxCode.Location = New System.Drawing.Point(132, 116)
        Me.comboCustomerSalesTaxCode.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerSalesTaxCode.Name = "comboCustomerSalesTaxCode"
        Me.comboCustomerSalesTaxCode.Size = New System.Drawing.Size(211, 24)
        Me.comboCustomerSalesTaxCode.TabIndex = 30
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(411, 84)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(78, 17)
        Me.Label41.TabIndex = 61
        Me.Label41.Text = "Price Level"
        'comboCustomerPriceLevel
        Me.comboCustomerPriceLevel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerPriceLevel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerPriceLevel.FormattingEnabled = True
        Me.comboCustomerPriceLevel.Location = New System.Drawing.Point(529, 84)
        Me.comboCustomerPriceLevel.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerPriceLevel.Name = "comboCustomerPriceLevel"
        Me.comboCustomerPriceLevel.Size = New System.Drawing.Size(240, 24)
        Me.comboCustomerPriceLevel.TabIndex = 35
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(411, 54)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(71, 17)
        Me.Label40.TabIndex = 59
        Me.Label40.Text = "Campaign"
        'comboCustomerCampaign
        Me.comboCustomerCampaign.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerCampaign.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerCampaign.FormattingEnabled = True
        Me.comboCustomerCampaign.Location = New System.Drawing.Point(529, 55)
        Me.comboCustomerCampaign.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerCampaign.Name = "comboCustomerCampaign"
        Me.comboCustomerCampaign.Size = New System.Drawing.Size(240, 24)
        Me.comboCustomerCampaign.TabIndex = 34
        'comboCustomerJobOfCustomer
        Me.comboCustomerJobOfCustomer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerJobOfCustomer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerJobOfCustomer.Enabled = False
        Me.comboCustomerJobOfCustomer.FormattingEnabled = True
        Me.comboCustomerJobOfCustomer.Location = New System.Drawing.Point(529, 23)
        Me.comboCustomerJobOfCustomer.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerJobOfCustomer.Name = "comboCustomerJobOfCustomer"
        Me.comboCustomerJobOfCustomer.Size = New System.Drawing.Size(240, 24)
        Me.comboCustomerJobOfCustomer.TabIndex = 33
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(17, 84)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(34, 17)
        Me.Label38.TabIndex = 55
        Me.Label38.Text = "Rep"
        'comboCustomerRep
        Me.comboCustomerRep.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerRep.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerRep.FormattingEnabled = True
        Me.comboCustomerRep.Location = New System.Drawing.Point(132, 84)
        Me.comboCustomerRep.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerRep.Name = "comboCustomerRep"
        Me.comboCustomerRep.Size = New System.Drawing.Size(211, 24)
        Me.comboCustomerRep.TabIndex = 29
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(17, 52)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 17)
        Me.Label36.TabIndex = 53
        Me.Label36.Text = "Terms"
        'comboCustomerTerms
        Me.comboCustomerTerms.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerTerms.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerTerms.FormattingEnabled = True
        Me.comboCustomerTerms.Location = New System.Drawing.Point(132, 52)
        Me.comboCustomerTerms.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerTerms.Name = "comboCustomerTerms"
        Me.comboCustomerTerms.Size = New System.Drawing.Size(211, 24)
        Me.comboCustomerTerms.TabIndex = 28
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(17, 20)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(40, 17)
        Me.Label37.TabIndex = 51
        Me.Label37.Text = "Type"
        'comboCustomerType
        Me.comboCustomerType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerType.FormattingEnabled = True
        Me.comboCustomerType.Location = New System.Drawing.Point(132, 20)
        Me.comboCustomerType.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerType.Name = "comboCustomerType"
        Me.comboCustomerType.Size = New System.Drawing.Size(211, 24)
        Me.comboCustomerType.TabIndex = 27
        'XtraTabPageCustomerPaymentAndJobInfo
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.Label54)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.comboCustomerJobType)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.txtCustomerJobDescription)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.Label53)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.Label52)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.dtCustomerEndDate)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.Label51)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.dtCustomerJobStartDate)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.Label50)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.dtCustomerProjEndDate)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.Label49)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.comboCustomerJobStatus)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.Label48)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.comboCustomerPrefPayMethod)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.txtCustomerCreditLimit)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.Label47)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.txtCustomerAccountNo)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Controls.Add(Me.Label18)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Name = "XtraTabPageCustomerPaymentAndJobInfo"
        Me.XtraTabPageCustomerPaymentAndJobInfo.Size = New System.Drawing.Size(788, 421)
        Me.XtraTabPageCustomerPaymentAndJobInfo.Text = "Payment && Job Info"
        'Label54
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(401, 175)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(67, 17)
        Me.Label54.TabIndex = 89
        Me.Label54.Text = "Job Type"
        'comboCustomerJobType
        Me.comboCustomerJobType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerJobType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerJobType.FormattingEnabled = True
        Me.comboCustomerJobType.Location = New System.Drawing.Point(561, 172)
        Me.comboCustomerJobType.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerJobType.Name = "comboCustomerJobType"
        Me.comboCustomerJobType.Size = New System.Drawing.Size(211, 24)
        Me.comboCustomerJobType.TabIndex = 56
        'txtCustomerJobDescription
        Me.txtCustomerJobDescription.Location = New System.Drawing.Point(561, 142)
        Me.txtCustomerJobDescription.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerJobDescription.Name = "txtCustomerJobDescription"
        Me.txtCustomerJobDescription.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerJobDescription.TabIndex = 55
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(401, 142)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(71, 17)
        Me.Label53.TabIndex = 87
        Me.Label53.Text = "Job Desc."
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(401, 111)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(67, 17)
        Me.Label52.TabIndex = 85
        Me.Label52.Text = "End Date"
        'dtCustomerEndDate
        Me.dtCustomerEndDate.EditValue = Nothing
        Me.dtCustomerEndDate.Location = New System.Drawing.Point(561, 110)
        Me.dtCustomerEndDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtCustomerEndDate.Name = "dtCustomerEndDate"
        Me.dtCustomerEndDate.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.dtCustomerEndDate.Properties.Appearance.Options.UseFont = True
        Me.dtCustomerEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCustomerEndDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCustomerEndDate.Size = New System.Drawing.Size(211, 22)
        Me.dtCustomerEndDate.TabIndex = 54
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(401, 48)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(72, 17)
        Me.Label51.TabIndex = 83
        Me.Label51.Text = "Start Date"
        'dtCustomerJobStartDate
        Me.dtCustomerJobStartDate.EditValue = Nothing
        Me.dtCustomerJobStartDate.Location = New System.Drawing.Point(561, 48)
        Me.dtCustomerJobStartDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtCustomerJobStartDate.Name = "dtCustomerJobStartDate"
        Me.dtCustomerJobStartDate.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.dtCustomerJobStartDate.Properties.Appearance.Options.UseFont = True
        Me.dtCustomerJobStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCustomerJobStartDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCustomerJobStartDate.Size = New System.Drawing.Size(211, 22)
        Me.dtCustomerJobStartDate.TabIndex = 52
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(401, 81)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(100, 17)
        Me.Label50.TabIndex = 81
        Me.Label50.Text = "Proj. End Date"
        'dtCustomerProjEndDate
        Me.dtCustomerProjEndDate.EditValue = Nothing
        Me.dtCustomerProjEndDate.Location = New System.Drawing.Point(561, 78)
        Me.dtCustomerProjEndDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtCustomerProjEndDate.Name = "dtCustomerProjEndDate"
        Me.dtCustomerProjEndDate.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.dtCustomerProjEndDate.Properties.Appearance.Options.UseFont = True
        Me.dtCustomerProjEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCustomerProjEndDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCustomerProjEndDate.Size = New System.Drawing.Size(211, 22)
        Me.dtCustomerProjEndDate.TabIndex = 53
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(401, 20)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(75, 17)
        Me.Label49.TabIndex = 79
        Me.Label49.Text = "Job Status"
        'comboCustomerJobStatus
        Me.comboCustomerJobStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerJobStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerJobStatus.FormattingEnabled = True
        Me.comboCustomerJobStatus.Location = New System.Drawing.Point(561, 17)
        Me.comboCustomerJobStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerJobStatus.Name = "comboCustomerJobStatus"
        Me.comboCustomerJobStatus.Size = New System.Drawing.Size(211, 24)
        Me.comboCustomerJobStatus.TabIndex = 51
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(17, 80)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(121, 17)
        Me.Label48.TabIndex = 77
        Me.Label48.Text = "Pref. Pay. Method"
        'comboCustomerPrefPayMethod
        Me.comboCustomerPrefPayMethod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerPrefPayMethod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerPrefPayMethod.FormattingEnabled = True
        Me.comboCustomerPrefPayMethod.Location = New System.Drawing.Point(147, 78)
        Me.comboCustomerPrefPayMethod.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerPrefPayMethod.Name = "comboCustomerPrefPayMethod"
        Me.comboCustomerPrefPayMethod.Size = New System.Drawing.Size(211, 24)
        Me.comboCustomerPrefPayMethod.TabIndex = 50
        'txtCustomerCreditLimit
        Me.txtCustomerCreditLimit.Location = New System.Drawing.Point(147, 48)
        Me.txtCustomerCreditLimit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerCreditLimit.Name = "txtCustomerCreditLimit"
        Me.txtCustomerCreditLimit.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerCreditLimit.TabIndex = 49
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(17, 48)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(78, 17)
        Me.Label47.TabIndex = 75
        Me.Label47.Text = "Credit Limit"
        'txtCustomerAccountNo
        Me.txtCustomerAccountNo.Location = New System.Drawing.Point(147, 18)
        Me.txtCustomerAccountNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerAccountNo.Name = "txtCustomerAccountNo"
        Me.txtCustomerAccountNo.Size = New System.Drawing.Size(211, 22)
        Me.txtCustomerAccountNo.TabIndex = 48
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(17, 20)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 17)
        Me.Label18.TabIndex = 73
        Me.Label18.Text = "Account No."
        'XtraTabPageVendorAddressInfo
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorPrintonCheckAs)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label11)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorEmail)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label2)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorAltPhone)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label3)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorAltContact)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label6)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorFax)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label8)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorPhone)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label9)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorContact)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label10)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label16)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorAddressCountry)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorAddressZipPostal)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label17)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label56)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorAddressState)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorAddressCity)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label57)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorAddress3)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorAddress2)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label58)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorMI)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorAddress1)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorLastName)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorFirstName)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorName)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorMrMrs)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.txtVendorCompanyName)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label59)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label60)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label61)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label62)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label63)
        Me.XtraTabPageVendorAddressInfo.Controls.Add(Me.Label64)
        Me.XtraTabPageVendorAddressInfo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraTabPageVendorAddressInfo.Name = "XtraTabPageVendorAddressInfo"
        Me.XtraTabPageVendorAddressInfo.Size = New System.Drawing.Size(788, 421)
        Me.XtraTabPageVendorAddressInfo.Text = "Address Info"
        'txtVendorPrintonCheckAs
        Me.txtVendorPrintonCheckAs.Location = New System.Drawing.Point(557, 197)
        Me.txtVendorPrintonCheckAs.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorPrintonCheckAs.Name = "txtVendorPrintonCheckAs"
        Me.txtVendorPrintonCheckAs.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorPrintonCheckAs.TabIndex = 76
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(435, 197)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 17)
        Me.Label11.TabIndex = 136
        Me.Label11.Text = "Print on Check as"
        'txtVendorEmail
        Me.txtVendorEmail.Location = New System.Drawing.Point(557, 167)
        Me.txtVendorEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorEmail.Name = "txtVendorEmail"
        Me.txtVendorEmail.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorEmail.TabIndex = 75
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(435, 167)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 17)
        Me.Label2.TabIndex = 134
        Me.Label2.Text = "Email"
        'txtVendorAltPhone
        Me.txtVendorAltPhone.Location = New System.Drawing.Point(557, 137)
        Me.txtVendorAltPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAltPhone.Name = "txtVendorAltPhone"
        Me.txtVendorAltPhone.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorAltPhone.TabIndex = 74
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(435, 139)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 17)
        Me.Label3.TabIndex = 133
        Me.Label3.Text = "Alt Phone"
        'txtVendorAltContact
        Me.txtVendorAltContact.Location = New System.Drawing.Point(557, 110)
        Me.txtVendorAltContact.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAltContact.Name = "txtVendorAltContact"
        Me.txtVendorAltContact.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorAltContact.TabIndex = 73
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(435, 111)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 17)
        Me.Label6.TabIndex = 132
        Me.Label6.Text = "Alt Contact"
        'txtVendorFax
        Me.txtVendorFax.Location = New System.Drawing.Point(559, 79)
        Me.txtVendorFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorFax.Name = "txtVendorFax"
        Me.txtVendorFax.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorFax.TabIndex = 72
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(435, 79)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 17)
        Me.Label8.TabIndex = 131
        Me.Label8.Text = "Fax"
        'txtVendorPhone
        Me.txtVendorPhone.Location = New System.Drawing.Point(559, 50)
        Me.txtVendorPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorPhone.Name = "txtVendorPhone"
        Me.txtVendorPhone.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorPhone.TabIndex = 71
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(433, 53)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 17)
        Me.Label9.TabIndex = 130
        Me.Label9.Text = "Phone"
        'txtVendorContact
        Me.txtVendorContact.Location = New System.Drawing.Point(557, 21)
        Me.txtVendorContact.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorContact.Name = "txtVendorContact"
        Me.txtVendorContact.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorContact.TabIndex = 70
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(433, 21)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 17)
        Me.Label10.TabIndex = 129
        Me.Label10.Text = "Contact"
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(227, 322)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 17)
        Me.Label16.TabIndex = 123
        Me.Label16.Text = "Country"
        'txtVendorAddressCountry
        Me.txtVendorAddressCountry.Location = New System.Drawing.Point(287, 322)
        Me.txtVendorAddressCountry.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddressCountry.Name = "txtVendorAddressCountry"
        Me.txtVendorAddressCountry.Size = New System.Drawing.Size(55, 22)
        Me.txtVendorAddressCountry.TabIndex = 69
        'txtVendorAddressZipPostal
        Me.txtVendorAddressZipPostal.Location = New System.Drawing.Point(104, 322)
        Me.txtVendorAddressZipPostal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddressZipPostal.Name = "txtVendorAddressZipPostal"
        Me.txtVendorAddressZipPostal.Size = New System.Drawing.Size(113, 22)
        Me.txtVendorAddressZipPostal.TabIndex = 68
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(17, 322)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 17)
        Me.Label17.TabIndex = 122
        Me.Label17.Text = "Zip / Postal"
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(227, 290)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(41, 17)
        Me.Label56.TabIndex = 121
        Me.Label56.Text = "State"
        'txtVendorAddressState
        Me.txtVendorAddressState.Location = New System.Drawing.Point(287, 290)
        Me.txtVendorAddressState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddressState.Name = "txtVendorAddressState"
        Me.txtVendorAddressState.Size = New System.Drawing.Size(55, 22)
        Me.txtVendorAddressState.TabIndex = 67
        'txtVendorAddressCity
        Me.txtVendorAddressCity.Location = New System.Drawing.Point(104, 290)
        Me.txtVendorAddressCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddressCity.Name = "txtVendorAddressCity"
        Me.txtVendorAddressCity.Size = New System.Drawing.Size(113, 22)
        Me.txtVendorAddressCity.TabIndex = 66
        'Label57
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(17, 290)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(31, 17)
        Me.Label57.TabIndex = 120
        Me.Label57.Text = "City"
        'txtVendorAddress3
        Me.txtVendorAddress3.Location = New System.Drawing.Point(19, 261)
        Me.txtVendorAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress3.Name = "txtVendorAddress3"
        Me.txtVendorAddress3.Size = New System.Drawing.Size(323, 22)
        Me.txtVendorAddress3.TabIndex = 65
        'txtVendorAddress2
        Me.txtVendorAddress2.Location = New System.Drawing.Point(19, 231)
        Me.txtVendorAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress2.Name = "txtVendorAddress2"
        Me.txtVendorAddress2.Size = New System.Drawing.Size(323, 22)
        Me.txtVendorAddress2.TabIndex = 64
        'Label58
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(251, 110)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(30, 17)
        Me.Label58.TabIndex = 119
        Me.Label58.Text = "M.I."
        'txtVendorMI
        Me.txtVendorMI.Location = New System.Drawing.Point(301, 110)
        Me.txtVendorMI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorMI.Name = "txtVendorMI"
        Me.txtVendorMI.Size = New System.Drawing.Size(41, 22)
        Me.txtVendorMI.TabIndex = 61
        'txtVendorAddress1
        Me.txtVendorAddress1.Location = New System.Drawing.Point(19, 201)
        Me.txtVendorAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress1.Name = "txtVendorAddress1"
        Me.txtVendorAddress1.Size = New System.Drawing.Size(323, 22)
        Me.txtVendorAddress1.TabIndex = 63
        'txtVendorLastName
        Me.txtVendorLastName.Location = New System.Drawing.Point(132, 139)
        Me.txtVendorLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorLastName.Name = "txtVendorLastName"
        Me.txtVendorLastName.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorLastName.TabIndex = 62
        'txtVendorFirstName
        Me.txtVendorFirstName.Location = New System.Drawing.Point(132, 110)
        Me.txtVendorFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorFirstName.Name = "txtVendorFirstName"
        Me.txtVendorFirstName.Size = New System.Drawing.Size(111, 22)
        Me.txtVendorFirstName.TabIndex = 60
        'txtVendorName
        Me.txtVendorName.Location = New System.Drawing.Point(131, 21)
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorName.TabIndex = 57
        'txtVendorMrMrs
        Me.txtVendorMrMrs.Location = New System.Drawing.Point(131, 79)
        Me.txtVendorMrMrs.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorMrMrs.Name = "txtVendorMrMrs"
        Me.txtVendorMrMrs.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorMrMrs.TabIndex = 59
        'txtVendorCompanyName
        Me.txtVendorCompanyName.Location = New System.Drawing.Point(132, 49)
        Me.txtVendorCompanyName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorCompanyName.Name = "txtVendorCompanyName"
        Me.txtVendorCompanyName.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorCompanyName.TabIndex = 58
        'Label59
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(19, 178)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(129, 17)
        Me.Label59.TabIndex = 118
        Me.Label59.Text = "Name and Address"
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(16, 139)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(76, 17)
        Me.Label60.TabIndex = 117
        Me.Label60.Text = "Last Name"
        'Label61
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(17, 110)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(76, 17)
        Me.Label61.TabIndex = 116
        Me.Label61.Text = "First Name"
        'Label62
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(16, 50)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(108, 17)
        Me.Label62.TabIndex = 115
        Me.Label62.Text = "Company Name"
        'Label63
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(16, 79)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(70, 17)
        Me.Label63.TabIndex = 113
        Me.Label63.Text = "Mr./Ms./..."
        'Label64
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(16, 21)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(50, 17)
        Me.Label64.TabIndex = 110
        Me.Label64.Text = "Name*"
        'XtraTabPageVendorAdditionalInfo
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label71)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label70)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label66)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label69)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label39)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label15)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label14)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label13)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.chkVendorEligiblefor1099)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.txtVendorAccountNo)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label12)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.dtVendorOtherFieldValue3)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.comboVendorOtherFieldName3)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.comboVendorOtherFieldValue5)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.comboVendorOtherFieldName5)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.comboVendorOtherFieldValue4)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.comboVendorOtherFieldName4)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.txtVendorOtherFieldValue2)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.comboVendorOtherFieldName2)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.txtVendorOtherFieldValue1)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.comboVendorOtherFieldName1)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label65)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.txtVendorCreditLimit)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label67)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.txtVendorTaxID)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label68)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label75)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.comboVendorTerms)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.Label76)
        Me.XtraTabPageVendorAdditionalInfo.Controls.Add(Me.comboVendorType)
        Me.XtraTabPageVendorAdditionalInfo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraTabPageVendorAdditionalInfo.Name = "XtraTabPageVendorAdditionalInfo"
        Me.XtraTabPageVendorAdditionalInfo.Size = New System.Drawing.Size(788, 421)
        Me.XtraTabPageVendorAdditionalInfo.Text = "Additional Info"
        'Label71
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(349, 316)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(97, 17)
        Me.Label71.TabIndex = 115
        Me.Label71.Text = "Enter value(s)"
        'Label70
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(19, 316)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(107, 17)
        Me.Label70.TabIndex = 114
        Me.Label70.Text = "Choose Field(s)"
        'Label66
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(19, 245)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(107, 17)
        Me.Label66.TabIndex = 113
        Me.Label66.Text = "Choose Field(s)"
        'Label69
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(349, 245)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(97, 17)
        Me.Label69.TabIndex = 112
        Me.Label69.Text = "Enter value(s)"
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(19, 137)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(107, 17)
        Me.Label39.TabIndex = 111
        Me.Label39.Text = "Choose Field(s)"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(349, 137)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(97, 17)
        Me.Label15.TabIndex = 110
        Me.Label15.Text = "Enter value(s)"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(19, 299)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(174, 17)
        Me.Label14.TabIndex = 109
        Me.Label14.Text = "Other Dropdown Fields"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(19, 228)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 17)
        Me.Label13.TabIndex = 108
        Me.Label13.Text = "Other Date Field(s)"
        'chkVendorEligiblefor1099
        Me.chkVendorEligiblefor1099.EditValue = True
        Me.chkVendorEligiblefor1099.Location = New System.Drawing.Point(445, 82)
        Me.chkVendorEligiblefor1099.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkVendorEligiblefor1099.Name = "chkVendorEligiblefor1099"
        Me.chkVendorEligiblefor1099.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkVendorEligiblefor1099.Properties.Appearance.Options.UseFont = True
        Me.chkVendorEligiblefor1099.Properties.Caption = "Vendor eligible for 1099"
        Me.chkVendorEligiblefor1099.Size = New System.Drawing.Size(208, 22)
        Me.chkVendorEligiblefor1099.TabIndex = 82
        'txtVendorAccountNo
        Me.txtVendorAccountNo.Location = New System.Drawing.Point(133, 25)
        Me.txtVendorAccountNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAccountNo.Name = "txtVendorAccountNo"
        Me.txtVendorAccountNo.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorAccountNo.TabIndex = 77
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(19, 25)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 17)
        Me.Label12.TabIndex = 107
        Me.Label12.Text = "Account No."
        'dtVendorOtherFieldValue3
        Me.dtVendorOtherFieldValue3.EditValue = Nothing
        Me.dtVendorOtherFieldValue3.Location = New System.Drawing.Point(352, 266)
        Me.dtVendorOtherFieldValue3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtVendorOtherFieldValue3.Name = "dtVendorOtherFieldValue3"
        Me.dtVendorOtherFieldValue3.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.dtVendorOtherFieldValue3.Properties.Appearance.Options.UseFont = True
        Me.dtVendorOtherFieldValue3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtVendorOtherFieldValue3.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtVendorOtherFieldValue3.Size = New System.Drawing.Size(419, 22)
        Me.dtVendorOtherFieldValue3.TabIndex = 89
        'comboVendorOtherFieldName3
        Me.comboVendorOtherFieldName3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboVendorOtherFieldName3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboVendorOtherFieldName3.FormattingEnabled = True
        Me.comboVendorOtherFieldName3.Location = New System.Drawing.Point(21, 266)
        Me.comboVendorOtherFieldName3.Margin = New System.Windows.Forms.Padding(4)
        Me.comboVendorOtherFieldName3.Name = "comboVendorOtherFieldName3"
        Me.comboVendorOtherFieldName3.Size = New System.Drawing.Size(323, 24)
        Me.comboVendorOtherFieldName3.TabIndex = 88
        'comboVendorOtherFieldValue5
        Me.comboVendorOtherFieldValue5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboVendorOtherFieldValue5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboVendorOtherFieldValue5.FormattingEnabled = True
        Me.comboVendorOtherFieldValue5.Location = New System.Drawing.Point(352, 369)
        Me.comboVendorOtherFieldValue5.Margin = New System.Windows.Forms.Padding(4)
        Me.comboVendorOtherFieldValue5.Name = "comboVendorOtherFieldValue5"
        Me.comboVendorOtherFieldValue5.Size = New System.Drawing.Size(417, 24)
        Me.comboVendorOtherFieldValue5.TabIndex = 93
        'comboVendorOtherFieldName5
        Me.comboVendorOtherFieldName5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboVendorOtherFieldName5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboVendorOtherFieldName5.FormattingEnabled = True
        Me.comboVendorOtherFieldName5.Location = New System.Drawing.Point(21, 369)
        Me.comboVendorOtherFieldName5.Margin = New System.Windows.Forms.Padding(4)
        Me.comboVendorOtherFieldName5.Name = "comboVendorOtherFieldName5"
        Me.comboVendorOtherFieldName5.Size = New System.Drawing.Size(323, 24)
        Me.comboVendorOtherFieldName5.TabIndex = 92
        'comboVendorOtherFieldValue4
        Me.comboVendorOtherFieldValue4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboVendorOtherFieldValue4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboVendorOtherFieldValue4.FormattingEnabled = True
        Me.comboVendorOtherFieldValue4.Location = New System.Drawing.Point(352, 337)
        Me.comboVendorOtherFieldValue4.Margin = New System.Windows.Forms.Padding(4)
        Me.comboVendorOtherFieldValue4.Name = "comboVendorOtherFieldValue4"
        Me.comboVendorOtherFieldValue4.Size = New System.Drawing.Size(417, 24)
        Me.comboVendorOtherFieldValue4.TabIndex = 91
        'comboVendorOtherFieldName4
        Me.comboVendorOtherFieldName4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboVendorOtherFieldName4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboVendorOtherFieldName4.FormattingEnabled = True
        Me.comboVendorOtherFieldName4.Location = New System.Drawing.Point(21, 337)
        Me.comboVendorOtherFieldName4.Margin = New System.Windows.Forms.Padding(4)
        Me.comboVendorOtherFieldName4.Name = "comboVendorOtherFieldName4"
        Me.comboVendorOtherFieldName4.Size = New System.Drawing.Size(323, 24)
        Me.comboVendorOtherFieldName4.TabIndex = 90
        'txtVendorOtherFieldValue2
        Me.txtVendorOtherFieldValue2.Location = New System.Drawing.Point(352, 190)
        Me.txtVendorOtherFieldValue2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorOtherFieldValue2.Name = "txtVendorOtherFieldValue2"
        Me.txtVendorOtherFieldValue2.Size = New System.Drawing.Size(417, 22)
        Me.txtVendorOtherFieldValue2.TabIndex = 87
        'comboVendorOtherFieldName2
        Me.comboVendorOtherFieldName2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboVendorOtherFieldName2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboVendorOtherFieldName2.FormattingEnabled = True
        Me.comboVendorOtherFieldName2.Location = New System.Drawing.Point(21, 190)
        Me.comboVendorOtherFieldName2.Margin = New System.Windows.Forms.Padding(4)
        Me.comboVendorOtherFieldName2.Name = "comboVendorOtherFieldName2"
        Me.comboVendorOtherFieldName2.Size = New System.Drawing.Size(323, 24)
        Me.comboVendorOtherFieldName2.TabIndex = 85
        'txtVendorOtherFieldValue1
        Me.txtVendorOtherFieldValue1.Location = New System.Drawing.Point(352, 159)
        Me.txtVendorOtherFieldValue1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorOtherFieldValue1.Name = "txtVendorOtherFieldValue1"
        Me.txtVendorOtherFieldValue1.Size = New System.Drawing.Size(417, 22)
        Me.txtVendorOtherFieldValue1.TabIndex = 84
        'comboVendorOtherFieldName1
        Me.comboVendorOtherFieldName1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboVendorOtherFieldName1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboVendorOtherFieldName1.FormattingEnabled = True
        Me.comboVendorOtherFieldName1.Location = New System.Drawing.Point(21, 158)
        Me.comboVendorOtherFieldName1.Margin = New System.Windows.Forms.Padding(4)
        Me.comboVendorOtherFieldName1.Name = "comboVendorOtherFieldName1"
        Me.comboVendorOtherFieldName1.Size = New System.Drawing.Size(323, 24)
        Me.comboVendorOtherFieldName1.TabIndex = 83
        'Label65
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(18, 119)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(212, 17)
        Me.Label65.TabIndex = 105
        Me.Label65.Text = "Other Text && Numeric Fields"
        'txtVendorCreditLimit
        Me.txtVendorCreditLimit.Location = New System.Drawing.Point(559, 54)
        Me.txtVendorCreditLimit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorCreditLimit.Name = "txtVendorCreditLimit"
        Me.txtVendorCreditLimit.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorCreditLimit.TabIndex = 81
        'Label67
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(444, 54)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(78, 17)
        Me.Label67.TabIndex = 103
        Me.Label67.Text = "Credit Limit"
        'txtVendorTaxID
        Me.txtVendorTaxID.Location = New System.Drawing.Point(559, 25)
        Me.txtVendorTaxID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorTaxID.Name = "txtVendorTaxID"
        Me.txtVendorTaxID.Size = New System.Drawing.Size(211, 22)
        Me.txtVendorTaxID.TabIndex = 80
        'Label68
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(444, 25)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(48, 17)
        Me.Label68.TabIndex = 102
        Me.Label68.Text = "Tax ID"
        'Label75
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(19, 86)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(48, 17)
        Me.Label75.TabIndex = 95
        Me.Label75.Text = "Terms"
        'comboVendorTerms
        Me.comboVendorTerms.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboVendorTerms.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboVendorTerms.FormattingEnabled = True
        Me.comboVendorTerms.Location = New System.Drawing.Point(133, 86)
        Me.comboVendorTerms.Margin = New System.Windows.Forms.Padding(4)
        Me.comboVendorTerms.Name = "comboVendorTerms"
        Me.comboVendorTerms.Size = New System.Drawing.Size(211, 24)
        Me.comboVendorTerms.TabIndex = 79
        'Label76
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(19, 54)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(40, 17)
        Me.Label76.TabIndex = 94
        Me.Label76.Text = "Type"
        'comboVendorType
        Me.comboVendorType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboVendorType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboVendorType.FormattingEnabled = True
        Me.comboVendorType.Location = New System.Drawing.Point(133, 54)
        Me.comboVendorType.Margin = New System.Windows.Forms.Padding(4)
        Me.comboVendorType.Name = "comboVendorType"
        Me.comboVendorType.Size = New System.Drawing.Size(211, 24)
        Me.comboVendorType.TabIndex = 78
        'XtraTabPageCustomerOtherFIelds
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.Label80)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.Label81)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.Label82)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.Label77)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.Label78)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.Label79)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.Label72)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.Label73)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.Label74)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.dtCustomerOtherFieldValue3)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.comboCustomerOtherFieldName3)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.comboCustomerOtherFieldValue5)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.comboCustomerOtherFieldName5)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.comboCustomerOtherFieldValue4)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.comboCustomerOtherFieldName4)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.txtCustomerOtherFieldValue2)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.comboCustomerOtherFieldName2)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.txtCustomerOtherFieldValue1)
        Me.XtraTabPageCustomerOtherFIelds.Controls.Add(Me.comboCustomerOtherFieldName1)
        Me.XtraTabPageCustomerOtherFIelds.Name = "XtraTabPageCustomerOtherFIelds"
        Me.XtraTabPageCustomerOtherFIelds.Size = New System.Drawing.Size(788, 421)
        Me.XtraTabPageCustomerOtherFIelds.Text = "Other Fields"
        'Label80
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(23, 44)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(107, 17)
        Me.Label80.TabIndex = 124
        Me.Label80.Text = "Choose Field(s)"
        'Label81
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(352, 44)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(97, 17)
        Me.Label81.TabIndex = 123
        Me.Label81.Text = "Enter value(s)"
        'Label82
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(22, 26)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(212, 17)
        Me.Label82.TabIndex = 122
        Me.Label82.Text = "Other Text && Numeric Fields"
        'Label77
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(23, 153)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(107, 17)
        Me.Label77.TabIndex = 121
        Me.Label77.Text = "Choose Field(s)"
        'Label78
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(353, 153)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(97, 17)
        Me.Label78.TabIndex = 120
        Me.Label78.Text = "Enter value(s)"
        'Label79
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(23, 136)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(148, 17)
        Me.Label79.TabIndex = 119
        Me.Label79.Text = "Other Date Field(s)"
        'Label72
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(353, 230)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(97, 17)
        Me.Label72.TabIndex = 118
        Me.Label72.Text = "Enter value(s)"
        'Label73
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(23, 230)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(107, 17)
        Me.Label73.TabIndex = 117
        Me.Label73.Text = "Choose Field(s)"
        'Label74
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(23, 213)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(174, 17)
        Me.Label74.TabIndex = 116
        Me.Label74.Text = "Other Dropdown Fields"
        'dtCustomerOtherFieldValue3
        Me.dtCustomerOtherFieldValue3.EditValue = Nothing
        Me.dtCustomerOtherFieldValue3.Location = New System.Drawing.Point(356, 177)
        Me.dtCustomerOtherFieldValue3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtCustomerOtherFieldValue3.Name = "dtCustomerOtherFieldValue3"
        Me.dtCustomerOtherFieldValue3.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.dtCustomerOtherFieldValue3.Properties.Appearance.Options.UseFont = True
        Me.dtCustomerOtherFieldValue3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCustomerOtherFieldValue3.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCustomerOtherFieldValue3.Size = New System.Drawing.Size(419, 22)
        Me.dtCustomerOtherFieldValue3.TabIndex = 78
        'comboCustomerOtherFieldName3
        Me.comboCustomerOtherFieldName3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerOtherFieldName3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerOtherFieldName3.FormattingEnabled = True
        Me.comboCustomerOtherFieldName3.Location = New System.Drawing.Point(26, 175)
        Me.comboCustomerOtherFieldName3.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerOtherFieldName3.Name = "comboCustomerOtherFieldName3"
        Me.comboCustomerOtherFieldName3.Size = New System.Drawing.Size(323, 24)
        Me.comboCustomerOtherFieldName3.TabIndex = 77
        'comboCustomerOtherFieldValue5
        Me.comboCustomerOtherFieldValue5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerOtherFieldValue5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerOtherFieldValue5.FormattingEnabled = True
        Me.comboCustomerOtherFieldValue5.Location = New System.Drawing.Point(356, 283)
        Me.comboCustomerOtherFieldValue5.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerOtherFieldValue5.Name = "comboCustomerOtherFieldValue5"
        Me.comboCustomerOtherFieldValue5.Size = New System.Drawing.Size(417, 24)
        Me.comboCustomerOtherFieldValue5.TabIndex = 82
        'comboCustomerOtherFieldName5
        Me.comboCustomerOtherFieldName5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerOtherFieldName5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerOtherFieldName5.FormattingEnabled = True
        Me.comboCustomerOtherFieldName5.Location = New System.Drawing.Point(26, 283)
        Me.comboCustomerOtherFieldName5.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerOtherFieldName5.Name = "comboCustomerOtherFieldName5"
        Me.comboCustomerOtherFieldName5.Size = New System.Drawing.Size(323, 24)
        Me.comboCustomerOtherFieldName5.TabIndex = 81
        'comboCustomerOtherFieldValue4
        Me.comboCustomerOtherFieldValue4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerOtherFieldValue4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerOtherFieldValue4.FormattingEnabled = True
        Me.comboCustomerOtherFieldValue4.Location = New System.Drawing.Point(356, 251)
        Me.comboCustomerOtherFieldValue4.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerOtherFieldValue4.Name = "comboCustomerOtherFieldValue4"
        Me.comboCustomerOtherFieldValue4.Size = New System.Drawing.Size(417, 24)
        Me.comboCustomerOtherFieldValue4.TabIndex = 80
        'comboCustomerOtherFieldName4
        Me.comboCustomerOtherFieldName4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerOtherFieldName4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerOtherFieldName4.FormattingEnabled = True
        Me.comboCustomerOtherFieldName4.Location = New System.Drawing.Point(26, 251)
        Me.comboCustomerOtherFieldName4.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerOtherFieldName4.Name = "comboCustomerOtherFieldName4"
        Me.comboCustomerOtherFieldName4.Size = New System.Drawing.Size(323, 24)
        Me.comboCustomerOtherFieldName4.TabIndex = 79
        'txtCustomerOtherFieldValue2
        Me.txtCustomerOtherFieldValue2.Location = New System.Drawing.Point(356, 97)
        Me.txtCustomerOtherFieldValue2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerOtherFieldValue2.Name = "txtCustomerOtherFieldValue2"
        Me.txtCustomerOtherFieldValue2.Size = New System.Drawing.Size(417, 22)
        Me.txtCustomerOtherFieldValue2.TabIndex = 76
        'comboCustomerOtherFieldName2
        Me.comboCustomerOtherFieldName2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerOtherFieldName2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerOtherFieldName2.FormattingEnabled = True
        Me.comboCustomerOtherFieldName2.Location = New System.Drawing.Point(25, 97)
        Me.comboCustomerOtherFieldName2.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerOtherFieldName2.Name = "comboCustomerOtherFieldName2"
        Me.comboCustomerOtherFieldName2.Size = New System.Drawing.Size(323, 24)
        Me.comboCustomerOtherFieldName2.TabIndex = 75
        'txtCustomerOtherFieldValue1
        Me.txtCustomerOtherFieldValue1.Location = New System.Drawing.Point(356, 67)
        Me.txtCustomerOtherFieldValue1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomerOtherFieldValue1.Name = "txtCustomerOtherFieldValue1"
        Me.txtCustomerOtherFieldValue1.Size = New System.Drawing.Size(417, 22)
        Me.txtCustomerOtherFieldValue1.TabIndex = 74
        'comboCustomerOtherFieldName1
        Me.comboCustomerOtherFieldName1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCustomerOtherFieldName1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCustomerOtherFieldName1.FormattingEnabled = True
        Me.comboCustomerOtherFieldName1.Location = New System.Drawing.Point(25, 65)
        Me.comboCustomerOtherFieldName1.Margin = New System.Windows.Forms.Padding(4)
        Me.comboCustomerOtherFieldName1.Name = "comboCustomerOtherFieldName1"
        Me.comboCustomerOtherFieldName1.Size = New System.Drawing.Size(323, 24)
        Me.comboCustomerOtherFieldName1.TabIndex = 73
        'radNewLeadCustomerVendor
        Me.radNewLeadCustomerVendor.Location = New System.Drawing.Point(12, 12)
        Me.radNewLeadCustomerVendor.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radNewLeadCustomerVendor.Name = "radNewLeadCustomerVendor"
        Me.radNewLeadCustomerVendor.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.radNewLeadCustomerVendor.Properties.Appearance.Options.UseFont = True
        Me.radNewLeadCustomerVendor.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("customer", "Customer"), New DevExpress.XtraEditors.Controls.RadioGroupItem("vendor", "Vendor")})
        Me.radNewLeadCustomerVendor.Size = New System.Drawing.Size(272, 28)
        Me.radNewLeadCustomerVendor.TabIndex = 1
        'btnSaveAndClose
        Me.btnSaveAndClose.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.btnSaveAndClose.Appearance.Options.UseFont = True
        Me.btnSaveAndClose.Location = New System.Drawing.Point(551, 522)
        Me.btnSaveAndClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(141, 28)
        Me.btnSaveAndClose.TabIndex = 12
        Me.btnSaveAndClose.Text = "Save && Close"
        'btnCancel
        Me.btnCancel.Location = New System.Drawing.Point(701, 522)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(101, 28)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        'chkLeadStatus
        Me.chkLeadStatus.EditValue = True
        Me.chkLeadStatus.Location = New System.Drawing.Point(307, 18)
        Me.chkLeadStatus.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkLeadStatus.Name = "chkLeadStatus"
        Me.chkLeadStatus.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkLeadStatus.Properties.Appearance.Options.UseFont = True
        Me.chkLeadStatus.Properties.Caption = "Lead Status Only?"
        Me.chkLeadStatus.Size = New System.Drawing.Size(208, 22)
        Me.chkLeadStatus.TabIndex = 45
        'frmNewCustomerVendor
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(821, 556)
        Me.Controls.Add(Me.chkLeadStatus)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.radNewLeadCustomerVendor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewCustomerVendor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Lead / Customer / Vendor"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPageCustomerAddressInfo.ResumeLayout(False)
        Me.XtraTabPageCustomerAddressInfo.PerformLayout()
        Me.XtraTabPageCustomerAdditionalInfo.ResumeLayout(False)
        Me.XtraTabPageCustomerAdditionalInfo.PerformLayout()
        CType(Me.chkJobOfCustomer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageCustomerPaymentAndJobInfo.ResumeLayout(False)
        Me.XtraTabPageCustomerPaymentAndJobInfo.PerformLayout()
        CType(Me.dtCustomerEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCustomerEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCustomerJobStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCustomerJobStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCustomerProjEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCustomerProjEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageVendorAddressInfo.ResumeLayout(False)
        Me.XtraTabPageVendorAddressInfo.PerformLayout()
        Me.XtraTabPageVendorAdditionalInfo.ResumeLayout(False)
        Me.XtraTabPageVendorAdditionalInfo.PerformLayout()
        CType(Me.chkVendorEligiblefor1099.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtVendorOtherFieldValue3.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtVendorOtherFieldValue3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageCustomerOtherFIelds.ResumeLayout(False)
        Me.XtraTabPageCustomerOtherFIelds.PerformLayout()
        CType(Me.dtCustomerOtherFieldValue3.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCustomerOtherFieldValue3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radNewLeadCustomerVendor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLeadStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XtraTabPageCustomerAddressInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtCustomerEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerAltPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerAltContact As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerFax As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerContact As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerShipToCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerShipToZipPostal As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerShipToState As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerShipToCity As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerShipTo3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerShipTo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerShipTo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerBillToCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerBillToZipPostal As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerBillToState As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerBillToCity As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerBillTo3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerBillTo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerMiddle As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerMrMrs As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents butCopyBillTo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblSearchText2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkJobOfCustomer As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents comboCustomerResaleNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerPortalPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerPortalUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerJobDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents dtCustomerEndDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents dtCustomerJobStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents dtCustomerProjEndDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerCreditLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPageVendorAddressInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents dtCustomerOtherFieldValue3 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtCustomerOtherFieldValue2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerOtherFieldValue1 As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveAndClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
