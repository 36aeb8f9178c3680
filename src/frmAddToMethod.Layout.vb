Partial Public Class frmAddToMethod
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddToMethod))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageSearch = New DevExpress.XtraTab.XtraTabPage()
        Me.butNewCustomerVendor = New DevExpress.XtraEditors.SimpleButton()
        Me.dgv2 = New System.Windows.Forms.DataGridView()
        Me.lblExistingCaseOpportunity = New System.Windows.Forms.Label()
        Me.lblNewActivity = New System.Windows.Forms.Label()
        Me.comboSearch2 = New System.Windows.Forms.ComboBox()
        Me.lblSearchField2 = New System.Windows.Forms.Label()
        Me.txtSearch2 = New System.Windows.Forms.TextBox()
        Me.lblSearchText2 = New System.Windows.Forms.Label()
        Me.comboSearch1 = New System.Windows.Forms.ComboBox()
        Me.butSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.radAddActivityFor = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSearch1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.XtraTabPageCase = New DevExpress.XtraTab.XtraTabPage()
        Me.dtCaseCloseDate = New DevExpress.XtraEditors.DateEdit()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblCaseViewInBrowser = New System.Windows.Forms.LinkLabel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.comboCasePriority = New System.Windows.Forms.ComboBox()
        Me.comboCaseStatus = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtCaseContactName = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtCaseContactEmail = New System.Windows.Forms.TextBox()
        Me.txtCaseContactPhone = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblCaseCreatedBy = New System.Windows.Forms.Label()
        Me.lblCaseLastModifiedBy = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.comboCaseReason = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.comboCaseAssignedTo = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtCaseComments = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.comboCaseType = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.comboCaseOrigin = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtCaseSubject = New System.Windows.Forms.TextBox()
        Me.txtCaseNo = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.XtraTabPageOpportunity = New DevExpress.XtraTab.XtraTabPage()
        Me.dtOpportunityCloseDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtOpportunityAmount = New System.Windows.Forms.NumericUpDown()
        Me.txtOpportunityProbabilityPercent = New System.Windows.Forms.NumericUpDown()
        Me.lblOpportunityViewInBrowser = New System.Windows.Forms.LinkLabel()
        Me.comboOpportunityLeadSource = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtOpportunityNextStep = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblOpportunityCreatedBy = New System.Windows.Forms.Label()
        Me.lblOpportunityLastModifiedBy = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.comboOpportunityType = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.comboOpportunityAssignedTo = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtOpportunityDescription = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.comboOpportunityCampaign = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.comboOpportunityStage = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtOpportunityName = New System.Windows.Forms.TextBox()
        Me.txtOpportunityNo = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.XtraTabPageActivityDetails = New DevExpress.XtraTab.XtraTabPage()
        Me.dtActivityDueDate = New DevExpress.XtraEditors.DateEdit()
        Me.lblActivityViewInBrowser = New System.Windows.Forms.LinkLabel()
        Me.lblReset = New System.Windows.Forms.Label()
        Me.lblTrimDown = New System.Windows.Forms.Label()
        Me.chkActivityAutoTrim = New DevExpress.XtraEditors.CheckEdit()
        Me.txtActivityEmailMessage = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtActivityComments = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtActivityFollowUpComment = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.comboActivityStatus = New System.Windows.Forms.ComboBox()
        Me.comboActivityFollowUpStatus = New System.Windows.Forms.ComboBox()
        Me.comboActivityFollowUpType = New System.Windows.Forms.ComboBox()
        Me.comboActivityFollowUpAssignedTo = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.comboActivityPriority = New System.Windows.Forms.ComboBox()
        Me.comboActivityAssignedTo = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtActivityFollowUpDate = New DevExpress.XtraEditors.DateEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkActivityScheduleFollowUp = New DevExpress.XtraEditors.CheckEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtActivityContactName = New System.Windows.Forms.TextBox()
        Me.txtActivityCustomerVendor = New System.Windows.Forms.TextBox()
        Me.comboActivityType = New System.Windows.Forms.ComboBox()
        Me.txtActivityContactPhone = New System.Windows.Forms.TextBox()
        Me.lblCustomerVendor = New System.Windows.Forms.Label()
        Me.btnAddToVelnoRex = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.butSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.comboCompanyAccount = New System.Windows.Forms.ComboBox()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPageSearch.SuspendLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radAddActivityFor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageCase.SuspendLayout()
        CType(Me.dtCaseCloseDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCaseCloseDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageOpportunity.SuspendLayout()
        CType(Me.dtOpportunityCloseDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtOpportunityCloseDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpportunityAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpportunityProbabilityPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageActivityDetails.SuspendLayout()
        CType(Me.dtActivityDueDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtActivityDueDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActivityAutoTrim.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtActivityFollowUpDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtActivityFollowUpDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActivityScheduleFollowUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XtraTabControl1.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.XtraTabControl1, "XtraTabControl1")
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPageSearch
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageSearch, Me.XtraTabPageCase, Me.XtraTabPageOpportunity, Me.XtraTabPageActivityDetails})
        '
        'XtraTabPageSearch
        '
        Me.XtraTabPageSearch.Controls.Add(Me.butNewCustomerVendor)
        Me.XtraTabPageSearch.Controls.Add(Me.dgv2)
        Me.XtraTabPageSearch.Controls.Add(Me.lblExistingCaseOpportunity)
        Me.XtraTabPageSearch.Controls.Add(Me.lblNewActivity)
        Me.XtraTabPageSearch.Controls.Add(Me.comboSearch2)
        Me.XtraTabPageSearch.Controls.Add(Me.lblSearchField2)
        Me.XtraTabPageSearch.Controls.Add(Me.txtSearch2)
        Me.XtraTabPageSearch.Controls.Add(Me.lblSearchText2)
        Me.XtraTabPageSearch.Controls.Add(Me.comboSearch1)
        Me.XtraTabPageSearch.Controls.Add(Me.butSearch)
        Me.XtraTabPageSearch.Controls.Add(Me.dgv1)
        Me.XtraTabPageSearch.Controls.Add(Me.Label1)
        Me.XtraTabPageSearch.Controls.Add(Me.radAddActivityFor)
        Me.XtraTabPageSearch.Controls.Add(Me.LabelControl1)
        Me.XtraTabPageSearch.Controls.Add(Me.txtSearch1)
        Me.XtraTabPageSearch.Controls.Add(Me.Label7)
        Me.XtraTabPageSearch.Controls.Add(Me.Label5)
        Me.XtraTabPageSearch.Name = "XtraTabPageSearch"
        resources.ApplyResources(Me.XtraTabPageSearch, "XtraTabPageSearch")
        '
        'butNewCustomerVendor
        '
        resources.ApplyResources(Me.butNewCustomerVendor, "butNewCustomerVendor")
        Me.butNewCustomerVendor.Name = "butNewCustomerVendor"
        '
        'dgv2
        '
        Me.dgv2.AllowUserToAddRows = False
        Me.dgv2.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.dgv2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.dgv2, "dgv2")
        Me.dgv2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv2.GridColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.dgv2.MultiSelect = False
        Me.dgv2.Name = "dgv2"
        Me.dgv2.RowTemplate.Height = 24
        '
        'lblExistingCaseOpportunity
        '
        resources.ApplyResources(Me.lblExistingCaseOpportunity, "lblExistingCaseOpportunity")
        Me.lblExistingCaseOpportunity.Name = "lblExistingCaseOpportunity"
        '
        'lblNewActivity
        '
        resources.ApplyResources(Me.lblNewActivity, "lblNewActivity")
        Me.lblNewActivity.ForeColor = System.Drawing.Color.Black
        Me.lblNewActivity.Name = "lblNewActivity"
        '
        'comboSearch2
        '
        Me.comboSearch2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboSearch2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboSearch2.FormattingEnabled = True
        resources.ApplyResources(Me.comboSearch2, "comboSearch2")
        Me.comboSearch2.Name = "comboSearch2"
        '
        'lblSearchField2
        '
        resources.ApplyResources(Me.lblSearchField2, "lblSearchField2")
        Me.lblSearchField2.Name = "lblSearchField2"
        '
        'txtSearch2
        '
        resources.ApplyResources(Me.txtSearch2, "txtSearch2")
        Me.txtSearch2.Name = "txtSearch2"
        '
        'lblSearchText2
        '
        resources.ApplyResources(Me.lblSearchText2, "lblSearchText2")
        Me.lblSearchText2.Name = "lblSearchText2"
        '
        'comboSearch1
        '
        Me.comboSearch1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboSearch1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboSearch1.FormattingEnabled = True
        resources.ApplyResources(Me.comboSearch1, "comboSearch1")
        Me.comboSearch1.Name = "comboSearch1"
        '
        'butSearch
        '
        Me.butSearch.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.butSearch.Appearance.Options.UseFont = True
        resources.ApplyResources(Me.butSearch, "butSearch")
        Me.butSearch.Name = "butSearch"
        '
        'dgv1
        '
        Me.dgv1.AllowUserToAddRows = False
        Me.dgv1.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.dgv1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.dgv1, "dgv1")
        Me.dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv1.GridColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.dgv1.MultiSelect = False
        Me.dgv1.Name = "dgv1"
        Me.dgv1.RowTemplate.Height = 24
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'radAddActivityFor
        '
        resources.ApplyResources(Me.radAddActivityFor, "radAddActivityFor")
        Me.radAddActivityFor.Name = "radAddActivityFor"
        Me.radAddActivityFor.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.radAddActivityFor.Properties.Appearance.Options.UseFont = True
        Me.radAddActivityFor.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("radAddActivityFor.Properties.Items"), resources.GetString("radAddActivityFor.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("radAddActivityFor.Properties.Items2"), resources.GetString("radAddActivityFor.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("radAddActivityFor.Properties.Items4"), resources.GetString("radAddActivityFor.Properties.Items5"))})
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        resources.ApplyResources(Me.LabelControl1, "LabelControl1")
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Name = "LabelControl1"
        '
        'txtSearch1
        '
        resources.ApplyResources(Me.txtSearch1, "txtSearch1")
        Me.txtSearch1.Name = "txtSearch1"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'XtraTabPageCase
        '
        Me.XtraTabPageCase.Controls.Add(Me.dtCaseCloseDate)
        Me.XtraTabPageCase.Controls.Add(Me.WebBrowser1)
        Me.XtraTabPageCase.Controls.Add(Me.Label37)
        Me.XtraTabPageCase.Controls.Add(Me.lblCaseViewInBrowser)
        Me.XtraTabPageCase.Controls.Add(Me.Label50)
        Me.XtraTabPageCase.Controls.Add(Me.comboCasePriority)
        Me.XtraTabPageCase.Controls.Add(Me.comboCaseStatus)
        Me.XtraTabPageCase.Controls.Add(Me.Label29)
        Me.XtraTabPageCase.Controls.Add(Me.Label30)
        Me.XtraTabPageCase.Controls.Add(Me.txtCaseContactName)
        Me.XtraTabPageCase.Controls.Add(Me.Label35)
        Me.XtraTabPageCase.Controls.Add(Me.txtCaseContactEmail)
        Me.XtraTabPageCase.Controls.Add(Me.txtCaseContactPhone)
        Me.XtraTabPageCase.Controls.Add(Me.Label36)
        Me.XtraTabPageCase.Controls.Add(Me.lblCaseCreatedBy)
        Me.XtraTabPageCase.Controls.Add(Me.lblCaseLastModifiedBy)
        Me.XtraTabPageCase.Controls.Add(Me.Label39)
        Me.XtraTabPageCase.Controls.Add(Me.Label40)
        Me.XtraTabPageCase.Controls.Add(Me.comboCaseReason)
        Me.XtraTabPageCase.Controls.Add(Me.Label41)
        Me.XtraTabPageCase.Controls.Add(Me.comboCaseAssignedTo)
        Me.XtraTabPageCase.Controls.Add(Me.Label42)
        Me.XtraTabPageCase.Controls.Add(Me.txtCaseComments)
        Me.XtraTabPageCase.Controls.Add(Me.Label43)
        Me.XtraTabPageCase.Controls.Add(Me.comboCaseType)
        Me.XtraTabPageCase.Controls.Add(Me.Label44)
        Me.XtraTabPageCase.Controls.Add(Me.comboCaseOrigin)
        Me.XtraTabPageCase.Controls.Add(Me.Label45)
        Me.XtraTabPageCase.Controls.Add(Me.Label46)
        Me.XtraTabPageCase.Controls.Add(Me.Label47)
        Me.XtraTabPageCase.Controls.Add(Me.txtCaseSubject)
        Me.XtraTabPageCase.Controls.Add(Me.txtCaseNo)
        Me.XtraTabPageCase.Controls.Add(Me.Label49)
        Me.XtraTabPageCase.Name = "XtraTabPageCase"
        Me.XtraTabPageCase.PageVisible = False
        resources.ApplyResources(Me.XtraTabPageCase, "XtraTabPageCase")
        '
        'dtCaseCloseDate
        '
        Me.dtCaseCloseDate.EditValue = Nothing
        resources.ApplyResources(Me.dtCaseCloseDate, "dtCaseCloseDate")
        Me.dtCaseCloseDate.Name = "dtCaseCloseDate"
        Me.dtCaseCloseDate.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.dtCaseCloseDate.Properties.Appearance.Options.UseFont = True
        Me.dtCaseCloseDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("dtCaseCloseDate.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtCaseCloseDate.Properties.DisplayFormat.FormatString = "g"
        Me.dtCaseCloseDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtCaseCloseDate.Properties.EditFormat.FormatString = "g"
        Me.dtCaseCloseDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtCaseCloseDate.Properties.Mask.EditMask = resources.GetString("dtCaseCloseDate.Properties.Mask.EditMask")
        Me.dtCaseCloseDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'WebBrowser1
        '
        resources.ApplyResources(Me.WebBrowser1, "WebBrowser1")
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(22, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'lblCaseViewInBrowser
        '
        Me.lblCaseViewInBrowser.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.lblCaseViewInBrowser, "lblCaseViewInBrowser")
        Me.lblCaseViewInBrowser.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblCaseViewInBrowser.Name = "lblCaseViewInBrowser"
        Me.lblCaseViewInBrowser.TabStop = True
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        '
        'comboCasePriority
        '
        Me.comboCasePriority.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCasePriority.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCasePriority.FormattingEnabled = True
        resources.ApplyResources(Me.comboCasePriority, "comboCasePriority")
        Me.comboCasePriority.Name = "comboCasePriority"
        '
        'comboCaseStatus
        '
        Me.comboCaseStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCaseStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCaseStatus.FormattingEnabled = True
        resources.ApplyResources(Me.comboCaseStatus, "comboCaseStatus")
        Me.comboCaseStatus.Name = "comboCaseStatus"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'txtCaseContactName
        '
        resources.ApplyResources(Me.txtCaseContactName, "txtCaseContactName")
        Me.txtCaseContactName.Name = "txtCaseContactName"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'txtCaseContactEmail
        '
        resources.ApplyResources(Me.txtCaseContactEmail, "txtCaseContactEmail")
        Me.txtCaseContactEmail.Name = "txtCaseContactEmail"
        '
        'txtCaseContactPhone
        '
        resources.ApplyResources(Me.txtCaseContactPhone, "txtCaseContactPhone")
        Me.txtCaseContactPhone.Name = "txtCaseContactPhone"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        '
        'lblCaseCreatedBy
        '
        resources.ApplyResources(Me.lblCaseCreatedBy, "lblCaseCreatedBy")
        Me.lblCaseCreatedBy.Name = "lblCaseCreatedBy"
        '
        'lblCaseLastModifiedBy
        '
        resources.ApplyResources(Me.lblCaseLastModifiedBy, "lblCaseLastModifiedBy")
        Me.lblCaseLastModifiedBy.Name = "lblCaseLastModifiedBy"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'comboCaseReason
        '
        Me.comboCaseReason.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCaseReason.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCaseReason.FormattingEnabled = True
        resources.ApplyResources(Me.comboCaseReason, "comboCaseReason")
        Me.comboCaseReason.Name = "comboCaseReason"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'comboCaseAssignedTo
        '
        Me.comboCaseAssignedTo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCaseAssignedTo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCaseAssignedTo.FormattingEnabled = True
        resources.ApplyResources(Me.comboCaseAssignedTo, "comboCaseAssignedTo")
        Me.comboCaseAssignedTo.Name = "comboCaseAssignedTo"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'txtCaseComments
        '
        resources.ApplyResources(Me.txtCaseComments, "txtCaseComments")
        Me.txtCaseComments.Name = "txtCaseComments"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'comboCaseType
        '
        Me.comboCaseType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCaseType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCaseType.FormattingEnabled = True
        resources.ApplyResources(Me.comboCaseType, "comboCaseType")
        Me.comboCaseType.Name = "comboCaseType"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'comboCaseOrigin
        '
        Me.comboCaseOrigin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCaseOrigin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCaseOrigin.FormattingEnabled = True
        resources.ApplyResources(Me.comboCaseOrigin, "comboCaseOrigin")
        Me.comboCaseOrigin.Name = "comboCaseOrigin"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        '
        'txtCaseSubject
        '
        resources.ApplyResources(Me.txtCaseSubject, "txtCaseSubject")
        Me.txtCaseSubject.Name = "txtCaseSubject"
        '
        'txtCaseNo
        '
        resources.ApplyResources(Me.txtCaseNo, "txtCaseNo")
        Me.txtCaseNo.Name = "txtCaseNo"
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        '
        'XtraTabPageOpportunity
        '
        Me.XtraTabPageOpportunity.Controls.Add(Me.dtOpportunityCloseDate)
        Me.XtraTabPageOpportunity.Controls.Add(Me.txtOpportunityAmount)
        Me.XtraTabPageOpportunity.Controls.Add(Me.txtOpportunityProbabilityPercent)
        Me.XtraTabPageOpportunity.Controls.Add(Me.lblOpportunityViewInBrowser)
        Me.XtraTabPageOpportunity.Controls.Add(Me.comboOpportunityLeadSource)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label34)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label33)
        Me.XtraTabPageOpportunity.Controls.Add(Me.txtOpportunityNextStep)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label32)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label31)
        Me.XtraTabPageOpportunity.Controls.Add(Me.lblOpportunityCreatedBy)
        Me.XtraTabPageOpportunity.Controls.Add(Me.lblOpportunityLastModifiedBy)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label28)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label27)
        Me.XtraTabPageOpportunity.Controls.Add(Me.comboOpportunityType)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label26)
        Me.XtraTabPageOpportunity.Controls.Add(Me.comboOpportunityAssignedTo)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label25)
        Me.XtraTabPageOpportunity.Controls.Add(Me.txtOpportunityDescription)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label24)
        Me.XtraTabPageOpportunity.Controls.Add(Me.comboOpportunityCampaign)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label23)
        Me.XtraTabPageOpportunity.Controls.Add(Me.comboOpportunityStage)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label21)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label22)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label19)
        Me.XtraTabPageOpportunity.Controls.Add(Me.txtOpportunityName)
        Me.XtraTabPageOpportunity.Controls.Add(Me.txtOpportunityNo)
        Me.XtraTabPageOpportunity.Controls.Add(Me.Label20)
        Me.XtraTabPageOpportunity.Name = "XtraTabPageOpportunity"
        Me.XtraTabPageOpportunity.PageVisible = False
        resources.ApplyResources(Me.XtraTabPageOpportunity, "XtraTabPageOpportunity")
        '
        'dtOpportunityCloseDate
        '
        Me.dtOpportunityCloseDate.EditValue = Nothing
        resources.ApplyResources(Me.dtOpportunityCloseDate, "dtOpportunityCloseDate")
        Me.dtOpportunityCloseDate.Name = "dtOpportunityCloseDate"
        Me.dtOpportunityCloseDate.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.dtOpportunityCloseDate.Properties.Appearance.Options.UseFont = True
        Me.dtOpportunityCloseDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("dtOpportunityCloseDate.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtOpportunityCloseDate.Properties.DisplayFormat.FormatString = "g"
        Me.dtOpportunityCloseDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtOpportunityCloseDate.Properties.EditFormat.FormatString = "g"
        Me.dtOpportunityCloseDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtOpportunityCloseDate.Properties.Mask.EditMask = resources.GetString("dtOpportunityCloseDate.Properties.Mask.EditMask")
        Me.dtOpportunityCloseDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'txtOpportunityAmount
        '
        Me.txtOpportunityAmount.DecimalPlaces = 2
        resources.ApplyResources(Me.txtOpportunityAmount, "txtOpportunityAmount")
        Me.txtOpportunityAmount.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtOpportunityAmount.Name = "txtOpportunityAmount"
        '
        'txtOpportunityProbabilityPercent
        '
        Me.txtOpportunityProbabilityPercent.DecimalPlaces = 2
        resources.ApplyResources(Me.txtOpportunityProbabilityPercent, "txtOpportunityProbabilityPercent")
        Me.txtOpportunityProbabilityPercent.Name = "txtOpportunityProbabilityPercent"
        '
        'lblOpportunityViewInBrowser
        '
        Me.lblOpportunityViewInBrowser.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.lblOpportunityViewInBrowser, "lblOpportunityViewInBrowser")
        Me.lblOpportunityViewInBrowser.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblOpportunityViewInBrowser.Name = "lblOpportunityViewInBrowser"
        Me.lblOpportunityViewInBrowser.TabStop = True
        '
        'comboOpportunityLeadSource
        '
        Me.comboOpportunityLeadSource.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboOpportunityLeadSource.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboOpportunityLeadSource.FormattingEnabled = True
        resources.ApplyResources(Me.comboOpportunityLeadSource, "comboOpportunityLeadSource")
        Me.comboOpportunityLeadSource.Name = "comboOpportunityLeadSource"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'txtOpportunityNextStep
        '
        resources.ApplyResources(Me.txtOpportunityNextStep, "txtOpportunityNextStep")
        Me.txtOpportunityNextStep.Name = "txtOpportunityNextStep"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'lblOpportunityCreatedBy
        '
        resources.ApplyResources(Me.lblOpportunityCreatedBy, "lblOpportunityCreatedBy")
        Me.lblOpportunityCreatedBy.Name = "lblOpportunityCreatedBy"
        '
        'lblOpportunityLastModifiedBy
        '
        resources.ApplyResources(Me.lblOpportunityLastModifiedBy, "lblOpportunityLastModifiedBy")
        Me.lblOpportunityLastModifiedBy.Name = "lblOpportunityLastModifiedBy"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'comboOpportunityType
        '
        Me.comboOpportunityType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboOpportunityType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboOpportunityType.FormattingEnabled = True
        resources.ApplyResources(Me.comboOpportunityType, "comboOpportunityType")
        Me.comboOpportunityType.Name = "comboOpportunityType"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'comboOpportunityAssignedTo
        '
        Me.comboOpportunityAssignedTo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboOpportunityAssignedTo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboOpportunityAssignedTo.FormattingEnabled = True
        resources.ApplyResources(Me.comboOpportunityAssignedTo, "comboOpportunityAssignedTo")
        Me.comboOpportunityAssignedTo.Name = "comboOpportunityAssignedTo"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'txtOpportunityDescription
        '
        resources.ApplyResources(Me.txtOpportunityDescription, "txtOpportunityDescription")
        Me.txtOpportunityDescription.Name = "txtOpportunityDescription"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'comboOpportunityCampaign
        '
        Me.comboOpportunityCampaign.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboOpportunityCampaign.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboOpportunityCampaign.FormattingEnabled = True
        resources.ApplyResources(Me.comboOpportunityCampaign, "comboOpportunityCampaign")
        Me.comboOpportunityCampaign.Name = "comboOpportunityCampaign"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'comboOpportunityStage
        '
        Me.comboOpportunityStage.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboOpportunityStage.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboOpportunityStage.FormattingEnabled = True
        resources.ApplyResources(Me.comboOpportunityStage, "comboOpportunityStage")
        Me.comboOpportunityStage.Name = "comboOpportunityStage"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'txtOpportunityName
        '
        resources.ApplyResources(Me.txtOpportunityName, "txtOpportunityName")
        Me.txtOpportunityName.Name = "txtOpportunityName"
        '
        'txtOpportunityNo
        '
        resources.ApplyResources(Me.txtOpportunityNo, "txtOpportunityNo")
        Me.txtOpportunityNo.Name = "txtOpportunityNo"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'XtraTabPageActivityDetails
        '
        Me.XtraTabPageActivityDetails.Controls.Add(Me.dtActivityDueDate)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.lblActivityViewInBrowser)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.lblReset)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.lblTrimDown)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.chkActivityAutoTrim)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.txtActivityEmailMessage)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label18)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.txtActivityComments)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label17)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.txtActivityFollowUpComment)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label16)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.comboActivityStatus)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.comboActivityFollowUpStatus)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.comboActivityFollowUpType)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.comboActivityFollowUpAssignedTo)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label15)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label14)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label13)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label12)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.comboActivityPriority)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.comboActivityAssignedTo)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label11)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.dtActivityFollowUpDate)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label10)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.chkActivityScheduleFollowUp)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label9)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label8)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label6)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label3)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.Label2)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.txtActivityContactName)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.txtActivityCustomerVendor)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.comboActivityType)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.txtActivityContactPhone)
        Me.XtraTabPageActivityDetails.Controls.Add(Me.lblCustomerVendor)
        Me.XtraTabPageActivityDetails.Name = "XtraTabPageActivityDetails"
        Me.XtraTabPageActivityDetails.PageVisible = False
        resources.ApplyResources(Me.XtraTabPageActivityDetails, "XtraTabPageActivityDetails")
        '
        'dtActivityDueDate
        '
        Me.dtActivityDueDate.EditValue = Nothing
        resources.ApplyResources(Me.dtActivityDueDate, "dtActivityDueDate")
        Me.dtActivityDueDate.Name = "dtActivityDueDate"
        Me.dtActivityDueDate.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.dtActivityDueDate.Properties.Appearance.Options.UseFont = True
        Me.dtActivityDueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("dtActivityDueDate.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtActivityDueDate.Properties.DisplayFormat.FormatString = "g"
        Me.dtActivityDueDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtActivityDueDate.Properties.EditFormat.FormatString = "g"
        Me.dtActivityDueDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtActivityDueDate.Properties.Mask.EditMask = resources.GetString("dtActivityDueDate.Properties.Mask.EditMask")
        Me.dtActivityDueDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'lblActivityViewInBrowser
        '
        Me.lblActivityViewInBrowser.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.lblActivityViewInBrowser, "lblActivityViewInBrowser")
        Me.lblActivityViewInBrowser.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblActivityViewInBrowser.Name = "lblActivityViewInBrowser"
        Me.lblActivityViewInBrowser.TabStop = True
        '
        'lblReset
        '
        resources.ApplyResources(Me.lblReset, "lblReset")
        Me.lblReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReset.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblReset.Name = "lblReset"
        '
        'lblTrimDown
        '
        resources.ApplyResources(Me.lblTrimDown, "lblTrimDown")
        Me.lblTrimDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTrimDown.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblTrimDown.Name = "lblTrimDown"
        '
        'chkActivityAutoTrim
        '
        resources.ApplyResources(Me.chkActivityAutoTrim, "chkActivityAutoTrim")
        Me.chkActivityAutoTrim.Name = "chkActivityAutoTrim"
        Me.chkActivityAutoTrim.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkActivityAutoTrim.Properties.Appearance.Options.UseFont = True
        Me.chkActivityAutoTrim.Properties.Caption = resources.GetString("chkActivityAutoTrim.Properties.Caption")
        '
        'txtActivityEmailMessage
        '
        resources.ApplyResources(Me.txtActivityEmailMessage, "txtActivityEmailMessage")
        Me.txtActivityEmailMessage.Name = "txtActivityEmailMessage"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'txtActivityComments
        '
        resources.ApplyResources(Me.txtActivityComments, "txtActivityComments")
        Me.txtActivityComments.Name = "txtActivityComments"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'txtActivityFollowUpComment
        '
        resources.ApplyResources(Me.txtActivityFollowUpComment, "txtActivityFollowUpComment")
        Me.txtActivityFollowUpComment.Name = "txtActivityFollowUpComment"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'comboActivityStatus
        '
        Me.comboActivityStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboActivityStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboActivityStatus.FormattingEnabled = True
        resources.ApplyResources(Me.comboActivityStatus, "comboActivityStatus")
        Me.comboActivityStatus.Name = "comboActivityStatus"
        '
        'comboActivityFollowUpStatus
        '
        Me.comboActivityFollowUpStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboActivityFollowUpStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboActivityFollowUpStatus.FormattingEnabled = True
        resources.ApplyResources(Me.comboActivityFollowUpStatus, "comboActivityFollowUpStatus")
        Me.comboActivityFollowUpStatus.Name = "comboActivityFollowUpStatus"
        '
        'comboActivityFollowUpType
        '
        Me.comboActivityFollowUpType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboActivityFollowUpType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboActivityFollowUpType.FormattingEnabled = True
        resources.ApplyResources(Me.comboActivityFollowUpType, "comboActivityFollowUpType")
        Me.comboActivityFollowUpType.Name = "comboActivityFollowUpType"
        '
        'comboActivityFollowUpAssignedTo
        '
        Me.comboActivityFollowUpAssignedTo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboActivityFollowUpAssignedTo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboActivityFollowUpAssignedTo.FormattingEnabled = True
        resources.ApplyResources(Me.comboActivityFollowUpAssignedTo, "comboActivityFollowUpAssignedTo")
        Me.comboActivityFollowUpAssignedTo.Name = "comboActivityFollowUpAssignedTo"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'comboActivityPriority
        '
        Me.comboActivityPriority.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboActivityPriority.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboActivityPriority.FormattingEnabled = True
        resources.ApplyResources(Me.comboActivityPriority, "comboActivityPriority")
        Me.comboActivityPriority.Name = "comboActivityPriority"
        '
        'comboActivityAssignedTo
        '
        Me.comboActivityAssignedTo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboActivityAssignedTo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboActivityAssignedTo.FormattingEnabled = True
        resources.ApplyResources(Me.comboActivityAssignedTo, "comboActivityAssignedTo")
        Me.comboActivityAssignedTo.Name = "comboActivityAssignedTo"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'dtActivityFollowUpDate
        '
        Me.dtActivityFollowUpDate.EditValue = Nothing
        resources.ApplyResources(Me.dtActivityFollowUpDate, "dtActivityFollowUpDate")
        Me.dtActivityFollowUpDate.Name = "dtActivityFollowUpDate"
        Me.dtActivityFollowUpDate.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.dtActivityFollowUpDate.Properties.Appearance.Options.UseFont = True
        Me.dtActivityFollowUpDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("dtActivityFollowUpDate.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtActivityFollowUpDate.Properties.DisplayFormat.FormatString = "g"
        Me.dtActivityFollowUpDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtActivityFollowUpDate.Properties.EditFormat.FormatString = "g"
        Me.dtActivityFollowUpDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtActivityFollowUpDate.Properties.Mask.EditMask = resources.GetString("dtActivityFollowUpDate.Properties.Mask.EditMask")
        Me.dtActivityFollowUpDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'chkActivityScheduleFollowUp
        '
        resources.ApplyResources(Me.chkActivityScheduleFollowUp, "chkActivityScheduleFollowUp")
        Me.chkActivityScheduleFollowUp.Name = "chkActivityScheduleFollowUp"
        Me.chkActivityScheduleFollowUp.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkActivityScheduleFollowUp.Properties.Appearance.Options.UseFont = True
        Me.chkActivityScheduleFollowUp.Properties.Caption = resources.GetString("chkActivityScheduleFollowUp.Properties.Caption")
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtActivityContactName
        '
        resources.ApplyResources(Me.txtActivityContactName, "txtActivityContactName")
        Me.txtActivityContactName.Name = "txtActivityContactName"
        '
        'txtActivityCustomerVendor
        '
        resources.ApplyResources(Me.txtActivityCustomerVendor, "txtActivityCustomerVendor")
        Me.txtActivityCustomerVendor.Name = "txtActivityCustomerVendor"
        '
        'comboActivityType
        '
        Me.comboActivityType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboActivityType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboActivityType.FormattingEnabled = True
        resources.ApplyResources(Me.comboActivityType, "comboActivityType")
        Me.comboActivityType.Name = "comboActivityType"
        '
        'txtActivityContactPhone
        '
        resources.ApplyResources(Me.txtActivityContactPhone, "txtActivityContactPhone")
        Me.txtActivityContactPhone.Name = "txtActivityContactPhone"
        '
        'lblCustomerVendor
        '
        resources.ApplyResources(Me.lblCustomerVendor, "lblCustomerVendor")
        Me.lblCustomerVendor.Name = "lblCustomerVendor"
        '
        'btnAddToVelnoRex
        '
        Me.btnAddToVelnoRex.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.btnAddToVelnoRex.Appearance.Options.UseFont = True
        resources.ApplyResources(Me.btnAddToVelnoRex, "btnAddToVelnoRex")
        Me.btnAddToVelnoRex.Name = "btnAddToVelnoRex"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        '
        'butSettings
        '
        resources.ApplyResources(Me.butSettings, "butSettings")
        Me.butSettings.Name = "butSettings"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'comboCompanyAccount
        '
        Me.comboCompanyAccount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.comboCompanyAccount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comboCompanyAccount.FormattingEnabled = True
        resources.ApplyResources(Me.comboCompanyAccount, "comboCompanyAccount")
        Me.comboCompanyAccount.Name = "comboCompanyAccount"
        '
        'frmAddToMethod
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.comboCompanyAccount)
        Me.Controls.Add(Me.butSettings)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAddToVelnoRex)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddToMethod"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPageSearch.ResumeLayout(False)
        Me.XtraTabPageSearch.PerformLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radAddActivityFor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageCase.ResumeLayout(False)
        Me.XtraTabPageCase.PerformLayout()
        CType(Me.dtCaseCloseDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseCloseDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageOpportunity.ResumeLayout(False)
        Me.XtraTabPageOpportunity.PerformLayout()
        CType(Me.dtOpportunityCloseDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtOpportunityCloseDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpportunityAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpportunityProbabilityPercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageActivityDetails.ResumeLayout(False)
        Me.XtraTabPageActivityDetails.PerformLayout()
        CType(Me.dtActivityDueDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtActivityDueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActivityAutoTrim.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtActivityFollowUpDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtActivityFollowUpDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActivityScheduleFollowUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
