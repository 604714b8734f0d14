<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFindByTagOrEIN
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
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbFind = New System.Windows.Forms.ComboBox
        Me.radFindByLicensePlate = New System.Windows.Forms.RadioButton
        Me.radFindByVIN = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSelectCustomer
        '
        Me.btnSelectCustomer.Image = My.Resources.Resources.ok
        Me.btnSelectCustomer.Location = New System.Drawing.Point(11, 95)
        Me.btnSelectCustomer.Name = "btnSelectCustomer"
        Me.btnSelectCustomer.Size = New System.Drawing.Size(258, 41)
        Me.btnSelectCustomer.TabIndex = 17
        Me.btnSelectCustomer.Text = "Select Customer"
        Me.btnSelectCustomer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectCustomer.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(275, 95)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbFind)
        Me.GroupBox1.Controls.Add(Me.radFindByLicensePlate)
        Me.GroupBox1.Controls.Add(Me.radFindByVIN)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 83)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'cmbFind
        '
        Me.cmbFind.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbFind.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFind.FormattingEnabled = True
        Me.cmbFind.Location = New System.Drawing.Point(12, 42)
        Me.cmbFind.Name = "cmbFind"
        Me.cmbFind.Size = New System.Drawing.Size(350, 28)
        Me.cmbFind.TabIndex = 101
        '
        'radFindByLicensePlate
        '
        Me.radFindByLicensePlate.AutoSize = True
        Me.radFindByLicensePlate.Checked = True
        Me.radFindByLicensePlate.Location = New System.Drawing.Point(12, 19)
        Me.radFindByLicensePlate.Name = "radFindByLicensePlate"
        Me.radFindByLicensePlate.Size = New System.Drawing.Size(84, 17)
        Me.radFindByLicensePlate.TabIndex = 4
        Me.radFindByLicensePlate.TabStop = True
        Me.radFindByLicensePlate.Text = "Tag Number"
        Me.radFindByLicensePlate.UseVisualStyleBackColor = True
        '
        'radFindByVIN
        '
        Me.radFindByVIN.AutoSize = True
        Me.radFindByVIN.Location = New System.Drawing.Point(84, 19)
        Me.radFindByVIN.Name = "radFindByVIN"
        Me.radFindByVIN.Size = New System.Drawing.Size(43, 17)
        Me.radFindByVIN.TabIndex = 3
        Me.radFindByVIN.Text = "VIN"
        Me.radFindByVIN.UseVisualStyleBackColor = True
        '
        'frmFindByTagOrEIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(399, 143)
        Me.Controls.Add(Me.btnSelectCustomer)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmFindByTagOrEIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Find By Tag or EIN"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSelectCustomer As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFind As System.Windows.Forms.ComboBox
    Friend WithEvents radFindByLicensePlate As System.Windows.Forms.RadioButton
    Friend WithEvents radFindByVIN As System.Windows.Forms.RadioButton
End Class
