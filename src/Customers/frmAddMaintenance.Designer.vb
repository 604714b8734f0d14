<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddMaintenance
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
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optMonthsMaintenance = New System.Windows.Forms.RadioButton
        Me.optMileageMaintenance = New System.Windows.Forms.RadioButton
        Me.cmbMonthsInterval = New System.Windows.Forms.ComboBox
        Me.lblMileageInterval = New System.Windows.Forms.Label
        Me.txtMileageInterval = New System.Windows.Forms.TextBox
        Me.cmbVehicle = New System.Windows.Forms.ComboBox
        Me.lblVehicle = New System.Windows.Forms.Label
        Me.cmbService = New System.Windows.Forms.ComboBox
        Me.lblService = New System.Windows.Forms.Label
        Me.lblCustomer = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(143, 196)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 50
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(25, 196)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 49
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optMonthsMaintenance)
        Me.GroupBox1.Controls.Add(Me.optMileageMaintenance)
        Me.GroupBox1.Controls.Add(Me.cmbMonthsInterval)
        Me.GroupBox1.Controls.Add(Me.lblMileageInterval)
        Me.GroupBox1.Controls.Add(Me.txtMileageInterval)
        Me.GroupBox1.Controls.Add(Me.cmbVehicle)
        Me.GroupBox1.Controls.Add(Me.lblVehicle)
        Me.GroupBox1.Controls.Add(Me.cmbService)
        Me.GroupBox1.Controls.Add(Me.lblService)
        Me.GroupBox1.Controls.Add(Me.lblCustomer)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(243, 178)
        Me.GroupBox1.TabIndex = 48
        Me.GroupBox1.TabStop = False
        '
        'optMonthsMaintenance
        '
        Me.optMonthsMaintenance.AutoSize = True
        Me.optMonthsMaintenance.Location = New System.Drawing.Point(83, 55)
        Me.optMonthsMaintenance.Name = "optMonthsMaintenance"
        Me.optMonthsMaintenance.Size = New System.Drawing.Size(60, 17)
        Me.optMonthsMaintenance.TabIndex = 160
        Me.optMonthsMaintenance.TabStop = True
        Me.optMonthsMaintenance.Text = "Months"
        Me.optMonthsMaintenance.UseVisualStyleBackColor = True
        '
        'optMileageMaintenance
        '
        Me.optMileageMaintenance.AutoSize = True
        Me.optMileageMaintenance.Checked = True
        Me.optMileageMaintenance.Location = New System.Drawing.Point(7, 55)
        Me.optMileageMaintenance.Name = "optMileageMaintenance"
        Me.optMileageMaintenance.Size = New System.Drawing.Size(62, 17)
        Me.optMileageMaintenance.TabIndex = 159
        Me.optMileageMaintenance.TabStop = True
        Me.optMileageMaintenance.Text = "Mileage"
        Me.optMileageMaintenance.UseVisualStyleBackColor = True
        '
        'cmbMonthsInterval
        '
        Me.cmbMonthsInterval.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMonthsInterval.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMonthsInterval.FormattingEnabled = True
        Me.cmbMonthsInterval.Location = New System.Drawing.Point(140, 142)
        Me.cmbMonthsInterval.Name = "cmbMonthsInterval"
        Me.cmbMonthsInterval.Size = New System.Drawing.Size(93, 21)
        Me.cmbMonthsInterval.TabIndex = 101
        '
        'lblMileageInterval
        '
        Me.lblMileageInterval.AutoSize = True
        Me.lblMileageInterval.Location = New System.Drawing.Point(137, 126)
        Me.lblMileageInterval.Name = "lblMileageInterval"
        Me.lblMileageInterval.Size = New System.Drawing.Size(82, 13)
        Me.lblMileageInterval.TabIndex = 100
        Me.lblMileageInterval.Text = "Mileage Interval"
        '
        'txtMileageInterval
        '
        Me.txtMileageInterval.Location = New System.Drawing.Point(140, 143)
        Me.txtMileageInterval.Name = "txtMileageInterval"
        Me.txtMileageInterval.Size = New System.Drawing.Size(79, 20)
        Me.txtMileageInterval.TabIndex = 99
        Me.txtMileageInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbVehicle
        '
        Me.cmbVehicle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbVehicle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVehicle.FormattingEnabled = True
        Me.cmbVehicle.Location = New System.Drawing.Point(7, 143)
        Me.cmbVehicle.Name = "cmbVehicle"
        Me.cmbVehicle.Size = New System.Drawing.Size(127, 21)
        Me.cmbVehicle.TabIndex = 97
        '
        'lblVehicle
        '
        Me.lblVehicle.AutoSize = True
        Me.lblVehicle.Location = New System.Drawing.Point(4, 127)
        Me.lblVehicle.Name = "lblVehicle"
        Me.lblVehicle.Size = New System.Drawing.Size(42, 13)
        Me.lblVehicle.TabIndex = 98
        Me.lblVehicle.Text = "Vehicle"
        '
        'cmbService
        '
        Me.cmbService.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbService.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbService.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbService.FormattingEnabled = True
        Me.cmbService.Location = New System.Drawing.Point(7, 92)
        Me.cmbService.Name = "cmbService"
        Me.cmbService.Size = New System.Drawing.Size(212, 21)
        Me.cmbService.TabIndex = 95
        '
        'lblService
        '
        Me.lblService.AutoSize = True
        Me.lblService.Location = New System.Drawing.Point(4, 76)
        Me.lblService.Name = "lblService"
        Me.lblService.Size = New System.Drawing.Size(43, 13)
        Me.lblService.TabIndex = 96
        Me.lblService.Text = "Service"
        '
        'lblCustomer
        '
        Me.lblCustomer.Location = New System.Drawing.Point(7, 20)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.ReadOnly = True
        Me.lblCustomer.Size = New System.Drawing.Size(212, 20)
        Me.lblCustomer.TabIndex = 0
        '
        'frmAddMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(266, 248)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmAddMaintenance"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmAddMaintenance"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optMonthsMaintenance As System.Windows.Forms.RadioButton
    Friend WithEvents optMileageMaintenance As System.Windows.Forms.RadioButton
    Friend WithEvents cmbMonthsInterval As System.Windows.Forms.ComboBox
    Friend WithEvents lblMileageInterval As System.Windows.Forms.Label
    Friend WithEvents txtMileageInterval As System.Windows.Forms.TextBox
    Friend WithEvents cmbVehicle As System.Windows.Forms.ComboBox
    Friend WithEvents lblVehicle As System.Windows.Forms.Label
    Friend WithEvents cmbService As System.Windows.Forms.ComboBox
    Friend WithEvents lblService As System.Windows.Forms.Label
    Friend WithEvents lblCustomer As System.Windows.Forms.TextBox

End Class
