<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivationMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivationMain))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnInstantActivation = New System.Windows.Forms.Button()
        Me.btnManualActivation = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(136, 198)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 77
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblMsg)
        Me.GroupBox1.Controls.Add(Me.btnInstantActivation)
        Me.GroupBox1.Controls.Add(Me.btnManualActivation)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(235, 179)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(7, 20)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(220, 50)
        Me.lblMsg.TabIndex = 13
        Me.lblMsg.Text = "Label1"
        Me.lblMsg.Visible = False
        '
        'btnInstantActivation
        '
        Me.btnInstantActivation.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnInstantActivation.Enabled = False
        Me.btnInstantActivation.Image = CType(resources.GetObject("btnInstantActivation.Image"), System.Drawing.Image)
        Me.btnInstantActivation.Location = New System.Drawing.Point(6, 73)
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
        Me.btnManualActivation.Image = CType(resources.GetObject("btnManualActivation.Image"), System.Drawing.Image)
        Me.btnManualActivation.Location = New System.Drawing.Point(6, 120)
        Me.btnManualActivation.Name = "btnManualActivation"
        Me.btnManualActivation.Size = New System.Drawing.Size(221, 41)
        Me.btnManualActivation.TabIndex = 12
        Me.btnManualActivation.Text = "Manual Activation"
        Me.btnManualActivation.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnManualActivation.UseVisualStyleBackColor = True
        '
        'frmActivationMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(261, 248)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmActivationMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activation"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnInstantActivation As System.Windows.Forms.Button
    Friend WithEvents btnManualActivation As System.Windows.Forms.Button
End Class
