<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduling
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
        Me.grpScheduling = New System.Windows.Forms.GroupBox
        Me.grpAppearance = New System.Windows.Forms.GroupBox
        Me.chkColorDayOff = New System.Windows.Forms.CheckBox
        Me.chkColorTimeOff = New System.Windows.Forms.CheckBox
        Me.chkGradientBackground = New System.Windows.Forms.CheckBox
        Me.chkRoundedCorners = New System.Windows.Forms.CheckBox
        Me.btnTimeOffColor = New System.Windows.Forms.Button
        Me.picTimeOffColor = New System.Windows.Forms.PictureBox
        Me.cmbWorkdayLength = New System.Windows.Forms.ComboBox
        Me.cmbWorkdayStartTime = New System.Windows.Forms.ComboBox
        Me.lblWorkdayStartTime = New System.Windows.Forms.Label
        Me.lblWorkdayLength = New System.Windows.Forms.Label
        Me.btnAppointmentReminderMessage = New System.Windows.Forms.Button
        Me.grpSchedulingProvider = New System.Windows.Forms.GroupBox
        Me.radProviderEmployee = New System.Windows.Forms.RadioButton
        Me.radProviderBayLocation = New System.Windows.Forms.RadioButton
        Me.chkUseEmployeeSchedule = New System.Windows.Forms.CheckBox
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.chkAutoSizeColumns = New System.Windows.Forms.CheckBox
        Me.grpScheduling.SuspendLayout()
        Me.grpAppearance.SuspendLayout()
        CType(Me.picTimeOffColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSchedulingProvider.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(96, 202)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 179
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(214, 202)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 180
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grpScheduling
        '
        Me.grpScheduling.Controls.Add(Me.chkAutoSizeColumns)
        Me.grpScheduling.Controls.Add(Me.grpAppearance)
        Me.grpScheduling.Controls.Add(Me.chkColorDayOff)
        Me.grpScheduling.Controls.Add(Me.btnTimeOffColor)
        Me.grpScheduling.Controls.Add(Me.chkColorTimeOff)
        Me.grpScheduling.Controls.Add(Me.picTimeOffColor)
        Me.grpScheduling.Controls.Add(Me.cmbWorkdayLength)
        Me.grpScheduling.Controls.Add(Me.cmbWorkdayStartTime)
        Me.grpScheduling.Controls.Add(Me.lblWorkdayStartTime)
        Me.grpScheduling.Controls.Add(Me.lblWorkdayLength)
        Me.grpScheduling.Location = New System.Drawing.Point(11, 9)
        Me.grpScheduling.Name = "grpScheduling"
        Me.grpScheduling.Size = New System.Drawing.Size(315, 187)
        Me.grpScheduling.TabIndex = 178
        Me.grpScheduling.TabStop = False
        Me.grpScheduling.Text = "Scheduling"
        '
        'grpAppearance
        '
        Me.grpAppearance.Controls.Add(Me.chkGradientBackground)
        Me.grpAppearance.Controls.Add(Me.chkRoundedCorners)
        Me.grpAppearance.Location = New System.Drawing.Point(14, 19)
        Me.grpAppearance.Name = "grpAppearance"
        Me.grpAppearance.Size = New System.Drawing.Size(279, 48)
        Me.grpAppearance.TabIndex = 156
        Me.grpAppearance.TabStop = False
        Me.grpAppearance.Text = "Appearance"
        '
        'chkColorDayOff
        '
        Me.chkColorDayOff.AutoSize = True
        Me.chkColorDayOff.Location = New System.Drawing.Point(282, 38)
        Me.chkColorDayOff.Name = "chkColorDayOff"
        Me.chkColorDayOff.Size = New System.Drawing.Size(89, 17)
        Me.chkColorDayOff.TabIndex = 106
        Me.chkColorDayOff.Text = "Color Day Off"
        Me.chkColorDayOff.UseVisualStyleBackColor = True
        Me.chkColorDayOff.Visible = False
        '
        'chkColorTimeOff
        '
        Me.chkColorTimeOff.AutoSize = True
        Me.chkColorTimeOff.Location = New System.Drawing.Point(282, 63)
        Me.chkColorTimeOff.Name = "chkColorTimeOff"
        Me.chkColorTimeOff.Size = New System.Drawing.Size(93, 17)
        Me.chkColorTimeOff.TabIndex = 107
        Me.chkColorTimeOff.Text = "Color Time Off"
        Me.chkColorTimeOff.UseVisualStyleBackColor = True
        Me.chkColorTimeOff.Visible = False
        '
        'chkGradientBackground
        '
        Me.chkGradientBackground.AutoSize = True
        Me.chkGradientBackground.Location = New System.Drawing.Point(131, 19)
        Me.chkGradientBackground.Name = "chkGradientBackground"
        Me.chkGradientBackground.Size = New System.Drawing.Size(127, 17)
        Me.chkGradientBackground.TabIndex = 105
        Me.chkGradientBackground.Text = "Gradient Background"
        Me.chkGradientBackground.UseVisualStyleBackColor = True
        '
        'chkRoundedCorners
        '
        Me.chkRoundedCorners.AutoSize = True
        Me.chkRoundedCorners.Location = New System.Drawing.Point(17, 19)
        Me.chkRoundedCorners.Name = "chkRoundedCorners"
        Me.chkRoundedCorners.Size = New System.Drawing.Size(109, 17)
        Me.chkRoundedCorners.TabIndex = 104
        Me.chkRoundedCorners.Text = "Rounded Corners"
        Me.chkRoundedCorners.UseVisualStyleBackColor = True
        '
        'btnTimeOffColor
        '
        Me.btnTimeOffColor.Enabled = False
        Me.btnTimeOffColor.Location = New System.Drawing.Point(14, 73)
        Me.btnTimeOffColor.Name = "btnTimeOffColor"
        Me.btnTimeOffColor.Size = New System.Drawing.Size(136, 48)
        Me.btnTimeOffColor.TabIndex = 165
        Me.btnTimeOffColor.Text = "Time Off Color"
        Me.btnTimeOffColor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTimeOffColor.UseVisualStyleBackColor = True
        '
        'picTimeOffColor
        '
        Me.picTimeOffColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picTimeOffColor.Enabled = False
        Me.picTimeOffColor.Location = New System.Drawing.Point(156, 73)
        Me.picTimeOffColor.Name = "picTimeOffColor"
        Me.picTimeOffColor.Size = New System.Drawing.Size(134, 48)
        Me.picTimeOffColor.TabIndex = 166
        Me.picTimeOffColor.TabStop = False
        '
        'cmbWorkdayLength
        '
        Me.cmbWorkdayLength.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbWorkdayLength.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbWorkdayLength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWorkdayLength.FormattingEnabled = True
        Me.cmbWorkdayLength.Location = New System.Drawing.Point(164, 149)
        Me.cmbWorkdayLength.Name = "cmbWorkdayLength"
        Me.cmbWorkdayLength.Size = New System.Drawing.Size(61, 21)
        Me.cmbWorkdayLength.TabIndex = 170
        '
        'cmbWorkdayStartTime
        '
        Me.cmbWorkdayStartTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbWorkdayStartTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbWorkdayStartTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWorkdayStartTime.FormattingEnabled = True
        Me.cmbWorkdayStartTime.Location = New System.Drawing.Point(14, 149)
        Me.cmbWorkdayStartTime.Name = "cmbWorkdayStartTime"
        Me.cmbWorkdayStartTime.Size = New System.Drawing.Size(112, 21)
        Me.cmbWorkdayStartTime.TabIndex = 169
        '
        'lblWorkdayStartTime
        '
        Me.lblWorkdayStartTime.AutoSize = True
        Me.lblWorkdayStartTime.Location = New System.Drawing.Point(14, 133)
        Me.lblWorkdayStartTime.Name = "lblWorkdayStartTime"
        Me.lblWorkdayStartTime.Size = New System.Drawing.Size(101, 13)
        Me.lblWorkdayStartTime.TabIndex = 167
        Me.lblWorkdayStartTime.Text = "Workday Start Time"
        '
        'lblWorkdayLength
        '
        Me.lblWorkdayLength.AutoSize = True
        Me.lblWorkdayLength.Location = New System.Drawing.Point(161, 133)
        Me.lblWorkdayLength.Name = "lblWorkdayLength"
        Me.lblWorkdayLength.Size = New System.Drawing.Size(111, 13)
        Me.lblWorkdayLength.TabIndex = 168
        Me.lblWorkdayLength.Text = "Workday Length (Hrs)"
        '
        'btnAppointmentReminderMessage
        '
        Me.btnAppointmentReminderMessage.Location = New System.Drawing.Point(268, 168)
        Me.btnAppointmentReminderMessage.Name = "btnAppointmentReminderMessage"
        Me.btnAppointmentReminderMessage.Size = New System.Drawing.Size(136, 48)
        Me.btnAppointmentReminderMessage.TabIndex = 174
        Me.btnAppointmentReminderMessage.Text = "Appt Reminder Message"
        Me.btnAppointmentReminderMessage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAppointmentReminderMessage.UseVisualStyleBackColor = True
        Me.btnAppointmentReminderMessage.Visible = False
        '
        'grpSchedulingProvider
        '
        Me.grpSchedulingProvider.Controls.Add(Me.radProviderEmployee)
        Me.grpSchedulingProvider.Controls.Add(Me.radProviderBayLocation)
        Me.grpSchedulingProvider.Controls.Add(Me.chkUseEmployeeSchedule)
        Me.grpSchedulingProvider.Location = New System.Drawing.Point(11, 202)
        Me.grpSchedulingProvider.Name = "grpSchedulingProvider"
        Me.grpSchedulingProvider.Size = New System.Drawing.Size(200, 94)
        Me.grpSchedulingProvider.TabIndex = 173
        Me.grpSchedulingProvider.TabStop = False
        Me.grpSchedulingProvider.Text = "Scheduling Provider"
        Me.grpSchedulingProvider.Visible = False
        '
        'radProviderEmployee
        '
        Me.radProviderEmployee.AutoSize = True
        Me.radProviderEmployee.Enabled = False
        Me.radProviderEmployee.Location = New System.Drawing.Point(9, 42)
        Me.radProviderEmployee.Name = "radProviderEmployee"
        Me.radProviderEmployee.Size = New System.Drawing.Size(71, 17)
        Me.radProviderEmployee.TabIndex = 1
        Me.radProviderEmployee.Text = "Employee"
        Me.radProviderEmployee.UseVisualStyleBackColor = True
        '
        'radProviderBayLocation
        '
        Me.radProviderBayLocation.AutoSize = True
        Me.radProviderBayLocation.Checked = True
        Me.radProviderBayLocation.Location = New System.Drawing.Point(9, 19)
        Me.radProviderBayLocation.Name = "radProviderBayLocation"
        Me.radProviderBayLocation.Size = New System.Drawing.Size(89, 17)
        Me.radProviderBayLocation.TabIndex = 0
        Me.radProviderBayLocation.TabStop = True
        Me.radProviderBayLocation.Text = "Bay/Location"
        Me.radProviderBayLocation.UseVisualStyleBackColor = True
        '
        'chkUseEmployeeSchedule
        '
        Me.chkUseEmployeeSchedule.AutoSize = True
        Me.chkUseEmployeeSchedule.Enabled = False
        Me.chkUseEmployeeSchedule.Location = New System.Drawing.Point(9, 65)
        Me.chkUseEmployeeSchedule.Name = "chkUseEmployeeSchedule"
        Me.chkUseEmployeeSchedule.Size = New System.Drawing.Size(150, 17)
        Me.chkUseEmployeeSchedule.TabIndex = 171
        Me.chkUseEmployeeSchedule.Text = "Use Employee Scheduling"
        Me.chkUseEmployeeSchedule.UseVisualStyleBackColor = True
        '
        'chkAutoSizeColumns
        '
        Me.chkAutoSizeColumns.AutoSize = True
        Me.chkAutoSizeColumns.Location = New System.Drawing.Point(270, 86)
        Me.chkAutoSizeColumns.Name = "chkAutoSizeColumns"
        Me.chkAutoSizeColumns.Size = New System.Drawing.Size(114, 17)
        Me.chkAutoSizeColumns.TabIndex = 108
        Me.chkAutoSizeColumns.Text = "Auto Size Columns"
        Me.chkAutoSizeColumns.UseVisualStyleBackColor = True
        Me.chkAutoSizeColumns.Visible = False
        '
        'frmScheduling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 249)
        Me.Controls.Add(Me.btnAppointmentReminderMessage)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpSchedulingProvider)
        Me.Controls.Add(Me.grpScheduling)
        Me.Name = "frmScheduling"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scheduling Settings"
        Me.grpScheduling.ResumeLayout(False)
        Me.grpScheduling.PerformLayout()
        Me.grpAppearance.ResumeLayout(False)
        Me.grpAppearance.PerformLayout()
        CType(Me.picTimeOffColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSchedulingProvider.ResumeLayout(False)
        Me.grpSchedulingProvider.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpScheduling As System.Windows.Forms.GroupBox
    Friend WithEvents btnAppointmentReminderMessage As System.Windows.Forms.Button
    Friend WithEvents grpAppearance As System.Windows.Forms.GroupBox
    Friend WithEvents chkGradientBackground As System.Windows.Forms.CheckBox
    Friend WithEvents chkRoundedCorners As System.Windows.Forms.CheckBox
    Friend WithEvents grpSchedulingProvider As System.Windows.Forms.GroupBox
    Friend WithEvents radProviderEmployee As System.Windows.Forms.RadioButton
    Friend WithEvents radProviderBayLocation As System.Windows.Forms.RadioButton
    Friend WithEvents chkUseEmployeeSchedule As System.Windows.Forms.CheckBox
    Friend WithEvents btnTimeOffColor As System.Windows.Forms.Button
    Friend WithEvents picTimeOffColor As System.Windows.Forms.PictureBox
    Friend WithEvents cmbWorkdayLength As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWorkdayStartTime As System.Windows.Forms.ComboBox
    Friend WithEvents lblWorkdayStartTime As System.Windows.Forms.Label
    Friend WithEvents lblWorkdayLength As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents chkColorDayOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkColorTimeOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoSizeColumns As System.Windows.Forms.CheckBox
End Class
