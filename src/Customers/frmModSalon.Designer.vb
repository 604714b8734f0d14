<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModSalon
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.lblStreet = New System.Windows.Forms.Label()
        Me.txtStreet = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.lblPostalCode = New System.Windows.Forms.Label()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblPreferredTechnician = New System.Windows.Forms.Label()
        Me.cmbPreferredTechnician = New System.Windows.Forms.ComboBox()
        Me.lblGender = New System.Windows.Forms.Label()
        Me.cmbGender = New System.Windows.Forms.ComboBox()
        Me.lblHomePhone = New System.Windows.Forms.Label()
        Me.txtHomePhone = New System.Windows.Forms.TextBox()
        Me.radContactHomePhone = New System.Windows.Forms.RadioButton()
        Me.lblWorkPhone = New System.Windows.Forms.Label()
        Me.txtWorkPhone = New System.Windows.Forms.TextBox()
        Me.radContactWorkPhone = New System.Windows.Forms.RadioButton()
        Me.lblCellPhone = New System.Windows.Forms.Label()
        Me.txtCellPhone = New System.Windows.Forms.TextBox()
        Me.radContactCellPhone = New System.Windows.Forms.RadioButton()
        Me.lblBirthday = New System.Windows.Forms.Label()
        Me.txtBirthday = New System.Windows.Forms.TextBox()
        Me.lblAnniversary = New System.Windows.Forms.Label()
        Me.txtAnniversary = New System.Windows.Forms.TextBox()
        Me.lblSpecialDay = New System.Windows.Forms.Label()
        Me.txtSpecialDay = New System.Windows.Forms.TextBox()
        Me.lblAgeGroup = New System.Windows.Forms.Label()
        Me.txtAgeGroup = New System.Windows.Forms.TextBox()
        Me.lblSkinType = New System.Windows.Forms.Label()
        Me.txtSkinType = New System.Windows.Forms.TextBox()
        Me.lblPartsDiscount = New System.Windows.Forms.Label()
        Me.txtPartsDiscount = New System.Windows.Forms.TextBox()
        Me.lblLaborDiscount = New System.Windows.Forms.Label()
        Me.txtLaborDiscount = New System.Windows.Forms.TextBox()
        Me.btnSaveAndClose = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(12, 18)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Text = "First Name"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(125, 15)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(180, 20)
        Me.txtFirstName.TabIndex = 0
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(12, 44)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Text = "Last Name"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(125, 41)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(180, 20)
        Me.txtLastName.TabIndex = 1
        '
        'lblStreet
        '
        Me.lblStreet.AutoSize = True
        Me.lblStreet.Location = New System.Drawing.Point(12, 70)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Text = "Street"
        '
        'txtStreet
        '
        Me.txtStreet.Location = New System.Drawing.Point(125, 67)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(180, 20)
        Me.txtStreet.TabIndex = 2
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(12, 96)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Text = "City"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(125, 93)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(180, 20)
        Me.txtCity.TabIndex = 3
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(12, 122)
        Me.lblState.Name = "lblState"
        Me.lblState.Text = "State"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(125, 119)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(180, 20)
        Me.txtState.TabIndex = 4
        '
        'lblPostalCode
        '
        Me.lblPostalCode.AutoSize = True
        Me.lblPostalCode.Location = New System.Drawing.Point(12, 148)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Text = "Postal Code"
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Location = New System.Drawing.Point(125, 145)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(180, 20)
        Me.txtPostalCode.TabIndex = 5
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(12, 174)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(125, 171)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(180, 20)
        Me.txtEmail.TabIndex = 6
        '
        'lblPreferredTechnician
        '
        Me.lblPreferredTechnician.AutoSize = True
        Me.lblPreferredTechnician.Location = New System.Drawing.Point(12, 200)
        Me.lblPreferredTechnician.Name = "lblPreferredTechnician"
        Me.lblPreferredTechnician.Text = "Preferred Employee"
        '
        'cmbPreferredTechnician
        '
        Me.cmbPreferredTechnician.Location = New System.Drawing.Point(125, 197)
        Me.cmbPreferredTechnician.Name = "cmbPreferredTechnician"
        Me.cmbPreferredTechnician.Size = New System.Drawing.Size(180, 20)
        Me.cmbPreferredTechnician.TabIndex = 7
        Me.cmbPreferredTechnician.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblGender
        '
        Me.lblGender.AutoSize = True
        Me.lblGender.Location = New System.Drawing.Point(12, 226)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Text = "Gender"
        '
        'cmbGender
        '
        Me.cmbGender.Location = New System.Drawing.Point(125, 223)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Size = New System.Drawing.Size(180, 20)
        Me.cmbGender.TabIndex = 8
        Me.cmbGender.Items.AddRange(New Object() {"Female", "Male"})
        '
        'lblHomePhone
        '
        Me.lblHomePhone.AutoSize = True
        Me.lblHomePhone.Location = New System.Drawing.Point(330, 18)
        Me.lblHomePhone.Name = "lblHomePhone"
        Me.lblHomePhone.Text = "Home Phone"
        '
        'txtHomePhone
        '
        Me.txtHomePhone.Location = New System.Drawing.Point(445, 15)
        Me.txtHomePhone.Name = "txtHomePhone"
        Me.txtHomePhone.Size = New System.Drawing.Size(130, 20)
        Me.txtHomePhone.TabIndex = 9
        '
        'radContactHomePhone
        '
        Me.radContactHomePhone.Location = New System.Drawing.Point(585, 15)
        Me.radContactHomePhone.Name = "radContactHomePhone"
        Me.radContactHomePhone.Size = New System.Drawing.Size(80, 20)
        Me.radContactHomePhone.TabIndex = 10
        Me.radContactHomePhone.Text = "Contact"
        '
        'lblWorkPhone
        '
        Me.lblWorkPhone.AutoSize = True
        Me.lblWorkPhone.Location = New System.Drawing.Point(330, 44)
        Me.lblWorkPhone.Name = "lblWorkPhone"
        Me.lblWorkPhone.Text = "Work Phone"
        '
        'txtWorkPhone
        '
        Me.txtWorkPhone.Location = New System.Drawing.Point(445, 41)
        Me.txtWorkPhone.Name = "txtWorkPhone"
        Me.txtWorkPhone.Size = New System.Drawing.Size(130, 20)
        Me.txtWorkPhone.TabIndex = 11
        '
        'radContactWorkPhone
        '
        Me.radContactWorkPhone.Location = New System.Drawing.Point(585, 41)
        Me.radContactWorkPhone.Name = "radContactWorkPhone"
        Me.radContactWorkPhone.Size = New System.Drawing.Size(80, 20)
        Me.radContactWorkPhone.TabIndex = 12
        Me.radContactWorkPhone.Text = "Contact"
        '
        'lblCellPhone
        '
        Me.lblCellPhone.AutoSize = True
        Me.lblCellPhone.Location = New System.Drawing.Point(330, 70)
        Me.lblCellPhone.Name = "lblCellPhone"
        Me.lblCellPhone.Text = "Cell Phone"
        '
        'txtCellPhone
        '
        Me.txtCellPhone.Location = New System.Drawing.Point(445, 67)
        Me.txtCellPhone.Name = "txtCellPhone"
        Me.txtCellPhone.Size = New System.Drawing.Size(130, 20)
        Me.txtCellPhone.TabIndex = 13
        '
        'radContactCellPhone
        '
        Me.radContactCellPhone.Location = New System.Drawing.Point(585, 67)
        Me.radContactCellPhone.Name = "radContactCellPhone"
        Me.radContactCellPhone.Size = New System.Drawing.Size(80, 20)
        Me.radContactCellPhone.TabIndex = 14
        Me.radContactCellPhone.Text = "Contact"
        '
        'lblBirthday
        '
        Me.lblBirthday.AutoSize = True
        Me.lblBirthday.Location = New System.Drawing.Point(330, 96)
        Me.lblBirthday.Name = "lblBirthday"
        Me.lblBirthday.Text = "Birthday"
        '
        'txtBirthday
        '
        Me.txtBirthday.Location = New System.Drawing.Point(445, 93)
        Me.txtBirthday.Name = "txtBirthday"
        Me.txtBirthday.Size = New System.Drawing.Size(130, 20)
        Me.txtBirthday.TabIndex = 15
        '
        'lblAnniversary
        '
        Me.lblAnniversary.AutoSize = True
        Me.lblAnniversary.Location = New System.Drawing.Point(330, 122)
        Me.lblAnniversary.Name = "lblAnniversary"
        Me.lblAnniversary.Text = "Anniversary"
        '
        'txtAnniversary
        '
        Me.txtAnniversary.Location = New System.Drawing.Point(445, 119)
        Me.txtAnniversary.Name = "txtAnniversary"
        Me.txtAnniversary.Size = New System.Drawing.Size(130, 20)
        Me.txtAnniversary.TabIndex = 16
        '
        'lblSpecialDay
        '
        Me.lblSpecialDay.AutoSize = True
        Me.lblSpecialDay.Location = New System.Drawing.Point(330, 148)
        Me.lblSpecialDay.Name = "lblSpecialDay"
        Me.lblSpecialDay.Text = "Special Day"
        '
        'txtSpecialDay
        '
        Me.txtSpecialDay.Location = New System.Drawing.Point(445, 145)
        Me.txtSpecialDay.Name = "txtSpecialDay"
        Me.txtSpecialDay.Size = New System.Drawing.Size(130, 20)
        Me.txtSpecialDay.TabIndex = 17
        '
        'lblAgeGroup
        '
        Me.lblAgeGroup.AutoSize = True
        Me.lblAgeGroup.Location = New System.Drawing.Point(330, 174)
        Me.lblAgeGroup.Name = "lblAgeGroup"
        Me.lblAgeGroup.Text = "Age Group"
        '
        'txtAgeGroup
        '
        Me.txtAgeGroup.Location = New System.Drawing.Point(445, 171)
        Me.txtAgeGroup.Name = "txtAgeGroup"
        Me.txtAgeGroup.Size = New System.Drawing.Size(130, 20)
        Me.txtAgeGroup.TabIndex = 18
        '
        'lblSkinType
        '
        Me.lblSkinType.AutoSize = True
        Me.lblSkinType.Location = New System.Drawing.Point(330, 200)
        Me.lblSkinType.Name = "lblSkinType"
        Me.lblSkinType.Text = "Skin Type"
        '
        'txtSkinType
        '
        Me.txtSkinType.Location = New System.Drawing.Point(445, 197)
        Me.txtSkinType.Name = "txtSkinType"
        Me.txtSkinType.Size = New System.Drawing.Size(130, 20)
        Me.txtSkinType.TabIndex = 19
        '
        'lblPartsDiscount
        '
        Me.lblPartsDiscount.AutoSize = True
        Me.lblPartsDiscount.Location = New System.Drawing.Point(330, 226)
        Me.lblPartsDiscount.Name = "lblPartsDiscount"
        Me.lblPartsDiscount.Text = "Product Discount %"
        '
        'txtPartsDiscount
        '
        Me.txtPartsDiscount.Location = New System.Drawing.Point(445, 223)
        Me.txtPartsDiscount.Name = "txtPartsDiscount"
        Me.txtPartsDiscount.Size = New System.Drawing.Size(130, 20)
        Me.txtPartsDiscount.TabIndex = 20
        '
        'lblLaborDiscount
        '
        Me.lblLaborDiscount.AutoSize = True
        Me.lblLaborDiscount.Location = New System.Drawing.Point(330, 252)
        Me.lblLaborDiscount.Name = "lblLaborDiscount"
        Me.lblLaborDiscount.Text = "Service Discount %"
        '
        'txtLaborDiscount
        '
        Me.txtLaborDiscount.Location = New System.Drawing.Point(445, 249)
        Me.txtLaborDiscount.Name = "txtLaborDiscount"
        Me.txtLaborDiscount.Size = New System.Drawing.Size(130, 20)
        Me.txtLaborDiscount.TabIndex = 21
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Location = New System.Drawing.Point(435, 289)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 22
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(553, 289)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 23
        Me.btnClose.Text = "Close"
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmModSalon
        '
        Me.ClientSize = New System.Drawing.Size(677, 342)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.lblStreet)
        Me.Controls.Add(Me.txtStreet)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.lblPostalCode)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblPreferredTechnician)
        Me.Controls.Add(Me.cmbPreferredTechnician)
        Me.Controls.Add(Me.lblGender)
        Me.Controls.Add(Me.cmbGender)
        Me.Controls.Add(Me.lblHomePhone)
        Me.Controls.Add(Me.txtHomePhone)
        Me.Controls.Add(Me.radContactHomePhone)
        Me.Controls.Add(Me.lblWorkPhone)
        Me.Controls.Add(Me.txtWorkPhone)
        Me.Controls.Add(Me.radContactWorkPhone)
        Me.Controls.Add(Me.lblCellPhone)
        Me.Controls.Add(Me.txtCellPhone)
        Me.Controls.Add(Me.radContactCellPhone)
        Me.Controls.Add(Me.lblBirthday)
        Me.Controls.Add(Me.txtBirthday)
        Me.Controls.Add(Me.lblAnniversary)
        Me.Controls.Add(Me.txtAnniversary)
        Me.Controls.Add(Me.lblSpecialDay)
        Me.Controls.Add(Me.txtSpecialDay)
        Me.Controls.Add(Me.lblAgeGroup)
        Me.Controls.Add(Me.txtAgeGroup)
        Me.Controls.Add(Me.lblSkinType)
        Me.Controls.Add(Me.txtSkinType)
        Me.Controls.Add(Me.lblPartsDiscount)
        Me.Controls.Add(Me.txtPartsDiscount)
        Me.Controls.Add(Me.lblLaborDiscount)
        Me.Controls.Add(Me.txtLaborDiscount)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmModSalon"
        Me.Text = "Customers"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblStreet As System.Windows.Forms.Label
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblPreferredTechnician As System.Windows.Forms.Label
    Friend WithEvents cmbPreferredTechnician As System.Windows.Forms.ComboBox
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents cmbGender As System.Windows.Forms.ComboBox
    Friend WithEvents lblHomePhone As System.Windows.Forms.Label
    Friend WithEvents txtHomePhone As System.Windows.Forms.TextBox
    Friend WithEvents radContactHomePhone As System.Windows.Forms.RadioButton
    Friend WithEvents lblWorkPhone As System.Windows.Forms.Label
    Friend WithEvents txtWorkPhone As System.Windows.Forms.TextBox
    Friend WithEvents radContactWorkPhone As System.Windows.Forms.RadioButton
    Friend WithEvents lblCellPhone As System.Windows.Forms.Label
    Friend WithEvents txtCellPhone As System.Windows.Forms.TextBox
    Friend WithEvents radContactCellPhone As System.Windows.Forms.RadioButton
    Friend WithEvents lblBirthday As System.Windows.Forms.Label
    Friend WithEvents txtBirthday As System.Windows.Forms.TextBox
    Friend WithEvents lblAnniversary As System.Windows.Forms.Label
    Friend WithEvents txtAnniversary As System.Windows.Forms.TextBox
    Friend WithEvents lblSpecialDay As System.Windows.Forms.Label
    Friend WithEvents txtSpecialDay As System.Windows.Forms.TextBox
    Friend WithEvents lblAgeGroup As System.Windows.Forms.Label
    Friend WithEvents txtAgeGroup As System.Windows.Forms.TextBox
    Friend WithEvents lblSkinType As System.Windows.Forms.Label
    Friend WithEvents txtSkinType As System.Windows.Forms.TextBox
    Friend WithEvents lblPartsDiscount As System.Windows.Forms.Label
    Friend WithEvents txtPartsDiscount As System.Windows.Forms.TextBox
    Friend WithEvents lblLaborDiscount As System.Windows.Forms.Label
    Friend WithEvents txtLaborDiscount As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
