<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayInvoice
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
        Me.chkPrintInvoice = New System.Windows.Forms.CheckBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnProcessPayment = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radOther = New System.Windows.Forms.RadioButton
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtRefNumber = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.radDiscover = New System.Windows.Forms.RadioButton
        Me.radVisa = New System.Windows.Forms.RadioButton
        Me.radMasterCard = New System.Windows.Forms.RadioButton
        Me.radAmex = New System.Windows.Forms.RadioButton
        Me.radCheck = New System.Windows.Forms.RadioButton
        Me.radCash = New System.Windows.Forms.RadioButton
        Me.txtChangeDue = New System.Windows.Forms.TextBox
        Me.lblChangeDue = New System.Windows.Forms.Label
        Me.txtAmountTendered = New System.Windows.Forms.TextBox
        Me.lblAmtTendered = New System.Windows.Forms.Label
        Me.txtAmountDue = New System.Windows.Forms.TextBox
        Me.lblAmtDue = New System.Windows.Forms.Label
        Me.txtDeposit = New System.Windows.Forms.TextBox
        Me.lblDeposit = New System.Windows.Forms.Label
        Me.txtCoreCharge = New System.Windows.Forms.TextBox
        Me.lblCore = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkPrintInvoice
        '
        Me.chkPrintInvoice.AutoSize = True
        Me.chkPrintInvoice.Location = New System.Drawing.Point(11, 309)
        Me.chkPrintInvoice.Name = "chkPrintInvoice"
        Me.chkPrintInvoice.Size = New System.Drawing.Size(85, 17)
        Me.chkPrintInvoice.TabIndex = 12
        Me.chkPrintInvoice.Text = "Print Invoice"
        Me.chkPrintInvoice.UseVisualStyleBackColor = True
        Me.chkPrintInvoice.Visible = False
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(124, 332)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(118, 38)
        Me.btnClose.TabIndex = 14
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnProcessPayment
        '
        Me.btnProcessPayment.Image = My.Resources.Resources.process
        Me.btnProcessPayment.Location = New System.Drawing.Point(11, 332)
        Me.btnProcessPayment.Name = "btnProcessPayment"
        Me.btnProcessPayment.Size = New System.Drawing.Size(107, 38)
        Me.btnProcessPayment.TabIndex = 13
        Me.btnProcessPayment.Text = "Process Payment"
        Me.btnProcessPayment.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProcessPayment.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radOther)
        Me.GroupBox1.Controls.Add(Me.txtComments)
        Me.GroupBox1.Controls.Add(Me.txtMemo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtRefNumber)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.radDiscover)
        Me.GroupBox1.Controls.Add(Me.radVisa)
        Me.GroupBox1.Controls.Add(Me.radMasterCard)
        Me.GroupBox1.Controls.Add(Me.radAmex)
        Me.GroupBox1.Controls.Add(Me.radCheck)
        Me.GroupBox1.Controls.Add(Me.radCash)
        Me.GroupBox1.Controls.Add(Me.txtChangeDue)
        Me.GroupBox1.Controls.Add(Me.lblChangeDue)
        Me.GroupBox1.Controls.Add(Me.txtAmountTendered)
        Me.GroupBox1.Controls.Add(Me.lblAmtTendered)
        Me.GroupBox1.Controls.Add(Me.txtAmountDue)
        Me.GroupBox1.Controls.Add(Me.lblAmtDue)
        Me.GroupBox1.Controls.Add(Me.txtDeposit)
        Me.GroupBox1.Controls.Add(Me.lblDeposit)
        Me.GroupBox1.Controls.Add(Me.txtCoreCharge)
        Me.GroupBox1.Controls.Add(Me.lblCore)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(231, 289)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'radOther
        '
        Me.radOther.AutoSize = True
        Me.radOther.Location = New System.Drawing.Point(174, 257)
        Me.radOther.Name = "radOther"
        Me.radOther.Size = New System.Drawing.Size(51, 17)
        Me.radOther.TabIndex = 6
        Me.radOther.Text = "Other"
        Me.radOther.UseVisualStyleBackColor = True
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(271, 233)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(161, 40)
        Me.txtComments.TabIndex = 36
        Me.txtComments.Visible = False
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(323, 167)
        Me.txtMemo.MaxLength = 50
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(78, 20)
        Me.txtMemo.TabIndex = 35
        Me.txtMemo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMemo.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(283, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Memo"
        Me.Label7.Visible = False
        '
        'txtRefNumber
        '
        Me.txtRefNumber.Location = New System.Drawing.Point(323, 127)
        Me.txtRefNumber.Name = "txtRefNumber"
        Me.txtRefNumber.Size = New System.Drawing.Size(78, 20)
        Me.txtRefNumber.TabIndex = 33
        Me.txtRefNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRefNumber.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(283, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Ref #"
        Me.Label6.Visible = False
        '
        'radDiscover
        '
        Me.radDiscover.AutoSize = True
        Me.radDiscover.Location = New System.Drawing.Point(113, 234)
        Me.radDiscover.Name = "radDiscover"
        Me.radDiscover.Size = New System.Drawing.Size(67, 17)
        Me.radDiscover.TabIndex = 3
        Me.radDiscover.Text = "Discover"
        Me.radDiscover.UseVisualStyleBackColor = True
        '
        'radVisa
        '
        Me.radVisa.AutoSize = True
        Me.radVisa.Location = New System.Drawing.Point(113, 257)
        Me.radVisa.Name = "radVisa"
        Me.radVisa.Size = New System.Drawing.Size(45, 17)
        Me.radVisa.TabIndex = 5
        Me.radVisa.Text = "Visa"
        Me.radVisa.UseVisualStyleBackColor = True
        '
        'radMasterCard
        '
        Me.radMasterCard.AutoSize = True
        Me.radMasterCard.Location = New System.Drawing.Point(17, 257)
        Me.radMasterCard.Name = "radMasterCard"
        Me.radMasterCard.Size = New System.Drawing.Size(79, 17)
        Me.radMasterCard.TabIndex = 4
        Me.radMasterCard.Text = "MasterCard"
        Me.radMasterCard.UseVisualStyleBackColor = True
        '
        'radAmex
        '
        Me.radAmex.AutoSize = True
        Me.radAmex.Location = New System.Drawing.Point(17, 234)
        Me.radAmex.Name = "radAmex"
        Me.radAmex.Size = New System.Drawing.Size(51, 17)
        Me.radAmex.TabIndex = 2
        Me.radAmex.Text = "Amex"
        Me.radAmex.UseVisualStyleBackColor = True
        '
        'radCheck
        '
        Me.radCheck.AutoSize = True
        Me.radCheck.Location = New System.Drawing.Point(113, 211)
        Me.radCheck.Name = "radCheck"
        Me.radCheck.Size = New System.Drawing.Size(56, 17)
        Me.radCheck.TabIndex = 1
        Me.radCheck.Text = "Check"
        Me.radCheck.UseVisualStyleBackColor = True
        '
        'radCash
        '
        Me.radCash.AutoSize = True
        Me.radCash.Checked = True
        Me.radCash.Location = New System.Drawing.Point(17, 211)
        Me.radCash.Name = "radCash"
        Me.radCash.Size = New System.Drawing.Size(49, 17)
        Me.radCash.TabIndex = 0
        Me.radCash.TabStop = True
        Me.radCash.Text = "Cash"
        Me.radCash.UseVisualStyleBackColor = True
        '
        'txtChangeDue
        '
        Me.txtChangeDue.Location = New System.Drawing.Point(107, 178)
        Me.txtChangeDue.Name = "txtChangeDue"
        Me.txtChangeDue.ReadOnly = True
        Me.txtChangeDue.Size = New System.Drawing.Size(78, 20)
        Me.txtChangeDue.TabIndex = 9
        Me.txtChangeDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblChangeDue
        '
        Me.lblChangeDue.AutoSize = True
        Me.lblChangeDue.Location = New System.Drawing.Point(18, 185)
        Me.lblChangeDue.Name = "lblChangeDue"
        Me.lblChangeDue.Size = New System.Drawing.Size(67, 13)
        Me.lblChangeDue.TabIndex = 8
        Me.lblChangeDue.Text = "Change Due"
        '
        'txtAmountTendered
        '
        Me.txtAmountTendered.Location = New System.Drawing.Point(107, 138)
        Me.txtAmountTendered.Name = "txtAmountTendered"
        Me.txtAmountTendered.Size = New System.Drawing.Size(78, 20)
        Me.txtAmountTendered.TabIndex = 7
        Me.txtAmountTendered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAmtTendered
        '
        Me.lblAmtTendered.AutoSize = True
        Me.lblAmtTendered.Location = New System.Drawing.Point(14, 145)
        Me.lblAmtTendered.Name = "lblAmtTendered"
        Me.lblAmtTendered.Size = New System.Drawing.Size(74, 13)
        Me.lblAmtTendered.TabIndex = 6
        Me.lblAmtTendered.Text = "Amt Tendered"
        '
        'txtAmountDue
        '
        Me.txtAmountDue.Location = New System.Drawing.Point(107, 97)
        Me.txtAmountDue.Name = "txtAmountDue"
        Me.txtAmountDue.ReadOnly = True
        Me.txtAmountDue.Size = New System.Drawing.Size(78, 20)
        Me.txtAmountDue.TabIndex = 5
        Me.txtAmountDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAmtDue
        '
        Me.lblAmtDue.AutoSize = True
        Me.lblAmtDue.Location = New System.Drawing.Point(37, 104)
        Me.lblAmtDue.Name = "lblAmtDue"
        Me.lblAmtDue.Size = New System.Drawing.Size(48, 13)
        Me.lblAmtDue.TabIndex = 4
        Me.lblAmtDue.Text = "Amt Due"
        '
        'txtDeposit
        '
        Me.txtDeposit.Location = New System.Drawing.Point(107, 58)
        Me.txtDeposit.Name = "txtDeposit"
        Me.txtDeposit.ReadOnly = True
        Me.txtDeposit.Size = New System.Drawing.Size(78, 20)
        Me.txtDeposit.TabIndex = 3
        Me.txtDeposit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDeposit
        '
        Me.lblDeposit.AutoSize = True
        Me.lblDeposit.Location = New System.Drawing.Point(42, 65)
        Me.lblDeposit.Name = "lblDeposit"
        Me.lblDeposit.Size = New System.Drawing.Size(43, 13)
        Me.lblDeposit.TabIndex = 2
        Me.lblDeposit.Text = "Deposit"
        '
        'txtCoreCharge
        '
        Me.txtCoreCharge.Location = New System.Drawing.Point(107, 20)
        Me.txtCoreCharge.Name = "txtCoreCharge"
        Me.txtCoreCharge.ReadOnly = True
        Me.txtCoreCharge.Size = New System.Drawing.Size(78, 20)
        Me.txtCoreCharge.TabIndex = 1
        Me.txtCoreCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCore
        '
        Me.lblCore.AutoSize = True
        Me.lblCore.Location = New System.Drawing.Point(52, 27)
        Me.lblCore.Name = "lblCore"
        Me.lblCore.Size = New System.Drawing.Size(29, 13)
        Me.lblCore.TabIndex = 0
        Me.lblCore.Text = "Core"
        '
        'frmPayInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(253, 382)
        Me.Controls.Add(Me.chkPrintInvoice)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnProcessPayment)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmPayInvoice"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPayInvoice"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkPrintInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnProcessPayment As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radOther As System.Windows.Forms.RadioButton
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRefNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents radDiscover As System.Windows.Forms.RadioButton
    Friend WithEvents radVisa As System.Windows.Forms.RadioButton
    Friend WithEvents radMasterCard As System.Windows.Forms.RadioButton
    Friend WithEvents radAmex As System.Windows.Forms.RadioButton
    Friend WithEvents radCheck As System.Windows.Forms.RadioButton
    Friend WithEvents radCash As System.Windows.Forms.RadioButton
    Friend WithEvents txtChangeDue As System.Windows.Forms.TextBox
    Friend WithEvents lblChangeDue As System.Windows.Forms.Label
    Friend WithEvents txtAmountTendered As System.Windows.Forms.TextBox
    Friend WithEvents lblAmtTendered As System.Windows.Forms.Label
    Friend WithEvents txtAmountDue As System.Windows.Forms.TextBox
    Friend WithEvents lblAmtDue As System.Windows.Forms.Label
    Friend WithEvents txtDeposit As System.Windows.Forms.TextBox
    Friend WithEvents lblDeposit As System.Windows.Forms.Label
    Friend WithEvents txtCoreCharge As System.Windows.Forms.TextBox
    Friend WithEvents lblCore As System.Windows.Forms.Label
End Class
