' Edits an existing supplier or enters a new one, then saves it through DBGetSetSuppliers. On
' load, "Edit" mode fills the text boxes from the record at frmMain.intSupplierID; any other mode
' first gets an ID from GetMainID and stores it in that same field, so WriteData always targets
' one ID for both cases. Saving runs Validations, which sets booPassValidations, and WriteData
' runs only when that flag is True. Unless the login is "admin", ValidateSecurity can disable the
' Save button.
Imports renveNix

Public Class frmMod
    ''' <summary>
    ''' Written only by Validations, so Validations must run before the flag is read.
    ''' </summary>
    Dim booPassValidations As Boolean

    Public strImageName As String
    Public strContactPhone As String

    Private DBGetSet As DBGetSetCommon = New DBGetSetCommon(PublicConnectionString)
    Private RunSQLObj As RunSql = New RunSql(PublicConnectionString)
    Private strSQL As String

    Private Sub frmMod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmMainObj As frmMain = New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID)
        Dim i18n As New Globalization

        Me.CancelButton = btnClose

        ' Any value other than "Edit" is handled as adding a new supplier.
        If frmMain.strButtonClicked = "Edit" Then
            If frmMain.strButtonClicked = "Edit" Then
                Call ReadData()
            End If
        Else
            Dim GetMainID As New DBGetSetCommon(PublicConnectionString)
            ' The ID is fetched before the user types anything, so the later save writes under
            ' this ID.
            frmMain.intSupplierID = CInt(GetMainID.GetMainID("SuppliersMain", "CompanyName", PublicLoginID))
        End If

        SetFormProperties()

        ' The admin login skips the rights check, so Save stays enabled for it.
        If PublicLoginID <> "admin" Then
            ' This runs after SetFormProperties, so a failure there never stops the rights check.
            Call ValidateSecurity()
        End If

    End Sub

    Private Sub SetFormProperties()
        ' Set form properties.
        Try
            ' Explicitly set the form's start position.
            Me.StartPosition = FormStartPosition.CenterScreen
            ' Set the minimize and maximize options.
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            ' Set the background color.
            Me.BackColor = Color.White
            ' Set the border style.
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            ' Set the icon.
            Me.Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try


    End Sub

    Private Sub ReadData()
        ' Read the data from the database
        Dim DBGetSet As DBGetSetSuppliers = New DBGetSetSuppliers(PublicConnectionString)
        Dim frmMainObj As frmMain = New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID)
        ' GetInfoByID fills the object's properties, which the following lines copy into the text
        ' boxes.
        DBGetSet.GetInfoByID(frmMain.intSupplierID)
        txtCompanyName.Text = DBGetSet.CompanyName
        txtStreet.Text = DBGetSet.Street
        txtCity.Text = DBGetSet.City
        txtState.Text = DBGetSet.State
        txtPostalCode.Text = DBGetSet.PostalCode
        txtFirstName.Text = DBGetSet.FirstName
        txtLastName.Text = DBGetSet.LastName
        txtEmail.Text = DBGetSet.Email
        txtPhone1.Text = DBGetSet.Phone1
        txtPhone2.Text = DBGetSet.Phone2
        txtComments.Text = DBGetSet.Comments
        txtWebsite.Text = DBGetSet.Website
        txtFax.Text = DBGetSet.Fax
    End Sub

    Private Sub Validations()

        booPassValidations = True

        'Company Name
        If Trim(txtCompanyName.Text) = "" Then
            booPassValidations = False
            MsgBox("Invalid Company Name.")
            Exit Sub
        End If

    End Sub

    Private Sub WriteData()
        ' Send Data to the database
        Dim frmMainObj As frmMain = New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID)
        'Add New data
        Dim DBGetSet As DBGetSetSuppliers = New DBGetSetSuppliers(PublicConnectionString)
        ' The arguments follow WriteData's parameter order, not the form's field order, so keep
        ' them aligned with that signature.
        DBGetSet.WriteData(frmMain.intSupplierID, txtCompanyName.Text, txtFirstName.Text, txtLastName.Text, txtStreet.Text, txtCity.Text, txtState.Text, txtPostalCode.Text, txtPhone1.Text, txtPhone2.Text, txtEmail.Text, txtFax.Text, txtComments.Text, txtWebsite.Text)

    End Sub

    Private Sub ClearFields()
        txtCompanyName.Text = ""
        txtLastName.Text = ""
        txtStreet.Text = ""
        txtCity.Text = ""
        txtState.Text = ""
        txtPostalCode.Text = ""
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtPhone1.Text = ""
        txtPhone2.Text = ""
        txtEmail.Text = ""
        txtComments.Text = ""
        txtFax.Text = ""
        txtWebsite.Text = ""
    End Sub

    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' Validate data and save
        Call Validations()

        If booPassValidations = True Then

            ' FillListBox is called on a freshly constructed frmMain object, and only after
            ' WriteData has run.
            Dim frmMainObj As frmMain = New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID)

            Call WriteData()
            frmMainObj.FillListBox()
            Me.Close()

        End If
    End Sub

    Private Sub txtWebsite_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWebsite.LostFocus
        ' The website must not have the http:// at the start
        txtWebsite.Text = Replace(txtWebsite.Text, "http://", "")
    End Sub

    Private Sub txtWebsite_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWebsite.TextChanged

    End Sub

    Private Sub ValidateSecurity()
        ' When login validation is off, Save keeps whatever enabled state it already has.
        If Not PublicValidateLogin Then
            Exit Sub
        End If
        Dim LoginObj As New renveNix.Security(PublicConnectionString)
        Dim booModify As Boolean 'Determines whether the user may save
        ' Modify rights are checked for the "Suppliers" area and the current login, and the result
        ' directly enables or disables Save.
        booModify = LoginObj.AllowModify("Suppliers", PublicLoginID)
        If booModify = True Then
            btnSaveAndClose.Enabled = True
        Else
            btnSaveAndClose.Enabled = False
        End If
    End Sub

End Class
