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
        Me.btnOpenCashDrawer = New System.Windows.Forms.Button()
        Me.btnCheckOut = New System.Windows.Forms.Button()
        Me.txtFindOrderID = New System.Windows.Forms.TextBox()
        Me.lblOrderID = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.chkViewRemoved = New System.Windows.Forms.CheckBox()
        Me.btnClosedTickets = New System.Windows.Forms.Button()
        Me.btnReopenClosedInvoice = New System.Windows.Forms.Button()
        Me.radClosedInvoices = New System.Windows.Forms.RadioButton()
        Me.radOpenInvoices = New System.Windows.Forms.RadioButton()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOpenCashDrawer
        '
        Me.btnOpenCashDrawer.Location = New System.Drawing.Point(12, 518)
        Me.btnOpenCashDrawer.Name = "btnOpenCashDrawer"
        Me.btnOpenCashDrawer.Size = New System.Drawing.Size(112, 41)
        Me.btnOpenCashDrawer.TabIndex = 193
        Me.btnOpenCashDrawer.Text = "Open Cash Drawer"
        Me.btnOpenCashDrawer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOpenCashDrawer.UseVisualStyleBackColor = True
        Me.btnOpenCashDrawer.Visible = False
        '
        'btnCheckOut
        '
        Me.btnCheckOut.Location = New System.Drawing.Point(12, 153)
        Me.btnCheckOut.Name = "btnCheckOut"
        Me.btnCheckOut.Size = New System.Drawing.Size(112, 41)
        Me.btnCheckOut.TabIndex = 192
        Me.btnCheckOut.Text = "Check Out"
        Me.btnCheckOut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCheckOut.UseVisualStyleBackColor = True
        '
        'txtFindOrderID
        '
        Me.txtFindOrderID.Location = New System.Drawing.Point(15, 445)
        Me.txtFindOrderID.Name = "txtFindOrderID"
        Me.txtFindOrderID.Size = New System.Drawing.Size(100, 20)
        Me.txtFindOrderID.TabIndex = 191
        Me.txtFindOrderID.Visible = False
        '
        'lblOrderID
        '
        Me.lblOrderID.AutoSize = True
        Me.lblOrderID.BackColor = System.Drawing.Color.Transparent
        Me.lblOrderID.ForeColor = System.Drawing.Color.White
        Me.lblOrderID.Location = New System.Drawing.Point(12, 429)
        Me.lblOrderID.Name = "lblOrderID"
        Me.lblOrderID.Size = New System.Drawing.Size(47, 13)
        Me.lblOrderID.TabIndex = 190
        Me.lblOrderID.Text = "Order ID"
        Me.lblOrderID.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Image = My.Resources.Resources.printer
        Me.btnPrint.Location = New System.Drawing.Point(12, 364)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(112, 41)
        Me.btnPrint.TabIndex = 189
        Me.btnPrint.Text = "Print"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'chkViewRemoved
        '
        Me.chkViewRemoved.AutoSize = True
        Me.chkViewRemoved.BackColor = System.Drawing.Color.Transparent
        Me.chkViewRemoved.ForeColor = System.Drawing.Color.White
        Me.chkViewRemoved.Location = New System.Drawing.Point(15, 341)
        Me.chkViewRemoved.Name = "chkViewRemoved"
        Me.chkViewRemoved.Size = New System.Drawing.Size(98, 17)
        Me.chkViewRemoved.TabIndex = 188
        Me.chkViewRemoved.Text = "View Removed"
        Me.chkViewRemoved.UseVisualStyleBackColor = False
        Me.chkViewRemoved.Visible = False
        '
        'btnClosedTickets
        '
        Me.btnClosedTickets.Location = New System.Drawing.Point(12, 294)
        Me.btnClosedTickets.Name = "btnClosedTickets"
        Me.btnClosedTickets.Size = New System.Drawing.Size(112, 41)
        Me.btnClosedTickets.TabIndex = 187
        Me.btnClosedTickets.Text = "Closed Tickets"
        Me.btnClosedTickets.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClosedTickets.UseVisualStyleBackColor = True
        Me.btnClosedTickets.Visible = False
        '
        'btnReopenClosedInvoice
        '
        Me.btnReopenClosedInvoice.Location = New System.Drawing.Point(12, 247)
        Me.btnReopenClosedInvoice.Name = "btnReopenClosedInvoice"
        Me.btnReopenClosedInvoice.Size = New System.Drawing.Size(112, 41)
        Me.btnReopenClosedInvoice.TabIndex = 186
        Me.btnReopenClosedInvoice.Text = "Reopen"
        Me.btnReopenClosedInvoice.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReopenClosedInvoice.UseVisualStyleBackColor = True
        '
        'radClosedInvoices
        '
        Me.radClosedInvoices.AutoSize = True
        Me.radClosedInvoices.BackColor = System.Drawing.Color.Transparent
        Me.radClosedInvoices.ForeColor = System.Drawing.Color.Black
        Me.radClosedInvoices.Location = New System.Drawing.Point(12, 224)
        Me.radClosedInvoices.Name = "radClosedInvoices"
        Me.radClosedInvoices.Size = New System.Drawing.Size(95, 17)
        Me.radClosedInvoices.TabIndex = 185
        Me.radClosedInvoices.Text = "Closed Tickets"
        Me.radClosedInvoices.UseVisualStyleBackColor = False
        '
        'radOpenInvoices
        '
        Me.radOpenInvoices.AutoSize = True
        Me.radOpenInvoices.BackColor = System.Drawing.Color.Transparent
        Me.radOpenInvoices.Checked = True
        Me.radOpenInvoices.ForeColor = System.Drawing.Color.Black
        Me.radOpenInvoices.Location = New System.Drawing.Point(12, 201)
        Me.radOpenInvoices.Name = "radOpenInvoices"
        Me.radOpenInvoices.Size = New System.Drawing.Size(89, 17)
        Me.radOpenInvoices.TabIndex = 184
        Me.radOpenInvoices.TabStop = True
        Me.radOpenInvoices.Text = "Open Tickets"
        Me.radOpenInvoices.UseVisualStyleBackColor = False
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(12, 471)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(112, 41)
        Me.btnFind.TabIndex = 183
        Me.btnFind.Text = "Find Invoice"
        Me.btnFind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFind.UseVisualStyleBackColor = True
        Me.btnFind.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.delete
        Me.btnDelete.Location = New System.Drawing.Point(12, 106)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(112, 41)
        Me.btnDelete.TabIndex = 182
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
        Me.btnEdit.TabIndex = 181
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
        Me.btnAdd.TabIndex = 180
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(130, 12)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(659, 594)
        Me.DataGridView1.TabIndex = 194
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(12, 565)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 195
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(801, 618)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnOpenCashDrawer)
        Me.Controls.Add(Me.btnCheckOut)
        Me.Controls.Add(Me.txtFindOrderID)
        Me.Controls.Add(Me.lblOrderID)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.chkViewRemoved)
        Me.Controls.Add(Me.btnClosedTickets)
        Me.Controls.Add(Me.btnReopenClosedInvoice)
        Me.Controls.Add(Me.radClosedInvoices)
        Me.Controls.Add(Me.radOpenInvoices)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOpenCashDrawer As System.Windows.Forms.Button
    Friend WithEvents btnCheckOut As System.Windows.Forms.Button
    Friend WithEvents txtFindOrderID As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderID As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents chkViewRemoved As System.Windows.Forms.CheckBox
    Friend WithEvents btnClosedTickets As System.Windows.Forms.Button
    Friend WithEvents btnReopenClosedInvoice As System.Windows.Forms.Button
    Friend WithEvents radClosedInvoices As System.Windows.Forms.RadioButton
    Friend WithEvents radOpenInvoices As System.Windows.Forms.RadioButton
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button

End Class
