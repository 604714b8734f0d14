<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimeClockPayroll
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
        Me.radRound30Minutes = New System.Windows.Forms.RadioButton
        Me.radRound15Minutes = New System.Windows.Forms.RadioButton
        Me.radNoRounding = New System.Windows.Forms.RadioButton
        Me.chkAllowViewPrintHours = New System.Windows.Forms.CheckBox
        Me.grpEmployeeLogin = New System.Windows.Forms.GroupBox
        Me.radUsePIN = New System.Windows.Forms.RadioButton
        Me.radUseSSN = New System.Windows.Forms.RadioButton
        Me.chkRequireEmployeeLogin = New System.Windows.Forms.CheckBox
        Me.grpOvertime = New System.Windows.Forms.GroupBox
        Me.lblPayPeriod = New System.Windows.Forms.Label
        Me.lblHours = New System.Windows.Forms.Label
        Me.txtDailyOvertimeHours = New System.Windows.Forms.TextBox
        Me.txtPayPeriodOvertimeHours = New System.Windows.Forms.TextBox
        Me.radDailyOvertime = New System.Windows.Forms.RadioButton
        Me.radPayPeriodOvertime = New System.Windows.Forms.RadioButton
        Me.cmbPayPeriodType = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.grpEmployeeLogin.SuspendLayout()
        Me.grpOvertime.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = Global.Settings.My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(75, 320)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 80
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = Global.Settings.My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(193, 320)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 81
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radRound30Minutes)
        Me.GroupBox1.Controls.Add(Me.radRound15Minutes)
        Me.GroupBox1.Controls.Add(Me.radNoRounding)
        Me.GroupBox1.Controls.Add(Me.chkAllowViewPrintHours)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 180)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(294, 134)
        Me.GroupBox1.TabIndex = 79
        Me.GroupBox1.TabStop = False
        '
        'radRound30Minutes
        '
        Me.radRound30Minutes.AutoSize = True
        Me.radRound30Minutes.Location = New System.Drawing.Point(9, 99)
        Me.radRound30Minutes.Name = "radRound30Minutes"
        Me.radRound30Minutes.Size = New System.Drawing.Size(124, 17)
        Me.radRound30Minutes.TabIndex = 29
        Me.radRound30Minutes.Text = "Round to 30 Minutes"
        Me.radRound30Minutes.UseVisualStyleBackColor = True
        '
        'radRound15Minutes
        '
        Me.radRound15Minutes.AutoSize = True
        Me.radRound15Minutes.Location = New System.Drawing.Point(9, 76)
        Me.radRound15Minutes.Name = "radRound15Minutes"
        Me.radRound15Minutes.Size = New System.Drawing.Size(124, 17)
        Me.radRound15Minutes.TabIndex = 28
        Me.radRound15Minutes.Text = "Round to 15 Minutes"
        Me.radRound15Minutes.UseVisualStyleBackColor = True
        '
        'radNoRounding
        '
        Me.radNoRounding.AutoSize = True
        Me.radNoRounding.Checked = True
        Me.radNoRounding.Location = New System.Drawing.Point(9, 54)
        Me.radNoRounding.Name = "radNoRounding"
        Me.radNoRounding.Size = New System.Drawing.Size(88, 17)
        Me.radNoRounding.TabIndex = 27
        Me.radNoRounding.TabStop = True
        Me.radNoRounding.Text = "No Rounding"
        Me.radNoRounding.UseVisualStyleBackColor = True
        '
        'chkAllowViewPrintHours
        '
        Me.chkAllowViewPrintHours.AutoSize = True
        Me.chkAllowViewPrintHours.Location = New System.Drawing.Point(9, 19)
        Me.chkAllowViewPrintHours.Name = "chkAllowViewPrintHours"
        Me.chkAllowViewPrintHours.Size = New System.Drawing.Size(221, 17)
        Me.chkAllowViewPrintHours.TabIndex = 26
        Me.chkAllowViewPrintHours.Text = "Allow Employees to View/Print their hours"
        Me.chkAllowViewPrintHours.UseVisualStyleBackColor = True
        '
        'grpEmployeeLogin
        '
        Me.grpEmployeeLogin.Controls.Add(Me.radUsePIN)
        Me.grpEmployeeLogin.Controls.Add(Me.radUseSSN)
        Me.grpEmployeeLogin.Controls.Add(Me.chkRequireEmployeeLogin)
        Me.grpEmployeeLogin.Location = New System.Drawing.Point(9, 112)
        Me.grpEmployeeLogin.Name = "grpEmployeeLogin"
        Me.grpEmployeeLogin.Size = New System.Drawing.Size(294, 62)
        Me.grpEmployeeLogin.TabIndex = 78
        Me.grpEmployeeLogin.TabStop = False
        Me.grpEmployeeLogin.Text = "Employee Login"
        '
        'radUsePIN
        '
        Me.radUsePIN.AutoSize = True
        Me.radUsePIN.Location = New System.Drawing.Point(131, 42)
        Me.radUsePIN.Name = "radUsePIN"
        Me.radUsePIN.Size = New System.Drawing.Size(65, 17)
        Me.radUsePIN.TabIndex = 16
        Me.radUsePIN.Text = "Use PIN"
        Me.radUsePIN.UseVisualStyleBackColor = True
        '
        'radUseSSN
        '
        Me.radUseSSN.AutoSize = True
        Me.radUseSSN.Checked = True
        Me.radUseSSN.Location = New System.Drawing.Point(131, 19)
        Me.radUseSSN.Name = "radUseSSN"
        Me.radUseSSN.Size = New System.Drawing.Size(69, 17)
        Me.radUseSSN.TabIndex = 15
        Me.radUseSSN.TabStop = True
        Me.radUseSSN.Text = "Use SSN"
        Me.radUseSSN.UseVisualStyleBackColor = True
        '
        'chkRequireEmployeeLogin
        '
        Me.chkRequireEmployeeLogin.Location = New System.Drawing.Point(6, 19)
        Me.chkRequireEmployeeLogin.Name = "chkRequireEmployeeLogin"
        Me.chkRequireEmployeeLogin.Size = New System.Drawing.Size(124, 37)
        Me.chkRequireEmployeeLogin.TabIndex = 14
        Me.chkRequireEmployeeLogin.Text = "Require Employee Login"
        Me.chkRequireEmployeeLogin.UseVisualStyleBackColor = True
        '
        'grpOvertime
        '
        Me.grpOvertime.Controls.Add(Me.lblPayPeriod)
        Me.grpOvertime.Controls.Add(Me.lblHours)
        Me.grpOvertime.Controls.Add(Me.txtDailyOvertimeHours)
        Me.grpOvertime.Controls.Add(Me.txtPayPeriodOvertimeHours)
        Me.grpOvertime.Controls.Add(Me.radDailyOvertime)
        Me.grpOvertime.Controls.Add(Me.radPayPeriodOvertime)
        Me.grpOvertime.Controls.Add(Me.cmbPayPeriodType)
        Me.grpOvertime.Location = New System.Drawing.Point(9, 11)
        Me.grpOvertime.Name = "grpOvertime"
        Me.grpOvertime.Size = New System.Drawing.Size(294, 95)
        Me.grpOvertime.TabIndex = 77
        Me.grpOvertime.TabStop = False
        Me.grpOvertime.Text = "Overtime"
        '
        'lblPayPeriod
        '
        Me.lblPayPeriod.AutoSize = True
        Me.lblPayPeriod.Location = New System.Drawing.Point(181, 11)
        Me.lblPayPeriod.Name = "lblPayPeriod"
        Me.lblPayPeriod.Size = New System.Drawing.Size(58, 13)
        Me.lblPayPeriod.TabIndex = 50
        Me.lblPayPeriod.Text = "Pay Period"
        '
        'lblHours
        '
        Me.lblHours.AutoSize = True
        Me.lblHours.Location = New System.Drawing.Point(107, 11)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Size = New System.Drawing.Size(35, 13)
        Me.lblHours.TabIndex = 49
        Me.lblHours.Text = "Hours"
        '
        'txtDailyOvertimeHours
        '
        Me.txtDailyOvertimeHours.Enabled = False
        Me.txtDailyOvertimeHours.Location = New System.Drawing.Point(107, 53)
        Me.txtDailyOvertimeHours.Name = "txtDailyOvertimeHours"
        Me.txtDailyOvertimeHours.Size = New System.Drawing.Size(66, 20)
        Me.txtDailyOvertimeHours.TabIndex = 13
        Me.txtDailyOvertimeHours.Visible = False
        '
        'txtPayPeriodOvertimeHours
        '
        Me.txtPayPeriodOvertimeHours.Location = New System.Drawing.Point(107, 27)
        Me.txtPayPeriodOvertimeHours.Name = "txtPayPeriodOvertimeHours"
        Me.txtPayPeriodOvertimeHours.Size = New System.Drawing.Size(66, 20)
        Me.txtPayPeriodOvertimeHours.TabIndex = 11
        '
        'radDailyOvertime
        '
        Me.radDailyOvertime.AutoSize = True
        Me.radDailyOvertime.Enabled = False
        Me.radDailyOvertime.Location = New System.Drawing.Point(9, 56)
        Me.radDailyOvertime.Name = "radDailyOvertime"
        Me.radDailyOvertime.Size = New System.Drawing.Size(48, 17)
        Me.radDailyOvertime.TabIndex = 10
        Me.radDailyOvertime.Text = "Daily"
        Me.radDailyOvertime.UseVisualStyleBackColor = True
        Me.radDailyOvertime.Visible = False
        '
        'radPayPeriodOvertime
        '
        Me.radPayPeriodOvertime.AutoSize = True
        Me.radPayPeriodOvertime.Checked = True
        Me.radPayPeriodOvertime.Location = New System.Drawing.Point(9, 33)
        Me.radPayPeriodOvertime.Name = "radPayPeriodOvertime"
        Me.radPayPeriodOvertime.Size = New System.Drawing.Size(76, 17)
        Me.radPayPeriodOvertime.TabIndex = 9
        Me.radPayPeriodOvertime.TabStop = True
        Me.radPayPeriodOvertime.Text = "Pay Period"
        Me.radPayPeriodOvertime.UseVisualStyleBackColor = True
        '
        'cmbPayPeriodType
        '
        Me.cmbPayPeriodType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbPayPeriodType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPayPeriodType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPayPeriodType.Location = New System.Drawing.Point(184, 27)
        Me.cmbPayPeriodType.Name = "cmbPayPeriodType"
        Me.cmbPayPeriodType.Size = New System.Drawing.Size(104, 21)
        Me.cmbPayPeriodType.TabIndex = 12
        '
        'frmTimeClockPayroll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(314, 372)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpEmployeeLogin)
        Me.Controls.Add(Me.grpOvertime)
        Me.Name = "frmTimeClockPayroll"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Time Clock/Payroll"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpEmployeeLogin.ResumeLayout(False)
        Me.grpEmployeeLogin.PerformLayout()
        Me.grpOvertime.ResumeLayout(False)
        Me.grpOvertime.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radRound30Minutes As System.Windows.Forms.RadioButton
    Friend WithEvents radRound15Minutes As System.Windows.Forms.RadioButton
    Friend WithEvents radNoRounding As System.Windows.Forms.RadioButton
    Friend WithEvents chkAllowViewPrintHours As System.Windows.Forms.CheckBox
    Friend WithEvents grpEmployeeLogin As System.Windows.Forms.GroupBox
    Friend WithEvents radUsePIN As System.Windows.Forms.RadioButton
    Friend WithEvents radUseSSN As System.Windows.Forms.RadioButton
    Friend WithEvents chkRequireEmployeeLogin As System.Windows.Forms.CheckBox
    Friend WithEvents grpOvertime As System.Windows.Forms.GroupBox
    Friend WithEvents lblPayPeriod As System.Windows.Forms.Label
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents txtDailyOvertimeHours As System.Windows.Forms.TextBox
    Friend WithEvents txtPayPeriodOvertimeHours As System.Windows.Forms.TextBox
    Friend WithEvents radDailyOvertime As System.Windows.Forms.RadioButton
    Friend WithEvents radPayPeriodOvertime As System.Windows.Forms.RadioButton
    Friend WithEvents cmbPayPeriodType As System.Windows.Forms.ComboBox
End Class
