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
        Me.btnCustomerStatement = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFindByLicOrVIN = New System.Windows.Forms.Button()
        Me.lblReceivabes = New System.Windows.Forms.Label()
        Me.btnEnterPayments = New System.Windows.Forms.Button()
        Me.btnViewPayments = New System.Windows.Forms.Button()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.cmbFindByName = New System.Windows.Forms.ComboBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCustomerStatement
        '
        Me.btnCustomerStatement.Location = New System.Drawing.Point(9, 423)
        Me.btnCustomerStatement.Name = "btnCustomerStatement"
        Me.btnCustomerStatement.Size = New System.Drawing.Size(112, 41)
        Me.btnCustomerStatement.TabIndex = 140
        Me.btnCustomerStatement.Text = "Customer Statement"
        Me.btnCustomerStatement.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCustomerStatement.UseVisualStyleBackColor = True
        Me.btnCustomerStatement.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 215)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 139
        Me.Label1.Text = "Find by Name"
        '
        'btnFindByLicOrVIN
        '
        Me.btnFindByLicOrVIN.Image = My.Resources.Resources.find
        Me.btnFindByLicOrVIN.Location = New System.Drawing.Point(12, 153)
        Me.btnFindByLicOrVIN.Name = "btnFindByLicOrVIN"
        Me.btnFindByLicOrVIN.Size = New System.Drawing.Size(112, 41)
        Me.btnFindByLicOrVIN.TabIndex = 138
        Me.btnFindByLicOrVIN.Text = "Find by Lic Plate/VIN"
        Me.btnFindByLicOrVIN.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFindByLicOrVIN.UseVisualStyleBackColor = True
        '
        'lblReceivabes
        '
        Me.lblReceivabes.AutoSize = True
        Me.lblReceivabes.BackColor = System.Drawing.Color.Transparent
        Me.lblReceivabes.ForeColor = System.Drawing.Color.White
        Me.lblReceivabes.Location = New System.Drawing.Point(9, 313)
        Me.lblReceivabes.Name = "lblReceivabes"
        Me.lblReceivabes.Size = New System.Drawing.Size(66, 13)
        Me.lblReceivabes.TabIndex = 137
        Me.lblReceivabes.Text = "Receivables"
        '
        'btnEnterPayments
        '
        Me.btnEnterPayments.Location = New System.Drawing.Point(9, 376)
        Me.btnEnterPayments.Name = "btnEnterPayments"
        Me.btnEnterPayments.Size = New System.Drawing.Size(112, 41)
        Me.btnEnterPayments.TabIndex = 136
        Me.btnEnterPayments.Text = "Enter Payments"
        Me.btnEnterPayments.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEnterPayments.UseVisualStyleBackColor = True
        Me.btnEnterPayments.Visible = False
        '
        'btnViewPayments
        '
        Me.btnViewPayments.Location = New System.Drawing.Point(9, 329)
        Me.btnViewPayments.Name = "btnViewPayments"
        Me.btnViewPayments.Size = New System.Drawing.Size(112, 41)
        Me.btnViewPayments.TabIndex = 135
        Me.btnViewPayments.Text = "View Payments"
        Me.btnViewPayments.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnViewPayments.UseVisualStyleBackColor = True
        Me.btnViewPayments.Visible = False
        '
        'btnFind
        '
        Me.btnFind.Image = My.Resources.Resources.find
        Me.btnFind.Location = New System.Drawing.Point(9, 261)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(112, 41)
        Me.btnFind.TabIndex = 134
        Me.btnFind.Text = "Find"
        Me.btnFind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'cmbFindByName
        '
        Me.cmbFindByName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbFindByName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFindByName.FormattingEnabled = True
        Me.cmbFindByName.Location = New System.Drawing.Point(9, 234)
        Me.cmbFindByName.Name = "cmbFindByName"
        Me.cmbFindByName.Size = New System.Drawing.Size(112, 21)
        Me.cmbFindByName.TabIndex = 133
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.delete
        Me.btnDelete.Location = New System.Drawing.Point(12, 106)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(112, 41)
        Me.btnDelete.TabIndex = 132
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
        Me.btnEdit.TabIndex = 131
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
        Me.btnAdd.TabIndex = 130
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
        Me.DataGridView1.Size = New System.Drawing.Size(649, 501)
        Me.DataGridView1.TabIndex = 141
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(9, 470)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 142
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(791, 518)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnCustomerStatement)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnFindByLicOrVIN)
        Me.Controls.Add(Me.lblReceivabes)
        Me.Controls.Add(Me.btnEnterPayments)
        Me.Controls.Add(Me.btnViewPayments)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.cmbFindByName)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customers"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCustomerStatement As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFindByLicOrVIN As System.Windows.Forms.Button
    Friend WithEvents lblReceivabes As System.Windows.Forms.Label
    Friend WithEvents btnEnterPayments As System.Windows.Forms.Button
    Friend WithEvents btnViewPayments As System.Windows.Forms.Button
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents cmbFindByName As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button

End Class
