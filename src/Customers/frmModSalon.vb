''' <summary>
''' The salon edition's customer editor (initials ss, fo, ba and ap), opened by frmMain's Add, Edit
''' and double-click for frmMain.intCustomerID: name, address, phones and the contact phone, e-mail,
''' preferred employee, gender, the customer's days, age group, skin type and discounts. It reads
''' with DBGetSetCustomers.GetInfo and writes with WriteDataSalon; the pictures and the appointment
''' message are written back as they were read.
''' </summary>
Public Class frmModSalon
    Public ImageNameMain As String
    Public ImageNameBefore As String
    Public ImageNameAfter As String
    Private intPreferredEmployeeID As Integer
    Private booEnableCustomerApptMsg As Boolean
    Private strCustomerApptMessage As String

    ''' <summary>
    ''' Every close removes an added record that was never saved and refreshes the list of the
    ''' customer window that opened this one.
    ''' </summary>
    Private Sub frmModSalon_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim frmNew As frmMain = Owner
        frmMain.booGridClicked = False
        frmNew.btnEdit.Enabled = False
        frmNew.DeleteBlankRecords()
        frmNew.FillDataGrid(frmMain.DataGridSQL)
    End Sub

    Private Sub frmModSalon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        Me.CancelButton = btnClose
        PopulateCombos()
        ' As in frmMod, any value other than "Edit" adds: the ID is a placeholder record's, which
        ' the close removes unless it was saved.
        If frmMain.strButtonClicked = "Edit" Then
            ReadData()
        Else
            Dim GetMainID As New renveNix.DBGetSetCommon(PublicConnectionString)
            frmMain.intCustomerID = GetMainID.GetMainID("CustomersMain", "FullName", PublicLoginID)
        End If
        ' The admin login skips the permission check, as in frmMod.
        If PublicLoginID <> "admin" Then
            ValidateSecurity()
        End If
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PopulateCombos()
        cmbPreferredTechnician.Items.Clear()
        Try
            Dim GetInfo As New renveNix.GetData(PublicConnectionString)
            Dim ds As DataSet = GetInfo.ReadData("select ID, FullName, LastName from EmployeesMain order by LastName")
            For Each dr As DataRow In ds.Tables(0).Rows
                cmbPreferredTechnician.Items.Add(New VDPair(dr("ID"), "" & dr("FullName")))
            Next
        Catch ex As Exception
            Dim GetErrorInfo As New renveNix.ErrorLogging
            GetErrorInfo.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    Private Sub ReadData()
        Dim GetInfo As New renveNix.DBGetSetCustomers(PublicConnectionString)
        GetInfo.GetInfo(frmMain.intCustomerID)
        txtFirstName.Text = GetInfo.FirstName
        txtLastName.Text = GetInfo.LastName
        txtStreet.Text = GetInfo.Street
        txtCity.Text = GetInfo.City
        txtState.Text = GetInfo.State
        txtPostalCode.Text = GetInfo.PostalCode
        txtEmail.Text = GetInfo.Email
        txtHomePhone.Text = GetInfo.HomePhone
        txtWorkPhone.Text = GetInfo.WorkPhone
        txtCellPhone.Text = GetInfo.CellPhone
        If GetInfo.ContactPhone <> "" Then
            If GetInfo.ContactPhone = GetInfo.HomePhone Then
                radContactHomePhone.Checked = True
            ElseIf GetInfo.ContactPhone = GetInfo.WorkPhone Then
                radContactWorkPhone.Checked = True
            ElseIf GetInfo.ContactPhone = GetInfo.CellPhone Then
                radContactCellPhone.Checked = True
            End If
        End If
        For Each employee As VDPair In cmbPreferredTechnician.Items
            If CInt(employee.Value) = GetInfo.PreferredEmployeeID Then cmbPreferredTechnician.SelectedItem = employee
        Next
        cmbGender.Text = GetInfo.Gender
        txtBirthday.Text = ShowDate(GetInfo.Birthday)
        txtAnniversary.Text = ShowDate(GetInfo.Anniversary)
        txtSpecialDay.Text = ShowDate(GetInfo.SpecialDay)
        txtAgeGroup.Text = GetInfo.AgeGroup
        txtSkinType.Text = GetInfo.SkinType
        txtPartsDiscount.Text = GetInfo.PartsDiscount
        txtLaborDiscount.Text = GetInfo.LaborDiscount
        ImageNameMain = GetInfo.ImageNameMain
        ImageNameBefore = GetInfo.ImageNameBefore
        ImageNameAfter = GetInfo.ImageNameAfter
        booEnableCustomerApptMsg = GetInfo.EnableCustomerApptMsg
        strCustomerApptMessage = GetInfo.CustomerApptMessage
    End Sub

    ''' <summary>
    ''' 1/1/1900, the code's date for none, and earlier dates show as an empty box.
    ''' </summary>
    Private Function ShowDate(ByVal storedDate As String) As String
        If IsDate(storedDate) AndAlso CDate(storedDate) > CDate("1/1/1900") Then Return CDate(storedDate).ToShortDateString
        Return ""
    End Function

    ''' <summary>
    ''' The typed date, or 1/1/1900 when the box holds none.
    ''' </summary>
    Private Function DateOrNone(ByVal typedDate As String) As Date
        If IsDate(typedDate) Then Return CDate(typedDate)
        Return CDate("1/1/1900")
    End Function

    Private Function PassValidations() As Boolean
        If txtFirstName.Text.Trim = "" Then
            MsgBox("Invalid First Name")
            Return False
        End If
        If txtLastName.Text.Trim = "" Then
            MsgBox("Invalid Last Name")
            Return False
        End If
        Return True
    End Function

    Private Sub WriteData()
        Dim strContactPhone As String = ""
        If radContactHomePhone.Checked Then
            strContactPhone = txtHomePhone.Text
        ElseIf radContactWorkPhone.Checked Then
            strContactPhone = txtWorkPhone.Text
        ElseIf radContactCellPhone.Checked Then
            strContactPhone = txtCellPhone.Text
        End If
        Dim WriteData As New renveNix.DBGetSetCustomers(PublicConnectionString)
        WriteData.WriteDataSalon(frmMain.intCustomerID, txtFirstName.Text.Trim, txtLastName.Text.Trim, txtStreet.Text, txtCity.Text, txtState.Text,
                                 txtPostalCode.Text, txtHomePhone.Text, CStr(intPreferredEmployeeID), txtWorkPhone.Text, txtCellPhone.Text,
                                 strContactPhone, ImageNameMain, ImageNameBefore, ImageNameAfter, cmbGender.Text, txtEmail.Text,
                                 DateOrNone(txtBirthday.Text), DateOrNone(txtAnniversary.Text), DateOrNone(txtSpecialDay.Text),
                                 Val(txtPartsDiscount.Text), Val(txtLaborDiscount.Text), booEnableCustomerApptMsg, strCustomerApptMessage,
                                 Now, txtAgeGroup.Text, txtSkinType.Text)
    End Sub

    Private Sub ValidateSecurity()
        ' When login validation is off, Save keeps its enabled state.
        If PublicValidateLogin = False Then Exit Sub
        Dim sec As New renveNix.Security(PublicConnectionString)
        btnSaveAndClose.Enabled = sec.AllowModify("Customers", PublicLoginID)
    End Sub

    Private Sub cmbPreferredTechnician_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPreferredTechnician.SelectedIndexChanged
        If cmbPreferredTechnician.SelectedItem IsNot Nothing Then intPreferredEmployeeID = CInt(CType(cmbPreferredTechnician.SelectedItem, VDPair).Value)
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If PassValidations() Then
            WriteData()
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
