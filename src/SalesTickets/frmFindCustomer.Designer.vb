<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFindCustomer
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
        Me.btnSelectCustomer = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radFindByCompany = New System.Windows.Forms.RadioButton
        Me.radFindByCustomerName = New System.Windows.Forms.RadioButton
        Me.lblCustomerName = New System.Windows.Forms.Label
        Me.txtCustomerInfo = New System.Windows.Forms.TextBox
        Me.cmbFind = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSelectCustomer
        '
        Me.btnSelectCustomer.Image = Global.SalesTickets.My.Resources.Resources.ok
        Me.btnSelectCustomer.Location = New System.Drawing.Point(10, 190)
        Me.btnSelectCustomer.Name = "btnSelectCustomer"
        Me.btnSelectCustomer.Size = New System.Drawing.Size(247, 41)
        Me.btnSelectCustomer.TabIndex = 131
        Me.btnSelectCustomer.Text = "Select Customer"
        Me.btnSelectCustomer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectCustomer.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = Global.SalesTickets.My.Resources.Resources._1001_cancel
        Me.btnCancel.Location = New System.Drawing.Point(263, 190)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 41)
        Me.btnCancel.TabIndex = 130
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radFindByCompany)
        Me.GroupBox1.Controls.Add(Me.radFindByCustomerName)
        Me.GroupBox1.Controls.Add(Me.lblCustomerName)
        Me.GroupBox1.Controls.Add(Me.txtCustomerInfo)
        Me.GroupBox1.Controls.Add(Me.cmbFind)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(365, 175)
        Me.GroupBox1.TabIndex = 129
        Me.GroupBox1.TabStop = False
        '
        'radFindByCompany
        '
        Me.radFindByCompany.AutoSize = True
        Me.radFindByCompany.Location = New System.Drawing.Point(68, 19)
        Me.radFindByCompany.Name = "radFindByCompany"
        Me.radFindByCompany.Size = New System.Drawing.Size(69, 17)
        Me.radFindByCompany.TabIndex = 108
        Me.radFindByCompany.Text = "Company"
        Me.radFindByCompany.UseVisualStyleBackColor = True
        '
        'radFindByCustomerName
        '
        Me.radFindByCustomerName.AutoSize = True
        Me.radFindByCustomerName.Checked = True
        Me.radFindByCustomerName.Location = New System.Drawing.Point(9, 19)
        Me.radFindByCustomerName.Name = "radFindByCustomerName"
        Me.radFindByCustomerName.Size = New System.Drawing.Size(53, 17)
        Me.radFindByCustomerName.TabIndex = 107
        Me.radFindByCustomerName.TabStop = True
        Me.radFindByCustomerName.Text = "Name"
        Me.radFindByCustomerName.UseVisualStyleBackColor = True
        '
        'lblCustomerName
        '
        Me.lblCustomerName.AutoSize = True
        Me.lblCustomerName.Location = New System.Drawing.Point(6, 44)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(64, 13)
        Me.lblCustomerName.TabIndex = 106
        Me.lblCustomerName.Text = "Client Name"
        '
        'txtCustomerInfo
        '
        Me.txtCustomerInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerInfo.ForeColor = System.Drawing.Color.Blue
        Me.txtCustomerInfo.Location = New System.Drawing.Point(9, 92)
        Me.txtCustomerInfo.Multiline = True
        Me.txtCustomerInfo.Name = "txtCustomerInfo"
        Me.txtCustomerInfo.ReadOnly = True
        Me.txtCustomerInfo.Size = New System.Drawing.Size(347, 73)
        Me.txtCustomerInfo.TabIndex = 104
        '
        'cmbFind
        '
        Me.cmbFind.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbFind.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFind.FormattingEnabled = True
        Me.cmbFind.Location = New System.Drawing.Point(6, 60)
        Me.cmbFind.Name = "cmbFind"
        Me.cmbFind.Size = New System.Drawing.Size(347, 28)
        Me.cmbFind.TabIndex = 100
        '
        'frmFindCustomer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(390, 238)
        Me.Controls.Add(Me.btnSelectCustomer)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFindCustomer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Find Customer"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSelectCustomer As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radFindByCompany As System.Windows.Forms.RadioButton
    Friend WithEvents radFindByCustomerName As System.Windows.Forms.RadioButton
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents txtCustomerInfo As System.Windows.Forms.TextBox
    Friend WithEvents cmbFind As System.Windows.Forms.ComboBox
End Class
