' Edits one customer record in a dialog owned by the customer list form, with frmMain's shared
' strButtonClicked and intCustomerID choosing the mode and the record. Load reads the name-default
' setting, fills the technician combo from EmployeesMain, and then either loads the record whose
' ID is in intCustomerID (Edit) or gets a new ID into it (any other mode). Name and phone controls
' keep the sort name, name-default flag and contact phone up to date as the user works. Save And
' Close validates, writes every field through DBGetSetCustomers and closes, and the closing
' handler then refreshes the owner's grid.
Imports System.Data
Imports System.Data.OleDb
Imports renveNix.ErrorLogging
Imports renveNix.Security
Imports System.Data.SqlClient

Public Class frmMod

#Region "Variables"
    Private TranslateDates As New renveNix.TranslateDates
    Public intMaintenanceID As Integer
    ''' <summary>
    ''' Holds the selected technician's employee ID and is only set by the combo's
    ''' SelectedIndexChanged handler; WriteData saves it as the preferred employee.
    ''' </summary>
    Private intPreferredEmployeeID As Integer
    ''' <summary>
    ''' Phone number saved as the contact phone, taken from whichever contact radio is checked; it
    ''' keeps its last value when none is checked.
    ''' </summary>
    Public strContactPhone As String
    Public strMaintServicesRequired As String
    Private strEquipmentName As String
    Private strImageName As String
    Private dblRunTime As Double
    Public EquipmentID As Integer
    Private strSQL As String
    Private strMaintListSQL As String
    Public intEquipmentMaintenanceIDClicked As Integer
    Public strFullName As String
    Public Shared strEquipmentQuickAddCalledFrom As String

#End Region
    Private Sub frmMod_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close, including after Save And Close, and refreshes the list of the
        ' customer window that opened this one.
        Dim frmNew As frmMain = Owner
        ' booGridClicked is shared, so it is cleared through the class name. Disabling the owner's
        ' Edit button means a row must be clicked again before another edit.
        frmMain.booGridClicked = False
        ' The cast above requires this form to be shown with a frmMain as Owner.
        frmNew.btnEdit.Enabled = False
        frmNew.DeleteBlankRecords()
        frmNew.FillDataGrid("select ID, FullName, CompanyName, ContactPhone from CustomersMain order by SortName")
    End Sub
#Region "Form Methods"
    Private Sub frmMod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetFormProperties()
        Dim GetSettings As New renveNix.DBGetSetSettings(PublicConnectionString)
        GetSettings.GetInfo()
        ' The stored setting only picks the radio; in Edit mode ReadData can switch it to company
        ' name afterwards but never back.
        If GetSettings.CompanyNameDefault <> 0 Then
            radDefaultToCompanyName.Checked = True
        Else
            radDefaultToFirstLastName.Checked = True
        End If

        Me.CancelButton = btnClose
        Dim frmNew As New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID, PublicEquipmentType, PublicSoftwareType)
        frmNew.DeleteBlankRecords()
        PopulateCombos()
        If frmMain.strButtonClicked = "Edit" Then
            ' In Edit mode the Save And Close button is shown; in any other mode it keeps its
            ' designer visibility.
            btnSaveAndClose.Visible = True
            If frmMain.strButtonClicked = "Edit" Then
                ReadData()
            End If
        Else
            Dim GetMainID As New renveNix.DBGetSetCommon(PublicConnectionString)
            ' The ID lands in the shared intCustomerID, which WriteData, Notes and Equipment all
            ' use, so these act on the new record.
            frmMain.intCustomerID = GetMainID.GetMainID("CustomersMain", "FullName", PublicLoginID)
        End If
        Dim appID As New renveNix.ApplicationIdentity

        SetSoftwareTypeDisables()
        ' The admin login skips the permission check and keeps the designer's enabled buttons.
        If PublicLoginID <> "admin" Then
            ValidateSecurity()
        End If
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon is loaded from a file named after the app initials. A missing file throws
            ' here, after the properties above are set, and the empty Catch leaves the form
            ' without a custom icon.
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PopulateCombos()
        cmbPreferredTechnician.Items.Clear()
        strSQL = "select ID, FullName, LastName from EmployeesMain order by LastName"
        Try
            Dim GetInfo As New renveNix.GetData(PublicConnectionString)
            Dim ds As New System.Data.DataSet
            ds = GetInfo.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Each item pairs the employee ID (value) with FullName (display); the "" & turns
                ' a null name into an empty string. Rows are ordered by last name, not by the
                ' displayed name.
                cmbPreferredTechnician.Items.Add(New VDPair(dr("ID"), "" & dr("FullName")))
            Next
        Catch ex As Exception
            Dim GetErrorInfo As New renveNix.ErrorLogging
            Dim strModule, strProcedure As String
            strModule = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strProcedure = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' On a read failure the error is logged and the combo stays empty.
            GetErrorInfo.LogError(strModule, strProcedure, ex.Message)
        End Try
    End Sub
    Private Sub ReadData()
        Dim GetInfo As New renveNix.DBGetSetCustomers(PublicConnectionString)
        GetInfo.GetInfo(frmMain.intCustomerID)
        Dim strPreferredTechnician As String = GetEmployeeNameByID(GetInfo.PreferredEmployeeID)

        txtFirstName.Text = GetInfo.FirstName
        txtLastName.Text = GetInfo.LastName
        txtCompanyName.Text = GetInfo.CompanyName
        txtStreet.Text = GetInfo.Street
        txtEmail.Text = GetInfo.Email
        txtCity.Text = GetInfo.City
        txtState.Text = GetInfo.State
        txtPostalCode.Text = GetInfo.PostalCode
        txtHomePhone.Text = GetInfo.HomePhone
        txtWorkPhone.Text = GetInfo.WorkPhone
        txtCellPhone.Text = GetInfo.CellPhone
        txtPager.Text = GetInfo.Pager
        GetContactPhone(GetInfo.ContactPhone, GetInfo.HomePhone, GetInfo.WorkPhone, GetInfo.CellPhone)
        ' Matches the combo text to the stored technician's name; it is empty when that employee
        ' is not found.
        cmbPreferredTechnician.Text = strPreferredTechnician
        ' Only a True flag changes the radio. A False flag leaves whatever Load chose from the
        ' settings.
        If GetInfo.CompanyNameDefault = True Then
            radDefaultToCompanyName.Checked = True
        End If

        strFullName = GetInfo.FullName
        txtSortName.Text = GetInfo.SortName
        ' Recomputes the sort name from the loaded fields, so the SortName just read is replaced
        ' unless the rules give the same result.
        SetupSortName()
    End Sub
    Private Function GetEmployeeNameByID(ByVal ID) As String
        Dim strName As String = String.Empty
        Dim SQL As String = "select ID, FullName from EmployeesMain where ID = " & ID
        Try
            Dim GetInfo As New renveNix.GetData(PublicConnectionString)
            Dim ds As New System.Data.DataSet
            ds = GetInfo.ReadData(SQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' If several rows come back, the last one wins; with none the name stays empty.
                strName = "" & dr("FullName")
            Next
        Catch ex As Exception
            Dim GetErrorInfo As New renveNix.ErrorLogging
            Dim strModule, strProcedure As String
            strModule = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strProcedure = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GetErrorInfo.LogError(strModule, strProcedure, ex.Message)
        End Try
        ' On a failed query the error is logged and an empty name is returned.
        Return strName
    End Function
    Private Function PassValidations() As Boolean
        Dim blnRtn As Boolean = True
        ' All spaces are removed, not just trimmed, so "Mary Ann" is saved as "MaryAnn".
        txtFirstName.Text = Replace(txtFirstName.Text, " ", "")
        txtLastName.Text = Replace(txtLastName.Text, " ", "")

        ' In first/last mode both names are required. Exit Function returns the function's default
        ' value, False, on the first failure.
        If radDefaultToFirstLastName.Checked = True Then
            If txtFirstName.Text = "" Then
                blnRtn = False
                MsgBox("Invalid First Name")
                Exit Function
            Else
                If InStr(txtFirstName.Text, " ") = -1 Then
                Else
                End If
            End If
            If txtLastName.Text = "" Then
                blnRtn = False
                MsgBox("Invalid Last Name")
                Exit Function
            End If
        End If
        ' In company mode only the company name is required and the person names may be blank.
        If radDefaultToCompanyName.Checked = True Then
            If txtCompanyName.Text = "" Then
                blnRtn = False
                MsgBox("Invalid Company Name")
            End If
        End If
        Return blnRtn
    End Function
    Private Sub WriteData()
        If frmMain.strButtonClicked = "Add" Then
            ' For Add the sort name is rebuilt here. For Edit, WriteData relies on the last call
            ' made by the LostFocus or radio handlers.
            SetupSortName()
        End If

        'First get any phone that is checked as the main Contact
        If radContactHomePhone.Checked = True Then
            strContactPhone = txtHomePhone.Text
        ElseIf radContactWorkPhone.Checked = True Then
            strContactPhone = txtWorkPhone.Text
        ElseIf radContactCellPhone.Checked = True Then
            strContactPhone = txtCellPhone.Text
        End If
        strFullName = txtFirstName.Text & " " & txtLastName.Text

        'Then write that data to the database
        Dim WriteData As New renveNix.DBGetSetCustomers(PublicConnectionString)
        ' booCompanyNameDefault comes from the last SetupSortName call, so it reflects the
        ' name-default radio at that moment.
        WriteData.WriteMainData(frmMain.intCustomerID, txtFirstName.Text, txtLastName.Text, txtCompanyName.Text, txtStreet.Text, txtCity.Text,
                                txtState.Text, txtPostalCode.Text, txtEmail.Text, txtHomePhone.Text, txtWorkPhone.Text,
                                txtCellPhone.Text, strContactPhone, txtPager.Text, "", intPreferredEmployeeID, "",
                                txtSortName.Text, booCompanyNameDefault)
    End Sub
    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If PassValidations() Then
            Dim frmNew As New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID, PublicEquipmentType, PublicSoftwareType)
            ' The record is written before Close, so the owner's grid refresh in FormClosing
            ' already shows the saved row.
            WriteData()
            frmNew.FillDataGrid("select ID, FullName, CompanyName, ContactPhone from CustomersMain order by SortName")
            Me.Close()
        End If
    End Sub
    Private Sub RemoveFromCustomersModControls()
        btnSaveAndClose.Visible = False
    End Sub
    Private Sub ValidateSecurity()
        ' When login validation is off, both buttons keep their designer state.
        If PublicValidateLogin = False Then Exit Sub
        Dim sec As New renveNix.Security(PublicConnectionString)
        ' Only Save And Close and Equipment are gated by the Customers modify permission; the
        ' other buttons are not touched.
        Dim booModify As Boolean = sec.AllowModify("Customers", PublicLoginID)
        If booModify = True Then
            btnSaveAndClose.Enabled = True
            btnEquipment.Enabled = True
        Else
            btnSaveAndClose.Enabled = False
            btnEquipment.Enabled = False
        End If
    End Sub
#End Region

#Region "Buttons"
    Private Sub btnViewHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewHistory.Click
        Dim frmNew As New frmViewHistory
        frmNew.ShowDialog()
    End Sub
    Private Sub btnSendEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

#Region "RadioButtons"
    Private Sub radContactHomePhone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radContactHomePhone.CheckedChanged

    End Sub
    ''' <summary>
    ''' Compares the stored contact phone with home, then work, then cell; the first match checks
    ''' its radio. If home and work are equal, home wins. With no match, no radio changes.
    ''' </summary>
    Private Sub GetContactPhone(ByVal ContactPhone, ByVal HomePhone, ByVal WorkPhone, ByVal CellPhone)
        If ContactPhone = HomePhone Then
            radContactHomePhone.Checked = True
        ElseIf ContactPhone = WorkPhone Then
            radContactWorkPhone.Checked = True
        ElseIf ContactPhone = CellPhone Then
            radContactCellPhone.Checked = True
        Else
            ContactPhone = HomePhone
        End If
    End Sub
    Private Sub radContactCellPhone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radContactCellPhone.CheckedChanged
        ' Changing the checked radio fires CheckedChanged on both the old and the new button, so
        ' this recompute also covers a switch to home. Moving from nothing checked to home fires
        ' none of these handlers. The value comes from the phone text at the time of the change.
        If radContactHomePhone.Checked = True Then
            strContactPhone = txtHomePhone.Text
        ElseIf radContactWorkPhone.Checked = True Then
            strContactPhone = txtWorkPhone.Text
        ElseIf radContactCellPhone.Checked = True Then
            strContactPhone = txtCellPhone.Text
        End If
    End Sub
    Private Sub radContactWorkPhone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radContactWorkPhone.CheckedChanged
        If radContactHomePhone.Checked = True Then
            strContactPhone = txtHomePhone.Text
        ElseIf radContactWorkPhone.Checked = True Then
            strContactPhone = txtWorkPhone.Text
        ElseIf radContactCellPhone.Checked = True Then
            strContactPhone = txtCellPhone.Text
        End If
    End Sub
#End Region

#Region "Combos"
    Private Sub cmbPreferredTechnician_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPreferredTechnician.SelectedIndexChanged
        Try
            ' With no selection, reading the item fails and the empty Catch keeps the previous ID.
            intPreferredEmployeeID = CType(cmbPreferredTechnician.SelectedItem, VDPair).Value
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Validation Methods"
    Private Sub txtPartsDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub SetSoftwareTypeDisables()
        ' Software types 10 and 15 disable the billing button.
        If PublicSoftwareType = 10 Or PublicSoftwareType = 15 Then
            btnBillingInfo.Enabled = False
        End If
    End Sub
#End Region

#Region "Options"

    Private Sub btnFullNameDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmNew As New frmFullNameDefaults
        frmNew.ShowDialog()
    End Sub

#End Region

#Region "Name Related Event Methods"

    ''' <summary>
    ''' Keeps strFullName, txtSortName and booCompanyNameDefault consistent with the name-default
    ''' radio. For example, first "Ann" and last "Lee" in first/last mode give full name "Ann Lee"
    ''' and sort name "Lee Ann". In company mode with "Acme" the full and sort names are "Acme".
    ''' </summary>
    Private Sub SetupSortName()
        If radDefaultToCompanyName.Checked = True Then
            strFullName = txtCompanyName.Text
            txtSortName.Text = txtCompanyName.Text
            booCompanyNameDefault = True
        Else
            strFullName = txtFirstName.Text & " " & txtLastName.Text
            txtSortName.Text = txtLastName.Text & " " & txtFirstName.Text
            booCompanyNameDefault = False
        End If
        ' The fallbacks below override the mode choice. With both person names blank, a non-blank
        ' company name becomes the sort name. With the company blank and any person name present,
        ' the sort name is "Last First". So company mode with a blank company and "Ann"/"Lee"
        ' still sorts as "Lee Ann", while the full name is blank.
        If txtFirstName.Text.Trim = "" And txtLastName.Text.Trim = "" Then
            If Not txtCompanyName.Text.Trim = "" Then
                txtSortName.Text = txtCompanyName.Text
            End If
        ElseIf txtCompanyName.Text.Trim = "" AndAlso (Not txtLastName.Text.Trim = "" Or Not txtFirstName.Text.Trim = "") Then
            txtSortName.Text = txtLastName.Text & " " & txtFirstName.Text
        End If
    End Sub

    Private Sub radDefaultToFirstLastName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDefaultToFirstLastName.CheckedChanged
        ' This also runs when the radio is unchecked, so switching to company name recomputes too.
        SetupSortName()
    End Sub

    Private Sub txtLastName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.LostFocus
        SetupSortName()
    End Sub

    Private Sub txtLastName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastName.TextChanged

    End Sub

#End Region

#Region "Empty Events"

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

#Region "Name Events"

    Private Sub txtFirstName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.LostFocus
        SetupSortName()
    End Sub

    Private Sub txtFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged

    End Sub

    Private Sub txtCompanyName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompanyName.LostFocus
        SetupSortName()
    End Sub

    Private Sub txtCompanyName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompanyName.TextChanged

    End Sub

#End Region

    ''' <summary>
    ''' Set only by SetupSortName and passed to WriteMainData as the company-name-default flag.
    ''' </summary>
    Public booCompanyNameDefault As Boolean
    Private Sub btnNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotes.Click
        ' Notes are tied to the current customer ID, which is the new ID in Add mode.
        Dim frmNew As New Tools.frmNotes(PublicConnectionString, PublicAppInitials, renveNix.Enums.NoteTypes.GeneralNotes, frmMain.intCustomerID)
        frmNew.ShowDialog()
    End Sub

    Private Sub btnEquipment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipment.Click
        ' EquipmentID is a public field that this form never sets, so any value must come from the
        ' caller. The customer ID and the shared equipment type come from frmMain.
        Dim frmNew As New Equipment.frmCustomersEquipment(PublicConnectionString, PublicAppInitials, PublicLoginID, EquipmentID, frmMain.intCustomerID, frmMain.EquipType, PublicSoftwareType)
        frmNew.ShowDialog()
    End Sub

    Private Sub btnBillingInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBillingInfo.Click
        Dim form As New frmBillingInfo
        form.ShowDialog()
    End Sub
End Class
