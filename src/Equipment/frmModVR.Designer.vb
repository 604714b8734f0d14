<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModVR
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
        Me.btnSaveAndNew = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnLargePicture = New System.Windows.Forms.Button
        Me.txtVehicleNumber = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.chkAirConditioning = New System.Windows.Forms.CheckBox
        Me.txtTirePressureRear = New System.Windows.Forms.TextBox
        Me.txtTirePressureFront = New System.Windows.Forms.TextBox
        Me.lblTirePressure = New System.Windows.Forms.Label
        Me.txtSteering = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtBrakes = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtGVW = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtColor = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtTransmission = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtLicensePlate = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtEngine = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.dtManufactureDate = New System.Windows.Forms.DateTimePicker
        Me.txtEquipmentName = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtCustomField4 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtCustomField3 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCustomField2 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtCustomField1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.dtCustomDate1 = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbownershipType = New System.Windows.Forms.ComboBox
        Me.txtRunTimeCurrent = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbAccount = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbDepartment = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbOperator = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbBodyType = New System.Windows.Forms.ComboBox
        Me.btnCreateGenericVehicle = New System.Windows.Forms.Button
        Me.txtYear = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnPictures = New System.Windows.Forms.Button
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtEIN = New System.Windows.Forms.TextBox
        Me.lblVIN = New System.Windows.Forms.Label
        Me.lblModel = New System.Windows.Forms.Label
        Me.cmbModel = New System.Windows.Forms.ComboBox
        Me.lblMake = New System.Windows.Forms.Label
        Me.cmbMake = New System.Windows.Forms.ComboBox
        Me.lblYear = New System.Windows.Forms.Label
        Me.txtTagNumber = New System.Windows.Forms.TextBox
        Me.lblLicensePlate = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Location = New System.Drawing.Point(132, 603)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(127, 41)
        Me.btnSaveAndClose.TabIndex = 268
        Me.btnSaveAndClose.Text = "Save and Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnSaveAndNew
        '
        Me.btnSaveAndNew.Location = New System.Drawing.Point(260, 603)
        Me.btnSaveAndNew.Name = "btnSaveAndNew"
        Me.btnSaveAndNew.Size = New System.Drawing.Size(127, 41)
        Me.btnSaveAndNew.TabIndex = 269
        Me.btnSaveAndNew.Text = "Save and New"
        Me.btnSaveAndNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndNew.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLargePicture)
        Me.GroupBox1.Controls.Add(Me.txtVehicleNumber)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.chkAirConditioning)
        Me.GroupBox1.Controls.Add(Me.txtTirePressureRear)
        Me.GroupBox1.Controls.Add(Me.txtTirePressureFront)
        Me.GroupBox1.Controls.Add(Me.lblTirePressure)
        Me.GroupBox1.Controls.Add(Me.txtSteering)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txtBrakes)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtGVW)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txtColor)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtTransmission)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txtLicensePlate)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txtEngine)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.dtManufactureDate)
        Me.GroupBox1.Controls.Add(Me.txtEquipmentName)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtCustomField4)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtCustomField3)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtCustomField2)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtCustomField1)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.dtCustomDate1)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.cmbCategory)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cmbownershipType)
        Me.GroupBox1.Controls.Add(Me.txtRunTimeCurrent)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbAccount)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbDepartment)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbOperator)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbBodyType)
        Me.GroupBox1.Controls.Add(Me.btnCreateGenericVehicle)
        Me.GroupBox1.Controls.Add(Me.txtYear)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.btnPictures)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtEIN)
        Me.GroupBox1.Controls.Add(Me.lblVIN)
        Me.GroupBox1.Controls.Add(Me.lblModel)
        Me.GroupBox1.Controls.Add(Me.cmbModel)
        Me.GroupBox1.Controls.Add(Me.lblMake)
        Me.GroupBox1.Controls.Add(Me.cmbMake)
        Me.GroupBox1.Controls.Add(Me.lblYear)
        Me.GroupBox1.Controls.Add(Me.txtTagNumber)
        Me.GroupBox1.Controls.Add(Me.lblLicensePlate)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(495, 593)
        Me.GroupBox1.TabIndex = 266
        Me.GroupBox1.TabStop = False
        '
        'btnLargePicture
        '
        Me.btnLargePicture.Location = New System.Drawing.Point(305, 167)
        Me.btnLargePicture.Name = "btnLargePicture"
        Me.btnLargePicture.Size = New System.Drawing.Size(84, 41)
        Me.btnLargePicture.TabIndex = 264
        Me.btnLargePicture.Text = "Large Picture"
        Me.btnLargePicture.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLargePicture.UseVisualStyleBackColor = True
        '
        'txtVehicleNumber
        '
        Me.txtVehicleNumber.Location = New System.Drawing.Point(312, 506)
        Me.txtVehicleNumber.Name = "txtVehicleNumber"
        Me.txtVehicleNumber.Size = New System.Drawing.Size(107, 20)
        Me.txtVehicleNumber.TabIndex = 262
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(222, 513)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(82, 13)
        Me.Label29.TabIndex = 263
        Me.Label29.Text = "Vehicle Number"
        '
        'chkAirConditioning
        '
        Me.chkAirConditioning.AutoSize = True
        Me.chkAirConditioning.Location = New System.Drawing.Point(305, 480)
        Me.chkAirConditioning.Name = "chkAirConditioning"
        Me.chkAirConditioning.Size = New System.Drawing.Size(45, 17)
        Me.chkAirConditioning.TabIndex = 261
        Me.chkAirConditioning.Text = "A/C"
        Me.chkAirConditioning.UseVisualStyleBackColor = True
        '
        'txtTirePressureRear
        '
        Me.txtTirePressureRear.Location = New System.Drawing.Point(382, 454)
        Me.txtTirePressureRear.Name = "txtTirePressureRear"
        Me.txtTirePressureRear.Size = New System.Drawing.Size(37, 20)
        Me.txtTirePressureRear.TabIndex = 259
        '
        'txtTirePressureFront
        '
        Me.txtTirePressureFront.Location = New System.Drawing.Point(312, 454)
        Me.txtTirePressureFront.Name = "txtTirePressureFront"
        Me.txtTirePressureFront.Size = New System.Drawing.Size(37, 20)
        Me.txtTirePressureFront.TabIndex = 258
        '
        'lblTirePressure
        '
        Me.lblTirePressure.AutoSize = True
        Me.lblTirePressure.Location = New System.Drawing.Point(222, 461)
        Me.lblTirePressure.Name = "lblTirePressure"
        Me.lblTirePressure.Size = New System.Drawing.Size(69, 13)
        Me.lblTirePressure.TabIndex = 260
        Me.lblTirePressure.Text = "Tire Pressure"
        '
        'txtSteering
        '
        Me.txtSteering.Location = New System.Drawing.Point(101, 560)
        Me.txtSteering.Name = "txtSteering"
        Me.txtSteering.Size = New System.Drawing.Size(107, 20)
        Me.txtSteering.TabIndex = 256
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(11, 567)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(46, 13)
        Me.Label28.TabIndex = 257
        Me.Label28.Text = "Steering"
        '
        'txtBrakes
        '
        Me.txtBrakes.Location = New System.Drawing.Point(100, 534)
        Me.txtBrakes.Name = "txtBrakes"
        Me.txtBrakes.Size = New System.Drawing.Size(107, 20)
        Me.txtBrakes.TabIndex = 254
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(10, 541)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 13)
        Me.Label27.TabIndex = 255
        Me.Label27.Text = "Brakes"
        '
        'txtGVW
        '
        Me.txtGVW.Location = New System.Drawing.Point(100, 508)
        Me.txtGVW.Name = "txtGVW"
        Me.txtGVW.Size = New System.Drawing.Size(107, 20)
        Me.txtGVW.TabIndex = 252
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(10, 515)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(33, 13)
        Me.Label26.TabIndex = 253
        Me.Label26.Text = "GVW"
        '
        'txtColor
        '
        Me.txtColor.Location = New System.Drawing.Point(100, 482)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(107, 20)
        Me.txtColor.TabIndex = 250
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(10, 489)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(31, 13)
        Me.Label25.TabIndex = 251
        Me.Label25.Text = "Color"
        '
        'txtTransmission
        '
        Me.txtTransmission.Location = New System.Drawing.Point(101, 456)
        Me.txtTransmission.Name = "txtTransmission"
        Me.txtTransmission.Size = New System.Drawing.Size(107, 20)
        Me.txtTransmission.TabIndex = 248
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(11, 463)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 13)
        Me.Label24.TabIndex = 249
        Me.Label24.Text = "Transmission"
        '
        'txtLicensePlate
        '
        Me.txtLicensePlate.Location = New System.Drawing.Point(312, 427)
        Me.txtLicensePlate.Name = "txtLicensePlate"
        Me.txtLicensePlate.Size = New System.Drawing.Size(107, 20)
        Me.txtLicensePlate.TabIndex = 246
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(222, 434)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 13)
        Me.Label23.TabIndex = 247
        Me.Label23.Text = "License Plate"
        '
        'txtEngine
        '
        Me.txtEngine.Location = New System.Drawing.Point(312, 401)
        Me.txtEngine.Name = "txtEngine"
        Me.txtEngine.Size = New System.Drawing.Size(107, 20)
        Me.txtEngine.TabIndex = 244
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(222, 408)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 13)
        Me.Label22.TabIndex = 245
        Me.Label22.Text = "Engine"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(11, 436)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(93, 13)
        Me.Label21.TabIndex = 243
        Me.Label21.Text = "Manufacture Date"
        '
        'dtManufactureDate
        '
        Me.dtManufactureDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtManufactureDate.Location = New System.Drawing.Point(100, 430)
        Me.dtManufactureDate.Name = "dtManufactureDate"
        Me.dtManufactureDate.Size = New System.Drawing.Size(107, 20)
        Me.dtManufactureDate.TabIndex = 242
        '
        'txtEquipmentName
        '
        Me.txtEquipmentName.Location = New System.Drawing.Point(101, 50)
        Me.txtEquipmentName.Name = "txtEquipmentName"
        Me.txtEquipmentName.Size = New System.Drawing.Size(107, 20)
        Me.txtEquipmentName.TabIndex = 240
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(11, 53)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(73, 13)
        Me.Label20.TabIndex = 241
        Me.Label20.Text = "Vehicle Name"
        '
        'txtCustomField4
        '
        Me.txtCustomField4.Location = New System.Drawing.Point(312, 376)
        Me.txtCustomField4.Name = "txtCustomField4"
        Me.txtCustomField4.Size = New System.Drawing.Size(107, 20)
        Me.txtCustomField4.TabIndex = 238
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(222, 383)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 13)
        Me.Label19.TabIndex = 239
        Me.Label19.Text = "Custom 4"
        '
        'txtCustomField3
        '
        Me.txtCustomField3.Location = New System.Drawing.Point(312, 351)
        Me.txtCustomField3.Name = "txtCustomField3"
        Me.txtCustomField3.Size = New System.Drawing.Size(107, 20)
        Me.txtCustomField3.TabIndex = 236
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(222, 358)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(51, 13)
        Me.Label18.TabIndex = 237
        Me.Label18.Text = "Custom 3"
        '
        'txtCustomField2
        '
        Me.txtCustomField2.Location = New System.Drawing.Point(312, 325)
        Me.txtCustomField2.Name = "txtCustomField2"
        Me.txtCustomField2.Size = New System.Drawing.Size(107, 20)
        Me.txtCustomField2.TabIndex = 234
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(222, 332)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 13)
        Me.Label17.TabIndex = 235
        Me.Label17.Text = "Custom 2"
        '
        'txtCustomField1
        '
        Me.txtCustomField1.Location = New System.Drawing.Point(312, 299)
        Me.txtCustomField1.Name = "txtCustomField1"
        Me.txtCustomField1.Size = New System.Drawing.Size(107, 20)
        Me.txtCustomField1.TabIndex = 232
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(222, 306)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 13)
        Me.Label16.TabIndex = 233
        Me.Label16.Text = "Custom 1"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(11, 410)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 231
        Me.Label15.Text = "Custom Date"
        '
        'dtCustomDate1
        '
        Me.dtCustomDate1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtCustomDate1.Location = New System.Drawing.Point(100, 404)
        Me.dtCustomDate1.Name = "dtCustomDate1"
        Me.dtCustomDate1.Size = New System.Drawing.Size(107, 20)
        Me.dtCustomDate1.TabIndex = 230
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(11, 385)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 229
        Me.Label14.Text = "Category"
        '
        'cmbCategory
        '
        Me.cmbCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(101, 377)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(107, 21)
        Me.cmbCategory.TabIndex = 228
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(12, 358)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 225
        Me.Label12.Text = "Ownership Type"
        '
        'cmbownershipType
        '
        Me.cmbownershipType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbownershipType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbownershipType.FormattingEnabled = True
        Me.cmbownershipType.Location = New System.Drawing.Point(102, 350)
        Me.cmbownershipType.Name = "cmbownershipType"
        Me.cmbownershipType.Size = New System.Drawing.Size(107, 21)
        Me.cmbownershipType.TabIndex = 224
        '
        'txtRunTimeCurrent
        '
        Me.txtRunTimeCurrent.Location = New System.Drawing.Point(101, 324)
        Me.txtRunTimeCurrent.Name = "txtRunTimeCurrent"
        Me.txtRunTimeCurrent.Size = New System.Drawing.Size(107, 20)
        Me.txtRunTimeCurrent.TabIndex = 222
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(11, 331)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 223
        Me.Label11.Text = "Odometer"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(11, 305)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 211
        Me.Label4.Text = "Account"
        '
        'cmbAccount
        '
        Me.cmbAccount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbAccount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAccount.FormattingEnabled = True
        Me.cmbAccount.Location = New System.Drawing.Point(101, 297)
        Me.cmbAccount.Name = "cmbAccount"
        Me.cmbAccount.Size = New System.Drawing.Size(107, 21)
        Me.cmbAccount.TabIndex = 210
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 252)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 209
        Me.Label3.Text = "Department"
        '
        'cmbDepartment
        '
        Me.cmbDepartment.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbDepartment.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDepartment.FormattingEnabled = True
        Me.cmbDepartment.Location = New System.Drawing.Point(102, 244)
        Me.cmbDepartment.Name = "cmbDepartment"
        Me.cmbDepartment.Size = New System.Drawing.Size(107, 21)
        Me.cmbDepartment.TabIndex = 208
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 225)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 207
        Me.Label2.Text = "Operator"
        '
        'cmbOperator
        '
        Me.cmbOperator.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbOperator.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOperator.FormattingEnabled = True
        Me.cmbOperator.Location = New System.Drawing.Point(102, 217)
        Me.cmbOperator.Name = "cmbOperator"
        Me.cmbOperator.Size = New System.Drawing.Size(107, 21)
        Me.cmbOperator.TabIndex = 206
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 198)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 205
        Me.Label1.Text = "Body Type"
        '
        'cmbBodyType
        '
        Me.cmbBodyType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbBodyType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbBodyType.FormattingEnabled = True
        Me.cmbBodyType.Location = New System.Drawing.Point(102, 190)
        Me.cmbBodyType.Name = "cmbBodyType"
        Me.cmbBodyType.Size = New System.Drawing.Size(107, 21)
        Me.cmbBodyType.TabIndex = 204
        '
        'btnCreateGenericVehicle
        '
        Me.btnCreateGenericVehicle.Location = New System.Drawing.Point(6, 19)
        Me.btnCreateGenericVehicle.Name = "btnCreateGenericVehicle"
        Me.btnCreateGenericVehicle.Size = New System.Drawing.Size(202, 22)
        Me.btnCreateGenericVehicle.TabIndex = 197
        Me.btnCreateGenericVehicle.Text = "Create Generic Vehicle"
        Me.btnCreateGenericVehicle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCreateGenericVehicle.UseVisualStyleBackColor = True
        '
        'txtYear
        '
        Me.txtYear.Location = New System.Drawing.Point(101, 75)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(107, 20)
        Me.txtYear.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(229, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(160, 142)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 116
        Me.PictureBox1.TabStop = False
        '
        'btnPictures
        '
        Me.btnPictures.Location = New System.Drawing.Point(229, 167)
        Me.btnPictures.Name = "btnPictures"
        Me.btnPictures.Size = New System.Drawing.Size(75, 41)
        Me.btnPictures.TabIndex = 21
        Me.btnPictures.Text = "Pictures"
        Me.btnPictures.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPictures.UseVisualStyleBackColor = True
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(229, 227)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(236, 66)
        Me.txtNotes.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(226, 211)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 105
        Me.Label9.Text = "Notes"
        '
        'txtEIN
        '
        Me.txtEIN.Location = New System.Drawing.Point(101, 153)
        Me.txtEIN.Name = "txtEIN"
        Me.txtEIN.Size = New System.Drawing.Size(107, 20)
        Me.txtEIN.TabIndex = 4
        '
        'lblVIN
        '
        Me.lblVIN.AutoSize = True
        Me.lblVIN.ForeColor = System.Drawing.Color.Red
        Me.lblVIN.Location = New System.Drawing.Point(12, 160)
        Me.lblVIN.Name = "lblVIN"
        Me.lblVIN.Size = New System.Drawing.Size(53, 13)
        Me.lblVIN.TabIndex = 97
        Me.lblVIN.Text = "VIN/Ser#"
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
        Me.txtTagNumber.Location = New System.Drawing.Point(102, 271)
        Me.txtTagNumber.Name = "txtTagNumber"
        Me.txtTagNumber.Size = New System.Drawing.Size(107, 20)
        Me.txtTagNumber.TabIndex = 0
        '
        'lblLicensePlate
        '
        Me.lblLicensePlate.AutoSize = True
        Me.lblLicensePlate.ForeColor = System.Drawing.Color.Black
        Me.lblLicensePlate.Location = New System.Drawing.Point(12, 278)
        Me.lblLicensePlate.Name = "lblLicensePlate"
        Me.lblLicensePlate.Size = New System.Drawing.Size(33, 13)
        Me.lblLicensePlate.TabIndex = 62
        Me.lblLicensePlate.Text = "Tag#"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(393, 603)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(114, 41)
        Me.btnClose.TabIndex = 267
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmModVR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 649)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnSaveAndNew)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmModVR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmModVR"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveAndNew As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtVehicleNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents chkAirConditioning As System.Windows.Forms.CheckBox
    Friend WithEvents txtTirePressureRear As System.Windows.Forms.TextBox
    Friend WithEvents txtTirePressureFront As System.Windows.Forms.TextBox
    Friend WithEvents lblTirePressure As System.Windows.Forms.Label
    Friend WithEvents txtSteering As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtBrakes As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtGVW As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtTransmission As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtLicensePlate As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtEngine As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents dtManufactureDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEquipmentName As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtCustomField4 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCustomField3 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCustomField2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCustomField1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtCustomDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbownershipType As System.Windows.Forms.ComboBox
    Friend WithEvents txtRunTimeCurrent As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbAccount As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbOperator As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbBodyType As System.Windows.Forms.ComboBox
    Friend WithEvents btnCreateGenericVehicle As System.Windows.Forms.Button
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnPictures As System.Windows.Forms.Button
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtEIN As System.Windows.Forms.TextBox
    Friend WithEvents lblVIN As System.Windows.Forms.Label
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents cmbModel As System.Windows.Forms.ComboBox
    Friend WithEvents lblMake As System.Windows.Forms.Label
    Friend WithEvents cmbMake As System.Windows.Forms.ComboBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents txtTagNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblLicensePlate As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnLargePicture As System.Windows.Forms.Button
End Class
