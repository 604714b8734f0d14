<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditCustomer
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
        Me.txtSortName = New System.Windows.Forms.TextBox
        Me.lblSortName = New System.Windows.Forms.Label
        Me.lblContactPhone = New System.Windows.Forms.Label
        Me.cmbPreferredTechnician = New System.Windows.Forms.ComboBox
        Me.radContactCellPhone = New System.Windows.Forms.RadioButton
        Me.radContactWorkPhone = New System.Windows.Forms.RadioButton
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.radContactHomePhone = New System.Windows.Forms.RadioButton
        Me.lblComments = New System.Windows.Forms.Label
        Me.txtPager = New System.Windows.Forms.TextBox
        Me.lblPager = New System.Windows.Forms.Label
        Me.txtCellPhone = New System.Windows.Forms.TextBox
        Me.lblCellPhone = New System.Windows.Forms.Label
        Me.txtWorkPhone = New System.Windows.Forms.TextBox
        Me.lblWorkPhone = New System.Windows.Forms.Label
        Me.txtHomePhone = New System.Windows.Forms.TextBox
        Me.lblHomePhone = New System.Windows.Forms.Label
        Me.lblPreferredTechnician = New System.Windows.Forms.Label
        Me.txtPostalCode = New System.Windows.Forms.TextBox
        Me.lblPostalCode = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.lblState = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtStreet = New System.Windows.Forms.TextBox
        Me.lblStreet = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(407, 467)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 57
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Location = New System.Drawing.Point(289, 467)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 56
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSortName)
        Me.GroupBox1.Controls.Add(Me.lblSortName)
        Me.GroupBox1.Controls.Add(Me.lblContactPhone)
        Me.GroupBox1.Controls.Add(Me.cmbPreferredTechnician)
        Me.GroupBox1.Controls.Add(Me.radContactCellPhone)
        Me.GroupBox1.Controls.Add(Me.radContactWorkPhone)
        Me.GroupBox1.Controls.Add(Me.txtComments)
        Me.GroupBox1.Controls.Add(Me.radContactHomePhone)
        Me.GroupBox1.Controls.Add(Me.lblComments)
        Me.GroupBox1.Controls.Add(Me.txtPager)
        Me.GroupBox1.Controls.Add(Me.lblPager)
        Me.GroupBox1.Controls.Add(Me.txtCellPhone)
        Me.GroupBox1.Controls.Add(Me.lblCellPhone)
        Me.GroupBox1.Controls.Add(Me.txtWorkPhone)
        Me.GroupBox1.Controls.Add(Me.lblWorkPhone)
        Me.GroupBox1.Controls.Add(Me.txtHomePhone)
        Me.GroupBox1.Controls.Add(Me.lblHomePhone)
        Me.GroupBox1.Controls.Add(Me.lblPreferredTechnician)
        Me.GroupBox1.Controls.Add(Me.txtPostalCode)
        Me.GroupBox1.Controls.Add(Me.lblPostalCode)
        Me.GroupBox1.Controls.Add(Me.txtState)
        Me.GroupBox1.Controls.Add(Me.lblState)
        Me.GroupBox1.Controls.Add(Me.txtCity)
        Me.GroupBox1.Controls.Add(Me.lblCity)
        Me.GroupBox1.Controls.Add(Me.txtEmail)
        Me.GroupBox1.Controls.Add(Me.lblEmail)
        Me.GroupBox1.Controls.Add(Me.txtStreet)
        Me.GroupBox1.Controls.Add(Me.lblStreet)
        Me.GroupBox1.Controls.Add(Me.txtCompanyName)
        Me.GroupBox1.Controls.Add(Me.lblCompanyName)
        Me.GroupBox1.Controls.Add(Me.txtLastName)
        Me.GroupBox1.Controls.Add(Me.lblLastName)
        Me.GroupBox1.Controls.Add(Me.txtFirstName)
        Me.GroupBox1.Controls.Add(Me.lblFirstName)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(507, 449)
        Me.GroupBox1.TabIndex = 59
        Me.GroupBox1.TabStop = False
        '
        'txtSortName
        '
        Me.txtSortName.Location = New System.Drawing.Point(177, 81)
        Me.txtSortName.Name = "txtSortName"
        Me.txtSortName.Size = New System.Drawing.Size(159, 20)
        Me.txtSortName.TabIndex = 3
        Me.txtSortName.Visible = False
        '
        'lblSortName
        '
        Me.lblSortName.AutoSize = True
        Me.lblSortName.Location = New System.Drawing.Point(174, 65)
        Me.lblSortName.Name = "lblSortName"
        Me.lblSortName.Size = New System.Drawing.Size(57, 13)
        Me.lblSortName.TabIndex = 105
        Me.lblSortName.Text = "Sort Name"
        Me.lblSortName.Visible = False
        '
        'lblContactPhone
        '
        Me.lblContactPhone.AutoSize = True
        Me.lblContactPhone.Location = New System.Drawing.Point(172, 221)
        Me.lblContactPhone.Name = "lblContactPhone"
        Me.lblContactPhone.Size = New System.Drawing.Size(78, 13)
        Me.lblContactPhone.TabIndex = 96
        Me.lblContactPhone.Text = "Contact Phone"
        '
        'cmbPreferredTechnician
        '
        Me.cmbPreferredTechnician.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbPreferredTechnician.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPreferredTechnician.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPreferredTechnician.FormattingEnabled = True
        Me.cmbPreferredTechnician.Location = New System.Drawing.Point(224, 284)
        Me.cmbPreferredTechnician.Name = "cmbPreferredTechnician"
        Me.cmbPreferredTechnician.Size = New System.Drawing.Size(159, 21)
        Me.cmbPreferredTechnician.TabIndex = 90
        '
        'radContactCellPhone
        '
        Me.radContactCellPhone.AutoSize = True
        Me.radContactCellPhone.Location = New System.Drawing.Point(172, 334)
        Me.radContactCellPhone.Name = "radContactCellPhone"
        Me.radContactCellPhone.Size = New System.Drawing.Size(14, 13)
        Me.radContactCellPhone.TabIndex = 15
        Me.radContactCellPhone.UseVisualStyleBackColor = True
        '
        'radContactWorkPhone
        '
        Me.radContactWorkPhone.AutoSize = True
        Me.radContactWorkPhone.Location = New System.Drawing.Point(172, 289)
        Me.radContactWorkPhone.Name = "radContactWorkPhone"
        Me.radContactWorkPhone.Size = New System.Drawing.Size(14, 13)
        Me.radContactWorkPhone.TabIndex = 12
        Me.radContactWorkPhone.UseVisualStyleBackColor = True
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(7, 369)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(489, 72)
        Me.txtComments.TabIndex = 17
        '
        'radContactHomePhone
        '
        Me.radContactHomePhone.AutoSize = True
        Me.radContactHomePhone.Location = New System.Drawing.Point(172, 244)
        Me.radContactHomePhone.Name = "radContactHomePhone"
        Me.radContactHomePhone.Size = New System.Drawing.Size(14, 13)
        Me.radContactHomePhone.TabIndex = 10
        Me.radContactHomePhone.UseVisualStyleBackColor = True
        '
        'lblComments
        '
        Me.lblComments.AutoSize = True
        Me.lblComments.Location = New System.Drawing.Point(4, 353)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(56, 13)
        Me.lblComments.TabIndex = 64
        Me.lblComments.Text = "Comments"
        '
        'txtPager
        '
        Me.txtPager.Location = New System.Drawing.Point(224, 327)
        Me.txtPager.Name = "txtPager"
        Me.txtPager.Size = New System.Drawing.Size(159, 20)
        Me.txtPager.TabIndex = 16
        '
        'lblPager
        '
        Me.lblPager.AutoSize = True
        Me.lblPager.Location = New System.Drawing.Point(221, 311)
        Me.lblPager.Name = "lblPager"
        Me.lblPager.Size = New System.Drawing.Size(35, 13)
        Me.lblPager.TabIndex = 62
        Me.lblPager.Text = "Pager"
        '
        'txtCellPhone
        '
        Me.txtCellPhone.Location = New System.Drawing.Point(7, 327)
        Me.txtCellPhone.Name = "txtCellPhone"
        Me.txtCellPhone.Size = New System.Drawing.Size(159, 20)
        Me.txtCellPhone.TabIndex = 14
        '
        'lblCellPhone
        '
        Me.lblCellPhone.AutoSize = True
        Me.lblCellPhone.Location = New System.Drawing.Point(4, 311)
        Me.lblCellPhone.Name = "lblCellPhone"
        Me.lblCellPhone.Size = New System.Drawing.Size(58, 13)
        Me.lblCellPhone.TabIndex = 60
        Me.lblCellPhone.Text = "Cell Phone"
        '
        'txtWorkPhone
        '
        Me.txtWorkPhone.Location = New System.Drawing.Point(7, 282)
        Me.txtWorkPhone.Name = "txtWorkPhone"
        Me.txtWorkPhone.Size = New System.Drawing.Size(159, 20)
        Me.txtWorkPhone.TabIndex = 11
        '
        'lblWorkPhone
        '
        Me.lblWorkPhone.AutoSize = True
        Me.lblWorkPhone.Location = New System.Drawing.Point(4, 266)
        Me.lblWorkPhone.Name = "lblWorkPhone"
        Me.lblWorkPhone.Size = New System.Drawing.Size(67, 13)
        Me.lblWorkPhone.TabIndex = 58
        Me.lblWorkPhone.Text = "Work Phone"
        '
        'txtHomePhone
        '
        Me.txtHomePhone.Location = New System.Drawing.Point(7, 237)
        Me.txtHomePhone.Name = "txtHomePhone"
        Me.txtHomePhone.Size = New System.Drawing.Size(159, 20)
        Me.txtHomePhone.TabIndex = 9
        '
        'lblHomePhone
        '
        Me.lblHomePhone.AutoSize = True
        Me.lblHomePhone.Location = New System.Drawing.Point(4, 221)
        Me.lblHomePhone.Name = "lblHomePhone"
        Me.lblHomePhone.Size = New System.Drawing.Size(69, 13)
        Me.lblHomePhone.TabIndex = 56
        Me.lblHomePhone.Text = "Home Phone"
        '
        'lblPreferredTechnician
        '
        Me.lblPreferredTechnician.AutoSize = True
        Me.lblPreferredTechnician.Location = New System.Drawing.Point(221, 269)
        Me.lblPreferredTechnician.Name = "lblPreferredTechnician"
        Me.lblPreferredTechnician.Size = New System.Drawing.Size(106, 13)
        Me.lblPreferredTechnician.TabIndex = 54
        Me.lblPreferredTechnician.Text = "Preferred Technician"
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Location = New System.Drawing.Point(338, 182)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(159, 20)
        Me.txtPostalCode.TabIndex = 8
        '
        'lblPostalCode
        '
        Me.lblPostalCode.AutoSize = True
        Me.lblPostalCode.Location = New System.Drawing.Point(335, 166)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Size = New System.Drawing.Size(64, 13)
        Me.lblPostalCode.TabIndex = 52
        Me.lblPostalCode.Text = "Postal Code"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(172, 182)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(159, 20)
        Me.txtState.TabIndex = 7
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(169, 166)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(32, 13)
        Me.lblState.TabIndex = 50
        Me.lblState.Text = "State"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(7, 182)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(159, 20)
        Me.txtCity.TabIndex = 6
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(6, 166)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 13)
        Me.lblCity.TabIndex = 48
        Me.lblCity.Text = "City"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(172, 134)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(159, 20)
        Me.txtEmail.TabIndex = 4
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(169, 118)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(32, 13)
        Me.lblEmail.TabIndex = 45
        Me.lblEmail.Text = "Email"
        '
        'txtStreet
        '
        Me.txtStreet.Location = New System.Drawing.Point(7, 134)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(159, 20)
        Me.txtStreet.TabIndex = 3
        '
        'lblStreet
        '
        Me.lblStreet.AutoSize = True
        Me.lblStreet.Location = New System.Drawing.Point(4, 118)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(35, 13)
        Me.lblStreet.TabIndex = 43
        Me.lblStreet.Text = "Street"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(9, 81)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(159, 20)
        Me.txtCompanyName.TabIndex = 2
        '
        'lblCompanyName
        '
        Me.lblCompanyName.AutoSize = True
        Me.lblCompanyName.Location = New System.Drawing.Point(6, 65)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(82, 13)
        Me.lblCompanyName.TabIndex = 41
        Me.lblCompanyName.Text = "Company Name"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(174, 32)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(159, 20)
        Me.txtLastName.TabIndex = 1
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(171, 16)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(58, 13)
        Me.lblLastName.TabIndex = 39
        Me.lblLastName.Text = "Last Name"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(9, 32)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(159, 20)
        Me.txtFirstName.TabIndex = 0
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(6, 16)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(57, 13)
        Me.lblFirstName.TabIndex = 37
        Me.lblFirstName.Text = "First Name"
        '
        'frmEditCustomer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(528, 514)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Name = "frmEditCustomer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Customer"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSortName As System.Windows.Forms.TextBox
    Friend WithEvents lblSortName As System.Windows.Forms.Label
    Friend WithEvents lblContactPhone As System.Windows.Forms.Label
    Friend WithEvents cmbPreferredTechnician As System.Windows.Forms.ComboBox
    Friend WithEvents radContactCellPhone As System.Windows.Forms.RadioButton
    Friend WithEvents radContactWorkPhone As System.Windows.Forms.RadioButton
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents radContactHomePhone As System.Windows.Forms.RadioButton
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents txtPager As System.Windows.Forms.TextBox
    Friend WithEvents lblPager As System.Windows.Forms.Label
    Friend WithEvents txtCellPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblCellPhone As System.Windows.Forms.Label
    Friend WithEvents txtWorkPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblWorkPhone As System.Windows.Forms.Label
    Friend WithEvents txtHomePhone As System.Windows.Forms.TextBox
    Friend WithEvents lblHomePhone As System.Windows.Forms.Label
    Friend WithEvents lblPreferredTechnician As System.Windows.Forms.Label
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents lblStreet As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
End Class
