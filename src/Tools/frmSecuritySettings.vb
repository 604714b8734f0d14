''' <summary>
''' Lets the user switch login validation on or off and set an admin password, both stored encrypted
''' in the SettingsMain table. On load, the form is styled, the password boxes are cleared, and
''' ReadData decrypts the stored settings into the controls. ReadData also keeps the values as read
''' in fields, which WriteData later compares against. Save runs PassValidations first. Only if that
''' passes does WriteData build a single UPDATE statement, run it through RunSql, and close the
''' form.
''' </summary>
Public Class frmSecuritySettings
    Dim strSQL As String
    ''' <summary>
    ''' Holds ValidateLogin exactly as read, still encrypted.
    ''' </summary>
    Dim strReadValidateLogin As String
    ''' <summary>
    ''' Decrypted admin password as loaded, so WriteData can tell whether the trimmed box text is a
    ''' new password.
    ''' </summary>
    Dim strReadAdminPassword As String = ""
    ''' <summary>
    ''' One instance decrypts in ReadData and encrypts in WriteData.
    ''' </summary>
    Private NcryptDcrypt As New renveNix.NcryptDcrypt
    Private Property ConnectionString As String
    Private Property AppInitials As String
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ConnectionString = classConnectionString
        AppInitials = classAppInitials

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub frmSecuritySettings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Private Sub frmSecuritySettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetFormProperties()
        Me.CancelButton = btnClose
        ClearFields()
        Label1.Text = "The application will need to be restarted in order to apply any security changes."
        ReadData()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon is loaded by a relative file name built from the initials, so "ABC" loads
            ' "ABC.ico" from the current directory. A missing file throws, the exception is
            ' swallowed, and the form keeps its default icon.
            Me.Icon = New Drawing.Icon(AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ReadData()
        Dim SetSecurity As New renveNix.DBGetSetSettings(ConnectionString)
        ' Only the exact decrypted text "validateloginyes" checks the box, and any other value
        ' leaves it unchecked. Checking it raises CheckedChanged, which enables the login and
        ' password controls.
        If NcryptDcrypt.Dcrypt(SetSecurity.ValidateLogin) = "validateloginyes" Then
            chkUseSecurity.CheckState = CheckState.Checked
        End If
        txtAdminPassword.Text = NcryptDcrypt.Dcrypt(SetSecurity.AdminPassword)
        ' The confirm box gets the same text so the match check in PassValidations passes when the
        ' user changes nothing.
        txtAdminPassword2.Text = txtAdminPassword.Text
        strReadAdminPassword = txtAdminPassword.Text
        strReadValidateLogin = SetSecurity.ValidateLogin
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub chkUseSecurity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseSecurity.CheckedChanged
        If chkUseSecurity.CheckState = CheckState.Checked Then
            txtAdminPassword.Enabled = True
            txtAdminPassword2.Enabled = True
            lblPassword.Enabled = True
            lblPassword2.Enabled = True
            txtAdminLoginID.Enabled = True
            lblLoginID.Enabled = True
        Else
            txtAdminPassword.Enabled = False
            txtAdminPassword2.Enabled = False
            lblPassword.Enabled = False
            lblPassword2.Enabled = False
            txtAdminLoginID.Enabled = False
            lblLoginID.Enabled = False
        End If
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If PassValidations() Then
            WriteData()
            Me.Close()
        End If
    End Sub
    Private Function PassValidations() As Boolean 'Passes back true if the passed validations
        Dim PassedValidationsFlag As Boolean = True
        ' The two boxes are compared untrimmed and even when security is off, so "abc " against
        ' "abc" fails.
        If txtAdminPassword.Text <> txtAdminPassword2.Text Then
            PassedValidationsFlag = False
            MsgBox("Passwords must match.")
        ElseIf chkUseSecurity.Checked AndAlso Trim(txtAdminPassword.Text) = "" Then
            PassedValidationsFlag = False
            MsgBox("Password cannot be blank.")
        End If
        Return PassedValidationsFlag
    End Function
    Private Sub WriteData()
        Dim SetDate As Date
        Dim strPassword As String
        Dim strValidateLogin As String
        If chkUseSecurity.Checked Then
            If strReadValidateLogin <> NcryptDcrypt.Ncrypt("validateloginyes") Then
            End If
            ' The encrypted marker string is what gets stored, so ReadData's decrypt-and-compare
            ' recognises it on the next load.
            strValidateLogin = "" & NcryptDcrypt.Ncrypt("validateloginyes")
        Else
            If strReadValidateLogin <> NcryptDcrypt.Ncrypt("validateloginno") Then
            End If
            strValidateLogin = "" & NcryptDcrypt.Ncrypt("validateloginno")
        End If
        If Trim(txtAdminPassword.Text) <> "" Then
            strPassword = "" & NcryptDcrypt.Ncrypt(Trim(txtAdminPassword.Text))
            SetDate = Date.Now
        End If

        strSQL = "Update SettingsMain SET "
        ' Single quotes in the ciphertext are doubled so it stays inside the SQL string literal.
        strSQL += "ValidateLogin='" & Replace(strValidateLogin, "'", "''") & "',"
        ' The trimmed box text is encrypted and stored, as the login compares the trimmed entry.
        strSQL += "AdminPassword='" & Replace(NcryptDcrypt.Ncrypt(Trim(txtAdminPassword.Text)), "'", "''") & "'"
        ' SetDate is set only for a non-blank password; the last-updated date changes only when
        ' the password does.
        If Trim(txtAdminPassword.Text) <> "" AndAlso Trim(txtAdminPassword.Text) <> strReadAdminPassword Then
            ' A fixed 24-hour format with invariant culture keeps the literal independent of the
            ' user's regional settings.
            strSQL += ",AdminPasswordLastUpdated='" & SetDate.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "'"
        End If

        Dim UpdateSettingsMain As New renveNix.RunSql(ConnectionString)
        ' The second argument labels the caller as "frmSecuritySettings:WriteData".
        UpdateSettingsMain.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    Private Sub ClearFields()
        txtAdminPassword.Text = ""
        txtAdminPassword2.Text = ""
    End Sub


End Class
