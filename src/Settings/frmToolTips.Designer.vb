<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmToolTips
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
        Me.btnEnableAllToolTips = New System.Windows.Forms.Button
        Me.btnDisableAllToolTips = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnEnableAllToolTips)
        Me.GroupBox1.Controls.Add(Me.btnDisableAllToolTips)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 118)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        '
        'btnEnableAllToolTips
        '
        Me.btnEnableAllToolTips.Image = My.Resources.Resources.ok
        Me.btnEnableAllToolTips.Location = New System.Drawing.Point(6, 66)
        Me.btnEnableAllToolTips.Name = "btnEnableAllToolTips"
        Me.btnEnableAllToolTips.Size = New System.Drawing.Size(217, 41)
        Me.btnEnableAllToolTips.TabIndex = 44
        Me.btnEnableAllToolTips.Text = "Enable All ToolTips"
        Me.btnEnableAllToolTips.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEnableAllToolTips.UseVisualStyleBackColor = True
        '
        'btnDisableAllToolTips
        '
        Me.btnDisableAllToolTips.Image = My.Resources.Resources._1001_cancel
        Me.btnDisableAllToolTips.Location = New System.Drawing.Point(6, 19)
        Me.btnDisableAllToolTips.Name = "btnDisableAllToolTips"
        Me.btnDisableAllToolTips.Size = New System.Drawing.Size(217, 41)
        Me.btnDisableAllToolTips.TabIndex = 43
        Me.btnDisableAllToolTips.Text = "Disable All ToolTips"
        Me.btnDisableAllToolTips.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDisableAllToolTips.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(132, 136)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 44
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmToolTips
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(256, 185)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmToolTips"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ToolTips"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDisableAllToolTips As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnEnableAllToolTips As System.Windows.Forms.Button
End Class
