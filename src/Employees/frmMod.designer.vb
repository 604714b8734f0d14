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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkIncludeInApptNotebook = New System.Windows.Forms.CheckBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtLoginID = New System.Windows.Forms.TextBox()
        Me.lblLoginID = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtProductCommission = New System.Windows.Forms.TextBox()
        Me.lblProductCommission = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtServiceCommission = New System.Windows.Forms.TextBox()
        Me.lblServiceCommission = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblEmailAddress = New System.Windows.Forms.Label()
        Me.txtCellPhone = New System.Windows.Forms.TextBox()
        Me.lblCellPhone = New System.Windows.Forms.Label()
        Me.txtHomePhone = New System.Windows.Forms.TextBox()
        Me.lblHomePhone = New System.Windows.Forms.Label()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.lblPostalCode = New System.Windows.Forms.Label()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.txtStreet = New System.Windows.Forms.TextBox()
        Me.lblStreetAddress = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblTabBlank = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnTakePicture = New System.Windows.Forms.Button()
        Me.btnFindPicture = New System.Windows.Forms.Button()
        Me.grpSchedule = New System.Windows.Forms.GroupBox()
        Me.cmbSatEndTime = New System.Windows.Forms.ComboBox()
        Me.cmbSatStartTime = New System.Windows.Forms.ComboBox()
        Me.cmbFriEndTime = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbFriStartTime = New System.Windows.Forms.ComboBox()
        Me.cmbThursEndTime = New System.Windows.Forms.ComboBox()
        Me.cmbThursStartTime = New System.Windows.Forms.ComboBox()
        Me.cmbWedEndTime = New System.Windows.Forms.ComboBox()
        Me.cmbWedStartTime = New System.Windows.Forms.ComboBox()
        Me.cmbTuesEndTime = New System.Windows.Forms.ComboBox()
        Me.cmbTuesStartTime = New System.Windows.Forms.ComboBox()
        Me.cmbMonEndTime = New System.Windows.Forms.ComboBox()
        Me.cmbMonStartTime = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbSunEndTime = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbSunStartTime = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnSaveAndClose = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnServiceExclusions = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSchedule.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(10, 10)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(346, 397)
        Me.TabControl1.TabIndex = 51
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(338, 371)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Info"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkIncludeInApptNotebook)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.lblPassword)
        Me.GroupBox1.Controls.Add(Me.txtLoginID)
        Me.GroupBox1.Controls.Add(Me.lblLoginID)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtProductCommission)
        Me.GroupBox1.Controls.Add(Me.lblProductCommission)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtServiceCommission)
        Me.GroupBox1.Controls.Add(Me.lblServiceCommission)
        Me.GroupBox1.Controls.Add(Me.txtEmail)
        Me.GroupBox1.Controls.Add(Me.lblEmailAddress)
        Me.GroupBox1.Controls.Add(Me.txtCellPhone)
        Me.GroupBox1.Controls.Add(Me.lblCellPhone)
        Me.GroupBox1.Controls.Add(Me.txtHomePhone)
        Me.GroupBox1.Controls.Add(Me.lblHomePhone)
        Me.GroupBox1.Controls.Add(Me.txtPostalCode)
        Me.GroupBox1.Controls.Add(Me.lblPostalCode)
        Me.GroupBox1.Controls.Add(Me.txtState)
        Me.GroupBox1.Controls.Add(Me.lblState)
        Me.GroupBox1.Controls.Add(Me.txtCity)
        Me.GroupBox1.Controls.Add(Me.lblCity)
        Me.GroupBox1.Controls.Add(Me.txtStreet)
        Me.GroupBox1.Controls.Add(Me.lblStreetAddress)
        Me.GroupBox1.Controls.Add(Me.txtLastName)
        Me.GroupBox1.Controls.Add(Me.lblLastName)
        Me.GroupBox1.Controls.Add(Me.txtFirstName)
        Me.GroupBox1.Controls.Add(Me.lblFirstName)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(317, 351)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'chkIncludeInApptNotebook
        '
        Me.chkIncludeInApptNotebook.AutoSize = True
        Me.chkIncludeInApptNotebook.Checked = True
        Me.chkIncludeInApptNotebook.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeInApptNotebook.Location = New System.Drawing.Point(161, 174)
        Me.chkIncludeInApptNotebook.Name = "chkIncludeInApptNotebook"
        Me.chkIncludeInApptNotebook.Size = New System.Drawing.Size(124, 17)
        Me.chkIncludeInApptNotebook.TabIndex = 69
        Me.chkIncludeInApptNotebook.Text = "Include In Scheduler"
        Me.chkIncludeInApptNotebook.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(161, 316)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(137, 20)
        Me.txtPassword.TabIndex = 12
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(158, 300)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblPassword.TabIndex = 67
        Me.lblPassword.Text = "Password"
        '
        'txtLoginID
        '
        Me.txtLoginID.Location = New System.Drawing.Point(9, 316)
        Me.txtLoginID.Name = "txtLoginID"
        Me.txtLoginID.Size = New System.Drawing.Size(137, 20)
        Me.txtLoginID.TabIndex = 11
        '
        'lblLoginID
        '
        Me.lblLoginID.AutoSize = True
        Me.lblLoginID.Location = New System.Drawing.Point(6, 300)
        Me.lblLoginID.Name = "lblLoginID"
        Me.lblLoginID.Size = New System.Drawing.Size(44, 13)
        Me.lblLoginID.TabIndex = 65
        Me.lblLoginID.Text = "LoginID"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(274, 265)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 13)
        Me.Label15.TabIndex = 63
        Me.Label15.Text = "%"
        '
        'txtProductCommission
        '
        Me.txtProductCommission.Location = New System.Drawing.Point(231, 262)
        Me.txtProductCommission.Name = "txtProductCommission"
        Me.txtProductCommission.Size = New System.Drawing.Size(43, 20)
        Me.txtProductCommission.TabIndex = 10
        Me.txtProductCommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblProductCommission
        '
        Me.lblProductCommission.AutoSize = True
        Me.lblProductCommission.Location = New System.Drawing.Point(228, 246)
        Me.lblProductCommission.Name = "lblProductCommission"
        Me.lblProductCommission.Size = New System.Drawing.Size(61, 13)
        Me.lblProductCommission.TabIndex = 62
        Me.lblProductCommission.Text = "Prod Comm"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(202, 265)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 13)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "%"
        '
        'txtServiceCommission
        '
        Me.txtServiceCommission.Location = New System.Drawing.Point(161, 262)
        Me.txtServiceCommission.Name = "txtServiceCommission"
        Me.txtServiceCommission.Size = New System.Drawing.Size(43, 20)
        Me.txtServiceCommission.TabIndex = 9
        Me.txtServiceCommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblServiceCommission
        '
        Me.lblServiceCommission.AutoSize = True
        Me.lblServiceCommission.Location = New System.Drawing.Point(158, 246)
        Me.lblServiceCommission.Name = "lblServiceCommission"
        Me.lblServiceCommission.Size = New System.Drawing.Size(50, 13)
        Me.lblServiceCommission.TabIndex = 59
        Me.lblServiceCommission.Text = "Svc Com"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(9, 262)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(137, 20)
        Me.txtEmail.TabIndex = 8
        '
        'lblEmailAddress
        '
        Me.lblEmailAddress.AutoSize = True
        Me.lblEmailAddress.Location = New System.Drawing.Point(6, 246)
        Me.lblEmailAddress.Name = "lblEmailAddress"
        Me.lblEmailAddress.Size = New System.Drawing.Size(73, 13)
        Me.lblEmailAddress.TabIndex = 57
        Me.lblEmailAddress.Text = "Email Address"
        '
        'txtCellPhone
        '
        Me.txtCellPhone.Location = New System.Drawing.Point(161, 212)
        Me.txtCellPhone.Name = "txtCellPhone"
        Me.txtCellPhone.Size = New System.Drawing.Size(137, 20)
        Me.txtCellPhone.TabIndex = 7
        '
        'lblCellPhone
        '
        Me.lblCellPhone.AutoSize = True
        Me.lblCellPhone.Location = New System.Drawing.Point(158, 196)
        Me.lblCellPhone.Name = "lblCellPhone"
        Me.lblCellPhone.Size = New System.Drawing.Size(58, 13)
        Me.lblCellPhone.TabIndex = 55
        Me.lblCellPhone.Text = "Cell Phone"
        '
        'txtHomePhone
        '
        Me.txtHomePhone.Location = New System.Drawing.Point(9, 213)
        Me.txtHomePhone.Name = "txtHomePhone"
        Me.txtHomePhone.Size = New System.Drawing.Size(137, 20)
        Me.txtHomePhone.TabIndex = 6
        '
        'lblHomePhone
        '
        Me.lblHomePhone.AutoSize = True
        Me.lblHomePhone.Location = New System.Drawing.Point(6, 197)
        Me.lblHomePhone.Name = "lblHomePhone"
        Me.lblHomePhone.Size = New System.Drawing.Size(69, 13)
        Me.lblHomePhone.TabIndex = 53
        Me.lblHomePhone.Text = "Home Phone"
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Location = New System.Drawing.Point(9, 174)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(137, 20)
        Me.txtPostalCode.TabIndex = 5
        '
        'lblPostalCode
        '
        Me.lblPostalCode.AutoSize = True
        Me.lblPostalCode.Location = New System.Drawing.Point(6, 158)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Size = New System.Drawing.Size(64, 13)
        Me.lblPostalCode.TabIndex = 51
        Me.lblPostalCode.Text = "Postal Code"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(161, 123)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(137, 20)
        Me.txtState.TabIndex = 4
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(158, 107)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(32, 13)
        Me.lblState.TabIndex = 49
        Me.lblState.Text = "State"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(9, 123)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(137, 20)
        Me.txtCity.TabIndex = 3
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(6, 107)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 13)
        Me.lblCity.TabIndex = 47
        Me.lblCity.Text = "City"
        '
        'txtStreet
        '
        Me.txtStreet.Location = New System.Drawing.Point(9, 77)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(289, 20)
        Me.txtStreet.TabIndex = 2
        '
        'lblStreetAddress
        '
        Me.lblStreetAddress.AutoSize = True
        Me.lblStreetAddress.Location = New System.Drawing.Point(6, 61)
        Me.lblStreetAddress.Name = "lblStreetAddress"
        Me.lblStreetAddress.Size = New System.Drawing.Size(76, 13)
        Me.lblStreetAddress.TabIndex = 46
        Me.lblStreetAddress.Text = "Street Address"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(161, 33)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(137, 20)
        Me.txtLastName.TabIndex = 1
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(158, 17)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(58, 13)
        Me.lblLastName.TabIndex = 37
        Me.lblLastName.Text = "Last Name"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(9, 33)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(137, 20)
        Me.txtFirstName.TabIndex = 0
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(6, 17)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(57, 13)
        Me.lblFirstName.TabIndex = 35
        Me.lblFirstName.Text = "First Name"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblTabBlank)
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.btnTakePicture)
        Me.TabPage2.Controls.Add(Me.btnFindPicture)
        Me.TabPage2.Controls.Add(Me.grpSchedule)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(338, 371)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblTabBlank
        '
        Me.lblTabBlank.AutoSize = True
        Me.lblTabBlank.Location = New System.Drawing.Point(11, 14)
        Me.lblTabBlank.Name = "lblTabBlank"
        Me.lblTabBlank.Size = New System.Drawing.Size(149, 13)
        Me.lblTabBlank.TabIndex = 23
        Me.lblTabBlank.Text = "This Tab is intentionally blank."
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Enabled = False
        Me.PictureBox2.Location = New System.Drawing.Point(17, 315)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(75, 53)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 175
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'btnTakePicture
        '
        Me.btnTakePicture.Enabled = False
        Me.btnTakePicture.Location = New System.Drawing.Point(203, 315)
        Me.btnTakePicture.Name = "btnTakePicture"
        Me.btnTakePicture.Size = New System.Drawing.Size(82, 53)
        Me.btnTakePicture.TabIndex = 174
        Me.btnTakePicture.Text = "Take Picture"
        Me.btnTakePicture.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTakePicture.UseVisualStyleBackColor = True
        Me.btnTakePicture.Visible = False
        '
        'btnFindPicture
        '
        Me.btnFindPicture.Enabled = False
        Me.btnFindPicture.Location = New System.Drawing.Point(108, 315)
        Me.btnFindPicture.Name = "btnFindPicture"
        Me.btnFindPicture.Size = New System.Drawing.Size(81, 53)
        Me.btnFindPicture.TabIndex = 173
        Me.btnFindPicture.Text = "Find Picture"
        Me.btnFindPicture.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFindPicture.UseVisualStyleBackColor = True
        Me.btnFindPicture.Visible = False
        '
        'grpSchedule
        '
        Me.grpSchedule.Controls.Add(Me.cmbSatEndTime)
        Me.grpSchedule.Controls.Add(Me.cmbSatStartTime)
        Me.grpSchedule.Controls.Add(Me.cmbFriEndTime)
        Me.grpSchedule.Controls.Add(Me.Label23)
        Me.grpSchedule.Controls.Add(Me.cmbFriStartTime)
        Me.grpSchedule.Controls.Add(Me.cmbThursEndTime)
        Me.grpSchedule.Controls.Add(Me.cmbThursStartTime)
        Me.grpSchedule.Controls.Add(Me.cmbWedEndTime)
        Me.grpSchedule.Controls.Add(Me.cmbWedStartTime)
        Me.grpSchedule.Controls.Add(Me.cmbTuesEndTime)
        Me.grpSchedule.Controls.Add(Me.cmbTuesStartTime)
        Me.grpSchedule.Controls.Add(Me.cmbMonEndTime)
        Me.grpSchedule.Controls.Add(Me.cmbMonStartTime)
        Me.grpSchedule.Controls.Add(Me.Label27)
        Me.grpSchedule.Controls.Add(Me.cmbSunEndTime)
        Me.grpSchedule.Controls.Add(Me.Label26)
        Me.grpSchedule.Controls.Add(Me.cmbSunStartTime)
        Me.grpSchedule.Controls.Add(Me.Label25)
        Me.grpSchedule.Controls.Add(Me.Label24)
        Me.grpSchedule.Controls.Add(Me.Label22)
        Me.grpSchedule.Controls.Add(Me.Label21)
        Me.grpSchedule.Controls.Add(Me.Label20)
        Me.grpSchedule.Controls.Add(Me.Label19)
        Me.grpSchedule.Enabled = False
        Me.grpSchedule.Location = New System.Drawing.Point(6, 74)
        Me.grpSchedule.Name = "grpSchedule"
        Me.grpSchedule.Size = New System.Drawing.Size(304, 301)
        Me.grpSchedule.TabIndex = 79
        Me.grpSchedule.TabStop = False
        Me.grpSchedule.Visible = False
        '
        'cmbSatEndTime
        '
        Me.cmbSatEndTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbSatEndTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSatEndTime.FormattingEnabled = True
        Me.cmbSatEndTime.Location = New System.Drawing.Point(198, 266)
        Me.cmbSatEndTime.Name = "cmbSatEndTime"
        Me.cmbSatEndTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbSatEndTime.TabIndex = 22
        '
        'cmbSatStartTime
        '
        Me.cmbSatStartTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbSatStartTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSatStartTime.FormattingEnabled = True
        Me.cmbSatStartTime.Location = New System.Drawing.Point(93, 266)
        Me.cmbSatStartTime.Name = "cmbSatStartTime"
        Me.cmbSatStartTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbSatStartTime.TabIndex = 21
        '
        'cmbFriEndTime
        '
        Me.cmbFriEndTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbFriEndTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFriEndTime.FormattingEnabled = True
        Me.cmbFriEndTime.Location = New System.Drawing.Point(198, 233)
        Me.cmbFriEndTime.Name = "cmbFriEndTime"
        Me.cmbFriEndTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbFriEndTime.TabIndex = 20
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 207)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(51, 13)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Thursday"
        '
        'cmbFriStartTime
        '
        Me.cmbFriStartTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbFriStartTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFriStartTime.FormattingEnabled = True
        Me.cmbFriStartTime.Location = New System.Drawing.Point(93, 233)
        Me.cmbFriStartTime.Name = "cmbFriStartTime"
        Me.cmbFriStartTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbFriStartTime.TabIndex = 19
        '
        'cmbThursEndTime
        '
        Me.cmbThursEndTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbThursEndTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbThursEndTime.FormattingEnabled = True
        Me.cmbThursEndTime.Location = New System.Drawing.Point(198, 199)
        Me.cmbThursEndTime.Name = "cmbThursEndTime"
        Me.cmbThursEndTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbThursEndTime.TabIndex = 18
        '
        'cmbThursStartTime
        '
        Me.cmbThursStartTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbThursStartTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbThursStartTime.FormattingEnabled = True
        Me.cmbThursStartTime.Location = New System.Drawing.Point(93, 199)
        Me.cmbThursStartTime.Name = "cmbThursStartTime"
        Me.cmbThursStartTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbThursStartTime.TabIndex = 17
        '
        'cmbWedEndTime
        '
        Me.cmbWedEndTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbWedEndTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbWedEndTime.FormattingEnabled = True
        Me.cmbWedEndTime.Location = New System.Drawing.Point(198, 161)
        Me.cmbWedEndTime.Name = "cmbWedEndTime"
        Me.cmbWedEndTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbWedEndTime.TabIndex = 16
        '
        'cmbWedStartTime
        '
        Me.cmbWedStartTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbWedStartTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbWedStartTime.FormattingEnabled = True
        Me.cmbWedStartTime.Location = New System.Drawing.Point(93, 161)
        Me.cmbWedStartTime.Name = "cmbWedStartTime"
        Me.cmbWedStartTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbWedStartTime.TabIndex = 15
        '
        'cmbTuesEndTime
        '
        Me.cmbTuesEndTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTuesEndTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTuesEndTime.FormattingEnabled = True
        Me.cmbTuesEndTime.Location = New System.Drawing.Point(198, 125)
        Me.cmbTuesEndTime.Name = "cmbTuesEndTime"
        Me.cmbTuesEndTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbTuesEndTime.TabIndex = 14
        '
        'cmbTuesStartTime
        '
        Me.cmbTuesStartTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTuesStartTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTuesStartTime.FormattingEnabled = True
        Me.cmbTuesStartTime.Location = New System.Drawing.Point(93, 125)
        Me.cmbTuesStartTime.Name = "cmbTuesStartTime"
        Me.cmbTuesStartTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbTuesStartTime.TabIndex = 13
        '
        'cmbMonEndTime
        '
        Me.cmbMonEndTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMonEndTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMonEndTime.FormattingEnabled = True
        Me.cmbMonEndTime.Location = New System.Drawing.Point(198, 91)
        Me.cmbMonEndTime.Name = "cmbMonEndTime"
        Me.cmbMonEndTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbMonEndTime.TabIndex = 12
        '
        'cmbMonStartTime
        '
        Me.cmbMonStartTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMonStartTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMonStartTime.FormattingEnabled = True
        Me.cmbMonStartTime.Location = New System.Drawing.Point(93, 91)
        Me.cmbMonStartTime.Name = "cmbMonStartTime"
        Me.cmbMonStartTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbMonStartTime.TabIndex = 11
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(200, 25)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(52, 13)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "End Time"
        '
        'cmbSunEndTime
        '
        Me.cmbSunEndTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbSunEndTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSunEndTime.FormattingEnabled = True
        Me.cmbSunEndTime.Location = New System.Drawing.Point(198, 53)
        Me.cmbSunEndTime.Name = "cmbSunEndTime"
        Me.cmbSunEndTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbSunEndTime.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(95, 25)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 13)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "Start Time"
        '
        'cmbSunStartTime
        '
        Me.cmbSunStartTime.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbSunStartTime.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSunStartTime.FormattingEnabled = True
        Me.cmbSunStartTime.Location = New System.Drawing.Point(93, 53)
        Me.cmbSunStartTime.Name = "cmbSunStartTime"
        Me.cmbSunStartTime.Size = New System.Drawing.Size(70, 21)
        Me.cmbSunStartTime.TabIndex = 7
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 274)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(49, 13)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "Saturday"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 241)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "Friday"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 169)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Wednesday"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(5, 133)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Tuesday"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 99)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Monday"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 61)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Sunday"
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = Global.Employees.My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(122, 413)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 49
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = Global.Employees.My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(240, 413)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 50
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnServiceExclusions
        '
        Me.btnServiceExclusions.Location = New System.Drawing.Point(12, 413)
        Me.btnServiceExclusions.Name = "btnServiceExclusions"
        Me.btnServiceExclusions.Size = New System.Drawing.Size(104, 41)
        Me.btnServiceExclusions.TabIndex = 81
        Me.btnServiceExclusions.Text = "Service Exclusions"
        Me.btnServiceExclusions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnServiceExclusions.UseVisualStyleBackColor = True
        '
        'frmMod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(367, 464)
        Me.Controls.Add(Me.btnServiceExclusions)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmMod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employees/Technicians"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSchedule.ResumeLayout(False)
        Me.grpSchedule.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIncludeInApptNotebook As System.Windows.Forms.CheckBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtLoginID As System.Windows.Forms.TextBox
    Friend WithEvents lblLoginID As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtProductCommission As System.Windows.Forms.TextBox
    Friend WithEvents lblProductCommission As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtServiceCommission As System.Windows.Forms.TextBox
    Friend WithEvents lblServiceCommission As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmailAddress As System.Windows.Forms.Label
    Friend WithEvents txtCellPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblCellPhone As System.Windows.Forms.Label
    Friend WithEvents txtHomePhone As System.Windows.Forms.TextBox
    Friend WithEvents lblHomePhone As System.Windows.Forms.Label
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents lblStreetAddress As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lblTabBlank As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnTakePicture As System.Windows.Forms.Button
    Friend WithEvents btnFindPicture As System.Windows.Forms.Button
    Friend WithEvents grpSchedule As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSatEndTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSatStartTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFriEndTime As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbFriStartTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbThursEndTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbThursStartTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWedEndTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWedStartTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTuesEndTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTuesStartTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonEndTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonStartTime As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbSunEndTime As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbSunStartTime As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnServiceExclusions As System.Windows.Forms.Button
End Class
