<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBillingInfo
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkUseBillingInformation = New System.Windows.Forms.CheckBox
        Me.txtOtherDiscount = New System.Windows.Forms.TextBox
        Me.lblOtherDiscount = New System.Windows.Forms.Label
        Me.txtTerms = New System.Windows.Forms.ComboBox
        Me.cmbPartsMarkup = New System.Windows.Forms.ComboBox
        Me.cmbLaborRate = New System.Windows.Forms.ComboBox
        Me.grpOnline = New System.Windows.Forms.GroupBox
        Me.txtLastLogin = New System.Windows.Forms.TextBox
        Me.lblLastLogin = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.chkEnableOnlineLogin = New System.Windows.Forms.CheckBox
        Me.txtLID = New System.Windows.Forms.TextBox
        Me.lblLoginID = New System.Windows.Forms.Label
        Me.txtPartsDiscount = New System.Windows.Forms.TextBox
        Me.lblPartsDiscount = New System.Windows.Forms.Label
        Me.lblTerms = New System.Windows.Forms.Label
        Me.txtLaborDiscount = New System.Windows.Forms.TextBox
        Me.lblLaborDiscount = New System.Windows.Forms.Label
        Me.lblLaborRate = New System.Windows.Forms.Label
        Me.txtTaxExemptID = New System.Windows.Forms.TextBox
        Me.lblTaxExemptIID = New System.Windows.Forms.Label
        Me.chkTaxExempt = New System.Windows.Forms.CheckBox
        Me.txtBillAttention = New System.Windows.Forms.TextBox
        Me.lblAttention = New System.Windows.Forms.Label
        Me.lblPartsMarkup = New System.Windows.Forms.Label
        Me.txtBillPostalCode = New System.Windows.Forms.TextBox
        Me.lblBillPostalCode = New System.Windows.Forms.Label
        Me.txtBillState = New System.Windows.Forms.TextBox
        Me.lblBillState = New System.Windows.Forms.Label
        Me.txtBillCity = New System.Windows.Forms.TextBox
        Me.lblBillCity = New System.Windows.Forms.Label
        Me.txtBillStreet = New System.Windows.Forms.TextBox
        Me.lblBillStreet = New System.Windows.Forms.Label
        Me.txtAccountNumber = New System.Windows.Forms.TextBox
        Me.lblAccountNumber = New System.Windows.Forms.Label
        Me.txtBillName = New System.Windows.Forms.TextBox
        Me.lblBillName = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.grpOnline.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkUseBillingInformation)
        Me.GroupBox2.Controls.Add(Me.txtOtherDiscount)
        Me.GroupBox2.Controls.Add(Me.lblOtherDiscount)
        Me.GroupBox2.Controls.Add(Me.txtTerms)
        Me.GroupBox2.Controls.Add(Me.cmbPartsMarkup)
        Me.GroupBox2.Controls.Add(Me.cmbLaborRate)
        Me.GroupBox2.Controls.Add(Me.grpOnline)
        Me.GroupBox2.Controls.Add(Me.txtPartsDiscount)
        Me.GroupBox2.Controls.Add(Me.lblPartsDiscount)
        Me.GroupBox2.Controls.Add(Me.lblTerms)
        Me.GroupBox2.Controls.Add(Me.txtLaborDiscount)
        Me.GroupBox2.Controls.Add(Me.lblLaborDiscount)
        Me.GroupBox2.Controls.Add(Me.lblLaborRate)
        Me.GroupBox2.Controls.Add(Me.txtTaxExemptID)
        Me.GroupBox2.Controls.Add(Me.lblTaxExemptIID)
        Me.GroupBox2.Controls.Add(Me.chkTaxExempt)
        Me.GroupBox2.Controls.Add(Me.txtBillAttention)
        Me.GroupBox2.Controls.Add(Me.lblAttention)
        Me.GroupBox2.Controls.Add(Me.lblPartsMarkup)
        Me.GroupBox2.Controls.Add(Me.txtBillPostalCode)
        Me.GroupBox2.Controls.Add(Me.lblBillPostalCode)
        Me.GroupBox2.Controls.Add(Me.txtBillState)
        Me.GroupBox2.Controls.Add(Me.lblBillState)
        Me.GroupBox2.Controls.Add(Me.txtBillCity)
        Me.GroupBox2.Controls.Add(Me.lblBillCity)
        Me.GroupBox2.Controls.Add(Me.txtBillStreet)
        Me.GroupBox2.Controls.Add(Me.lblBillStreet)
        Me.GroupBox2.Controls.Add(Me.txtAccountNumber)
        Me.GroupBox2.Controls.Add(Me.lblAccountNumber)
        Me.GroupBox2.Controls.Add(Me.txtBillName)
        Me.GroupBox2.Controls.Add(Me.lblBillName)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(507, 299)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Billing Info"
        '
        'chkUseBillingInformation
        '
        Me.chkUseBillingInformation.AutoSize = True
        Me.chkUseBillingInformation.Location = New System.Drawing.Point(177, 75)
        Me.chkUseBillingInformation.Name = "chkUseBillingInformation"
        Me.chkUseBillingInformation.Size = New System.Drawing.Size(130, 17)
        Me.chkUseBillingInformation.TabIndex = 96
        Me.chkUseBillingInformation.Text = "Use Billing Information"
        Me.chkUseBillingInformation.UseVisualStyleBackColor = True
        Me.chkUseBillingInformation.Visible = False
        '
        'txtOtherDiscount
        '
        Me.txtOtherDiscount.Location = New System.Drawing.Point(336, 268)
        Me.txtOtherDiscount.Name = "txtOtherDiscount"
        Me.txtOtherDiscount.Size = New System.Drawing.Size(74, 20)
        Me.txtOtherDiscount.TabIndex = 32
        Me.txtOtherDiscount.Visible = False
        '
        'lblOtherDiscount
        '
        Me.lblOtherDiscount.AutoSize = True
        Me.lblOtherDiscount.Location = New System.Drawing.Point(333, 252)
        Me.lblOtherDiscount.Name = "lblOtherDiscount"
        Me.lblOtherDiscount.Size = New System.Drawing.Size(57, 13)
        Me.lblOtherDiscount.TabIndex = 94
        Me.lblOtherDiscount.Text = "Other Disc"
        Me.lblOtherDiscount.Visible = False
        '
        'txtTerms
        '
        Me.txtTerms.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtTerms.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtTerms.FormattingEnabled = True
        Me.txtTerms.Location = New System.Drawing.Point(6, 267)
        Me.txtTerms.Name = "txtTerms"
        Me.txtTerms.Size = New System.Drawing.Size(159, 21)
        Me.txtTerms.TabIndex = 31
        '
        'cmbPartsMarkup
        '
        Me.cmbPartsMarkup.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbPartsMarkup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPartsMarkup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPartsMarkup.FormattingEnabled = True
        Me.cmbPartsMarkup.Location = New System.Drawing.Point(6, 217)
        Me.cmbPartsMarkup.Name = "cmbPartsMarkup"
        Me.cmbPartsMarkup.Size = New System.Drawing.Size(159, 21)
        Me.cmbPartsMarkup.TabIndex = 27
        '
        'cmbLaborRate
        '
        Me.cmbLaborRate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbLaborRate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLaborRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLaborRate.FormattingEnabled = True
        Me.cmbLaborRate.Location = New System.Drawing.Point(171, 217)
        Me.cmbLaborRate.Name = "cmbLaborRate"
        Me.cmbLaborRate.Size = New System.Drawing.Size(159, 21)
        Me.cmbLaborRate.TabIndex = 28
        '
        'grpOnline
        '
        Me.grpOnline.Controls.Add(Me.txtLastLogin)
        Me.grpOnline.Controls.Add(Me.lblLastLogin)
        Me.grpOnline.Controls.Add(Me.txtPassword)
        Me.grpOnline.Controls.Add(Me.lblPassword)
        Me.grpOnline.Controls.Add(Me.chkEnableOnlineLogin)
        Me.grpOnline.Controls.Add(Me.txtLID)
        Me.grpOnline.Controls.Add(Me.lblLoginID)
        Me.grpOnline.Enabled = False
        Me.grpOnline.Location = New System.Drawing.Point(467, 234)
        Me.grpOnline.Name = "grpOnline"
        Me.grpOnline.Size = New System.Drawing.Size(495, 100)
        Me.grpOnline.TabIndex = 77
        Me.grpOnline.TabStop = False
        Me.grpOnline.Text = "Online"
        Me.grpOnline.Visible = False
        '
        'txtLastLogin
        '
        Me.txtLastLogin.Location = New System.Drawing.Point(336, 64)
        Me.txtLastLogin.Name = "txtLastLogin"
        Me.txtLastLogin.ReadOnly = True
        Me.txtLastLogin.Size = New System.Drawing.Size(139, 20)
        Me.txtLastLogin.TabIndex = 81
        '
        'lblLastLogin
        '
        Me.lblLastLogin.AutoSize = True
        Me.lblLastLogin.Location = New System.Drawing.Point(333, 48)
        Me.lblLastLogin.Name = "lblLastLogin"
        Me.lblLastLogin.Size = New System.Drawing.Size(56, 13)
        Me.lblLastLogin.TabIndex = 82
        Me.lblLastLogin.Text = "Last Login"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(171, 64)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(139, 20)
        Me.txtPassword.TabIndex = 35
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(168, 48)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblPassword.TabIndex = 80
        Me.lblPassword.Text = "Password"
        '
        'chkEnableOnlineLogin
        '
        Me.chkEnableOnlineLogin.AutoSize = True
        Me.chkEnableOnlineLogin.Location = New System.Drawing.Point(6, 19)
        Me.chkEnableOnlineLogin.Name = "chkEnableOnlineLogin"
        Me.chkEnableOnlineLogin.Size = New System.Drawing.Size(121, 17)
        Me.chkEnableOnlineLogin.TabIndex = 33
        Me.chkEnableOnlineLogin.Text = "Enable Online Login"
        Me.chkEnableOnlineLogin.UseVisualStyleBackColor = True
        '
        'txtLID
        '
        Me.txtLID.Location = New System.Drawing.Point(6, 64)
        Me.txtLID.Name = "txtLID"
        Me.txtLID.Size = New System.Drawing.Size(139, 20)
        Me.txtLID.TabIndex = 3
        '
        'lblLoginID
        '
        Me.lblLoginID.AutoSize = True
        Me.lblLoginID.Location = New System.Drawing.Point(3, 48)
        Me.lblLoginID.Name = "lblLoginID"
        Me.lblLoginID.Size = New System.Drawing.Size(47, 13)
        Me.lblLoginID.TabIndex = 60
        Me.lblLoginID.Text = "Login ID"
        '
        'txtPartsDiscount
        '
        Me.txtPartsDiscount.Location = New System.Drawing.Point(337, 218)
        Me.txtPartsDiscount.Name = "txtPartsDiscount"
        Me.txtPartsDiscount.Size = New System.Drawing.Size(74, 20)
        Me.txtPartsDiscount.TabIndex = 29
        Me.txtPartsDiscount.Visible = False
        '
        'lblPartsDiscount
        '
        Me.lblPartsDiscount.AutoSize = True
        Me.lblPartsDiscount.Location = New System.Drawing.Point(334, 202)
        Me.lblPartsDiscount.Name = "lblPartsDiscount"
        Me.lblPartsDiscount.Size = New System.Drawing.Size(55, 13)
        Me.lblPartsDiscount.TabIndex = 76
        Me.lblPartsDiscount.Text = "Parts Disc"
        Me.lblPartsDiscount.Visible = False
        '
        'lblTerms
        '
        Me.lblTerms.AutoSize = True
        Me.lblTerms.Location = New System.Drawing.Point(3, 251)
        Me.lblTerms.Name = "lblTerms"
        Me.lblTerms.Size = New System.Drawing.Size(36, 13)
        Me.lblTerms.TabIndex = 74
        Me.lblTerms.Text = "Terms"
        '
        'txtLaborDiscount
        '
        Me.txtLaborDiscount.Location = New System.Drawing.Point(415, 218)
        Me.txtLaborDiscount.Name = "txtLaborDiscount"
        Me.txtLaborDiscount.Size = New System.Drawing.Size(74, 20)
        Me.txtLaborDiscount.TabIndex = 30
        Me.txtLaborDiscount.Visible = False
        '
        'lblLaborDiscount
        '
        Me.lblLaborDiscount.AutoSize = True
        Me.lblLaborDiscount.Location = New System.Drawing.Point(412, 202)
        Me.lblLaborDiscount.Name = "lblLaborDiscount"
        Me.lblLaborDiscount.Size = New System.Drawing.Size(58, 13)
        Me.lblLaborDiscount.TabIndex = 72
        Me.lblLaborDiscount.Text = "Labor Disc"
        Me.lblLaborDiscount.Visible = False
        '
        'lblLaborRate
        '
        Me.lblLaborRate.AutoSize = True
        Me.lblLaborRate.Location = New System.Drawing.Point(168, 202)
        Me.lblLaborRate.Name = "lblLaborRate"
        Me.lblLaborRate.Size = New System.Drawing.Size(60, 13)
        Me.lblLaborRate.TabIndex = 70
        Me.lblLaborRate.Text = "Labor Rate"
        '
        'txtTaxExemptID
        '
        Me.txtTaxExemptID.Location = New System.Drawing.Point(337, 75)
        Me.txtTaxExemptID.Name = "txtTaxExemptID"
        Me.txtTaxExemptID.Size = New System.Drawing.Size(159, 20)
        Me.txtTaxExemptID.TabIndex = 21
        '
        'lblTaxExemptIID
        '
        Me.lblTaxExemptIID.AutoSize = True
        Me.lblTaxExemptIID.Location = New System.Drawing.Point(334, 59)
        Me.lblTaxExemptIID.Name = "lblTaxExemptIID"
        Me.lblTaxExemptIID.Size = New System.Drawing.Size(77, 13)
        Me.lblTaxExemptIID.TabIndex = 68
        Me.lblTaxExemptIID.Text = "Tax Exempt ID"
        '
        'chkTaxExempt
        '
        Me.chkTaxExempt.AutoSize = True
        Me.chkTaxExempt.Location = New System.Drawing.Point(338, 168)
        Me.chkTaxExempt.Name = "chkTaxExempt"
        Me.chkTaxExempt.Size = New System.Drawing.Size(82, 17)
        Me.chkTaxExempt.TabIndex = 26
        Me.chkTaxExempt.Text = "Tax Exempt"
        Me.chkTaxExempt.UseVisualStyleBackColor = True
        '
        'txtBillAttention
        '
        Me.txtBillAttention.Location = New System.Drawing.Point(6, 165)
        Me.txtBillAttention.Name = "txtBillAttention"
        Me.txtBillAttention.Size = New System.Drawing.Size(159, 20)
        Me.txtBillAttention.TabIndex = 25
        '
        'lblAttention
        '
        Me.lblAttention.AutoSize = True
        Me.lblAttention.Location = New System.Drawing.Point(3, 149)
        Me.lblAttention.Name = "lblAttention"
        Me.lblAttention.Size = New System.Drawing.Size(49, 13)
        Me.lblAttention.TabIndex = 56
        Me.lblAttention.Text = "Attention"
        '
        'lblPartsMarkup
        '
        Me.lblPartsMarkup.AutoSize = True
        Me.lblPartsMarkup.Location = New System.Drawing.Point(3, 202)
        Me.lblPartsMarkup.Name = "lblPartsMarkup"
        Me.lblPartsMarkup.Size = New System.Drawing.Size(70, 13)
        Me.lblPartsMarkup.TabIndex = 54
        Me.lblPartsMarkup.Text = "Parts Markup"
        '
        'txtBillPostalCode
        '
        Me.txtBillPostalCode.Location = New System.Drawing.Point(337, 123)
        Me.txtBillPostalCode.Name = "txtBillPostalCode"
        Me.txtBillPostalCode.Size = New System.Drawing.Size(159, 20)
        Me.txtBillPostalCode.TabIndex = 24
        '
        'lblBillPostalCode
        '
        Me.lblBillPostalCode.AutoSize = True
        Me.lblBillPostalCode.Location = New System.Drawing.Point(334, 107)
        Me.lblBillPostalCode.Name = "lblBillPostalCode"
        Me.lblBillPostalCode.Size = New System.Drawing.Size(64, 13)
        Me.lblBillPostalCode.TabIndex = 52
        Me.lblBillPostalCode.Text = "Postal Code"
        '
        'txtBillState
        '
        Me.txtBillState.Location = New System.Drawing.Point(171, 123)
        Me.txtBillState.Name = "txtBillState"
        Me.txtBillState.Size = New System.Drawing.Size(159, 20)
        Me.txtBillState.TabIndex = 23
        '
        'lblBillState
        '
        Me.lblBillState.AutoSize = True
        Me.lblBillState.Location = New System.Drawing.Point(168, 107)
        Me.lblBillState.Name = "lblBillState"
        Me.lblBillState.Size = New System.Drawing.Size(32, 13)
        Me.lblBillState.TabIndex = 50
        Me.lblBillState.Text = "State"
        '
        'txtBillCity
        '
        Me.txtBillCity.Location = New System.Drawing.Point(6, 123)
        Me.txtBillCity.Name = "txtBillCity"
        Me.txtBillCity.Size = New System.Drawing.Size(159, 20)
        Me.txtBillCity.TabIndex = 22
        '
        'lblBillCity
        '
        Me.lblBillCity.AutoSize = True
        Me.lblBillCity.Location = New System.Drawing.Point(3, 107)
        Me.lblBillCity.Name = "lblBillCity"
        Me.lblBillCity.Size = New System.Drawing.Size(24, 13)
        Me.lblBillCity.TabIndex = 48
        Me.lblBillCity.Text = "City"
        '
        'txtBillStreet
        '
        Me.txtBillStreet.Location = New System.Drawing.Point(6, 75)
        Me.txtBillStreet.Name = "txtBillStreet"
        Me.txtBillStreet.Size = New System.Drawing.Size(159, 20)
        Me.txtBillStreet.TabIndex = 20
        '
        'lblBillStreet
        '
        Me.lblBillStreet.AutoSize = True
        Me.lblBillStreet.Location = New System.Drawing.Point(3, 59)
        Me.lblBillStreet.Name = "lblBillStreet"
        Me.lblBillStreet.Size = New System.Drawing.Size(35, 13)
        Me.lblBillStreet.TabIndex = 43
        Me.lblBillStreet.Text = "Street"
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.Location = New System.Drawing.Point(336, 30)
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.Size = New System.Drawing.Size(159, 20)
        Me.txtAccountNumber.TabIndex = 19
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.AutoSize = True
        Me.lblAccountNumber.Location = New System.Drawing.Point(333, 14)
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Size = New System.Drawing.Size(87, 13)
        Me.lblAccountNumber.TabIndex = 41
        Me.lblAccountNumber.Text = "Account Number"
        '
        'txtBillName
        '
        Me.txtBillName.Location = New System.Drawing.Point(6, 30)
        Me.txtBillName.Name = "txtBillName"
        Me.txtBillName.Size = New System.Drawing.Size(324, 20)
        Me.txtBillName.TabIndex = 18
        '
        'lblBillName
        '
        Me.lblBillName.AutoSize = True
        Me.lblBillName.Location = New System.Drawing.Point(3, 14)
        Me.lblBillName.Name = "lblBillName"
        Me.lblBillName.Size = New System.Drawing.Size(35, 13)
        Me.lblBillName.TabIndex = 37
        Me.lblBillName.Text = "Name"
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(407, 315)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 55
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(289, 315)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 56
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'frmBillingInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 366)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "frmBillingInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Biling Info"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpOnline.ResumeLayout(False)
        Me.grpOnline.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUseBillingInformation As System.Windows.Forms.CheckBox
    Friend WithEvents txtOtherDiscount As System.Windows.Forms.TextBox
    Friend WithEvents lblOtherDiscount As System.Windows.Forms.Label
    Friend WithEvents txtTerms As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPartsMarkup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLaborRate As System.Windows.Forms.ComboBox
    Friend WithEvents grpOnline As System.Windows.Forms.GroupBox
    Friend WithEvents txtLastLogin As System.Windows.Forms.TextBox
    Friend WithEvents lblLastLogin As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents chkEnableOnlineLogin As System.Windows.Forms.CheckBox
    Friend WithEvents txtLID As System.Windows.Forms.TextBox
    Friend WithEvents lblLoginID As System.Windows.Forms.Label
    Friend WithEvents txtPartsDiscount As System.Windows.Forms.TextBox
    Friend WithEvents lblPartsDiscount As System.Windows.Forms.Label
    Friend WithEvents lblTerms As System.Windows.Forms.Label
    Friend WithEvents txtLaborDiscount As System.Windows.Forms.TextBox
    Friend WithEvents lblLaborDiscount As System.Windows.Forms.Label
    Friend WithEvents lblLaborRate As System.Windows.Forms.Label
    Friend WithEvents txtTaxExemptID As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxExemptIID As System.Windows.Forms.Label
    Friend WithEvents chkTaxExempt As System.Windows.Forms.CheckBox
    Friend WithEvents txtBillAttention As System.Windows.Forms.TextBox
    Friend WithEvents lblAttention As System.Windows.Forms.Label
    Friend WithEvents lblPartsMarkup As System.Windows.Forms.Label
    Friend WithEvents txtBillPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents lblBillPostalCode As System.Windows.Forms.Label
    Friend WithEvents txtBillState As System.Windows.Forms.TextBox
    Friend WithEvents lblBillState As System.Windows.Forms.Label
    Friend WithEvents txtBillCity As System.Windows.Forms.TextBox
    Friend WithEvents lblBillCity As System.Windows.Forms.Label
    Friend WithEvents txtBillStreet As System.Windows.Forms.TextBox
    Friend WithEvents lblBillStreet As System.Windows.Forms.Label
    Friend WithEvents txtAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblAccountNumber As System.Windows.Forms.Label
    Friend WithEvents txtBillName As System.Windows.Forms.TextBox
    Friend WithEvents lblBillName As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
End Class
