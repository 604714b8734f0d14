<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtEmailPassword = New System.Windows.Forms.TextBox
        Me.lblEmailPassword = New System.Windows.Forms.Label
        Me.txtSMTP = New System.Windows.Forms.TextBox
        Me.lblSMTPHost = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtPostalCode = New System.Windows.Forms.TextBox
        Me.lblPostalCode = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblEmailAddress = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.lblState = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtStreet = New System.Windows.Forms.TextBox
        Me.lblStreet = New System.Windows.Forms.Label
        Me.txtBusinessName = New System.Windows.Forms.TextBox
        Me.lblBusinessName = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnOrderNumbers = New System.Windows.Forms.Button
        Me.btnMarkups = New System.Windows.Forms.Button
        Me.txtEstInvHeader3 = New System.Windows.Forms.TextBox
        Me.lblEstInvHeader3 = New System.Windows.Forms.Label
        Me.txtEstInvHeader2 = New System.Windows.Forms.TextBox
        Me.lblEstInvHeader2 = New System.Windows.Forms.Label
        Me.txtEstInvHeader1 = New System.Windows.Forms.TextBox
        Me.lblEstInvHeader1 = New System.Windows.Forms.Label
        Me.btnLaborRates = New System.Windows.Forms.Button
        Me.btnPartLocations = New System.Windows.Forms.Button
        Me.btnWarrantyInfo = New System.Windows.Forms.Button
        Me.btnShopMaterials = New System.Windows.Forms.Button
        Me.btnFindAutoBackupLocation = New System.Windows.Forms.Button
        Me.lblAutoBackupLocation = New System.Windows.Forms.Label
        Me.txtAutoBackupLocation = New System.Windows.Forms.TextBox
        Me.btnLogos = New System.Windows.Forms.Button
        Me.btnSetupTaxation = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.btnSetupLaborImport = New System.Windows.Forms.Button
        Me.chkPrintPartCondition = New System.Windows.Forms.CheckBox
        Me.chkPhoneNumOnOrders = New System.Windows.Forms.CheckBox
        Me.chkDoNotPrePopulatePartsLists = New System.Windows.Forms.CheckBox
        Me.chkUSBCashDrawer = New System.Windows.Forms.CheckBox
        Me.chkAutoAddNonInventoriedItems = New System.Windows.Forms.CheckBox
        Me.chkLaborEstimating = New System.Windows.Forms.CheckBox
        Me.chkPrintPartNumbers = New System.Windows.Forms.CheckBox
        Me.chkPrintInvoices = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.chkUpdateInventory = New System.Windows.Forms.CheckBox
        Me.chkUseCategories = New System.Windows.Forms.CheckBox
        Me.btnToolTips = New System.Windows.Forms.Button
        Me.btnSettingsScheduling = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.grpCustomerTypeDefaults = New System.Windows.Forms.GroupBox
        Me.radDefaultToCompanyName = New System.Windows.Forms.RadioButton
        Me.btnTimeClockPayroll = New System.Windows.Forms.Button
        Me.radDefaultToFirstLastName = New System.Windows.Forms.RadioButton
        Me.btnMaintenanceScheduling = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.btnInvoiceSettings = New System.Windows.Forms.Button
        Me.btnCustomerStatementFooter = New System.Windows.Forms.Button
        Me.btnFooterInvoice = New System.Windows.Forms.Button
        Me.btnFooterEstimate = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.lblEstimateInvoiceDateFormat = New System.Windows.Forms.Label
        Me.radDatePrintDMY = New System.Windows.Forms.RadioButton
        Me.radDatePrintMDY = New System.Windows.Forms.RadioButton
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpCustomerTypeDefaults.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(2, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(624, 394)
        Me.TabControl1.TabIndex = 99
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(769, 368)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Page 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtEmailPassword)
        Me.GroupBox1.Controls.Add(Me.lblEmailPassword)
        Me.GroupBox1.Controls.Add(Me.txtSMTP)
        Me.GroupBox1.Controls.Add(Me.lblSMTPHost)
        Me.GroupBox1.Controls.Add(Me.txtFax)
        Me.GroupBox1.Controls.Add(Me.lblFax)
        Me.GroupBox1.Controls.Add(Me.txtPostalCode)
        Me.GroupBox1.Controls.Add(Me.lblPostalCode)
        Me.GroupBox1.Controls.Add(Me.txtEmail)
        Me.GroupBox1.Controls.Add(Me.lblEmailAddress)
        Me.GroupBox1.Controls.Add(Me.txtPhone)
        Me.GroupBox1.Controls.Add(Me.lblPhone)
        Me.GroupBox1.Controls.Add(Me.txtState)
        Me.GroupBox1.Controls.Add(Me.lblState)
        Me.GroupBox1.Controls.Add(Me.txtCity)
        Me.GroupBox1.Controls.Add(Me.lblCity)
        Me.GroupBox1.Controls.Add(Me.txtStreet)
        Me.GroupBox1.Controls.Add(Me.lblStreet)
        Me.GroupBox1.Controls.Add(Me.txtBusinessName)
        Me.GroupBox1.Controls.Add(Me.lblBusinessName)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(298, 351)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        '
        'txtEmailPassword
        '
        Me.txtEmailPassword.Location = New System.Drawing.Point(156, 254)
        Me.txtEmailPassword.Name = "txtEmailPassword"
        Me.txtEmailPassword.Size = New System.Drawing.Size(121, 20)
        Me.txtEmailPassword.TabIndex = 8
        '
        'lblEmailPassword
        '
        Me.lblEmailPassword.AutoSize = True
        Me.lblEmailPassword.Location = New System.Drawing.Point(153, 238)
        Me.lblEmailPassword.Name = "lblEmailPassword"
        Me.lblEmailPassword.Size = New System.Drawing.Size(81, 13)
        Me.lblEmailPassword.TabIndex = 118
        Me.lblEmailPassword.Text = "Email Password"
        '
        'txtSMTP
        '
        Me.txtSMTP.Location = New System.Drawing.Point(9, 302)
        Me.txtSMTP.Name = "txtSMTP"
        Me.txtSMTP.Size = New System.Drawing.Size(268, 20)
        Me.txtSMTP.TabIndex = 9
        '
        'lblSMTPHost
        '
        Me.lblSMTPHost.AutoSize = True
        Me.lblSMTPHost.Location = New System.Drawing.Point(6, 286)
        Me.lblSMTPHost.Name = "lblSMTPHost"
        Me.lblSMTPHost.Size = New System.Drawing.Size(62, 13)
        Me.lblSMTPHost.TabIndex = 116
        Me.lblSMTPHost.Text = "SMTP Host"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(156, 210)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(121, 20)
        Me.txtFax.TabIndex = 6
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.Location = New System.Drawing.Point(153, 194)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(24, 13)
        Me.lblFax.TabIndex = 114
        Me.lblFax.Text = "Fax"
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Location = New System.Drawing.Point(156, 164)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(121, 20)
        Me.txtPostalCode.TabIndex = 4
        '
        'lblPostalCode
        '
        Me.lblPostalCode.AutoSize = True
        Me.lblPostalCode.Location = New System.Drawing.Point(153, 148)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Size = New System.Drawing.Size(64, 13)
        Me.lblPostalCode.TabIndex = 112
        Me.lblPostalCode.Text = "Postal Code"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(6, 254)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(121, 20)
        Me.txtEmail.TabIndex = 7
        '
        'lblEmailAddress
        '
        Me.lblEmailAddress.AutoSize = True
        Me.lblEmailAddress.Location = New System.Drawing.Point(3, 238)
        Me.lblEmailAddress.Name = "lblEmailAddress"
        Me.lblEmailAddress.Size = New System.Drawing.Size(73, 13)
        Me.lblEmailAddress.TabIndex = 106
        Me.lblEmailAddress.Text = "Email Address"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(6, 210)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(121, 20)
        Me.txtPhone.TabIndex = 5
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(3, 194)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(38, 13)
        Me.lblPhone.TabIndex = 104
        Me.lblPhone.Text = "Phone"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(6, 164)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(121, 20)
        Me.txtState.TabIndex = 3
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(3, 148)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(32, 13)
        Me.lblState.TabIndex = 102
        Me.lblState.Text = "State"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(6, 120)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(159, 20)
        Me.txtCity.TabIndex = 2
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(3, 104)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 13)
        Me.lblCity.TabIndex = 100
        Me.lblCity.Text = "City"
        '
        'txtStreet
        '
        Me.txtStreet.Location = New System.Drawing.Point(6, 75)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(282, 20)
        Me.txtStreet.TabIndex = 1
        '
        'lblStreet
        '
        Me.lblStreet.AutoSize = True
        Me.lblStreet.Location = New System.Drawing.Point(3, 59)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(35, 13)
        Me.lblStreet.TabIndex = 98
        Me.lblStreet.Text = "Street"
        '
        'txtBusinessName
        '
        Me.txtBusinessName.Location = New System.Drawing.Point(6, 30)
        Me.txtBusinessName.Name = "txtBusinessName"
        Me.txtBusinessName.Size = New System.Drawing.Size(282, 20)
        Me.txtBusinessName.TabIndex = 0
        '
        'lblBusinessName
        '
        Me.lblBusinessName.AutoSize = True
        Me.lblBusinessName.Location = New System.Drawing.Point(3, 14)
        Me.lblBusinessName.Name = "lblBusinessName"
        Me.lblBusinessName.Size = New System.Drawing.Size(80, 13)
        Me.lblBusinessName.TabIndex = 96
        Me.lblBusinessName.Text = "Business Name"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnOrderNumbers)
        Me.TabPage2.Controls.Add(Me.btnMarkups)
        Me.TabPage2.Controls.Add(Me.txtEstInvHeader3)
        Me.TabPage2.Controls.Add(Me.lblEstInvHeader3)
        Me.TabPage2.Controls.Add(Me.txtEstInvHeader2)
        Me.TabPage2.Controls.Add(Me.lblEstInvHeader2)
        Me.TabPage2.Controls.Add(Me.txtEstInvHeader1)
        Me.TabPage2.Controls.Add(Me.lblEstInvHeader1)
        Me.TabPage2.Controls.Add(Me.btnLaborRates)
        Me.TabPage2.Controls.Add(Me.btnPartLocations)
        Me.TabPage2.Controls.Add(Me.btnWarrantyInfo)
        Me.TabPage2.Controls.Add(Me.btnShopMaterials)
        Me.TabPage2.Controls.Add(Me.btnFindAutoBackupLocation)
        Me.TabPage2.Controls.Add(Me.lblAutoBackupLocation)
        Me.TabPage2.Controls.Add(Me.txtAutoBackupLocation)
        Me.TabPage2.Controls.Add(Me.btnLogos)
        Me.TabPage2.Controls.Add(Me.btnSetupTaxation)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(769, 368)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Page 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnOrderNumbers
        '
        Me.btnOrderNumbers.Location = New System.Drawing.Point(226, 6)
        Me.btnOrderNumbers.Name = "btnOrderNumbers"
        Me.btnOrderNumbers.Size = New System.Drawing.Size(210, 48)
        Me.btnOrderNumbers.TabIndex = 190
        Me.btnOrderNumbers.Text = "Order Numbers"
        Me.btnOrderNumbers.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOrderNumbers.UseVisualStyleBackColor = True
        '
        'btnMarkups
        '
        Me.btnMarkups.Location = New System.Drawing.Point(10, 6)
        Me.btnMarkups.Name = "btnMarkups"
        Me.btnMarkups.Size = New System.Drawing.Size(210, 48)
        Me.btnMarkups.TabIndex = 189
        Me.btnMarkups.Text = "Markups"
        Me.btnMarkups.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMarkups.UseVisualStyleBackColor = True
        '
        'txtEstInvHeader3
        '
        Me.txtEstInvHeader3.Location = New System.Drawing.Point(10, 283)
        Me.txtEstInvHeader3.Name = "txtEstInvHeader3"
        Me.txtEstInvHeader3.Size = New System.Drawing.Size(157, 20)
        Me.txtEstInvHeader3.TabIndex = 185
        Me.txtEstInvHeader3.Visible = False
        '
        'lblEstInvHeader3
        '
        Me.lblEstInvHeader3.AutoSize = True
        Me.lblEstInvHeader3.Location = New System.Drawing.Point(7, 267)
        Me.lblEstInvHeader3.Name = "lblEstInvHeader3"
        Me.lblEstInvHeader3.Size = New System.Drawing.Size(86, 13)
        Me.lblEstInvHeader3.TabIndex = 188
        Me.lblEstInvHeader3.Text = "Est/Inv Header3"
        Me.lblEstInvHeader3.Visible = False
        '
        'txtEstInvHeader2
        '
        Me.txtEstInvHeader2.Location = New System.Drawing.Point(10, 235)
        Me.txtEstInvHeader2.Name = "txtEstInvHeader2"
        Me.txtEstInvHeader2.Size = New System.Drawing.Size(157, 20)
        Me.txtEstInvHeader2.TabIndex = 184
        Me.txtEstInvHeader2.Visible = False
        '
        'lblEstInvHeader2
        '
        Me.lblEstInvHeader2.AutoSize = True
        Me.lblEstInvHeader2.Location = New System.Drawing.Point(7, 219)
        Me.lblEstInvHeader2.Name = "lblEstInvHeader2"
        Me.lblEstInvHeader2.Size = New System.Drawing.Size(86, 13)
        Me.lblEstInvHeader2.TabIndex = 187
        Me.lblEstInvHeader2.Text = "Est/Inv Header2"
        Me.lblEstInvHeader2.Visible = False
        '
        'txtEstInvHeader1
        '
        Me.txtEstInvHeader1.Location = New System.Drawing.Point(10, 190)
        Me.txtEstInvHeader1.Name = "txtEstInvHeader1"
        Me.txtEstInvHeader1.Size = New System.Drawing.Size(157, 20)
        Me.txtEstInvHeader1.TabIndex = 183
        '
        'lblEstInvHeader1
        '
        Me.lblEstInvHeader1.AutoSize = True
        Me.lblEstInvHeader1.Location = New System.Drawing.Point(7, 174)
        Me.lblEstInvHeader1.Name = "lblEstInvHeader1"
        Me.lblEstInvHeader1.Size = New System.Drawing.Size(86, 13)
        Me.lblEstInvHeader1.TabIndex = 186
        Me.lblEstInvHeader1.Text = "Est/Inv Header1"
        '
        'btnLaborRates
        '
        Me.btnLaborRates.Location = New System.Drawing.Point(10, 60)
        Me.btnLaborRates.Name = "btnLaborRates"
        Me.btnLaborRates.Size = New System.Drawing.Size(210, 48)
        Me.btnLaborRates.TabIndex = 157
        Me.btnLaborRates.Text = "Labor Rares"
        Me.btnLaborRates.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLaborRates.UseVisualStyleBackColor = True
        '
        'btnPartLocations
        '
        Me.btnPartLocations.Location = New System.Drawing.Point(10, 114)
        Me.btnPartLocations.Name = "btnPartLocations"
        Me.btnPartLocations.Size = New System.Drawing.Size(210, 48)
        Me.btnPartLocations.TabIndex = 158
        Me.btnPartLocations.Text = "Part Locations"
        Me.btnPartLocations.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPartLocations.UseVisualStyleBackColor = True
        '
        'btnWarrantyInfo
        '
        Me.btnWarrantyInfo.Location = New System.Drawing.Point(226, 168)
        Me.btnWarrantyInfo.Name = "btnWarrantyInfo"
        Me.btnWarrantyInfo.Size = New System.Drawing.Size(210, 48)
        Me.btnWarrantyInfo.TabIndex = 35
        Me.btnWarrantyInfo.Text = "Warranty Info"
        Me.btnWarrantyInfo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnWarrantyInfo.UseVisualStyleBackColor = True
        '
        'btnShopMaterials
        '
        Me.btnShopMaterials.Location = New System.Drawing.Point(226, 220)
        Me.btnShopMaterials.Name = "btnShopMaterials"
        Me.btnShopMaterials.Size = New System.Drawing.Size(210, 48)
        Me.btnShopMaterials.TabIndex = 37
        Me.btnShopMaterials.Text = "Shop Materials"
        Me.btnShopMaterials.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnShopMaterials.UseVisualStyleBackColor = True
        '
        'btnFindAutoBackupLocation
        '
        Me.btnFindAutoBackupLocation.Location = New System.Drawing.Point(184, 325)
        Me.btnFindAutoBackupLocation.Name = "btnFindAutoBackupLocation"
        Me.btnFindAutoBackupLocation.Size = New System.Drawing.Size(121, 37)
        Me.btnFindAutoBackupLocation.TabIndex = 182
        Me.btnFindAutoBackupLocation.Text = "Get Backup Location"
        Me.btnFindAutoBackupLocation.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFindAutoBackupLocation.UseVisualStyleBackColor = True
        '
        'lblAutoBackupLocation
        '
        Me.lblAutoBackupLocation.AutoSize = True
        Me.lblAutoBackupLocation.Location = New System.Drawing.Point(7, 326)
        Me.lblAutoBackupLocation.Name = "lblAutoBackupLocation"
        Me.lblAutoBackupLocation.Size = New System.Drawing.Size(113, 13)
        Me.lblAutoBackupLocation.TabIndex = 181
        Me.lblAutoBackupLocation.Text = "Auto Backup Location"
        '
        'txtAutoBackupLocation
        '
        Me.txtAutoBackupLocation.Location = New System.Drawing.Point(6, 342)
        Me.txtAutoBackupLocation.Name = "txtAutoBackupLocation"
        Me.txtAutoBackupLocation.ReadOnly = True
        Me.txtAutoBackupLocation.Size = New System.Drawing.Size(172, 20)
        Me.txtAutoBackupLocation.TabIndex = 180
        '
        'btnLogos
        '
        Me.btnLogos.Location = New System.Drawing.Point(226, 114)
        Me.btnLogos.Name = "btnLogos"
        Me.btnLogos.Size = New System.Drawing.Size(210, 48)
        Me.btnLogos.TabIndex = 36
        Me.btnLogos.Text = "Logos"
        Me.btnLogos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLogos.UseVisualStyleBackColor = True
        '
        'btnSetupTaxation
        '
        Me.btnSetupTaxation.Location = New System.Drawing.Point(226, 60)
        Me.btnSetupTaxation.Name = "btnSetupTaxation"
        Me.btnSetupTaxation.Size = New System.Drawing.Size(210, 48)
        Me.btnSetupTaxation.TabIndex = 34
        Me.btnSetupTaxation.Text = "Setup Taxation"
        Me.btnSetupTaxation.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSetupTaxation.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnSetupLaborImport)
        Me.TabPage3.Controls.Add(Me.chkPrintPartCondition)
        Me.TabPage3.Controls.Add(Me.chkPhoneNumOnOrders)
        Me.TabPage3.Controls.Add(Me.chkDoNotPrePopulatePartsLists)
        Me.TabPage3.Controls.Add(Me.chkUSBCashDrawer)
        Me.TabPage3.Controls.Add(Me.chkAutoAddNonInventoriedItems)
        Me.TabPage3.Controls.Add(Me.chkLaborEstimating)
        Me.TabPage3.Controls.Add(Me.chkPrintPartNumbers)
        Me.TabPage3.Controls.Add(Me.chkPrintInvoices)
        Me.TabPage3.Controls.Add(Me.CheckBox3)
        Me.TabPage3.Controls.Add(Me.chkUpdateInventory)
        Me.TabPage3.Controls.Add(Me.chkUseCategories)
        Me.TabPage3.Controls.Add(Me.btnToolTips)
        Me.TabPage3.Controls.Add(Me.btnSettingsScheduling)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(616, 368)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Page 3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btnSetupLaborImport
        '
        Me.btnSetupLaborImport.Location = New System.Drawing.Point(355, 322)
        Me.btnSetupLaborImport.Name = "btnSetupLaborImport"
        Me.btnSetupLaborImport.Size = New System.Drawing.Size(120, 46)
        Me.btnSetupLaborImport.TabIndex = 180
        Me.btnSetupLaborImport.Text = "Setup Labor Time Import"
        Me.btnSetupLaborImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSetupLaborImport.UseVisualStyleBackColor = True
        '
        'chkPrintPartCondition
        '
        Me.chkPrintPartCondition.AutoSize = True
        Me.chkPrintPartCondition.Location = New System.Drawing.Point(43, 322)
        Me.chkPrintPartCondition.Name = "chkPrintPartCondition"
        Me.chkPrintPartCondition.Size = New System.Drawing.Size(116, 17)
        Me.chkPrintPartCondition.TabIndex = 179
        Me.chkPrintPartCondition.Text = "Print Part Condition"
        Me.chkPrintPartCondition.UseVisualStyleBackColor = True
        Me.chkPrintPartCondition.Visible = False
        '
        'chkPhoneNumOnOrders
        '
        Me.chkPhoneNumOnOrders.Location = New System.Drawing.Point(43, 345)
        Me.chkPhoneNumOnOrders.Name = "chkPhoneNumOnOrders"
        Me.chkPhoneNumOnOrders.Size = New System.Drawing.Size(168, 17)
        Me.chkPhoneNumOnOrders.TabIndex = 178
        Me.chkPhoneNumOnOrders.Text = "Prn Phone Num On Orders"
        Me.chkPhoneNumOnOrders.UseVisualStyleBackColor = True
        Me.chkPhoneNumOnOrders.Visible = False
        '
        'chkDoNotPrePopulatePartsLists
        '
        Me.chkDoNotPrePopulatePartsLists.AutoSize = True
        Me.chkDoNotPrePopulatePartsLists.Location = New System.Drawing.Point(355, 280)
        Me.chkDoNotPrePopulatePartsLists.Name = "chkDoNotPrePopulatePartsLists"
        Me.chkDoNotPrePopulatePartsLists.Size = New System.Drawing.Size(173, 17)
        Me.chkDoNotPrePopulatePartsLists.TabIndex = 177
        Me.chkDoNotPrePopulatePartsLists.Text = "Do not Pre-Populate Parts Lists"
        Me.chkDoNotPrePopulatePartsLists.UseVisualStyleBackColor = True
        '
        'chkUSBCashDrawer
        '
        Me.chkUSBCashDrawer.AutoSize = True
        Me.chkUSBCashDrawer.Location = New System.Drawing.Point(355, 257)
        Me.chkUSBCashDrawer.Name = "chkUSBCashDrawer"
        Me.chkUSBCashDrawer.Size = New System.Drawing.Size(112, 17)
        Me.chkUSBCashDrawer.TabIndex = 176
        Me.chkUSBCashDrawer.Text = "USB Cash Drawer"
        Me.chkUSBCashDrawer.UseVisualStyleBackColor = True
        '
        'chkAutoAddNonInventoriedItems
        '
        Me.chkAutoAddNonInventoriedItems.AutoSize = True
        Me.chkAutoAddNonInventoriedItems.Location = New System.Drawing.Point(355, 303)
        Me.chkAutoAddNonInventoriedItems.Name = "chkAutoAddNonInventoriedItems"
        Me.chkAutoAddNonInventoriedItems.Size = New System.Drawing.Size(177, 17)
        Me.chkAutoAddNonInventoriedItems.TabIndex = 175
        Me.chkAutoAddNonInventoriedItems.Text = "Auto Add Non-Inventoried Items"
        Me.chkAutoAddNonInventoriedItems.UseVisualStyleBackColor = True
        '
        'chkLaborEstimating
        '
        Me.chkLaborEstimating.AutoSize = True
        Me.chkLaborEstimating.Location = New System.Drawing.Point(467, 211)
        Me.chkLaborEstimating.Name = "chkLaborEstimating"
        Me.chkLaborEstimating.Size = New System.Drawing.Size(104, 17)
        Me.chkLaborEstimating.TabIndex = 155
        Me.chkLaborEstimating.Text = "Labor Estimating"
        Me.chkLaborEstimating.UseVisualStyleBackColor = True
        Me.chkLaborEstimating.Visible = False
        '
        'chkPrintPartNumbers
        '
        Me.chkPrintPartNumbers.AutoSize = True
        Me.chkPrintPartNumbers.Location = New System.Drawing.Point(467, 234)
        Me.chkPrintPartNumbers.Name = "chkPrintPartNumbers"
        Me.chkPrintPartNumbers.Size = New System.Drawing.Size(114, 17)
        Me.chkPrintPartNumbers.TabIndex = 156
        Me.chkPrintPartNumbers.Text = "Print Part Numbers"
        Me.chkPrintPartNumbers.UseVisualStyleBackColor = True
        Me.chkPrintPartNumbers.Visible = False
        '
        'chkPrintInvoices
        '
        Me.chkPrintInvoices.AutoSize = True
        Me.chkPrintInvoices.Location = New System.Drawing.Point(467, 189)
        Me.chkPrintInvoices.Name = "chkPrintInvoices"
        Me.chkPrintInvoices.Size = New System.Drawing.Size(108, 17)
        Me.chkPrintInvoices.TabIndex = 154
        Me.chkPrintInvoices.Text = "Print Pay Receipt"
        Me.chkPrintInvoices.UseVisualStyleBackColor = True
        Me.chkPrintInvoices.Visible = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(355, 234)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox3.TabIndex = 153
        Me.CheckBox3.Text = "Print Receipts"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Visible = False
        '
        'chkUpdateInventory
        '
        Me.chkUpdateInventory.AutoSize = True
        Me.chkUpdateInventory.Location = New System.Drawing.Point(355, 211)
        Me.chkUpdateInventory.Name = "chkUpdateInventory"
        Me.chkUpdateInventory.Size = New System.Drawing.Size(108, 17)
        Me.chkUpdateInventory.TabIndex = 152
        Me.chkUpdateInventory.Text = "Update Inventory"
        Me.chkUpdateInventory.UseVisualStyleBackColor = True
        Me.chkUpdateInventory.Visible = False
        '
        'chkUseCategories
        '
        Me.chkUseCategories.AutoSize = True
        Me.chkUseCategories.Location = New System.Drawing.Point(355, 189)
        Me.chkUseCategories.Name = "chkUseCategories"
        Me.chkUseCategories.Size = New System.Drawing.Size(98, 17)
        Me.chkUseCategories.TabIndex = 151
        Me.chkUseCategories.Text = "Use Categories"
        Me.chkUseCategories.UseVisualStyleBackColor = True
        '
        'btnToolTips
        '
        Me.btnToolTips.Location = New System.Drawing.Point(7, 237)
        Me.btnToolTips.Name = "btnToolTips"
        Me.btnToolTips.Size = New System.Drawing.Size(336, 41)
        Me.btnToolTips.TabIndex = 65
        Me.btnToolTips.Text = "ToolTips"
        Me.btnToolTips.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnToolTips.UseVisualStyleBackColor = True
        Me.btnToolTips.Visible = False
        '
        'btnSettingsScheduling
        '
        Me.btnSettingsScheduling.Location = New System.Drawing.Point(7, 189)
        Me.btnSettingsScheduling.Name = "btnSettingsScheduling"
        Me.btnSettingsScheduling.Size = New System.Drawing.Size(336, 41)
        Me.btnSettingsScheduling.TabIndex = 64
        Me.btnSettingsScheduling.Text = "Scheduling Settings"
        Me.btnSettingsScheduling.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSettingsScheduling.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.grpCustomerTypeDefaults)
        Me.GroupBox4.Controls.Add(Me.btnMaintenanceScheduling)
        Me.GroupBox4.Location = New System.Drawing.Point(349, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(257, 180)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        '
        'grpCustomerTypeDefaults
        '
        Me.grpCustomerTypeDefaults.Controls.Add(Me.radDefaultToCompanyName)
        Me.grpCustomerTypeDefaults.Controls.Add(Me.btnTimeClockPayroll)
        Me.grpCustomerTypeDefaults.Controls.Add(Me.radDefaultToFirstLastName)
        Me.grpCustomerTypeDefaults.Location = New System.Drawing.Point(6, 67)
        Me.grpCustomerTypeDefaults.Name = "grpCustomerTypeDefaults"
        Me.grpCustomerTypeDefaults.Size = New System.Drawing.Size(245, 88)
        Me.grpCustomerTypeDefaults.TabIndex = 173
        Me.grpCustomerTypeDefaults.TabStop = False
        Me.grpCustomerTypeDefaults.Text = "Customer Type Defaults"
        '
        'radDefaultToCompanyName
        '
        Me.radDefaultToCompanyName.AutoSize = True
        Me.radDefaultToCompanyName.Location = New System.Drawing.Point(6, 48)
        Me.radDefaultToCompanyName.Name = "radDefaultToCompanyName"
        Me.radDefaultToCompanyName.Size = New System.Drawing.Size(69, 17)
        Me.radDefaultToCompanyName.TabIndex = 102
        Me.radDefaultToCompanyName.Text = "Company"
        Me.radDefaultToCompanyName.UseVisualStyleBackColor = True
        '
        'btnTimeClockPayroll
        '
        Me.btnTimeClockPayroll.Location = New System.Drawing.Point(112, 25)
        Me.btnTimeClockPayroll.Name = "btnTimeClockPayroll"
        Me.btnTimeClockPayroll.Size = New System.Drawing.Size(245, 48)
        Me.btnTimeClockPayroll.TabIndex = 172
        Me.btnTimeClockPayroll.Text = "Time Clock/Payroll"
        Me.btnTimeClockPayroll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTimeClockPayroll.UseVisualStyleBackColor = True
        Me.btnTimeClockPayroll.Visible = False
        '
        'radDefaultToFirstLastName
        '
        Me.radDefaultToFirstLastName.AutoSize = True
        Me.radDefaultToFirstLastName.Checked = True
        Me.radDefaultToFirstLastName.Location = New System.Drawing.Point(6, 25)
        Me.radDefaultToFirstLastName.Name = "radDefaultToFirstLastName"
        Me.radDefaultToFirstLastName.Size = New System.Drawing.Size(70, 17)
        Me.radDefaultToFirstLastName.TabIndex = 101
        Me.radDefaultToFirstLastName.TabStop = True
        Me.radDefaultToFirstLastName.Text = "Individual"
        Me.radDefaultToFirstLastName.UseVisualStyleBackColor = True
        '
        'btnMaintenanceScheduling
        '
        Me.btnMaintenanceScheduling.Location = New System.Drawing.Point(6, 19)
        Me.btnMaintenanceScheduling.Name = "btnMaintenanceScheduling"
        Me.btnMaintenanceScheduling.Size = New System.Drawing.Size(245, 41)
        Me.btnMaintenanceScheduling.TabIndex = 65
        Me.btnMaintenanceScheduling.Text = "Setup Maintenance Scheduling"
        Me.btnMaintenanceScheduling.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMaintenanceScheduling.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnInvoiceSettings)
        Me.GroupBox7.Controls.Add(Me.btnCustomerStatementFooter)
        Me.GroupBox7.Controls.Add(Me.btnFooterInvoice)
        Me.GroupBox7.Controls.Add(Me.btnFooterEstimate)
        Me.GroupBox7.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(336, 180)
        Me.GroupBox7.TabIndex = 25
        Me.GroupBox7.TabStop = False
        '
        'btnInvoiceSettings
        '
        Me.btnInvoiceSettings.Location = New System.Drawing.Point(9, 19)
        Me.btnInvoiceSettings.Name = "btnInvoiceSettings"
        Me.btnInvoiceSettings.Size = New System.Drawing.Size(321, 32)
        Me.btnInvoiceSettings.TabIndex = 64
        Me.btnInvoiceSettings.Text = "Invoice Settings"
        Me.btnInvoiceSettings.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInvoiceSettings.UseVisualStyleBackColor = True
        '
        'btnCustomerStatementFooter
        '
        Me.btnCustomerStatementFooter.Location = New System.Drawing.Point(9, 133)
        Me.btnCustomerStatementFooter.Name = "btnCustomerStatementFooter"
        Me.btnCustomerStatementFooter.Size = New System.Drawing.Size(321, 32)
        Me.btnCustomerStatementFooter.TabIndex = 63
        Me.btnCustomerStatementFooter.Text = "Customer Statement Footer"
        Me.btnCustomerStatementFooter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCustomerStatementFooter.UseVisualStyleBackColor = True
        '
        'btnFooterInvoice
        '
        Me.btnFooterInvoice.Location = New System.Drawing.Point(9, 95)
        Me.btnFooterInvoice.Name = "btnFooterInvoice"
        Me.btnFooterInvoice.Size = New System.Drawing.Size(321, 32)
        Me.btnFooterInvoice.TabIndex = 62
        Me.btnFooterInvoice.Text = "Invoice Footer"
        Me.btnFooterInvoice.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFooterInvoice.UseVisualStyleBackColor = True
        '
        'btnFooterEstimate
        '
        Me.btnFooterEstimate.Location = New System.Drawing.Point(9, 57)
        Me.btnFooterEstimate.Name = "btnFooterEstimate"
        Me.btnFooterEstimate.Size = New System.Drawing.Size(321, 32)
        Me.btnFooterEstimate.TabIndex = 59
        Me.btnFooterEstimate.Text = "Estimate Footer"
        Me.btnFooterEstimate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFooterEstimate.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.lblEstimateInvoiceDateFormat)
        Me.GroupBox8.Controls.Add(Me.radDatePrintDMY)
        Me.GroupBox8.Controls.Add(Me.radDatePrintMDY)
        Me.GroupBox8.Location = New System.Drawing.Point(509, 276)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(159, 89)
        Me.GroupBox8.TabIndex = 26
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Visible = False
        '
        'lblEstimateInvoiceDateFormat
        '
        Me.lblEstimateInvoiceDateFormat.Enabled = False
        Me.lblEstimateInvoiceDateFormat.Location = New System.Drawing.Point(6, 19)
        Me.lblEstimateInvoiceDateFormat.Name = "lblEstimateInvoiceDateFormat"
        Me.lblEstimateInvoiceDateFormat.Size = New System.Drawing.Size(133, 12)
        Me.lblEstimateInvoiceDateFormat.TabIndex = 155
        Me.lblEstimateInvoiceDateFormat.Text = "Est/Inv Date Format"
        Me.lblEstimateInvoiceDateFormat.Visible = False
        '
        'radDatePrintDMY
        '
        Me.radDatePrintDMY.AutoSize = True
        Me.radDatePrintDMY.Location = New System.Drawing.Point(6, 57)
        Me.radDatePrintDMY.Name = "radDatePrintDMY"
        Me.radDatePrintDMY.Size = New System.Drawing.Size(69, 17)
        Me.radDatePrintDMY.TabIndex = 66
        Me.radDatePrintDMY.TabStop = True
        Me.radDatePrintDMY.Text = "d/m/yyyy"
        Me.radDatePrintDMY.UseVisualStyleBackColor = True
        Me.radDatePrintDMY.Visible = False
        '
        'radDatePrintMDY
        '
        Me.radDatePrintMDY.AutoSize = True
        Me.radDatePrintMDY.Checked = True
        Me.radDatePrintMDY.Location = New System.Drawing.Point(6, 34)
        Me.radDatePrintMDY.Name = "radDatePrintMDY"
        Me.radDatePrintMDY.Size = New System.Drawing.Size(69, 17)
        Me.radDatePrintMDY.TabIndex = 65
        Me.radDatePrintMDY.TabStop = True
        Me.radDatePrintMDY.Text = "m/d/yyyy"
        Me.radDatePrintMDY.UseVisualStyleBackColor = True
        Me.radDatePrintMDY.Visible = False
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(396, 398)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 97
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(514, 398)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 98
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMain2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 445)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmMain2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.grpCustomerTypeDefaults.ResumeLayout(False)
        Me.grpCustomerTypeDefaults.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEmailPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblEmailPassword As System.Windows.Forms.Label
    Friend WithEvents txtSMTP As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPHost As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmailAddress As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents lblStreet As System.Windows.Forms.Label
    Friend WithEvents txtBusinessName As System.Windows.Forms.TextBox
    Friend WithEvents lblBusinessName As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnWarrantyInfo As System.Windows.Forms.Button
    Friend WithEvents btnShopMaterials As System.Windows.Forms.Button
    Friend WithEvents btnFindAutoBackupLocation As System.Windows.Forms.Button
    Friend WithEvents lblAutoBackupLocation As System.Windows.Forms.Label
    Friend WithEvents txtAutoBackupLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnLogos As System.Windows.Forms.Button
    Friend WithEvents btnSetupTaxation As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btnSettingsScheduling As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents grpCustomerTypeDefaults As System.Windows.Forms.GroupBox
    Friend WithEvents radDefaultToCompanyName As System.Windows.Forms.RadioButton
    Friend WithEvents btnTimeClockPayroll As System.Windows.Forms.Button
    Friend WithEvents radDefaultToFirstLastName As System.Windows.Forms.RadioButton
    Friend WithEvents btnMaintenanceScheduling As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnInvoiceSettings As System.Windows.Forms.Button
    Friend WithEvents btnCustomerStatementFooter As System.Windows.Forms.Button
    Friend WithEvents btnFooterInvoice As System.Windows.Forms.Button
    Friend WithEvents btnFooterEstimate As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents lblEstimateInvoiceDateFormat As System.Windows.Forms.Label
    Friend WithEvents radDatePrintDMY As System.Windows.Forms.RadioButton
    Friend WithEvents radDatePrintMDY As System.Windows.Forms.RadioButton
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnToolTips As System.Windows.Forms.Button
    Friend WithEvents btnLaborRates As System.Windows.Forms.Button
    Friend WithEvents btnPartLocations As System.Windows.Forms.Button
    Friend WithEvents txtEstInvHeader3 As System.Windows.Forms.TextBox
    Friend WithEvents lblEstInvHeader3 As System.Windows.Forms.Label
    Friend WithEvents txtEstInvHeader2 As System.Windows.Forms.TextBox
    Friend WithEvents lblEstInvHeader2 As System.Windows.Forms.Label
    Friend WithEvents txtEstInvHeader1 As System.Windows.Forms.TextBox
    Friend WithEvents lblEstInvHeader1 As System.Windows.Forms.Label
    Friend WithEvents btnMarkups As System.Windows.Forms.Button
    Friend WithEvents btnOrderNumbers As System.Windows.Forms.Button
    Friend WithEvents chkPrintPartCondition As System.Windows.Forms.CheckBox
    Friend WithEvents chkPhoneNumOnOrders As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoNotPrePopulatePartsLists As System.Windows.Forms.CheckBox
    Friend WithEvents chkUSBCashDrawer As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoAddNonInventoriedItems As System.Windows.Forms.CheckBox
    Friend WithEvents chkLaborEstimating As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintPartNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintInvoices As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUpdateInventory As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseCategories As System.Windows.Forms.CheckBox
    Friend WithEvents btnSetupLaborImport As System.Windows.Forms.Button
End Class
