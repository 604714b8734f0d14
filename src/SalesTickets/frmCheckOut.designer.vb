<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckOut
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
        Me.btnTouchPad = New System.Windows.Forms.Button
        Me.grpTotals = New System.Windows.Forms.GroupBox
        Me.txtDispChangeDue = New System.Windows.Forms.TextBox
        Me.lblSubTotalLabel = New System.Windows.Forms.Label
        Me.lblTax1 = New System.Windows.Forms.Label
        Me.txtDispAmtPaid = New System.Windows.Forms.TextBox
        Me.lblSalesTotalLabel = New System.Windows.Forms.Label
        Me.txtDispSalesTotal = New System.Windows.Forms.TextBox
        Me.lblAmountPaidLabel = New System.Windows.Forms.Label
        Me.txtDispTax2 = New System.Windows.Forms.TextBox
        Me.lblChangeDueLabel = New System.Windows.Forms.Label
        Me.txtDispTax1 = New System.Windows.Forms.TextBox
        Me.txtDispSubTotal = New System.Windows.Forms.TextBox
        Me.lblTax2 = New System.Windows.Forms.Label
        Me.grpTendered = New System.Windows.Forms.GroupBox
        Me.txtTipAmt2 = New System.Windows.Forms.TextBox
        Me.txtCreditCard2 = New System.Windows.Forms.TextBox
        Me.txtCheck2 = New System.Windows.Forms.TextBox
        Me.txtCash2 = New System.Windows.Forms.TextBox
        Me.txtCreditCard = New System.Windows.Forms.TextBox
        Me.lblCreditCard = New System.Windows.Forms.Label
        Me.txtCheck = New System.Windows.Forms.TextBox
        Me.lblCheck = New System.Windows.Forms.Label
        Me.txtCash = New System.Windows.Forms.TextBox
        Me.lblCash = New System.Windows.Forms.Label
        Me.lblTip = New System.Windows.Forms.Label
        Me.txtTipAmt = New System.Windows.Forms.TextBox
        Me.chkPrintSalesTicket = New System.Windows.Forms.CheckBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnProcessPayment = New System.Windows.Forms.Button
        Me.grpTotals.SuspendLayout()
        Me.grpTendered.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnTouchPad
        '
        Me.btnTouchPad.Location = New System.Drawing.Point(60, 225)
        Me.btnTouchPad.Name = "btnTouchPad"
        Me.btnTouchPad.Size = New System.Drawing.Size(131, 38)
        Me.btnTouchPad.TabIndex = 98
        Me.btnTouchPad.Text = "Touch Pad"
        Me.btnTouchPad.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTouchPad.UseVisualStyleBackColor = True
        Me.btnTouchPad.Visible = False
        '
        'grpTotals
        '
        Me.grpTotals.Controls.Add(Me.txtDispChangeDue)
        Me.grpTotals.Controls.Add(Me.lblSubTotalLabel)
        Me.grpTotals.Controls.Add(Me.lblTax1)
        Me.grpTotals.Controls.Add(Me.txtDispAmtPaid)
        Me.grpTotals.Controls.Add(Me.lblSalesTotalLabel)
        Me.grpTotals.Controls.Add(Me.txtDispSalesTotal)
        Me.grpTotals.Controls.Add(Me.lblAmountPaidLabel)
        Me.grpTotals.Controls.Add(Me.txtDispTax2)
        Me.grpTotals.Controls.Add(Me.lblChangeDueLabel)
        Me.grpTotals.Controls.Add(Me.txtDispTax1)
        Me.grpTotals.Controls.Add(Me.txtDispSubTotal)
        Me.grpTotals.Controls.Add(Me.lblTax2)
        Me.grpTotals.Location = New System.Drawing.Point(7, 6)
        Me.grpTotals.Name = "grpTotals"
        Me.grpTotals.Size = New System.Drawing.Size(220, 210)
        Me.grpTotals.TabIndex = 97
        Me.grpTotals.TabStop = False
        Me.grpTotals.Text = "Totals"
        '
        'txtDispChangeDue
        '
        Me.txtDispChangeDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDispChangeDue.ForeColor = System.Drawing.Color.Red
        Me.txtDispChangeDue.Location = New System.Drawing.Point(117, 180)
        Me.txtDispChangeDue.Name = "txtDispChangeDue"
        Me.txtDispChangeDue.ReadOnly = True
        Me.txtDispChangeDue.Size = New System.Drawing.Size(97, 22)
        Me.txtDispChangeDue.TabIndex = 77
        Me.txtDispChangeDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSubTotalLabel
        '
        Me.lblSubTotalLabel.AutoSize = True
        Me.lblSubTotalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTotalLabel.Location = New System.Drawing.Point(11, 12)
        Me.lblSubTotalLabel.Name = "lblSubTotalLabel"
        Me.lblSubTotalLabel.Size = New System.Drawing.Size(73, 17)
        Me.lblSubTotalLabel.TabIndex = 48
        Me.lblSubTotalLabel.Text = "SubTotal"
        '
        'lblTax1
        '
        Me.lblTax1.AutoSize = True
        Me.lblTax1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax1.Location = New System.Drawing.Point(11, 60)
        Me.lblTax1.Name = "lblTax1"
        Me.lblTax1.Size = New System.Drawing.Size(43, 17)
        Me.lblTax1.TabIndex = 49
        Me.lblTax1.Text = "Tax1"
        '
        'txtDispAmtPaid
        '
        Me.txtDispAmtPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDispAmtPaid.ForeColor = System.Drawing.Color.Blue
        Me.txtDispAmtPaid.Location = New System.Drawing.Point(117, 156)
        Me.txtDispAmtPaid.Name = "txtDispAmtPaid"
        Me.txtDispAmtPaid.ReadOnly = True
        Me.txtDispAmtPaid.Size = New System.Drawing.Size(97, 22)
        Me.txtDispAmtPaid.TabIndex = 76
        Me.txtDispAmtPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSalesTotalLabel
        '
        Me.lblSalesTotalLabel.AutoSize = True
        Me.lblSalesTotalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalesTotalLabel.Location = New System.Drawing.Point(8, 108)
        Me.lblSalesTotalLabel.Name = "lblSalesTotalLabel"
        Me.lblSalesTotalLabel.Size = New System.Drawing.Size(90, 17)
        Me.lblSalesTotalLabel.TabIndex = 50
        Me.lblSalesTotalLabel.Text = "Sales Total"
        '
        'txtDispSalesTotal
        '
        Me.txtDispSalesTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDispSalesTotal.Location = New System.Drawing.Point(117, 108)
        Me.txtDispSalesTotal.Name = "txtDispSalesTotal"
        Me.txtDispSalesTotal.ReadOnly = True
        Me.txtDispSalesTotal.Size = New System.Drawing.Size(97, 22)
        Me.txtDispSalesTotal.TabIndex = 75
        Me.txtDispSalesTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAmountPaidLabel
        '
        Me.lblAmountPaidLabel.AutoSize = True
        Me.lblAmountPaidLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmountPaidLabel.ForeColor = System.Drawing.Color.Blue
        Me.lblAmountPaidLabel.Location = New System.Drawing.Point(8, 156)
        Me.lblAmountPaidLabel.Name = "lblAmountPaidLabel"
        Me.lblAmountPaidLabel.Size = New System.Drawing.Size(99, 17)
        Me.lblAmountPaidLabel.TabIndex = 51
        Me.lblAmountPaidLabel.Text = "Amount Paid"
        '
        'txtDispTax2
        '
        Me.txtDispTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDispTax2.Location = New System.Drawing.Point(117, 84)
        Me.txtDispTax2.Name = "txtDispTax2"
        Me.txtDispTax2.ReadOnly = True
        Me.txtDispTax2.Size = New System.Drawing.Size(97, 22)
        Me.txtDispTax2.TabIndex = 74
        Me.txtDispTax2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblChangeDueLabel
        '
        Me.lblChangeDueLabel.AutoSize = True
        Me.lblChangeDueLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChangeDueLabel.ForeColor = System.Drawing.Color.Red
        Me.lblChangeDueLabel.Location = New System.Drawing.Point(8, 180)
        Me.lblChangeDueLabel.Name = "lblChangeDueLabel"
        Me.lblChangeDueLabel.Size = New System.Drawing.Size(97, 17)
        Me.lblChangeDueLabel.TabIndex = 52
        Me.lblChangeDueLabel.Text = "Change Due"
        '
        'txtDispTax1
        '
        Me.txtDispTax1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDispTax1.Location = New System.Drawing.Point(117, 60)
        Me.txtDispTax1.Name = "txtDispTax1"
        Me.txtDispTax1.ReadOnly = True
        Me.txtDispTax1.Size = New System.Drawing.Size(97, 22)
        Me.txtDispTax1.TabIndex = 73
        Me.txtDispTax1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDispSubTotal
        '
        Me.txtDispSubTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDispSubTotal.Location = New System.Drawing.Point(117, 12)
        Me.txtDispSubTotal.Name = "txtDispSubTotal"
        Me.txtDispSubTotal.ReadOnly = True
        Me.txtDispSubTotal.Size = New System.Drawing.Size(97, 22)
        Me.txtDispSubTotal.TabIndex = 72
        Me.txtDispSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTax2
        '
        Me.lblTax2.AutoSize = True
        Me.lblTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax2.Location = New System.Drawing.Point(11, 84)
        Me.lblTax2.Name = "lblTax2"
        Me.lblTax2.Size = New System.Drawing.Size(43, 17)
        Me.lblTax2.TabIndex = 65
        Me.lblTax2.Text = "Tax2"
        '
        'grpTendered
        '
        Me.grpTendered.Controls.Add(Me.txtTipAmt2)
        Me.grpTendered.Controls.Add(Me.txtCreditCard2)
        Me.grpTendered.Controls.Add(Me.txtCheck2)
        Me.grpTendered.Controls.Add(Me.txtCash2)
        Me.grpTendered.Controls.Add(Me.txtCreditCard)
        Me.grpTendered.Controls.Add(Me.lblCreditCard)
        Me.grpTendered.Controls.Add(Me.txtCheck)
        Me.grpTendered.Controls.Add(Me.lblCheck)
        Me.grpTendered.Controls.Add(Me.txtCash)
        Me.grpTendered.Controls.Add(Me.lblCash)
        Me.grpTendered.Controls.Add(Me.lblTip)
        Me.grpTendered.Controls.Add(Me.txtTipAmt)
        Me.grpTendered.Location = New System.Drawing.Point(233, 6)
        Me.grpTendered.Name = "grpTendered"
        Me.grpTendered.Size = New System.Drawing.Size(291, 210)
        Me.grpTendered.TabIndex = 96
        Me.grpTendered.TabStop = False
        Me.grpTendered.Text = "Tendered"
        '
        'txtTipAmt2
        '
        Me.txtTipAmt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipAmt2.Location = New System.Drawing.Point(168, 108)
        Me.txtTipAmt2.Name = "txtTipAmt2"
        Me.txtTipAmt2.ReadOnly = True
        Me.txtTipAmt2.Size = New System.Drawing.Size(78, 23)
        Me.txtTipAmt2.TabIndex = 146
        Me.txtTipAmt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTipAmt2.Visible = False
        '
        'txtCreditCard2
        '
        Me.txtCreditCard2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditCard2.Location = New System.Drawing.Point(168, 60)
        Me.txtCreditCard2.Name = "txtCreditCard2"
        Me.txtCreditCard2.ReadOnly = True
        Me.txtCreditCard2.Size = New System.Drawing.Size(78, 23)
        Me.txtCreditCard2.TabIndex = 144
        Me.txtCreditCard2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCheck2
        '
        Me.txtCheck2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck2.Location = New System.Drawing.Point(168, 36)
        Me.txtCheck2.Name = "txtCheck2"
        Me.txtCheck2.ReadOnly = True
        Me.txtCheck2.Size = New System.Drawing.Size(78, 23)
        Me.txtCheck2.TabIndex = 143
        Me.txtCheck2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCash2
        '
        Me.txtCash2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCash2.Location = New System.Drawing.Point(168, 11)
        Me.txtCash2.Name = "txtCash2"
        Me.txtCash2.ReadOnly = True
        Me.txtCash2.Size = New System.Drawing.Size(78, 23)
        Me.txtCash2.TabIndex = 142
        Me.txtCash2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCreditCard
        '
        Me.txtCreditCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditCard.Location = New System.Drawing.Point(84, 60)
        Me.txtCreditCard.Name = "txtCreditCard"
        Me.txtCreditCard.Size = New System.Drawing.Size(78, 23)
        Me.txtCreditCard.TabIndex = 141
        Me.txtCreditCard.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCreditCard
        '
        Me.lblCreditCard.AutoSize = True
        Me.lblCreditCard.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditCard.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCreditCard.Location = New System.Drawing.Point(6, 60)
        Me.lblCreditCard.Name = "lblCreditCard"
        Me.lblCreditCard.Size = New System.Drawing.Size(59, 13)
        Me.lblCreditCard.TabIndex = 140
        Me.lblCreditCard.Text = "Credit Card"
        '
        'txtCheck
        '
        Me.txtCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck.Location = New System.Drawing.Point(84, 36)
        Me.txtCheck.Name = "txtCheck"
        Me.txtCheck.Size = New System.Drawing.Size(78, 23)
        Me.txtCheck.TabIndex = 139
        Me.txtCheck.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCheck
        '
        Me.lblCheck.AutoSize = True
        Me.lblCheck.BackColor = System.Drawing.Color.Transparent
        Me.lblCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheck.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCheck.Location = New System.Drawing.Point(6, 36)
        Me.lblCheck.Name = "lblCheck"
        Me.lblCheck.Size = New System.Drawing.Size(38, 13)
        Me.lblCheck.TabIndex = 138
        Me.lblCheck.Text = "Check"
        '
        'txtCash
        '
        Me.txtCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCash.Location = New System.Drawing.Point(84, 12)
        Me.txtCash.Name = "txtCash"
        Me.txtCash.Size = New System.Drawing.Size(78, 23)
        Me.txtCash.TabIndex = 137
        Me.txtCash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCash
        '
        Me.lblCash.AutoSize = True
        Me.lblCash.BackColor = System.Drawing.Color.Transparent
        Me.lblCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCash.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCash.Location = New System.Drawing.Point(6, 12)
        Me.lblCash.Name = "lblCash"
        Me.lblCash.Size = New System.Drawing.Size(31, 13)
        Me.lblCash.TabIndex = 136
        Me.lblCash.Text = "Cash"
        '
        'lblTip
        '
        Me.lblTip.AutoSize = True
        Me.lblTip.BackColor = System.Drawing.Color.Transparent
        Me.lblTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTip.Location = New System.Drawing.Point(6, 108)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(22, 13)
        Me.lblTip.TabIndex = 133
        Me.lblTip.Text = "Tip"
        Me.lblTip.Visible = False
        '
        'txtTipAmt
        '
        Me.txtTipAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipAmt.Location = New System.Drawing.Point(84, 108)
        Me.txtTipAmt.Name = "txtTipAmt"
        Me.txtTipAmt.Size = New System.Drawing.Size(78, 23)
        Me.txtTipAmt.TabIndex = 2
        Me.txtTipAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTipAmt.Visible = False
        '
        'chkPrintSalesTicket
        '
        Me.chkPrintSalesTicket.AutoSize = True
        Me.chkPrintSalesTicket.Checked = True
        Me.chkPrintSalesTicket.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrintSalesTicket.Location = New System.Drawing.Point(7, 231)
        Me.chkPrintSalesTicket.Name = "chkPrintSalesTicket"
        Me.chkPrintSalesTicket.Size = New System.Drawing.Size(47, 17)
        Me.chkPrintSalesTicket.TabIndex = 93
        Me.chkPrintSalesTicket.Text = "Print"
        Me.chkPrintSalesTicket.UseVisualStyleBackColor = True
        Me.chkPrintSalesTicket.Visible = False
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(401, 224)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(123, 38)
        Me.btnClose.TabIndex = 95
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnProcessPayment
        '
        Me.btnProcessPayment.Image = My.Resources.Resources.ok
        Me.btnProcessPayment.Location = New System.Drawing.Point(197, 225)
        Me.btnProcessPayment.Name = "btnProcessPayment"
        Me.btnProcessPayment.Size = New System.Drawing.Size(198, 38)
        Me.btnProcessPayment.TabIndex = 94
        Me.btnProcessPayment.Text = "Process and Close Ticket"
        Me.btnProcessPayment.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProcessPayment.UseVisualStyleBackColor = True
        '
        'frmCheckOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(530, 269)
        Me.Controls.Add(Me.btnTouchPad)
        Me.Controls.Add(Me.grpTotals)
        Me.Controls.Add(Me.grpTendered)
        Me.Controls.Add(Me.chkPrintSalesTicket)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnProcessPayment)
        Me.Name = "frmCheckOut"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CheckOut"
        Me.grpTotals.ResumeLayout(False)
        Me.grpTotals.PerformLayout()
        Me.grpTendered.ResumeLayout(False)
        Me.grpTendered.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnTouchPad As System.Windows.Forms.Button
    Friend WithEvents grpTotals As System.Windows.Forms.GroupBox
    Friend WithEvents txtDispChangeDue As System.Windows.Forms.TextBox
    Friend WithEvents lblSubTotalLabel As System.Windows.Forms.Label
    Friend WithEvents lblTax1 As System.Windows.Forms.Label
    Friend WithEvents txtDispAmtPaid As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesTotalLabel As System.Windows.Forms.Label
    Friend WithEvents txtDispSalesTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblAmountPaidLabel As System.Windows.Forms.Label
    Friend WithEvents txtDispTax2 As System.Windows.Forms.TextBox
    Friend WithEvents lblChangeDueLabel As System.Windows.Forms.Label
    Friend WithEvents txtDispTax1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDispSubTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblTax2 As System.Windows.Forms.Label
    Friend WithEvents grpTendered As System.Windows.Forms.GroupBox
    Friend WithEvents txtCreditCard2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCash2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCreditCard As System.Windows.Forms.TextBox
    Friend WithEvents lblCreditCard As System.Windows.Forms.Label
    Friend WithEvents txtCheck As System.Windows.Forms.TextBox
    Friend WithEvents lblCheck As System.Windows.Forms.Label
    Friend WithEvents txtCash As System.Windows.Forms.TextBox
    Friend WithEvents lblCash As System.Windows.Forms.Label
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents txtTipAmt As System.Windows.Forms.TextBox
    Friend WithEvents chkPrintSalesTicket As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnProcessPayment As System.Windows.Forms.Button
    Friend WithEvents txtTipAmt2 As System.Windows.Forms.TextBox
End Class
