<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFullNameDefaults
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
        Me.lblCustomerType = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSaveAndClose = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.radDefaultToFirstLastName = New System.Windows.Forms.RadioButton()
        Me.lblCustomerName = New System.Windows.Forms.Label()
        Me.radDefaultToCompanyName = New System.Windows.Forms.RadioButton()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCustomerType
        '
        Me.lblCustomerType.AutoSize = True
        Me.lblCustomerType.Location = New System.Drawing.Point(9, 17)
        Me.lblCustomerType.Name = "lblCustomerType"
        Me.lblCustomerType.Size = New System.Drawing.Size(78, 13)
        Me.lblCustomerType.TabIndex = 109
        Me.lblCustomerType.Text = "Customer Type"
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(228, 215)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 108
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(110, 215)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 107
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtFullName)
        Me.GroupBox3.Controls.Add(Me.radDefaultToFirstLastName)
        Me.GroupBox3.Controls.Add(Me.lblCustomerName)
        Me.GroupBox3.Controls.Add(Me.radDefaultToCompanyName)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 54)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(328, 121)
        Me.GroupBox3.TabIndex = 106
        Me.GroupBox3.TabStop = False
        '
        'txtFullName
        '
        Me.txtFullName.Location = New System.Drawing.Point(6, 87)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.ReadOnly = True
        Me.txtFullName.Size = New System.Drawing.Size(316, 20)
        Me.txtFullName.TabIndex = 103
        '
        'radDefaultToFirstLastName
        '
        Me.radDefaultToFirstLastName.AutoSize = True
        Me.radDefaultToFirstLastName.Checked = True
        Me.radDefaultToFirstLastName.Location = New System.Drawing.Point(6, 19)
        Me.radDefaultToFirstLastName.Name = "radDefaultToFirstLastName"
        Me.radDefaultToFirstLastName.Size = New System.Drawing.Size(70, 17)
        Me.radDefaultToFirstLastName.TabIndex = 99
        Me.radDefaultToFirstLastName.TabStop = True
        Me.radDefaultToFirstLastName.Text = "Individual"
        Me.radDefaultToFirstLastName.UseVisualStyleBackColor = True
        '
        'lblCustomerName
        '
        Me.lblCustomerName.AutoSize = True
        Me.lblCustomerName.Location = New System.Drawing.Point(3, 71)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(82, 13)
        Me.lblCustomerName.TabIndex = 104
        Me.lblCustomerName.Text = "Customer Name"
        '
        'radDefaultToCompanyName
        '
        Me.radDefaultToCompanyName.AutoSize = True
        Me.radDefaultToCompanyName.Location = New System.Drawing.Point(6, 42)
        Me.radDefaultToCompanyName.Name = "radDefaultToCompanyName"
        Me.radDefaultToCompanyName.Size = New System.Drawing.Size(69, 17)
        Me.radDefaultToCompanyName.TabIndex = 100
        Me.radDefaultToCompanyName.Text = "Company"
        Me.radDefaultToCompanyName.UseVisualStyleBackColor = True
        '
        'frmFullNameDefaults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(348, 273)
        Me.Controls.Add(Me.lblCustomerType)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "frmFullNameDefaults"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmFullNameDefaults"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCustomerType As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents radDefaultToFirstLastName As System.Windows.Forms.RadioButton
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents radDefaultToCompanyName As System.Windows.Forms.RadioButton
End Class
