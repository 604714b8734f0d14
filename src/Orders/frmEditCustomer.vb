' Loads one customer, picked by the shared CustomerID on frmMain, into text boxes, a technician
' combo and contact-phone radio buttons, then writes it back through Save and Close once the name
' checks pass. Load fills the technician list before ReadData, so the combo's list is ready when
' ReadData sets the stored technician's name. ReadData then picks a contact-phone button and
' rebuilds the sort name. The fields strContactPhone, intPreferredEmployeeID and
' booCompanyNameDefault are set while loading and by control events, and are read when saving.
' Whenever the form closes, each open frmMod reloads its customer info.
Imports System.Data
Public Class frmEditCustomer

    Private strFullName As String
    ''' <summary>
    ''' The phone sent as the contact phone. GetContactPhone sets it when no phone box matches, and
    ''' the radio handlers and WriteData set it from the checked button's box.
    ''' </summary>
    Private strContactPhone As String
    ''' <summary>
    ''' Set only by the technician combo's selection handler. WriteData sends whatever it holds,
    ''' which starts at 0.
    ''' </summary>
    Private intPreferredEmployeeID As Integer
    ''' <summary>
    ''' Copied from the stored record. When True, the company name must be filled and becomes the
    ''' sort name; when False, first and last names are required.
    ''' </summary>
    Private booCompanyNameDefault As Boolean
    Private frmMain As New frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, _
                         PublicVars.PublicLoginID, PublicVars.PublicOrderType, PublicVars.PublicSoftwareType)

    Private Sub frmEditCustomer_FormClosing(ByVal sender As Object, _
                                         ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                         Handles Me.FormClosing
        ' Runs on every close, including Cancel and Esc, so a frmMod refreshes even when nothing
        ' was saved.
        For Each frmOpen As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
            If TypeOf frmOpen Is frmMod Then DirectCast(frmOpen, frmMod).PopulateCustomerInfo()
        Next
    End Sub

    Private Sub frmEditCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetFormProperties()

        Dim objAppID As renveNix.ApplicationIdentity
        Dim objDBGetSetSettings As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
        objDBGetSetSettings.GetInfo()

        ' Pressing Esc now clicks btnClose, which closes the form without validating or saving.
        Me.CancelButton = Me.btnClose

        PopulateCombos()

        Me.btnSaveAndClose.Visible = True
        ReadData()

        objAppID = New renveNix.ApplicationIdentity
        ' The admin login skips the permission check, so Save stays enabled for
        ' it.
        If Not PublicVars.PublicLoginID = "admin" Then
            ValidateSecurity()
        End If

    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False

            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file is named from the app initials. If loading it fails, the error is
            ' swallowed and the settings above stay applied.
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As System.Exception

        End Try

    End Sub

    Private Sub PopulateCombos()
        Me.cmbPreferredTechnician.Items.Clear()
        ' Rows come sorted by surname, but each item shows FullName.
        Dim strSQL As String = "select ID, FullName, LastName" _
                                 & " from EmployeesMain order by LastName"
        Try
            Dim objGetData As New renveNix.GetData(PublicVars.PublicConnectionString)

            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)

            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows

                ' The ID is stored as the pair's value and read back by the selection handler.
                ' Prefixing "" turns a null FullName into an empty string.
                cmbPreferredTechnician.Items.Add(New VDPair(dr("ID"), "" & dr("FullName")))
            Next
        Catch ex As Exception
            Dim strAssembly As String
            Dim strMethod As String
            Dim objErr As New renveNix.ErrorLogging
            strAssembly = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            strMethod = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' Failures are only logged, so the combo can be left empty or partly filled.
            objErr.LogError(strAssembly, strMethod, ex.Message)
        End Try

    End Sub

    Private Sub ReadData()

        Dim objDBGetSetCustomers As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)

        objDBGetSetCustomers.GetInfo(Orders.frmMain.CustomerID)

        Dim strPreferredTechnician As String

        ' Looked up before the boxes are filled. If no employee matches, this gives an empty name.
        strPreferredTechnician = GetEmployeeNameByID(objDBGetSetCustomers.PreferredEmployeeID)

        Me.txtFirstName.Text = objDBGetSetCustomers.FirstName
        Me.txtLastName.Text = objDBGetSetCustomers.LastName
        Me.txtCompanyName.Text = objDBGetSetCustomers.CompanyName
        Me.txtStreet.Text = objDBGetSetCustomers.Street
        Me.txtEmail.Text = objDBGetSetCustomers.Email
        Me.txtCity.Text = objDBGetSetCustomers.City
        Me.txtState.Text = objDBGetSetCustomers.State
        Me.txtPostalCode.Text = objDBGetSetCustomers.PostalCode
        Me.txtHomePhone.Text = objDBGetSetCustomers.HomePhone
        Me.txtWorkPhone.Text = objDBGetSetCustomers.WorkPhone
        Me.txtCellPhone.Text = objDBGetSetCustomers.CellPhone
        Me.txtPager.Text = objDBGetSetCustomers.Pager
        Me.txtComments.Text = objDBGetSetCustomers.Comments
        ' Runs after the phone boxes are filled, comparing the stored contact phone with the
        ' stored home, work and cell numbers.
        GetContactPhone(objDBGetSetCustomers.ContactPhone, _
                        objDBGetSetCustomers.HomePhone, objDBGetSetCustomers.WorkPhone, objDBGetSetCustomers.CellPhone)
        Me.cmbPreferredTechnician.Text = strPreferredTechnician
        If objDBGetSetCustomers.CompanyNameDefault = True Then
            Me.booCompanyNameDefault = True
        Else
            Me.booCompanyNameDefault = False
        End If
        Me.strFullName = objDBGetSetCustomers.FullName
        ' The stored sort name is shown only briefly, because SetupSortName recomputes it from the
        ' names and the company flag.
        Me.txtSortName.Text = objDBGetSetCustomers.SortName
        SetupSortName()
    End Sub

    Private Function GetEmployeeNameByID(ByVal ID As Object) As String
        Dim strName As String = String.Empty
        Dim strSQL As String = "select ID, FullName from EmployeesMain where ID = " & ID
        Try
            Dim objGetData As New renveNix.GetData(PublicVars.PublicConnectionString)

            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)

            Dim dr As DataRow
            ' Keeps the FullName of the last row returned. No rows, or an error before any row,
            ' returns String.Empty.
            For Each dr In ds.Tables(0).Rows

                strName = "" & dr("FullName")
            Next
        Catch ex As Exception
            Dim strAssembly As String
            Dim strMethod As String
            Dim objErr As New renveNix.ErrorLogging
            strAssembly = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            strMethod = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objErr.LogError(strAssembly, strMethod, ex.Message)
        End Try
        Return strName
    End Function

    Private Function PassValidations() As Boolean
        Dim booPass As Boolean = True

        ' Every space is removed, so "Mary Ann" becomes "MaryAnn", and a box holding only spaces
        ' ends up empty and fails below.
        txtFirstName.Text = Replace(txtFirstName.Text, " ", "")
        txtLastName.Text = Replace(txtLastName.Text, " ", "")

        'skip next validation if booCompanyNameDefault
        If booCompanyNameDefault = False Then
            If Me.txtFirstName.Text = "" Then
                booPass = False
                MsgBox("Invalid First Name")
                Return booPass
            Else
                If InStr(txtFirstName.Text, " ") = -1 Then
                End If
            End If

            If Me.txtLastName.Text = "" Then
                booPass = False
                MsgBox("Invalid Last Name")
                Return booPass
            End If
        End If
        'case where switch set to make company name default, but no value is there.
        If booCompanyNameDefault = True Then
            If Me.txtCompanyName.Text = "" Then
                booPass = False
                MsgBox("Invalid Company Name")
                Return booPass
            End If
        End If
        Return booPass
    End Function

    Private Sub WriteData()
        ' strButtonClicked is shared on frmMain. For "Add", the sort name is rebuilt before
        ' saving.
        If Orders.frmMain.strButtonClicked = "Add" Then
            SetupSortName()
        End If

        ' Read at save time so edits to a phone box after choosing its button are included. If no
        ' button is checked, strContactPhone keeps the stored contact phone that GetContactPhone
        ' matched to no button.
        If Me.radContactHomePhone.Checked = True Then
            strContactPhone = Me.txtHomePhone.Text
        ElseIf Me.radContactWorkPhone.Checked = True Then
            strContactPhone = Me.txtWorkPhone.Text
        ElseIf Me.radContactCellPhone.Checked = True Then
            strContactPhone = Me.txtCellPhone.Text
        End If

        strFullName = txtFirstName.Text & " " & txtLastName.Text
        Dim objDBGetSetCustomers As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)
        ' Neither the sort name nor strFullName is passed; the technician sent is whatever the
        ' combo last selected.
        objDBGetSetCustomers.WriteDataQuickEditCustomer(Orders.frmMain.CustomerID, Me.txtFirstName.Text, Me.txtLastName.Text, Me.txtCompanyName.Text, _
        Me.txtStreet.Text, Me.txtCity.Text, Me.txtState.Text, Me.txtPostalCode.Text, Me.txtEmail.Text, _
        Me.txtHomePhone.Text, Me.txtWorkPhone.Text, Me.txtCellPhone.Text, strContactPhone, Me.txtPager.Text, Me.txtComments.Text, _
        intPreferredEmployeeID)
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' A failed check leaves the form open with the user's edits.
        If PassValidations() = True Then
            WriteData()
            Me.Close()
        End If
    End Sub


    Private Sub ValidateSecurity()
        ' With login validation off, Save keeps the state it already has.
        If PublicVars.PublicValidateLogin = False Then
            Exit Sub
        End If
        Dim objSecurity As New renveNix.Security(PublicVars.PublicConnectionString)


        ' The right checked is modify on "Customers" for the current login.
        If objSecurity.AllowModify("Customers", PublicVars.PublicLoginID) = True Then
            Me.btnSaveAndClose.Enabled = True
        Else
            Me.btnSaveAndClose.Enabled = False
        End If

    End Sub


    Private Sub GetContactPhone(ByVal ContactPhone As Object, ByVal HomePhone As Object, _
                                ByVal WorkPhone As Object, ByVal CellPhone As Object)
        ' Checked in order home, work, cell, and the first equal value wins. If the home and cell
        ' numbers are both equal to the contact phone, Home is chosen.
        If ContactPhone = HomePhone Then
            Me.radContactHomePhone.Checked = True
        ElseIf ContactPhone = WorkPhone Then
            Me.radContactWorkPhone.Checked = True
        ElseIf ContactPhone = CellPhone Then
            Me.radContactCellPhone.Checked = True
        Else
            ' No box matches, so no button is checked and the raw stored value is kept for saving.
            strContactPhone = "" & ContactPhone
        End If
    End Sub

    ''' <summary>
    ''' Both handlers share this body. Checking Home unchecks the other buttons when they share a
    ''' container, so their events still run the Home branch.
    ''' </summary>
    Private Sub radContactCellPhone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radContactCellPhone.CheckedChanged
        If Me.radContactHomePhone.Checked = True Then
            strContactPhone = Me.txtHomePhone.Text
        ElseIf Me.radContactWorkPhone.Checked = True Then
            strContactPhone = Me.txtWorkPhone.Text
        ElseIf Me.radContactCellPhone.Checked = True Then
            strContactPhone = Me.txtCellPhone.Text
        End If
    End Sub

    Private Sub radContactWorkPhone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radContactWorkPhone.CheckedChanged
        If Me.radContactHomePhone.Checked = True Then
            strContactPhone = Me.txtHomePhone.Text
        ElseIf Me.radContactWorkPhone.Checked = True Then
            strContactPhone = Me.txtWorkPhone.Text
        ElseIf Me.radContactCellPhone.Checked = True Then
            strContactPhone = Me.txtCellPhone.Text
        End If
    End Sub

    Private Sub cmbPreferredTechnician_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPreferredTechnician.SelectedIndexChanged
        Try
            ' With no item selected the cast chain throws. The error is swallowed and the previous
            ' ID is kept.
            intPreferredEmployeeID = CInt(CType(cmbPreferredTechnician.SelectedItem, VDPair).Value)
        Catch ex As System.Exception

        End Try

    End Sub
    ' check for default combination
    Private Sub SetupSortName()
        ' With the flag on, the sort name is the company name; otherwise it is last then first, so
        ' first "Ann" and last "Lee" give "Lee Ann".
        If Me.booCompanyNameDefault = True Then
            strFullName = txtCompanyName.Text
            Me.txtSortName.Text = Me.txtCompanyName.Text
            Me.booCompanyNameDefault = True
        Else
            strFullName = txtFirstName.Text & " " & txtLastName.Text
            Me.txtSortName.Text = Me.txtLastName.Text & " " & Me.txtFirstName.Text
            Me.booCompanyNameDefault = False
        End If

        ' Overrides the rule above: with both names blank and a company present, the company wins.
        ' For example, names blank, company "Acme" and the flag off give "Acme" rather than " ".
        If Me.txtFirstName.Text.Trim = "" And Me.txtLastName.Text.Trim = "" Then
            If Me.txtCompanyName.Text.Trim <> "" Then
                Me.txtSortName.Text = Me.txtCompanyName.Text
            End If
        ElseIf Me.txtCompanyName.Text.Trim = "" Then
            If Me.txtLastName.Text.Trim <> "" Or Me.txtFirstName.Text.Trim <> "" Then
                Me.txtSortName.Text = Me.txtLastName.Text & " " & Me.txtFirstName.Text
            End If
        End If
    End Sub

    Private Sub radDefaultToFirstLastName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetupSortName()
    End Sub

    ''' <summary>
    ''' Recomputing on each focus loss keeps the sort name in step with edits to the first, last and
    ''' company boxes.
    ''' </summary>
    Private Sub txtLastName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastName.LostFocus
        SetupSortName()
    End Sub

    Private Sub txtFirstName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.LostFocus
        SetupSortName()
    End Sub

    Private Sub txtCompanyName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompanyName.LostFocus
        SetupSortName()
    End Sub
End Class
