<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomersEquipment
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
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dgMaintenanceScheduling = New System.Windows.Forms.DataGridView()
        Me.radMonthsMaintenance = New System.Windows.Forms.RadioButton()
        Me.radMileageMaintenance = New System.Windows.Forms.RadioButton()
        Me.lblRequiresMaintenance = New System.Windows.Forms.Label()
        Me.btnDelMaintRecord = New System.Windows.Forms.Button()
        Me.btnAddMaintRecord = New System.Windows.Forms.Button()
        Me.btnAddDefaultMaint = New System.Windows.Forms.Button()
        Me.btnMaintenanceRequired = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblMaintenanceSchedule = New System.Windows.Forms.Label()
        Me.txtVehicleInfo = New System.Windows.Forms.TextBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnAddEditVehicleEquipment = New System.Windows.Forms.Button()
        Me.cmbVehicle = New System.Windows.Forms.ComboBox()
        Me.lblVehicleOrEquipment = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSaveAndClose = New System.Windows.Forms.Button()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgMaintenanceScheduling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dgMaintenanceScheduling)
        Me.GroupBox4.Controls.Add(Me.radMonthsMaintenance)
        Me.GroupBox4.Controls.Add(Me.radMileageMaintenance)
        Me.GroupBox4.Controls.Add(Me.lblRequiresMaintenance)
        Me.GroupBox4.Controls.Add(Me.btnDelMaintRecord)
        Me.GroupBox4.Controls.Add(Me.btnAddMaintRecord)
        Me.GroupBox4.Controls.Add(Me.btnAddDefaultMaint)
        Me.GroupBox4.Controls.Add(Me.btnMaintenanceRequired)
        Me.GroupBox4.Controls.Add(Me.PictureBox2)
        Me.GroupBox4.Controls.Add(Me.lblMaintenanceSchedule)
        Me.GroupBox4.Controls.Add(Me.txtVehicleInfo)
        Me.GroupBox4.Controls.Add(Me.lblInfo)
        Me.GroupBox4.Controls.Add(Me.btnAddEditVehicleEquipment)
        Me.GroupBox4.Controls.Add(Me.cmbVehicle)
        Me.GroupBox4.Controls.Add(Me.lblVehicleOrEquipment)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(496, 428)
        Me.GroupBox4.TabIndex = 93
        Me.GroupBox4.TabStop = False
        '
        'dgMaintenanceScheduling
        '
        Me.dgMaintenanceScheduling.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgMaintenanceScheduling.BackgroundColor = System.Drawing.Color.White
        Me.dgMaintenanceScheduling.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgMaintenanceScheduling.Location = New System.Drawing.Point(228, 199)
        Me.dgMaintenanceScheduling.Name = "dgMaintenanceScheduling"
        Me.dgMaintenanceScheduling.Size = New System.Drawing.Size(262, 166)
        Me.dgMaintenanceScheduling.TabIndex = 172
        '
        'radMonthsMaintenance
        '
        Me.radMonthsMaintenance.AutoSize = True
        Me.radMonthsMaintenance.Location = New System.Drawing.Point(228, 176)
        Me.radMonthsMaintenance.Name = "radMonthsMaintenance"
        Me.radMonthsMaintenance.Size = New System.Drawing.Size(93, 17)
        Me.radMonthsMaintenance.TabIndex = 119
        Me.radMonthsMaintenance.Text = "Months Based"
        Me.radMonthsMaintenance.UseVisualStyleBackColor = True
        '
        'radMileageMaintenance
        '
        Me.radMileageMaintenance.AutoSize = True
        Me.radMileageMaintenance.Checked = True
        Me.radMileageMaintenance.Location = New System.Drawing.Point(228, 153)
        Me.radMileageMaintenance.Name = "radMileageMaintenance"
        Me.radMileageMaintenance.Size = New System.Drawing.Size(104, 17)
        Me.radMileageMaintenance.TabIndex = 118
        Me.radMileageMaintenance.TabStop = True
        Me.radMileageMaintenance.Text = "Odometer Based"
        Me.radMileageMaintenance.UseVisualStyleBackColor = True
        '
        'lblRequiresMaintenance
        '
        Me.lblRequiresMaintenance.AutoSize = True
        Me.lblRequiresMaintenance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRequiresMaintenance.ForeColor = System.Drawing.Color.Red
        Me.lblRequiresMaintenance.Location = New System.Drawing.Point(50, 84)
        Me.lblRequiresMaintenance.Name = "lblRequiresMaintenance"
        Me.lblRequiresMaintenance.Size = New System.Drawing.Size(154, 13)
        Me.lblRequiresMaintenance.TabIndex = 116
        Me.lblRequiresMaintenance.Text = "**Requires Maintenance**"
        Me.lblRequiresMaintenance.Visible = False
        '
        'btnDelMaintRecord
        '
        Me.btnDelMaintRecord.Image = My.Resources.Resources.delete
        Me.btnDelMaintRecord.Location = New System.Drawing.Point(378, 371)
        Me.btnDelMaintRecord.Name = "btnDelMaintRecord"
        Me.btnDelMaintRecord.Size = New System.Drawing.Size(112, 41)
        Me.btnDelMaintRecord.TabIndex = 42
        Me.btnDelMaintRecord.Text = "Del Maint Record"
        Me.btnDelMaintRecord.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelMaintRecord.UseVisualStyleBackColor = True
        '
        'btnAddMaintRecord
        '
        Me.btnAddMaintRecord.Image = My.Resources.Resources.add
        Me.btnAddMaintRecord.Location = New System.Drawing.Point(260, 371)
        Me.btnAddMaintRecord.Name = "btnAddMaintRecord"
        Me.btnAddMaintRecord.Size = New System.Drawing.Size(112, 41)
        Me.btnAddMaintRecord.TabIndex = 41
        Me.btnAddMaintRecord.Text = "Add Maint Record"
        Me.btnAddMaintRecord.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddMaintRecord.UseVisualStyleBackColor = True
        '
        'btnAddDefaultMaint
        '
        Me.btnAddDefaultMaint.Image = My.Resources.Resources.add
        Me.btnAddDefaultMaint.Location = New System.Drawing.Point(142, 371)
        Me.btnAddDefaultMaint.Name = "btnAddDefaultMaint"
        Me.btnAddDefaultMaint.Size = New System.Drawing.Size(112, 41)
        Me.btnAddDefaultMaint.TabIndex = 40
        Me.btnAddDefaultMaint.Text = "Add Default Maint"
        Me.btnAddDefaultMaint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddDefaultMaint.UseVisualStyleBackColor = True
        '
        'btnMaintenanceRequired
        '
        Me.btnMaintenanceRequired.Location = New System.Drawing.Point(6, 371)
        Me.btnMaintenanceRequired.Name = "btnMaintenanceRequired"
        Me.btnMaintenanceRequired.Size = New System.Drawing.Size(130, 41)
        Me.btnMaintenanceRequired.TabIndex = 39
        Me.btnMaintenanceRequired.Text = "Veh Req Maint"
        Me.btnMaintenanceRequired.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMaintenanceRequired.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(370, 14)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(120, 119)
        Me.PictureBox2.TabIndex = 110
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'lblMaintenanceSchedule
        '
        Me.lblMaintenanceSchedule.AutoSize = True
        Me.lblMaintenanceSchedule.Location = New System.Drawing.Point(225, 136)
        Me.lblMaintenanceSchedule.Name = "lblMaintenanceSchedule"
        Me.lblMaintenanceSchedule.Size = New System.Drawing.Size(117, 13)
        Me.lblMaintenanceSchedule.TabIndex = 109
        Me.lblMaintenanceSchedule.Text = "Maintenance Schedule"
        '
        'txtVehicleInfo
        '
        Me.txtVehicleInfo.Location = New System.Drawing.Point(6, 100)
        Me.txtVehicleInfo.Multiline = True
        Me.txtVehicleInfo.Name = "txtVehicleInfo"
        Me.txtVehicleInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtVehicleInfo.Size = New System.Drawing.Size(198, 263)
        Me.txtVehicleInfo.TabIndex = 98
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(3, 84)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(25, 13)
        Me.lblInfo.TabIndex = 99
        Me.lblInfo.Text = "Info"
        '
        'btnAddEditVehicleEquipment
        '
        Me.btnAddEditVehicleEquipment.Image = My.Resources.Resources.add
        Me.btnAddEditVehicleEquipment.Location = New System.Drawing.Point(228, 14)
        Me.btnAddEditVehicleEquipment.Name = "btnAddEditVehicleEquipment"
        Me.btnAddEditVehicleEquipment.Size = New System.Drawing.Size(136, 41)
        Me.btnAddEditVehicleEquipment.TabIndex = 37
        Me.btnAddEditVehicleEquipment.Text = "Add/Edit Vehicle"
        Me.btnAddEditVehicleEquipment.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddEditVehicleEquipment.UseVisualStyleBackColor = True
        '
        'cmbVehicle
        '
        Me.cmbVehicle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbVehicle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVehicle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVehicle.FormattingEnabled = True
        Me.cmbVehicle.Location = New System.Drawing.Point(6, 34)
        Me.cmbVehicle.Name = "cmbVehicle"
        Me.cmbVehicle.Size = New System.Drawing.Size(198, 21)
        Me.cmbVehicle.TabIndex = 36
        '
        'lblVehicleOrEquipment
        '
        Me.lblVehicleOrEquipment.AutoSize = True
        Me.lblVehicleOrEquipment.Location = New System.Drawing.Point(3, 18)
        Me.lblVehicleOrEquipment.Name = "lblVehicleOrEquipment"
        Me.lblVehicleOrEquipment.Size = New System.Drawing.Size(42, 13)
        Me.lblVehicleOrEquipment.TabIndex = 94
        Me.lblVehicleOrEquipment.Text = "Vehicle"
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(397, 446)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 95
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(279, 446)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 94
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'frmCustomersEquipment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(517, 495)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.GroupBox4)
        Me.Name = "frmCustomersEquipment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Equipment/Vehicles"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.dgMaintenanceScheduling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents dgMaintenanceScheduling As System.Windows.Forms.DataGridView
    Friend WithEvents radMonthsMaintenance As System.Windows.Forms.RadioButton
    Friend WithEvents radMileageMaintenance As System.Windows.Forms.RadioButton
    Friend WithEvents lblRequiresMaintenance As System.Windows.Forms.Label
    Friend WithEvents btnDelMaintRecord As System.Windows.Forms.Button
    Friend WithEvents btnAddMaintRecord As System.Windows.Forms.Button
    Friend WithEvents btnAddDefaultMaint As System.Windows.Forms.Button
    Friend WithEvents btnMaintenanceRequired As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblMaintenanceSchedule As System.Windows.Forms.Label
    Friend WithEvents txtVehicleInfo As System.Windows.Forms.TextBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnAddEditVehicleEquipment As System.Windows.Forms.Button
    Friend WithEvents cmbVehicle As System.Windows.Forms.ComboBox
    Friend WithEvents lblVehicleOrEquipment As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
End Class
