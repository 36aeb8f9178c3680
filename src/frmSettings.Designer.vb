<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabMethodAccountSettings = New DevExpress.XtraTab.XtraTabPage
        Me.butLoad = New DevExpress.XtraEditors.SimpleButton
        Me.butDelete = New DevExpress.XtraEditors.SimpleButton
        Me.butSave = New DevExpress.XtraEditors.SimpleButton
        Me.txtDatabase = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtLogin = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.comboMainView = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtGotoCaseTabLink = New System.Windows.Forms.TextBox
        Me.txtGotoOpportunityTabLink = New System.Windows.Forms.TextBox
        Me.txtGotoVendorTabLink = New System.Windows.Forms.TextBox
        Me.txtGotoCaseTab = New System.Windows.Forms.TextBox
        Me.txtGotoOpportunityTab = New System.Windows.Forms.TextBox
        Me.txtGotoVendorTab = New System.Windows.Forms.TextBox
        Me.txtInternalOutLookExchangeDomain = New System.Windows.Forms.TextBox
        Me.txtGotoCustomerTab = New System.Windows.Forms.TextBox
        Me.txtGotoCustomerTabLink = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.butOK = New DevExpress.XtraEditors.SimpleButton
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabMethodAccountSettings.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(462, 314)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 24)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl2.Location = New System.Drawing.Point(11, 7)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Padding = New System.Windows.Forms.Padding(5)
        Me.LabelControl2.Size = New System.Drawing.Size(546, 46)
        Me.LabelControl2.TabIndex = 28
        Me.LabelControl2.Text = "Outlook Add-in for Method Integration - Developed by Example Software Inc.  Copyright 2007-2009 - all rights reserved.  http://www.vendor.example"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(11, 67)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabMethodAccountSettings
        Me.XtraTabControl1.Size = New System.Drawing.Size(546, 240)
        Me.XtraTabControl1.TabIndex = 38
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabMethodAccountSettings, Me.XtraTabPage2})
        '
        'XtraTabMethodAccountSettings
        '
        Me.XtraTabMethodAccountSettings.Controls.Add(Me.butLoad)
        Me.XtraTabMethodAccountSettings.Controls.Add(Me.butDelete)
        Me.XtraTabMethodAccountSettings.Controls.Add(Me.butSave)
        Me.XtraTabMethodAccountSettings.Controls.Add(Me.txtDatabase)
        Me.XtraTabMethodAccountSettings.Controls.Add(Me.txtPassword)
        Me.XtraTabMethodAccountSettings.Controls.Add(Me.Label10)
        Me.XtraTabMethodAccountSettings.Controls.Add(Me.Label11)
        Me.XtraTabMethodAccountSettings.Controls.Add(Me.txtLogin)
        Me.XtraTabMethodAccountSettings.Controls.Add(Me.Label1)
        Me.XtraTabMethodAccountSettings.Controls.Add(Me.comboMainView)
        Me.XtraTabMethodAccountSettings.Controls.Add(Me.Label5)
        Me.XtraTabMethodAccountSettings.Name = "XtraTabMethodAccountSettings"
        Me.XtraTabMethodAccountSettings.Size = New System.Drawing.Size(537, 206)
        Me.XtraTabMethodAccountSettings.Text = "Method Account Settings"
        '
        'butLoad
        '
        Me.butLoad.Location = New System.Drawing.Point(298, 41)
        Me.butLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.butLoad.Name = "butLoad"
        Me.butLoad.Size = New System.Drawing.Size(85, 24)
        Me.butLoad.TabIndex = 2
        Me.butLoad.Text = "Load"
        '
        'butDelete
        '
        Me.butDelete.Location = New System.Drawing.Point(342, 143)
        Me.butDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(85, 24)
        Me.butDelete.TabIndex = 47
        Me.butDelete.Text = "Delete"
        '
        'butSave
        '
        Me.butSave.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.butSave.Appearance.Options.UseFont = True
        Me.butSave.Location = New System.Drawing.Point(448, 143)
        Me.butSave.Margin = New System.Windows.Forms.Padding(4)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(85, 24)
        Me.butSave.TabIndex = 6
        Me.butSave.Text = "Save"
        '
        'txtDatabase
        '
        Me.txtDatabase.Location = New System.Drawing.Point(172, 74)
        Me.txtDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDatabase.Name = "txtDatabase"
        Me.txtDatabase.Size = New System.Drawing.Size(361, 22)
        Me.txtDatabase.TabIndex = 3
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(419, 104)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(114, 22)
        Me.txtPassword.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(1, 104)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 17)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "User Name"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(339, 104)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 17)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Password"
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(172, 104)
        Me.txtLogin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(159, 22)
        Me.txtLogin.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 76)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 17)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Company Account"
        '
        'comboMainView
        '
        Me.comboMainView.FormattingEnabled = True
        Me.comboMainView.Location = New System.Drawing.Point(4, 41)
        Me.comboMainView.Margin = New System.Windows.Forms.Padding(4)
        Me.comboMainView.Name = "comboMainView"
        Me.comboMainView.Size = New System.Drawing.Size(272, 24)
        Me.comboMainView.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1, 13)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(417, 17)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "You can save account preferences for multiple Method accounts:"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.Label14)
        Me.XtraTabPage2.Controls.Add(Me.Label13)
        Me.XtraTabPage2.Controls.Add(Me.Label12)
        Me.XtraTabPage2.Controls.Add(Me.Label9)
        Me.XtraTabPage2.Controls.Add(Me.txtGotoCaseTabLink)
        Me.XtraTabPage2.Controls.Add(Me.txtGotoOpportunityTabLink)
        Me.XtraTabPage2.Controls.Add(Me.txtGotoVendorTabLink)
        Me.XtraTabPage2.Controls.Add(Me.txtGotoCaseTab)
        Me.XtraTabPage2.Controls.Add(Me.txtGotoOpportunityTab)
        Me.XtraTabPage2.Controls.Add(Me.txtGotoVendorTab)
        Me.XtraTabPage2.Controls.Add(Me.txtInternalOutLookExchangeDomain)
        Me.XtraTabPage2.Controls.Add(Me.txtGotoCustomerTab)
        Me.XtraTabPage2.Controls.Add(Me.txtGotoCustomerTabLink)
        Me.XtraTabPage2.Controls.Add(Me.Label8)
        Me.XtraTabPage2.Controls.Add(Me.Label7)
        Me.XtraTabPage2.Controls.Add(Me.Label6)
        Me.XtraTabPage2.Controls.Add(Me.Label4)
        Me.XtraTabPage2.Controls.Add(Me.Label3)
        Me.XtraTabPage2.Controls.Add(Me.Label2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(537, 206)
        Me.XtraTabPage2.Text = "Defaults"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(359, 119)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 17)
        Me.Label14.TabIndex = 61
        Me.Label14.Text = ">>"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(359, 93)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 17)
        Me.Label13.TabIndex = 60
        Me.Label13.Text = ">>"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(359, 67)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 17)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = ">>"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(359, 45)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 17)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = ">>"
        '
        'txtGotoCaseTabLink
        '
        Me.txtGotoCaseTabLink.Location = New System.Drawing.Point(391, 120)
        Me.txtGotoCaseTabLink.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGotoCaseTabLink.Name = "txtGotoCaseTabLink"
        Me.txtGotoCaseTabLink.Size = New System.Drawing.Size(142, 22)
        Me.txtGotoCaseTabLink.TabIndex = 51
        Me.txtGotoCaseTabLink.Text = "Cases"
        '
        'txtGotoOpportunityTabLink
        '
        Me.txtGotoOpportunityTabLink.Location = New System.Drawing.Point(391, 94)
        Me.txtGotoOpportunityTabLink.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGotoOpportunityTabLink.Name = "txtGotoOpportunityTabLink"
        Me.txtGotoOpportunityTabLink.Size = New System.Drawing.Size(142, 22)
        Me.txtGotoOpportunityTabLink.TabIndex = 48
        Me.txtGotoOpportunityTabLink.Text = "Opportunities"
        '
        'txtGotoVendorTabLink
        '
        Me.txtGotoVendorTabLink.Location = New System.Drawing.Point(391, 70)
        Me.txtGotoVendorTabLink.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGotoVendorTabLink.Name = "txtGotoVendorTabLink"
        Me.txtGotoVendorTabLink.Size = New System.Drawing.Size(142, 22)
        Me.txtGotoVendorTabLink.TabIndex = 47
        Me.txtGotoVendorTabLink.Text = "Vendor List"
        '
        'txtGotoCaseTab
        '
        Me.txtGotoCaseTab.Location = New System.Drawing.Point(230, 117)
        Me.txtGotoCaseTab.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGotoCaseTab.Name = "txtGotoCaseTab"
        Me.txtGotoCaseTab.Size = New System.Drawing.Size(126, 22)
        Me.txtGotoCaseTab.TabIndex = 50
        Me.txtGotoCaseTab.Text = "Call Center"
        '
        'txtGotoOpportunityTab
        '
        Me.txtGotoOpportunityTab.Location = New System.Drawing.Point(230, 91)
        Me.txtGotoOpportunityTab.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGotoOpportunityTab.Name = "txtGotoOpportunityTab"
        Me.txtGotoOpportunityTab.Size = New System.Drawing.Size(126, 22)
        Me.txtGotoOpportunityTab.TabIndex = 48
        Me.txtGotoOpportunityTab.Text = "Sales Center"
        '
        'txtGotoVendorTab
        '
        Me.txtGotoVendorTab.Location = New System.Drawing.Point(230, 67)
        Me.txtGotoVendorTab.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGotoVendorTab.Name = "txtGotoVendorTab"
        Me.txtGotoVendorTab.Size = New System.Drawing.Size(126, 22)
        Me.txtGotoVendorTab.TabIndex = 46
        Me.txtGotoVendorTab.Text = "Vendor Center"
        '
        'txtInternalOutLookExchangeDomain
        '
        Me.txtInternalOutLookExchangeDomain.Location = New System.Drawing.Point(249, 14)
        Me.txtInternalOutLookExchangeDomain.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInternalOutLookExchangeDomain.Name = "txtInternalOutLookExchangeDomain"
        Me.txtInternalOutLookExchangeDomain.Size = New System.Drawing.Size(284, 22)
        Me.txtInternalOutLookExchangeDomain.TabIndex = 43
        '
        'txtGotoCustomerTab
        '
        Me.txtGotoCustomerTab.Location = New System.Drawing.Point(230, 43)
        Me.txtGotoCustomerTab.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGotoCustomerTab.Name = "txtGotoCustomerTab"
        Me.txtGotoCustomerTab.Size = New System.Drawing.Size(126, 22)
        Me.txtGotoCustomerTab.TabIndex = 44
        Me.txtGotoCustomerTab.Text = "Customer Center"
        '
        'txtGotoCustomerTabLink
        '
        Me.txtGotoCustomerTabLink.Location = New System.Drawing.Point(391, 46)
        Me.txtGotoCustomerTabLink.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGotoCustomerTabLink.Name = "txtGotoCustomerTabLink"
        Me.txtGotoCustomerTabLink.Size = New System.Drawing.Size(142, 22)
        Me.txtGotoCustomerTabLink.TabIndex = 45
        Me.txtGotoCustomerTabLink.Text = "Customer List"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 119)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(149, 17)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Go to Case in Method:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 93)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(191, 17)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Go to Opportunity in Method:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 67)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(163, 17)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Go to Vendor in Method:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 46)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(177, 17)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "Go to Customer in Method:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(227, 16)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 17)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "@"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(228, 17)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Internal Outlook Exchange domain:"
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(356, 314)
        Me.butOK.Margin = New System.Windows.Forms.Padding(4)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(85, 24)
        Me.butOK.TabIndex = 7
        Me.butOK.Text = "OK"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(565, 347)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings for Outlook Add-in for Method Integration"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabMethodAccountSettings.ResumeLayout(False)
        Me.XtraTabMethodAccountSettings.PerformLayout()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabMethodAccountSettings As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents butDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents butSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtDatabase As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLogin As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboMainView As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents butOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents butLoad As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtInternalOutLookExchangeDomain As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtGotoCaseTabLink As System.Windows.Forms.TextBox
    Friend WithEvents txtGotoOpportunityTabLink As System.Windows.Forms.TextBox
    Friend WithEvents txtGotoVendorTabLink As System.Windows.Forms.TextBox
    Friend WithEvents txtGotoCaseTab As System.Windows.Forms.TextBox
    Friend WithEvents txtGotoOpportunityTab As System.Windows.Forms.TextBox
    Friend WithEvents txtGotoVendorTab As System.Windows.Forms.TextBox
    Friend WithEvents txtGotoCustomerTab As System.Windows.Forms.TextBox
    Friend WithEvents txtGotoCustomerTabLink As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
