<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddEditEquipment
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtEquipmentName = New System.Windows.Forms.TextBox
        Me.lblEquipmentVehicleName = New System.Windows.Forms.Label
        Me.btnCreateGenericVehicleEquipment = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtSteering = New System.Windows.Forms.TextBox
        Me.lblSteering = New System.Windows.Forms.Label
        Me.chkAirConditioning = New System.Windows.Forms.CheckBox
        Me.txtEquipmentYear = New System.Windows.Forms.TextBox
        Me.txtTirePressureRear = New System.Windows.Forms.TextBox
        Me.txtGVW = New System.Windows.Forms.TextBox
        Me.txtColor = New System.Windows.Forms.TextBox
        Me.txtTirePressureFront = New System.Windows.Forms.TextBox
        Me.lblTirePressure = New System.Windows.Forms.Label
        Me.txtBrakes = New System.Windows.Forms.TextBox
        Me.lblBrakes = New System.Windows.Forms.Label
        Me.txtTransmission = New System.Windows.Forms.TextBox
        Me.lblTransmission = New System.Windows.Forms.Label
        Me.lblGVW = New System.Windows.Forms.Label
        Me.lblColor = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnFindPicture = New System.Windows.Forms.Button
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtManufactureDate = New System.Windows.Forms.TextBox
        Me.lblMfrDate = New System.Windows.Forms.Label
        Me.txtBodyType = New System.Windows.Forms.TextBox
        Me.lblBodyType = New System.Windows.Forms.Label
        Me.txtRunTimeCurrent = New System.Windows.Forms.TextBox
        Me.lblOdometer = New System.Windows.Forms.Label
        Me.txtEIN = New System.Windows.Forms.TextBox
        Me.lblVINEIN = New System.Windows.Forms.Label
        Me.txtEngine = New System.Windows.Forms.TextBox
        Me.lblEngineType = New System.Windows.Forms.Label
        Me.lblModel = New System.Windows.Forms.Label
        Me.cmbModel = New System.Windows.Forms.ComboBox
        Me.lblMake = New System.Windows.Forms.Label
        Me.cmbMake = New System.Windows.Forms.ComboBox
        Me.lblYear = New System.Windows.Forms.Label
        Me.txtTagNumber = New System.Windows.Forms.TextBox
        Me.lblLicensePlateTagNumber = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtEquipmentName)
        Me.GroupBox1.Controls.Add(Me.lblEquipmentVehicleName)
        Me.GroupBox1.Controls.Add(Me.btnCreateGenericVehicleEquipment)
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.txtSteering)
        Me.GroupBox1.Controls.Add(Me.lblSteering)
        Me.GroupBox1.Controls.Add(Me.chkAirConditioning)
        Me.GroupBox1.Controls.Add(Me.txtEquipmentYear)
        Me.GroupBox1.Controls.Add(Me.txtTirePressureRear)
        Me.GroupBox1.Controls.Add(Me.txtGVW)
        Me.GroupBox1.Controls.Add(Me.txtColor)
        Me.GroupBox1.Controls.Add(Me.txtTirePressureFront)
        Me.GroupBox1.Controls.Add(Me.lblTirePressure)
        Me.GroupBox1.Controls.Add(Me.txtBrakes)
        Me.GroupBox1.Controls.Add(Me.lblBrakes)
        Me.GroupBox1.Controls.Add(Me.txtTransmission)
        Me.GroupBox1.Controls.Add(Me.lblTransmission)
        Me.GroupBox1.Controls.Add(Me.lblGVW)
        Me.GroupBox1.Controls.Add(Me.lblColor)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.btnClear)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.btnUpdate)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.btnFindPicture)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtManufactureDate)
        Me.GroupBox1.Controls.Add(Me.lblMfrDate)
        Me.GroupBox1.Controls.Add(Me.txtBodyType)
        Me.GroupBox1.Controls.Add(Me.lblBodyType)
        Me.GroupBox1.Controls.Add(Me.txtRunTimeCurrent)
        Me.GroupBox1.Controls.Add(Me.lblOdometer)
        Me.GroupBox1.Controls.Add(Me.txtEIN)
        Me.GroupBox1.Controls.Add(Me.lblVINEIN)
        Me.GroupBox1.Controls.Add(Me.txtEngine)
        Me.GroupBox1.Controls.Add(Me.lblEngineType)
        Me.GroupBox1.Controls.Add(Me.lblModel)
        Me.GroupBox1.Controls.Add(Me.cmbModel)
        Me.GroupBox1.Controls.Add(Me.lblMake)
        Me.GroupBox1.Controls.Add(Me.cmbMake)
        Me.GroupBox1.Controls.Add(Me.lblYear)
        Me.GroupBox1.Controls.Add(Me.txtTagNumber)
        Me.GroupBox1.Controls.Add(Me.lblLicensePlateTagNumber)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(498, 512)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'txtEquipmentName
        '
        Me.txtEquipmentName.Location = New System.Drawing.Point(101, 179)
        Me.txtEquipmentName.Name = "txtEquipmentName"
        Me.txtEquipmentName.Size = New System.Drawing.Size(107, 20)
        Me.txtEquipmentName.TabIndex = 198
        '
        'lblEquipmentVehicleName
        '
        Me.lblEquipmentVehicleName.AutoSize = True
        Me.lblEquipmentVehicleName.ForeColor = System.Drawing.Color.Red
        Me.lblEquipmentVehicleName.Location = New System.Drawing.Point(12, 186)
        Me.lblEquipmentVehicleName.Name = "lblEquipmentVehicleName"
        Me.lblEquipmentVehicleName.Size = New System.Drawing.Size(88, 13)
        Me.lblEquipmentVehicleName.TabIndex = 199
        Me.lblEquipmentVehicleName.Text = "Equipment Name"
        '
        'btnCreateGenericVehicleEquipment
        '
        Me.btnCreateGenericVehicleEquipment.Location = New System.Drawing.Point(6, 19)
        Me.btnCreateGenericVehicleEquipment.Name = "btnCreateGenericVehicleEquipment"
        Me.btnCreateGenericVehicleEquipment.Size = New System.Drawing.Size(202, 22)
        Me.btnCreateGenericVehicleEquipment.TabIndex = 197
        Me.btnCreateGenericVehicleEquipment.Text = "Create Generic Vehicle"
        Me.btnCreateGenericVehicleEquipment.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCreateGenericVehicleEquipment.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(368, 332)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(114, 41)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'txtSteering
        '
        Me.txtSteering.Location = New System.Drawing.Point(101, 415)
        Me.txtSteering.Name = "txtSteering"
        Me.txtSteering.Size = New System.Drawing.Size(107, 20)
        Me.txtSteering.TabIndex = 13
        '
        'lblSteering
        '
        Me.lblSteering.AutoSize = True
        Me.lblSteering.Location = New System.Drawing.Point(11, 422)
        Me.lblSteering.Name = "lblSteering"
        Me.lblSteering.Size = New System.Drawing.Size(46, 13)
        Me.lblSteering.TabIndex = 196
        Me.lblSteering.Text = "Steering"
        '
        'chkAirConditioning
        '
        Me.chkAirConditioning.AutoSize = True
        Me.chkAirConditioning.Location = New System.Drawing.Point(15, 476)
        Me.chkAirConditioning.Name = "chkAirConditioning"
        Me.chkAirConditioning.Size = New System.Drawing.Size(45, 17)
        Me.chkAirConditioning.TabIndex = 15
        Me.chkAirConditioning.Text = "A/C"
        Me.chkAirConditioning.UseVisualStyleBackColor = True
        '
        'txtEquipmentYear
        '
        Me.txtEquipmentYear.Location = New System.Drawing.Point(101, 75)
        Me.txtEquipmentYear.Name = "txtEquipmentYear"
        Me.txtEquipmentYear.Size = New System.Drawing.Size(107, 20)
        Me.txtEquipmentYear.TabIndex = 1
        '
        'txtTirePressureRear
        '
        Me.txtTirePressureRear.Location = New System.Drawing.Point(171, 441)
        Me.txtTirePressureRear.Name = "txtTirePressureRear"
        Me.txtTirePressureRear.Size = New System.Drawing.Size(37, 20)
        Me.txtTirePressureRear.TabIndex = 15
        '
        'txtGVW
        '
        Me.txtGVW.Location = New System.Drawing.Point(101, 337)
        Me.txtGVW.Name = "txtGVW"
        Me.txtGVW.Size = New System.Drawing.Size(107, 20)
        Me.txtGVW.TabIndex = 10
        '
        'txtColor
        '
        Me.txtColor.Location = New System.Drawing.Point(101, 311)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(107, 20)
        Me.txtColor.TabIndex = 9
        '
        'txtTirePressureFront
        '
        Me.txtTirePressureFront.Location = New System.Drawing.Point(101, 441)
        Me.txtTirePressureFront.Name = "txtTirePressureFront"
        Me.txtTirePressureFront.Size = New System.Drawing.Size(37, 20)
        Me.txtTirePressureFront.TabIndex = 14
        '
        'lblTirePressure
        '
        Me.lblTirePressure.AutoSize = True
        Me.lblTirePressure.Location = New System.Drawing.Point(11, 448)
        Me.lblTirePressure.Name = "lblTirePressure"
        Me.lblTirePressure.Size = New System.Drawing.Size(69, 13)
        Me.lblTirePressure.TabIndex = 188
        Me.lblTirePressure.Text = "Tire Pressure"
        '
        'txtBrakes
        '
        Me.txtBrakes.Location = New System.Drawing.Point(101, 389)
        Me.txtBrakes.Name = "txtBrakes"
        Me.txtBrakes.Size = New System.Drawing.Size(107, 20)
        Me.txtBrakes.TabIndex = 12
        '
        'lblBrakes
        '
        Me.lblBrakes.AutoSize = True
        Me.lblBrakes.Location = New System.Drawing.Point(11, 396)
        Me.lblBrakes.Name = "lblBrakes"
        Me.lblBrakes.Size = New System.Drawing.Size(40, 13)
        Me.lblBrakes.TabIndex = 187
        Me.lblBrakes.Text = "Brakes"
        '
        'txtTransmission
        '
        Me.txtTransmission.Location = New System.Drawing.Point(101, 363)
        Me.txtTransmission.Name = "txtTransmission"
        Me.txtTransmission.Size = New System.Drawing.Size(107, 20)
        Me.txtTransmission.TabIndex = 11
        '
        'lblTransmission
        '
        Me.lblTransmission.AutoSize = True
        Me.lblTransmission.Location = New System.Drawing.Point(11, 372)
        Me.lblTransmission.Name = "lblTransmission"
        Me.lblTransmission.Size = New System.Drawing.Size(68, 13)
        Me.lblTransmission.TabIndex = 185
        Me.lblTransmission.Text = "Transmission"
        '
        'lblGVW
        '
        Me.lblGVW.AutoSize = True
        Me.lblGVW.Location = New System.Drawing.Point(11, 344)
        Me.lblGVW.Name = "lblGVW"
        Me.lblGVW.Size = New System.Drawing.Size(33, 13)
        Me.lblGVW.TabIndex = 184
        Me.lblGVW.Text = "GVW"
        '
        'lblColor
        '
        Me.lblColor.AutoSize = True
        Me.lblColor.Location = New System.Drawing.Point(11, 318)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(31, 13)
        Me.lblColor.TabIndex = 183
        Me.lblColor.Text = "Color"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Location = New System.Drawing.Point(239, 184)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(121, 95)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 116
        Me.PictureBox1.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(239, 23)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(243, 147)
        Me.ListBox1.TabIndex = 115
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(239, 332)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(127, 41)
        Me.btnClear.TabIndex = 21
        Me.btnClear.Text = "Clear"
        Me.btnClear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.delete
        Me.btnDelete.Location = New System.Drawing.Point(406, 285)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(78, 41)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Image = My.Resources.Resources.document2
        Me.btnUpdate.Location = New System.Drawing.Point(322, 285)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(78, 41)
        Me.btnUpdate.TabIndex = 19
        Me.btnUpdate.Text = "Upd"
        Me.btnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Image = My.Resources.Resources.add
        Me.btnAdd.Location = New System.Drawing.Point(239, 285)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(78, 41)
        Me.btnAdd.TabIndex = 18
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnFindPicture
        '
        Me.btnFindPicture.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnFindPicture.Enabled = False
        Me.btnFindPicture.Location = New System.Drawing.Point(368, 184)
        Me.btnFindPicture.Name = "btnFindPicture"
        Me.btnFindPicture.Size = New System.Drawing.Size(114, 95)
        Me.btnFindPicture.TabIndex = 16
        Me.btnFindPicture.Text = "Picture"
        Me.btnFindPicture.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFindPicture.UseVisualStyleBackColor = True
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(239, 392)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(236, 66)
        Me.txtNotes.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(236, 376)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 105
        Me.Label9.Text = "Notes"
        '
        'txtManufactureDate
        '
        Me.txtManufactureDate.Location = New System.Drawing.Point(101, 285)
        Me.txtManufactureDate.Name = "txtManufactureDate"
        Me.txtManufactureDate.Size = New System.Drawing.Size(107, 20)
        Me.txtManufactureDate.TabIndex = 8
        '
        'lblMfrDate
        '
        Me.lblMfrDate.AutoSize = True
        Me.lblMfrDate.Location = New System.Drawing.Point(12, 292)
        Me.lblMfrDate.Name = "lblMfrDate"
        Me.lblMfrDate.Size = New System.Drawing.Size(48, 13)
        Me.lblMfrDate.TabIndex = 103
        Me.lblMfrDate.Text = "Mfr Date"
        '
        'txtBodyType
        '
        Me.txtBodyType.Location = New System.Drawing.Point(101, 257)
        Me.txtBodyType.Name = "txtBodyType"
        Me.txtBodyType.Size = New System.Drawing.Size(107, 20)
        Me.txtBodyType.TabIndex = 7
        '
        'lblBodyType
        '
        Me.lblBodyType.AutoSize = True
        Me.lblBodyType.Location = New System.Drawing.Point(11, 264)
        Me.lblBodyType.Name = "lblBodyType"
        Me.lblBodyType.Size = New System.Drawing.Size(58, 13)
        Me.lblBodyType.TabIndex = 101
        Me.lblBodyType.Text = "Body Type"
        '
        'txtRunTimeCurrent
        '
        Me.txtRunTimeCurrent.Location = New System.Drawing.Point(101, 231)
        Me.txtRunTimeCurrent.Name = "txtRunTimeCurrent"
        Me.txtRunTimeCurrent.Size = New System.Drawing.Size(107, 20)
        Me.txtRunTimeCurrent.TabIndex = 6
        Me.txtRunTimeCurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOdometer
        '
        Me.lblOdometer.AutoSize = True
        Me.lblOdometer.Location = New System.Drawing.Point(11, 238)
        Me.lblOdometer.Name = "lblOdometer"
        Me.lblOdometer.Size = New System.Drawing.Size(53, 13)
        Me.lblOdometer.TabIndex = 99
        Me.lblOdometer.Text = "Odometer"
        '
        'txtEIN
        '
        Me.txtEIN.Location = New System.Drawing.Point(101, 153)
        Me.txtEIN.Name = "txtEIN"
        Me.txtEIN.Size = New System.Drawing.Size(107, 20)
        Me.txtEIN.TabIndex = 4
        '
        'lblVINEIN
        '
        Me.lblVINEIN.AutoSize = True
        Me.lblVINEIN.ForeColor = System.Drawing.Color.Red
        Me.lblVINEIN.Location = New System.Drawing.Point(12, 160)
        Me.lblVINEIN.Name = "lblVINEIN"
        Me.lblVINEIN.Size = New System.Drawing.Size(35, 13)
        Me.lblVINEIN.TabIndex = 97
        Me.lblVINEIN.Text = "VIN #"
        '
        'txtEngine
        '
        Me.txtEngine.Location = New System.Drawing.Point(101, 205)
        Me.txtEngine.Name = "txtEngine"
        Me.txtEngine.Size = New System.Drawing.Size(107, 20)
        Me.txtEngine.TabIndex = 4
        '
        'lblEngineType
        '
        Me.lblEngineType.AutoSize = True
        Me.lblEngineType.Location = New System.Drawing.Point(11, 212)
        Me.lblEngineType.Name = "lblEngineType"
        Me.lblEngineType.Size = New System.Drawing.Size(67, 13)
        Me.lblEngineType.TabIndex = 95
        Me.lblEngineType.Text = "Engine Type"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.ForeColor = System.Drawing.Color.Red
        Me.lblModel.Location = New System.Drawing.Point(11, 134)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(36, 13)
        Me.lblModel.TabIndex = 93
        Me.lblModel.Text = "Model"
        '
        'cmbModel
        '
        Me.cmbModel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbModel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbModel.FormattingEnabled = True
        Me.cmbModel.Location = New System.Drawing.Point(101, 126)
        Me.cmbModel.Name = "cmbModel"
        Me.cmbModel.Size = New System.Drawing.Size(107, 21)
        Me.cmbModel.TabIndex = 3
        '
        'lblMake
        '
        Me.lblMake.AutoSize = True
        Me.lblMake.ForeColor = System.Drawing.Color.Red
        Me.lblMake.Location = New System.Drawing.Point(11, 107)
        Me.lblMake.Name = "lblMake"
        Me.lblMake.Size = New System.Drawing.Size(34, 13)
        Me.lblMake.TabIndex = 91
        Me.lblMake.Text = "Make"
        '
        'cmbMake
        '
        Me.cmbMake.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMake.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMake.FormattingEnabled = True
        Me.cmbMake.Location = New System.Drawing.Point(101, 99)
        Me.cmbMake.Name = "cmbMake"
        Me.cmbMake.Size = New System.Drawing.Size(107, 21)
        Me.cmbMake.TabIndex = 2
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.ForeColor = System.Drawing.Color.Red
        Me.lblYear.Location = New System.Drawing.Point(11, 78)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(29, 13)
        Me.lblYear.TabIndex = 64
        Me.lblYear.Text = "Year"
        '
        'txtTagNumber
        '
        Me.txtTagNumber.Location = New System.Drawing.Point(101, 47)
        Me.txtTagNumber.Name = "txtTagNumber"
        Me.txtTagNumber.Size = New System.Drawing.Size(107, 20)
        Me.txtTagNumber.TabIndex = 0
        '
        'lblLicensePlateTagNumber
        '
        Me.lblLicensePlateTagNumber.AutoSize = True
        Me.lblLicensePlateTagNumber.ForeColor = System.Drawing.Color.Red
        Me.lblLicensePlateTagNumber.Location = New System.Drawing.Point(11, 54)
        Me.lblLicensePlateTagNumber.Name = "lblLicensePlateTagNumber"
        Me.lblLicensePlateTagNumber.Size = New System.Drawing.Size(66, 13)
        Me.lblLicensePlateTagNumber.TabIndex = 62
        Me.lblLicensePlateTagNumber.Text = "Tag Number"
        '
        'frmAddEditEquipment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(525, 536)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmAddEditEquipment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add/Edit Equipment"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEquipmentName As System.Windows.Forms.TextBox
    Friend WithEvents lblEquipmentVehicleName As System.Windows.Forms.Label
    Friend WithEvents btnCreateGenericVehicleEquipment As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtSteering As System.Windows.Forms.TextBox
    Friend WithEvents lblSteering As System.Windows.Forms.Label
    Friend WithEvents chkAirConditioning As System.Windows.Forms.CheckBox
    Friend WithEvents txtEquipmentYear As System.Windows.Forms.TextBox
    Friend WithEvents txtTirePressureRear As System.Windows.Forms.TextBox
    Friend WithEvents txtGVW As System.Windows.Forms.TextBox
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents txtTirePressureFront As System.Windows.Forms.TextBox
    Friend WithEvents lblTirePressure As System.Windows.Forms.Label
    Friend WithEvents txtBrakes As System.Windows.Forms.TextBox
    Friend WithEvents lblBrakes As System.Windows.Forms.Label
    Friend WithEvents txtTransmission As System.Windows.Forms.TextBox
    Friend WithEvents lblTransmission As System.Windows.Forms.Label
    Friend WithEvents lblGVW As System.Windows.Forms.Label
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnFindPicture As System.Windows.Forms.Button
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtManufactureDate As System.Windows.Forms.TextBox
    Friend WithEvents lblMfrDate As System.Windows.Forms.Label
    Friend WithEvents txtBodyType As System.Windows.Forms.TextBox
    Friend WithEvents lblBodyType As System.Windows.Forms.Label
    Friend WithEvents txtRunTimeCurrent As System.Windows.Forms.TextBox
    Friend WithEvents lblOdometer As System.Windows.Forms.Label
    Friend WithEvents txtEIN As System.Windows.Forms.TextBox
    Friend WithEvents lblVINEIN As System.Windows.Forms.Label
    Friend WithEvents txtEngine As System.Windows.Forms.TextBox
    Friend WithEvents lblEngineType As System.Windows.Forms.Label
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents cmbModel As System.Windows.Forms.ComboBox
    Friend WithEvents lblMake As System.Windows.Forms.Label
    Friend WithEvents cmbMake As System.Windows.Forms.ComboBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents txtTagNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblLicensePlateTagNumber As System.Windows.Forms.Label
End Class
