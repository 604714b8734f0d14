<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEquipmentInDueDone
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
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtDoneTime = New System.Windows.Forms.DateTimePicker
        Me.dtDoneDate = New System.Windows.Forms.DateTimePicker
        Me.lblDone = New System.Windows.Forms.Label
        Me.dtDueTime = New System.Windows.Forms.DateTimePicker
        Me.dtDueDate = New System.Windows.Forms.DateTimePicker
        Me.lblDue = New System.Windows.Forms.Label
        Me.dtInTime = New System.Windows.Forms.DateTimePicker
        Me.dtInDate = New System.Windows.Forms.DateTimePicker
        Me.lblIn = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(60, 149)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 15
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(178, 149)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblTime)
        Me.GroupBox1.Controls.Add(Me.lblDate)
        Me.GroupBox1.Controls.Add(Me.dtDoneTime)
        Me.GroupBox1.Controls.Add(Me.dtDoneDate)
        Me.GroupBox1.Controls.Add(Me.lblDone)
        Me.GroupBox1.Controls.Add(Me.dtDueTime)
        Me.GroupBox1.Controls.Add(Me.dtDueDate)
        Me.GroupBox1.Controls.Add(Me.lblDue)
        Me.GroupBox1.Controls.Add(Me.dtInTime)
        Me.GroupBox1.Controls.Add(Me.dtInDate)
        Me.GroupBox1.Controls.Add(Me.lblIn)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(279, 132)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Location = New System.Drawing.Point(157, 25)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(30, 13)
        Me.lblTime.TabIndex = 10
        Me.lblTime.Text = "Time"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(49, 25)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(30, 13)
        Me.lblDate.TabIndex = 9
        Me.lblDate.Text = "Date"
        '
        'dtDoneTime
        '
        Me.dtDoneTime.CustomFormat = "hh:mm tt"
        Me.dtDoneTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDoneTime.Location = New System.Drawing.Point(160, 93)
        Me.dtDoneTime.Name = "dtDoneTime"
        Me.dtDoneTime.ShowUpDown = True
        Me.dtDoneTime.Size = New System.Drawing.Size(102, 20)
        Me.dtDoneTime.TabIndex = 8
        '
        'dtDoneDate
        '
        Me.dtDoneDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDoneDate.Location = New System.Drawing.Point(52, 93)
        Me.dtDoneDate.Name = "dtDoneDate"
        Me.dtDoneDate.Size = New System.Drawing.Size(102, 20)
        Me.dtDoneDate.TabIndex = 7
        '
        'lblDone
        '
        Me.lblDone.AutoSize = True
        Me.lblDone.Location = New System.Drawing.Point(6, 99)
        Me.lblDone.Name = "lblDone"
        Me.lblDone.Size = New System.Drawing.Size(33, 13)
        Me.lblDone.TabIndex = 6
        Me.lblDone.Text = "Done"
        '
        'dtDueTime
        '
        Me.dtDueTime.CustomFormat = "hh:mm tt"
        Me.dtDueTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDueTime.Location = New System.Drawing.Point(160, 67)
        Me.dtDueTime.Name = "dtDueTime"
        Me.dtDueTime.ShowUpDown = True
        Me.dtDueTime.Size = New System.Drawing.Size(102, 20)
        Me.dtDueTime.TabIndex = 5
        '
        'dtDueDate
        '
        Me.dtDueDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDueDate.Location = New System.Drawing.Point(52, 67)
        Me.dtDueDate.Name = "dtDueDate"
        Me.dtDueDate.Size = New System.Drawing.Size(102, 20)
        Me.dtDueDate.TabIndex = 4
        '
        'lblDue
        '
        Me.lblDue.AutoSize = True
        Me.lblDue.Location = New System.Drawing.Point(6, 73)
        Me.lblDue.Name = "lblDue"
        Me.lblDue.Size = New System.Drawing.Size(27, 13)
        Me.lblDue.TabIndex = 3
        Me.lblDue.Text = "Due"
        '
        'dtInTime
        '
        Me.dtInTime.CustomFormat = "hh:mm tt"
        Me.dtInTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtInTime.Location = New System.Drawing.Point(160, 41)
        Me.dtInTime.Name = "dtInTime"
        Me.dtInTime.ShowUpDown = True
        Me.dtInTime.Size = New System.Drawing.Size(102, 20)
        Me.dtInTime.TabIndex = 2
        '
        'dtInDate
        '
        Me.dtInDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInDate.Location = New System.Drawing.Point(52, 41)
        Me.dtInDate.Name = "dtInDate"
        Me.dtInDate.Size = New System.Drawing.Size(102, 20)
        Me.dtInDate.TabIndex = 1
        '
        'lblIn
        '
        Me.lblIn.AutoSize = True
        Me.lblIn.Location = New System.Drawing.Point(6, 48)
        Me.lblIn.Name = "lblIn"
        Me.lblIn.Size = New System.Drawing.Size(16, 13)
        Me.lblIn.TabIndex = 0
        Me.lblIn.Text = "In"
        '
        'frmEquipmentInDueDone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(301, 200)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmEquipmentInDueDone"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "In/Due/Done"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtDoneTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDoneDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDone As System.Windows.Forms.Label
    Friend WithEvents dtDueTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDue As System.Windows.Forms.Label
    Friend WithEvents dtInTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtInDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblIn As System.Windows.Forms.Label
End Class
