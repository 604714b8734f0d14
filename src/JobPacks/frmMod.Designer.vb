<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMod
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
        Me.lblJobPackName = New System.Windows.Forms.Label()
        Me.txtJobPackName = New System.Windows.Forms.TextBox()
        Me.lblJobPackCode = New System.Windows.Forms.Label()
        Me.txtJobPackCode = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.btnContents = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblJobPackName
        '
        Me.lblJobPackName.AutoSize = True
        Me.lblJobPackName.Location = New System.Drawing.Point(12, 15)
        Me.lblJobPackName.Name = "lblJobPackName"
        Me.lblJobPackName.Size = New System.Drawing.Size(82, 13)
        Me.lblJobPackName.TabIndex = 0
        Me.lblJobPackName.Text = "Job Pack Name"
        '
        'txtJobPackName
        '
        Me.txtJobPackName.Location = New System.Drawing.Point(100, 12)
        Me.txtJobPackName.MaxLength = 50
        Me.txtJobPackName.Name = "txtJobPackName"
        Me.txtJobPackName.Size = New System.Drawing.Size(240, 20)
        Me.txtJobPackName.TabIndex = 1
        '
        'lblJobPackCode
        '
        Me.lblJobPackCode.AutoSize = True
        Me.lblJobPackCode.Location = New System.Drawing.Point(12, 41)
        Me.lblJobPackCode.Name = "lblJobPackCode"
        Me.lblJobPackCode.Size = New System.Drawing.Size(79, 13)
        Me.lblJobPackCode.TabIndex = 2
        Me.lblJobPackCode.Text = "Job Pack Code"
        '
        'txtJobPackCode
        '
        Me.txtJobPackCode.Location = New System.Drawing.Point(100, 38)
        Me.txtJobPackCode.MaxLength = 50
        Me.txtJobPackCode.Name = "txtJobPackCode"
        Me.txtJobPackCode.Size = New System.Drawing.Size(240, 20)
        Me.txtJobPackCode.TabIndex = 3
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(12, 67)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(35, 13)
        Me.lblNotes.TabIndex = 4
        Me.lblNotes.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(100, 64)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(240, 80)
        Me.txtNotes.TabIndex = 5
        '
        'btnContents
        '
        Me.btnContents.Location = New System.Drawing.Point(12, 154)
        Me.btnContents.Name = "btnContents"
        Me.btnContents.Size = New System.Drawing.Size(112, 41)
        Me.btnContents.TabIndex = 6
        Me.btnContents.Text = "Add/Edit Items"
        Me.btnContents.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(130, 154)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(102, 41)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(238, 154)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(102, 41)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(352, 207)
        Me.Controls.Add(Me.lblJobPackName)
        Me.Controls.Add(Me.txtJobPackName)
        Me.Controls.Add(Me.lblJobPackCode)
        Me.Controls.Add(Me.txtJobPackCode)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.btnContents)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Job Pack"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblJobPackName As System.Windows.Forms.Label
    Friend WithEvents txtJobPackName As System.Windows.Forms.TextBox
    Friend WithEvents lblJobPackCode As System.Windows.Forms.Label
    Friend WithEvents txtJobPackCode As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnContents As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

End Class
