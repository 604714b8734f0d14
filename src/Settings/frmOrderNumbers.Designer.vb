<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderNumbers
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtCurrentPurchaseOrderNumber = New System.Windows.Forms.TextBox
        Me.lblPurchOrdNo = New System.Windows.Forms.Label
        Me.txtCurrentCustomerStatementNumber = New System.Windows.Forms.TextBox
        Me.lblCustomerStatementNo = New System.Windows.Forms.Label
        Me.txtCurrentPartialPaymentNumber = New System.Windows.Forms.TextBox
        Me.lblCurrentPartialPaymentNumber = New System.Windows.Forms.Label
        Me.txtCurrentInvoiceNumber = New System.Windows.Forms.TextBox
        Me.lblInvNo = New System.Windows.Forms.Label
        Me.txtCurrentSalesTicketNumber = New System.Windows.Forms.TextBox
        Me.lblSalesTicketNo = New System.Windows.Forms.Label
        Me.txtCurrentPayReceiptNumber = New System.Windows.Forms.TextBox
        Me.lblCurrentPayReceiptNumber = New System.Windows.Forms.Label
        Me.txtCurrentEstimateNumber = New System.Windows.Forms.TextBox
        Me.lblEstimateNo = New System.Windows.Forms.Label
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCurrentPurchaseOrderNumber)
        Me.GroupBox1.Controls.Add(Me.lblPurchOrdNo)
        Me.GroupBox1.Controls.Add(Me.txtCurrentCustomerStatementNumber)
        Me.GroupBox1.Controls.Add(Me.lblCustomerStatementNo)
        Me.GroupBox1.Controls.Add(Me.txtCurrentPartialPaymentNumber)
        Me.GroupBox1.Controls.Add(Me.lblCurrentPartialPaymentNumber)
        Me.GroupBox1.Controls.Add(Me.txtCurrentInvoiceNumber)
        Me.GroupBox1.Controls.Add(Me.lblInvNo)
        Me.GroupBox1.Controls.Add(Me.txtCurrentSalesTicketNumber)
        Me.GroupBox1.Controls.Add(Me.lblSalesTicketNo)
        Me.GroupBox1.Controls.Add(Me.txtCurrentPayReceiptNumber)
        Me.GroupBox1.Controls.Add(Me.lblCurrentPayReceiptNumber)
        Me.GroupBox1.Controls.Add(Me.txtCurrentEstimateNumber)
        Me.GroupBox1.Controls.Add(Me.lblEstimateNo)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(228, 194)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'txtCurrentPurchaseOrderNumber
        '
        Me.txtCurrentPurchaseOrderNumber.Location = New System.Drawing.Point(116, 77)
        Me.txtCurrentPurchaseOrderNumber.Name = "txtCurrentPurchaseOrderNumber"
        Me.txtCurrentPurchaseOrderNumber.Size = New System.Drawing.Size(78, 20)
        Me.txtCurrentPurchaseOrderNumber.TabIndex = 3
        Me.txtCurrentPurchaseOrderNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPurchOrdNo
        '
        Me.lblPurchOrdNo.AutoSize = True
        Me.lblPurchOrdNo.Location = New System.Drawing.Point(113, 61)
        Me.lblPurchOrdNo.Name = "lblPurchOrdNo"
        Me.lblPurchOrdNo.Size = New System.Drawing.Size(82, 13)
        Me.lblPurchOrdNo.TabIndex = 184
        Me.lblPurchOrdNo.Text = "Purchase Ord #"
        '
        'txtCurrentCustomerStatementNumber
        '
        Me.txtCurrentCustomerStatementNumber.Location = New System.Drawing.Point(116, 32)
        Me.txtCurrentCustomerStatementNumber.Name = "txtCurrentCustomerStatementNumber"
        Me.txtCurrentCustomerStatementNumber.Size = New System.Drawing.Size(78, 20)
        Me.txtCurrentCustomerStatementNumber.TabIndex = 1
        Me.txtCurrentCustomerStatementNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCustomerStatementNo
        '
        Me.lblCustomerStatementNo.AutoSize = True
        Me.lblCustomerStatementNo.Location = New System.Drawing.Point(113, 16)
        Me.lblCustomerStatementNo.Name = "lblCustomerStatementNo"
        Me.lblCustomerStatementNo.Size = New System.Drawing.Size(112, 13)
        Me.lblCustomerStatementNo.TabIndex = 183
        Me.lblCustomerStatementNo.Text = "Customer Statement #"
        '
        'txtCurrentPartialPaymentNumber
        '
        Me.txtCurrentPartialPaymentNumber.Location = New System.Drawing.Point(11, 167)
        Me.txtCurrentPartialPaymentNumber.Name = "txtCurrentPartialPaymentNumber"
        Me.txtCurrentPartialPaymentNumber.Size = New System.Drawing.Size(76, 20)
        Me.txtCurrentPartialPaymentNumber.TabIndex = 6
        Me.txtCurrentPartialPaymentNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCurrentPartialPaymentNumber.Visible = False
        '
        'lblCurrentPartialPaymentNumber
        '
        Me.lblCurrentPartialPaymentNumber.AutoSize = True
        Me.lblCurrentPartialPaymentNumber.Location = New System.Drawing.Point(8, 151)
        Me.lblCurrentPartialPaymentNumber.Name = "lblCurrentPartialPaymentNumber"
        Me.lblCurrentPartialPaymentNumber.Size = New System.Drawing.Size(67, 13)
        Me.lblCurrentPartialPaymentNumber.TabIndex = 182
        Me.lblCurrentPartialPaymentNumber.Text = "Partial Pay #"
        Me.lblCurrentPartialPaymentNumber.Visible = False
        '
        'txtCurrentInvoiceNumber
        '
        Me.txtCurrentInvoiceNumber.Location = New System.Drawing.Point(9, 122)
        Me.txtCurrentInvoiceNumber.Name = "txtCurrentInvoiceNumber"
        Me.txtCurrentInvoiceNumber.Size = New System.Drawing.Size(78, 20)
        Me.txtCurrentInvoiceNumber.TabIndex = 4
        Me.txtCurrentInvoiceNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInvNo
        '
        Me.lblInvNo.AutoSize = True
        Me.lblInvNo.Location = New System.Drawing.Point(6, 106)
        Me.lblInvNo.Name = "lblInvNo"
        Me.lblInvNo.Size = New System.Drawing.Size(32, 13)
        Me.lblInvNo.TabIndex = 181
        Me.lblInvNo.Text = "Inv #"
        '
        'txtCurrentSalesTicketNumber
        '
        Me.txtCurrentSalesTicketNumber.Location = New System.Drawing.Point(9, 77)
        Me.txtCurrentSalesTicketNumber.Name = "txtCurrentSalesTicketNumber"
        Me.txtCurrentSalesTicketNumber.Size = New System.Drawing.Size(78, 20)
        Me.txtCurrentSalesTicketNumber.TabIndex = 2
        Me.txtCurrentSalesTicketNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSalesTicketNo
        '
        Me.lblSalesTicketNo.AutoSize = True
        Me.lblSalesTicketNo.Location = New System.Drawing.Point(6, 61)
        Me.lblSalesTicketNo.Name = "lblSalesTicketNo"
        Me.lblSalesTicketNo.Size = New System.Drawing.Size(76, 13)
        Me.lblSalesTicketNo.TabIndex = 168
        Me.lblSalesTicketNo.Text = "Sales Ticket #"
        '
        'txtCurrentPayReceiptNumber
        '
        Me.txtCurrentPayReceiptNumber.Location = New System.Drawing.Point(116, 122)
        Me.txtCurrentPayReceiptNumber.Name = "txtCurrentPayReceiptNumber"
        Me.txtCurrentPayReceiptNumber.Size = New System.Drawing.Size(78, 20)
        Me.txtCurrentPayReceiptNumber.TabIndex = 5
        Me.txtCurrentPayReceiptNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCurrentPayReceiptNumber.Visible = False
        '
        'lblCurrentPayReceiptNumber
        '
        Me.lblCurrentPayReceiptNumber.AutoSize = True
        Me.lblCurrentPayReceiptNumber.Location = New System.Drawing.Point(113, 106)
        Me.lblCurrentPayReceiptNumber.Name = "lblCurrentPayReceiptNumber"
        Me.lblCurrentPayReceiptNumber.Size = New System.Drawing.Size(58, 13)
        Me.lblCurrentPayReceiptNumber.TabIndex = 166
        Me.lblCurrentPayReceiptNumber.Text = "Pay Rec #"
        Me.lblCurrentPayReceiptNumber.Visible = False
        '
        'txtCurrentEstimateNumber
        '
        Me.txtCurrentEstimateNumber.Location = New System.Drawing.Point(9, 32)
        Me.txtCurrentEstimateNumber.Name = "txtCurrentEstimateNumber"
        Me.txtCurrentEstimateNumber.Size = New System.Drawing.Size(78, 20)
        Me.txtCurrentEstimateNumber.TabIndex = 0
        Me.txtCurrentEstimateNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEstimateNo
        '
        Me.lblEstimateNo.AutoSize = True
        Me.lblEstimateNo.Location = New System.Drawing.Point(6, 16)
        Me.lblEstimateNo.Name = "lblEstimateNo"
        Me.lblEstimateNo.Size = New System.Drawing.Size(57, 13)
        Me.lblEstimateNo.TabIndex = 164
        Me.lblEstimateNo.Text = "Estimate #"
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(11, 213)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 7
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(129, 213)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmOrderNumbers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(251, 257)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmOrderNumbers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Order Numbers"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtCurrentSalesTicketNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesTicketNo As System.Windows.Forms.Label
    Friend WithEvents txtCurrentPayReceiptNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrentPayReceiptNumber As System.Windows.Forms.Label
    Friend WithEvents txtCurrentEstimateNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblEstimateNo As System.Windows.Forms.Label
    Friend WithEvents txtCurrentPurchaseOrderNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblPurchOrdNo As System.Windows.Forms.Label
    Friend WithEvents txtCurrentCustomerStatementNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomerStatementNo As System.Windows.Forms.Label
    Friend WithEvents txtCurrentPartialPaymentNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrentPartialPaymentNumber As System.Windows.Forms.Label
    Friend WithEvents txtCurrentInvoiceNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblInvNo As System.Windows.Forms.Label
End Class
