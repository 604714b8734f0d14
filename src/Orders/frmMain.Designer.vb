<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnCustomerStatement = New System.Windows.Forms.Button()
        Me.lblReceivables = New System.Windows.Forms.Label()
        Me.btnEnterPayments = New System.Windows.Forms.Button()
        Me.btnViewPayments = New System.Windows.Forms.Button()
        Me.chkViewRemoved = New System.Windows.Forms.CheckBox()
        Me.btnReopenClosedInvoice = New System.Windows.Forms.Button()
        Me.radClosedInvoices = New System.Windows.Forms.RadioButton()
        Me.radOpenInvoices = New System.Windows.Forms.RadioButton()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.cmbFind = New System.Windows.Forms.ComboBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(12, 549)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 149
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnCustomerStatement
        '
        Me.btnCustomerStatement.Location = New System.Drawing.Point(12, 455)
        Me.btnCustomerStatement.Name = "btnCustomerStatement"
        Me.btnCustomerStatement.Size = New System.Drawing.Size(112, 41)
        Me.btnCustomerStatement.TabIndex = 148
        Me.btnCustomerStatement.Text = "Customer Statement"
        Me.btnCustomerStatement.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCustomerStatement.UseVisualStyleBackColor = True
        Me.btnCustomerStatement.Visible = False
        '
        'lblReceivables
        '
        Me.lblReceivables.AutoSize = True
        Me.lblReceivables.BackColor = System.Drawing.Color.Transparent
        Me.lblReceivables.ForeColor = System.Drawing.Color.White
        Me.lblReceivables.Location = New System.Drawing.Point(12, 345)
        Me.lblReceivables.Name = "lblReceivables"
        Me.lblReceivables.Size = New System.Drawing.Size(66, 13)
        Me.lblReceivables.TabIndex = 147
        Me.lblReceivables.Text = "Receivables"
        '
        'btnEnterPayments
        '
        Me.btnEnterPayments.Location = New System.Drawing.Point(12, 408)
        Me.btnEnterPayments.Name = "btnEnterPayments"
        Me.btnEnterPayments.Size = New System.Drawing.Size(112, 41)
        Me.btnEnterPayments.TabIndex = 146
        Me.btnEnterPayments.Text = "Enter Payments"
        Me.btnEnterPayments.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEnterPayments.UseVisualStyleBackColor = True
        Me.btnEnterPayments.Visible = False
        '
        'btnViewPayments
        '
        Me.btnViewPayments.Location = New System.Drawing.Point(12, 361)
        Me.btnViewPayments.Name = "btnViewPayments"
        Me.btnViewPayments.Size = New System.Drawing.Size(112, 41)
        Me.btnViewPayments.TabIndex = 145
        Me.btnViewPayments.Text = "View Payments"
        Me.btnViewPayments.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnViewPayments.UseVisualStyleBackColor = True
        Me.btnViewPayments.Visible = False
        '
        'chkViewRemoved
        '
        Me.chkViewRemoved.AutoSize = True
        Me.chkViewRemoved.BackColor = System.Drawing.Color.Transparent
        Me.chkViewRemoved.ForeColor = System.Drawing.Color.Black
        Me.chkViewRemoved.Location = New System.Drawing.Point(15, 206)
        Me.chkViewRemoved.Name = "chkViewRemoved"
        Me.chkViewRemoved.Size = New System.Drawing.Size(98, 17)
        Me.chkViewRemoved.TabIndex = 141
        Me.chkViewRemoved.Text = "View Removed"
        Me.chkViewRemoved.UseVisualStyleBackColor = False
        Me.chkViewRemoved.Visible = False
        '
        'btnReopenClosedInvoice
        '
        Me.btnReopenClosedInvoice.Location = New System.Drawing.Point(12, 502)
        Me.btnReopenClosedInvoice.Name = "btnReopenClosedInvoice"
        Me.btnReopenClosedInvoice.Size = New System.Drawing.Size(112, 41)
        Me.btnReopenClosedInvoice.TabIndex = 140
        Me.btnReopenClosedInvoice.Text = "Reopen"
        Me.btnReopenClosedInvoice.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReopenClosedInvoice.UseVisualStyleBackColor = True
        '
        'radClosedInvoices
        '
        Me.radClosedInvoices.AutoSize = True
        Me.radClosedInvoices.BackColor = System.Drawing.Color.Transparent
        Me.radClosedInvoices.ForeColor = System.Drawing.Color.Black
        Me.radClosedInvoices.Location = New System.Drawing.Point(12, 178)
        Me.radClosedInvoices.Name = "radClosedInvoices"
        Me.radClosedInvoices.Size = New System.Drawing.Size(100, 17)
        Me.radClosedInvoices.TabIndex = 139
        Me.radClosedInvoices.Text = "Closed Invoices"
        Me.radClosedInvoices.UseVisualStyleBackColor = False
        '
        'radOpenInvoices
        '
        Me.radOpenInvoices.AutoSize = True
        Me.radOpenInvoices.BackColor = System.Drawing.Color.Transparent
        Me.radOpenInvoices.Checked = True
        Me.radOpenInvoices.ForeColor = System.Drawing.Color.Black
        Me.radOpenInvoices.Location = New System.Drawing.Point(12, 155)
        Me.radOpenInvoices.Name = "radOpenInvoices"
        Me.radOpenInvoices.Size = New System.Drawing.Size(94, 17)
        Me.radOpenInvoices.TabIndex = 138
        Me.radOpenInvoices.TabStop = True
        Me.radOpenInvoices.Text = "Open Invoices"
        Me.radOpenInvoices.UseVisualStyleBackColor = False
        '
        'btnFind
        '
        Me.btnFind.Image = My.Resources.Resources.find
        Me.btnFind.Location = New System.Drawing.Point(12, 295)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(112, 41)
        Me.btnFind.TabIndex = 144
        Me.btnFind.Text = "Find"
        Me.btnFind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFind.UseVisualStyleBackColor = True
        Me.btnFind.Visible = False
        '
        'cmbFind
        '
        Me.cmbFind.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbFind.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFind.FormattingEnabled = True
        Me.cmbFind.Location = New System.Drawing.Point(12, 268)
        Me.cmbFind.Name = "cmbFind"
        Me.cmbFind.Size = New System.Drawing.Size(112, 21)
        Me.cmbFind.TabIndex = 143
        Me.cmbFind.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(130, 13)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(795, 575)
        Me.DataGridView1.TabIndex = 150
        '
        'btnPrint
        '
        Me.btnPrint.Image = My.Resources.Resources.printer
        Me.btnPrint.Location = New System.Drawing.Point(12, 221)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(112, 41)
        Me.btnPrint.TabIndex = 142
        Me.btnPrint.Text = "Print"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.delete
        Me.btnDelete.Location = New System.Drawing.Point(12, 106)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(112, 41)
        Me.btnDelete.TabIndex = 137
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Image = My.Resources.Resources.document2
        Me.btnEdit.Location = New System.Drawing.Point(12, 59)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(112, 41)
        Me.btnEdit.TabIndex = 136
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Image = My.Resources.Resources.add
        Me.btnAdd.Location = New System.Drawing.Point(12, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(112, 41)
        Me.btnAdd.TabIndex = 135
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(937, 600)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCustomerStatement)
        Me.Controls.Add(Me.lblReceivables)
        Me.Controls.Add(Me.btnEnterPayments)
        Me.Controls.Add(Me.btnViewPayments)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.chkViewRemoved)
        Me.Controls.Add(Me.btnReopenClosedInvoice)
        Me.Controls.Add(Me.radClosedInvoices)
        Me.Controls.Add(Me.radOpenInvoices)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.cmbFind)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Orders"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnCustomerStatement As System.Windows.Forms.Button
    Friend WithEvents lblReceivables As System.Windows.Forms.Label
    Friend WithEvents btnEnterPayments As System.Windows.Forms.Button
    Friend WithEvents btnViewPayments As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents chkViewRemoved As System.Windows.Forms.CheckBox
    Friend WithEvents btnReopenClosedInvoice As System.Windows.Forms.Button
    Friend WithEvents radClosedInvoices As System.Windows.Forms.RadioButton
    Friend WithEvents radOpenInvoices As System.Windows.Forms.RadioButton
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents cmbFind As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView

End Class
