<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartLocations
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
        Me.grpPartLocations = New System.Windows.Forms.GroupBox
        Me.txtPartLoc6 = New System.Windows.Forms.TextBox
        Me.lblPartLoc6 = New System.Windows.Forms.Label
        Me.txtPartLoc10 = New System.Windows.Forms.TextBox
        Me.lblPartLoc10 = New System.Windows.Forms.Label
        Me.txtPartLoc9 = New System.Windows.Forms.TextBox
        Me.lblPartLoc9 = New System.Windows.Forms.Label
        Me.txtPartLoc8 = New System.Windows.Forms.TextBox
        Me.lblPartLoc8 = New System.Windows.Forms.Label
        Me.txtPartLoc7 = New System.Windows.Forms.TextBox
        Me.lblPartLoc7 = New System.Windows.Forms.Label
        Me.txtPartLoc5 = New System.Windows.Forms.TextBox
        Me.lblPartLoc5 = New System.Windows.Forms.Label
        Me.txtPartLoc4 = New System.Windows.Forms.TextBox
        Me.lblPartLoc4 = New System.Windows.Forms.Label
        Me.txtPartLoc3 = New System.Windows.Forms.TextBox
        Me.lblPartLoc3 = New System.Windows.Forms.Label
        Me.txtPartLoc2 = New System.Windows.Forms.TextBox
        Me.lblPartLoc2 = New System.Windows.Forms.Label
        Me.txtPartLoc1 = New System.Windows.Forms.TextBox
        Me.lblPartLoc1 = New System.Windows.Forms.Label
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpPartLocations.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPartLocations
        '
        Me.grpPartLocations.Controls.Add(Me.txtPartLoc6)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc6)
        Me.grpPartLocations.Controls.Add(Me.txtPartLoc10)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc10)
        Me.grpPartLocations.Controls.Add(Me.txtPartLoc9)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc9)
        Me.grpPartLocations.Controls.Add(Me.txtPartLoc8)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc8)
        Me.grpPartLocations.Controls.Add(Me.txtPartLoc7)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc7)
        Me.grpPartLocations.Controls.Add(Me.txtPartLoc5)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc5)
        Me.grpPartLocations.Controls.Add(Me.txtPartLoc4)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc4)
        Me.grpPartLocations.Controls.Add(Me.txtPartLoc3)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc3)
        Me.grpPartLocations.Controls.Add(Me.txtPartLoc2)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc2)
        Me.grpPartLocations.Controls.Add(Me.txtPartLoc1)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc1)
        Me.grpPartLocations.Location = New System.Drawing.Point(12, 3)
        Me.grpPartLocations.Name = "grpPartLocations"
        Me.grpPartLocations.Size = New System.Drawing.Size(198, 247)
        Me.grpPartLocations.TabIndex = 26
        Me.grpPartLocations.TabStop = False
        '
        'txtPartLoc6
        '
        Me.txtPartLoc6.Location = New System.Drawing.Point(99, 30)
        Me.txtPartLoc6.Name = "txtPartLoc6"
        Me.txtPartLoc6.Size = New System.Drawing.Size(83, 20)
        Me.txtPartLoc6.TabIndex = 5
        '
        'lblPartLoc6
        '
        Me.lblPartLoc6.AutoSize = True
        Me.lblPartLoc6.Location = New System.Drawing.Point(96, 14)
        Me.lblPartLoc6.Name = "lblPartLoc6"
        Me.lblPartLoc6.Size = New System.Drawing.Size(56, 13)
        Me.lblPartLoc6.TabIndex = 115
        Me.lblPartLoc6.Text = "Part Loc 6"
        '
        'txtPartLoc10
        '
        Me.txtPartLoc10.Location = New System.Drawing.Point(99, 213)
        Me.txtPartLoc10.Name = "txtPartLoc10"
        Me.txtPartLoc10.Size = New System.Drawing.Size(83, 20)
        Me.txtPartLoc10.TabIndex = 9
        '
        'lblPartLoc10
        '
        Me.lblPartLoc10.AutoSize = True
        Me.lblPartLoc10.Location = New System.Drawing.Point(96, 197)
        Me.lblPartLoc10.Name = "lblPartLoc10"
        Me.lblPartLoc10.Size = New System.Drawing.Size(62, 13)
        Me.lblPartLoc10.TabIndex = 113
        Me.lblPartLoc10.Text = "Part Loc 10"
        '
        'txtPartLoc9
        '
        Me.txtPartLoc9.Location = New System.Drawing.Point(99, 171)
        Me.txtPartLoc9.Name = "txtPartLoc9"
        Me.txtPartLoc9.Size = New System.Drawing.Size(83, 20)
        Me.txtPartLoc9.TabIndex = 8
        '
        'lblPartLoc9
        '
        Me.lblPartLoc9.AutoSize = True
        Me.lblPartLoc9.Location = New System.Drawing.Point(96, 155)
        Me.lblPartLoc9.Name = "lblPartLoc9"
        Me.lblPartLoc9.Size = New System.Drawing.Size(56, 13)
        Me.lblPartLoc9.TabIndex = 111
        Me.lblPartLoc9.Text = "Part Loc 9"
        '
        'txtPartLoc8
        '
        Me.txtPartLoc8.Location = New System.Drawing.Point(99, 126)
        Me.txtPartLoc8.Name = "txtPartLoc8"
        Me.txtPartLoc8.Size = New System.Drawing.Size(83, 20)
        Me.txtPartLoc8.TabIndex = 7
        '
        'lblPartLoc8
        '
        Me.lblPartLoc8.AutoSize = True
        Me.lblPartLoc8.Location = New System.Drawing.Point(96, 110)
        Me.lblPartLoc8.Name = "lblPartLoc8"
        Me.lblPartLoc8.Size = New System.Drawing.Size(56, 13)
        Me.lblPartLoc8.TabIndex = 110
        Me.lblPartLoc8.Text = "Part Loc 8"
        '
        'txtPartLoc7
        '
        Me.txtPartLoc7.Location = New System.Drawing.Point(99, 75)
        Me.txtPartLoc7.Name = "txtPartLoc7"
        Me.txtPartLoc7.Size = New System.Drawing.Size(83, 20)
        Me.txtPartLoc7.TabIndex = 6
        '
        'lblPartLoc7
        '
        Me.lblPartLoc7.AutoSize = True
        Me.lblPartLoc7.Location = New System.Drawing.Point(96, 59)
        Me.lblPartLoc7.Name = "lblPartLoc7"
        Me.lblPartLoc7.Size = New System.Drawing.Size(56, 13)
        Me.lblPartLoc7.TabIndex = 109
        Me.lblPartLoc7.Text = "Part Loc 7"
        '
        'txtPartLoc5
        '
        Me.txtPartLoc5.Location = New System.Drawing.Point(7, 213)
        Me.txtPartLoc5.Name = "txtPartLoc5"
        Me.txtPartLoc5.Size = New System.Drawing.Size(83, 20)
        Me.txtPartLoc5.TabIndex = 4
        '
        'lblPartLoc5
        '
        Me.lblPartLoc5.AutoSize = True
        Me.lblPartLoc5.Location = New System.Drawing.Point(4, 197)
        Me.lblPartLoc5.Name = "lblPartLoc5"
        Me.lblPartLoc5.Size = New System.Drawing.Size(56, 13)
        Me.lblPartLoc5.TabIndex = 104
        Me.lblPartLoc5.Text = "Part Loc 5"
        '
        'txtPartLoc4
        '
        Me.txtPartLoc4.Location = New System.Drawing.Point(7, 171)
        Me.txtPartLoc4.Name = "txtPartLoc4"
        Me.txtPartLoc4.Size = New System.Drawing.Size(83, 20)
        Me.txtPartLoc4.TabIndex = 3
        '
        'lblPartLoc4
        '
        Me.lblPartLoc4.AutoSize = True
        Me.lblPartLoc4.Location = New System.Drawing.Point(4, 155)
        Me.lblPartLoc4.Name = "lblPartLoc4"
        Me.lblPartLoc4.Size = New System.Drawing.Size(56, 13)
        Me.lblPartLoc4.TabIndex = 102
        Me.lblPartLoc4.Text = "Part Loc 4"
        '
        'txtPartLoc3
        '
        Me.txtPartLoc3.Location = New System.Drawing.Point(7, 126)
        Me.txtPartLoc3.Name = "txtPartLoc3"
        Me.txtPartLoc3.Size = New System.Drawing.Size(83, 20)
        Me.txtPartLoc3.TabIndex = 2
        '
        'lblPartLoc3
        '
        Me.lblPartLoc3.AutoSize = True
        Me.lblPartLoc3.Location = New System.Drawing.Point(4, 110)
        Me.lblPartLoc3.Name = "lblPartLoc3"
        Me.lblPartLoc3.Size = New System.Drawing.Size(56, 13)
        Me.lblPartLoc3.TabIndex = 100
        Me.lblPartLoc3.Text = "Part Loc 3"
        '
        'txtPartLoc2
        '
        Me.txtPartLoc2.Location = New System.Drawing.Point(7, 75)
        Me.txtPartLoc2.Name = "txtPartLoc2"
        Me.txtPartLoc2.Size = New System.Drawing.Size(83, 20)
        Me.txtPartLoc2.TabIndex = 1
        '
        'lblPartLoc2
        '
        Me.lblPartLoc2.AutoSize = True
        Me.lblPartLoc2.Location = New System.Drawing.Point(4, 59)
        Me.lblPartLoc2.Name = "lblPartLoc2"
        Me.lblPartLoc2.Size = New System.Drawing.Size(56, 13)
        Me.lblPartLoc2.TabIndex = 98
        Me.lblPartLoc2.Text = "Part Loc 2"
        '
        'txtPartLoc1
        '
        Me.txtPartLoc1.Location = New System.Drawing.Point(6, 30)
        Me.txtPartLoc1.Name = "txtPartLoc1"
        Me.txtPartLoc1.Size = New System.Drawing.Size(83, 20)
        Me.txtPartLoc1.TabIndex = 0
        '
        'lblPartLoc1
        '
        Me.lblPartLoc1.AutoSize = True
        Me.lblPartLoc1.ForeColor = System.Drawing.Color.Red
        Me.lblPartLoc1.Location = New System.Drawing.Point(3, 14)
        Me.lblPartLoc1.Name = "lblPartLoc1"
        Me.lblPartLoc1.Size = New System.Drawing.Size(56, 13)
        Me.lblPartLoc1.TabIndex = 96
        Me.lblPartLoc1.Text = "Part Loc 1"
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(12, 256)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(100, 41)
        Me.btnSaveAndClose.TabIndex = 10
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(118, 256)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(92, 41)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmPartLocations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(223, 309)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpPartLocations)
        Me.Name = "frmPartLocations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Part Locations"
        Me.grpPartLocations.ResumeLayout(False)
        Me.grpPartLocations.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpPartLocations As System.Windows.Forms.GroupBox
    Friend WithEvents txtPartLoc6 As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc6 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc10 As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc10 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc9 As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc9 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc8 As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc8 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc7 As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc7 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc5 As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc5 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc4 As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc4 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc3 As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc3 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc2 As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc2 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc1 As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc1 As System.Windows.Forms.Label
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
