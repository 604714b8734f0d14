<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaintenanceScheduling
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpMaintenance = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAddServiceLabor = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.lblMonthsInterval = New System.Windows.Forms.Label
        Me.cmbMonthsInterval = New System.Windows.Forms.ComboBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.lblRunTimeInterval = New System.Windows.Forms.Label
        Me.txtRunTimeInterval = New System.Windows.Forms.TextBox
        Me.lblService = New System.Windows.Forms.Label
        Me.cmbMaintSchedService = New System.Windows.Forms.ComboBox
        Me.lblMaintType = New System.Windows.Forms.Label
        Me.optMonthsMaintenance = New System.Windows.Forms.RadioButton
        Me.optMileageMaintenance = New System.Windows.Forms.RadioButton
        Me.grpMaintenance.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(11, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(429, 60)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "Label1"
        '
        'btnClose
        '
        Me.btnClose.Image = Global.Settings.My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(328, 360)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 43)
        Me.btnClose.TabIndex = 78
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grpMaintenance
        '
        Me.grpMaintenance.Controls.Add(Me.Label2)
        Me.grpMaintenance.Controls.Add(Me.btnAddServiceLabor)
        Me.grpMaintenance.Controls.Add(Me.btnAdd)
        Me.grpMaintenance.Controls.Add(Me.ListBox1)
        Me.grpMaintenance.Controls.Add(Me.lblMonthsInterval)
        Me.grpMaintenance.Controls.Add(Me.cmbMonthsInterval)
        Me.grpMaintenance.Controls.Add(Me.btnDelete)
        Me.grpMaintenance.Controls.Add(Me.lblRunTimeInterval)
        Me.grpMaintenance.Controls.Add(Me.txtRunTimeInterval)
        Me.grpMaintenance.Controls.Add(Me.lblService)
        Me.grpMaintenance.Controls.Add(Me.cmbMaintSchedService)
        Me.grpMaintenance.Controls.Add(Me.lblMaintType)
        Me.grpMaintenance.Controls.Add(Me.optMonthsMaintenance)
        Me.grpMaintenance.Controls.Add(Me.optMileageMaintenance)
        Me.grpMaintenance.Location = New System.Drawing.Point(8, 68)
        Me.grpMaintenance.Name = "grpMaintenance"
        Me.grpMaintenance.Size = New System.Drawing.Size(434, 286)
        Me.grpMaintenance.TabIndex = 77
        Me.grpMaintenance.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(180, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 12)
        Me.Label2.TabIndex = 171
        Me.Label2.Text = "Default Maintenance"
        '
        'btnAddServiceLabor
        '
        Me.btnAddServiceLabor.Location = New System.Drawing.Point(91, 43)
        Me.btnAddServiceLabor.Name = "btnAddServiceLabor"
        Me.btnAddServiceLabor.Size = New System.Drawing.Size(86, 39)
        Me.btnAddServiceLabor.TabIndex = 170
        Me.btnAddServiceLabor.Text = "Add Service/Labor"
        Me.btnAddServiceLabor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddServiceLabor.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Image = Global.Settings.My.Resources.Resources.add
        Me.btnAdd.Location = New System.Drawing.Point(6, 186)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(147, 39)
        Me.btnAdd.TabIndex = 55
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(183, 40)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(241, 238)
        Me.ListBox1.TabIndex = 169
        '
        'lblMonthsInterval
        '
        Me.lblMonthsInterval.Location = New System.Drawing.Point(105, 171)
        Me.lblMonthsInterval.Name = "lblMonthsInterval"
        Me.lblMonthsInterval.Size = New System.Drawing.Size(133, 12)
        Me.lblMonthsInterval.TabIndex = 168
        Me.lblMonthsInterval.Text = "Service"
        Me.lblMonthsInterval.Visible = False
        '
        'cmbMonthsInterval
        '
        Me.cmbMonthsInterval.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMonthsInterval.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMonthsInterval.FormattingEnabled = True
        Me.cmbMonthsInterval.Location = New System.Drawing.Point(108, 186)
        Me.cmbMonthsInterval.Name = "cmbMonthsInterval"
        Me.cmbMonthsInterval.Size = New System.Drawing.Size(168, 21)
        Me.cmbMonthsInterval.TabIndex = 57
        Me.cmbMonthsInterval.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Image = Global.Settings.My.Resources.Resources.delete
        Me.btnDelete.Location = New System.Drawing.Point(6, 231)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(147, 43)
        Me.btnDelete.TabIndex = 56
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lblRunTimeInterval
        '
        Me.lblRunTimeInterval.Location = New System.Drawing.Point(6, 136)
        Me.lblRunTimeInterval.Name = "lblRunTimeInterval"
        Me.lblRunTimeInterval.Size = New System.Drawing.Size(171, 12)
        Me.lblRunTimeInterval.TabIndex = 162
        Me.lblRunTimeInterval.Text = "Odometer Interval(Miles/Kms/Hrs)"
        '
        'txtRunTimeInterval
        '
        Me.txtRunTimeInterval.Location = New System.Drawing.Point(9, 151)
        Me.txtRunTimeInterval.Name = "txtRunTimeInterval"
        Me.txtRunTimeInterval.Size = New System.Drawing.Size(91, 20)
        Me.txtRunTimeInterval.TabIndex = 54
        '
        'lblService
        '
        Me.lblService.Location = New System.Drawing.Point(6, 87)
        Me.lblService.Name = "lblService"
        Me.lblService.Size = New System.Drawing.Size(133, 12)
        Me.lblService.TabIndex = 160
        Me.lblService.Text = "Service"
        '
        'cmbMaintSchedService
        '
        Me.cmbMaintSchedService.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMaintSchedService.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMaintSchedService.FormattingEnabled = True
        Me.cmbMaintSchedService.Location = New System.Drawing.Point(9, 101)
        Me.cmbMaintSchedService.Name = "cmbMaintSchedService"
        Me.cmbMaintSchedService.Size = New System.Drawing.Size(168, 21)
        Me.cmbMaintSchedService.TabIndex = 53
        '
        'lblMaintType
        '
        Me.lblMaintType.Location = New System.Drawing.Point(6, 16)
        Me.lblMaintType.Name = "lblMaintType"
        Me.lblMaintType.Size = New System.Drawing.Size(133, 18)
        Me.lblMaintType.TabIndex = 158
        Me.lblMaintType.Text = "Maintenance Type"
        '
        'optMonthsMaintenance
        '
        Me.optMonthsMaintenance.AutoSize = True
        Me.optMonthsMaintenance.Location = New System.Drawing.Point(6, 54)
        Me.optMonthsMaintenance.Name = "optMonthsMaintenance"
        Me.optMonthsMaintenance.Size = New System.Drawing.Size(60, 17)
        Me.optMonthsMaintenance.TabIndex = 157
        Me.optMonthsMaintenance.TabStop = True
        Me.optMonthsMaintenance.Text = "Months"
        Me.optMonthsMaintenance.UseVisualStyleBackColor = True
        '
        'optMileageMaintenance
        '
        Me.optMileageMaintenance.AutoSize = True
        Me.optMileageMaintenance.Checked = True
        Me.optMileageMaintenance.Location = New System.Drawing.Point(6, 31)
        Me.optMileageMaintenance.Name = "optMileageMaintenance"
        Me.optMileageMaintenance.Size = New System.Drawing.Size(71, 17)
        Me.optMileageMaintenance.TabIndex = 156
        Me.optMileageMaintenance.TabStop = True
        Me.optMileageMaintenance.Text = "Odometer"
        Me.optMileageMaintenance.UseVisualStyleBackColor = True
        '
        'frmMaintenanceScheduling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(454, 410)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpMaintenance)
        Me.Name = "frmMaintenanceScheduling"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Maintenance Scheduling"
        Me.grpMaintenance.ResumeLayout(False)
        Me.grpMaintenance.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpMaintenance As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents lblMonthsInterval As System.Windows.Forms.Label
    Friend WithEvents cmbMonthsInterval As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblRunTimeInterval As System.Windows.Forms.Label
    Friend WithEvents txtRunTimeInterval As System.Windows.Forms.TextBox
    Friend WithEvents lblService As System.Windows.Forms.Label
    Friend WithEvents cmbMaintSchedService As System.Windows.Forms.ComboBox
    Friend WithEvents lblMaintType As System.Windows.Forms.Label
    Friend WithEvents optMonthsMaintenance As System.Windows.Forms.RadioButton
    Friend WithEvents optMileageMaintenance As System.Windows.Forms.RadioButton
    Friend WithEvents btnAddServiceLabor As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
