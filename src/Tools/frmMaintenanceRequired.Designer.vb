<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaintenanceRequired
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtMaintenanceRequired = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtMaintenanceRequired
        '
        Me.txtMaintenanceRequired.Location = New System.Drawing.Point(12, 12)
        Me.txtMaintenanceRequired.Multiline = True
        Me.txtMaintenanceRequired.Name = "txtMaintenanceRequired"
        Me.txtMaintenanceRequired.ReadOnly = True
        Me.txtMaintenanceRequired.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMaintenanceRequired.Size = New System.Drawing.Size(368, 250)
        Me.txtMaintenanceRequired.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(268, 268)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMaintenanceRequired
        '
        Me.ClientSize = New System.Drawing.Size(392, 321)
        Me.Controls.Add(Me.txtMaintenanceRequired)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaintenanceRequired"
        Me.Text = "Maintenance Required"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents txtMaintenanceRequired As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
