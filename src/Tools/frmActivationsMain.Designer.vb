<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivationsMain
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
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnInstantActivation = New System.Windows.Forms.Button
        Me.btnManualActivation = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(136, 132)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 77
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnInstantActivation)
        Me.GroupBox1.Controls.Add(Me.btnManualActivation)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(235, 117)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        '
        'btnInstantActivation
        '
        Me.btnInstantActivation.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnInstantActivation.Image = My.Resources.Resources.process
        Me.btnInstantActivation.Location = New System.Drawing.Point(6, 19)
        Me.btnInstantActivation.Name = "btnInstantActivation"
        Me.btnInstantActivation.Size = New System.Drawing.Size(221, 41)
        Me.btnInstantActivation.TabIndex = 11
        Me.btnInstantActivation.Text = "Instant Activation"
        Me.btnInstantActivation.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInstantActivation.UseVisualStyleBackColor = True
        '
        'btnManualActivation
        '
        Me.btnManualActivation.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnManualActivation.Image = My.Resources.Resources.process
        Me.btnManualActivation.Location = New System.Drawing.Point(6, 66)
        Me.btnManualActivation.Name = "btnManualActivation"
        Me.btnManualActivation.Size = New System.Drawing.Size(221, 41)
        Me.btnManualActivation.TabIndex = 12
        Me.btnManualActivation.Text = "Manual Activation"
        Me.btnManualActivation.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnManualActivation.UseVisualStyleBackColor = True
        '
        'frmActivationsMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(261, 180)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmActivationsMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Software Activation"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnInstantActivation As System.Windows.Forms.Button
    Friend WithEvents btnManualActivation As System.Windows.Forms.Button
End Class
