Imports System.Data.OleDb
Imports renveNix
''' <summary>
''' Security settings dialog. On load it clears the password boxes and then fills them from the
''' first SettingsMain row. Save writes the row back only after PassValidations accepts the input.
''' </summary>
Public Class frmSecuritySettings
    Dim strSQL As String
    ''' <summary>
    ''' Keeps the stored ValidateLogin value exactly as read, still encrypted. The comparisons in
    ''' WriteData use it, but those comparisons have empty bodies.
    ''' </summary>
    Dim strReadValidateLogin As String
    ''' <summary>
    ''' Holds the decrypted password as loaded. WriteData compares against it to skip rewriting an
    ''' unchanged password. It stays empty when no row is read, so any non-blank entry then counts
    ''' as new.
    ''' </summary>
    Dim strReadAdminPassword As String = ""
    Private Sub frmSecuritySettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Escape now acts like the Close button.
        Me.CancelButton = btnClose

        ' The boxes are cleared before ReadData, so they stay blank when SettingsMain has no row.
        Call ClearFields()

        Label1.Text = "The application will need to be restarted in order to apply any security changes."

        Call ReadData()
        Call SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon is loaded from a relative file name. If that fails, the empty Catch keeps
            ' the properties already set above.
            Me.Icon = New Icon("ss.ico")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ReadData()
        Dim aNcDc As New NcryptDcrypt
        Dim aCN As New OleDbConnection(PublicVars.strPublicConnectionString)
        Try
            strSQL = "SELECT * from SettingsMain"
            aCN.Open()
            Dim aCmd As New OleDbCommand(strSQL, aCN)
            Dim aDR As OleDbDataReader = aCmd.ExecuteReader
            ' Only the first row is used. An empty table leaves the checkbox unchecked and the
            ' boxes blank.
            If aDR.Read Then
                ' The box is checked only when the decrypted value is exactly "validateloginyes".
                ' Changing its state raises CheckedChanged, which enables the password controls.
                If aNcDc.Dcrypt(aDR.Item("ValidateLogin")) = "validateloginyes" Then
                    chkUseSecurity.CheckState = CheckState.Checked
                End If

                txtAdminPassword.Text = aNcDc.Dcrypt(aDR.Item("AdminPassword"))
                ' The confirmation box gets the same text, so PassValidations' match check passes
                ' if the user edits nothing.
                txtAdminPassword2.Text = txtAdminPassword.Text
                strReadAdminPassword = txtAdminPassword.Text

                ' Prefixing "" turns a DBNull column into an empty string.
                strReadValidateLogin = "" & aDR.Item("ValidateLogin")
            End If
            aDR.Close()

            aCN.Close()

        Catch ex As Exception
            ' On failure the error is logged with the form and method name, and the form stays
            ' open with whatever was filled.
            PublicVars.strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
            LogError(Me.Name & ": " & PublicVars.strPublicProcedureName & ": " & ex.Message & " ")
        Finally
            ' This runs after the Close in the Try. Closing an already closed OleDbConnection does
            ' nothing.
            aCN.Close()
        End Try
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
        If PassValidations() = True Then

            Call WriteData()
            Me.Close()
        End If
    End Sub

    Private Function PassValidations() As Boolean
        PassValidations = True
        ' The match check comes first and applies even with security off. A blank password is
        ' refused only when the box is checked.
        If txtAdminPassword.Text <> txtAdminPassword2.Text Then
            PassValidations = False
            MsgBox("Passwords must match.")
        ElseIf chkUseSecurity.Checked AndAlso Trim(txtAdminPassword.Text) = "" Then
            PassValidations = False
            MsgBox("Password cannot be blank.")
        End If
    End Function

    Private Sub WriteData()
        Dim aNcDc As New NcryptDcrypt

        Dim strAdminPassword As String = ""
        Dim strValidateLogin As String

        ' ValidateLogin is written every time as the encrypted yes or no value, whatever was read.
        If chkUseSecurity.Checked Then
            If strReadValidateLogin <> aNcDc.Ncrypt("validateloginyes") Then
            End If
            strValidateLogin = "" & aNcDc.Ncrypt("validateloginyes")
        Else
            If strReadValidateLogin <> aNcDc.Ncrypt("validateloginno") Then
            End If
            strValidateLogin = "" & aNcDc.Ncrypt("validateloginno")
        End If


        Dim aDTM As DateTime
        ' The trimmed entry is compared with the loaded value. For example, loaded "abc" and
        ' entered " abc " gives no password update and no timestamp.
        If Trim(txtAdminPassword.Text) <> "" AndAlso Trim(txtAdminPassword.Text) <> strReadAdminPassword Then
            strAdminPassword = "" & aNcDc.Ncrypt(Trim(txtAdminPassword.Text))
            aDTM = DateTime.Now
        End If

        ' The UPDATE has no WHERE clause, so every SettingsMain row gets the same values.
        strSQL = "Update SettingsMain SET "
        strSQL = strSQL & "ValidateLogin='" & Replace("" & strValidateLogin, "'", "''") & "'"
        If strAdminPassword <> "" Then
            ' The trailing comma joins this assignment to the timestamp assignment on the next
            ' line. Doubling quotes keeps the encrypted text inside the SQL literal.
            strSQL = strSQL & ",AdminPassword='" & Replace("" & strAdminPassword, "'", "''") & "',"
            strSQL = strSQL & "AdminPasswordLastUpdated='" & aDTM.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "'"
        End If
        ' RunSQL gets a "form:method" label along with the statement.
        modDataAccess.RunSQL(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

    Private Sub ClearFields()
        txtAdminPassword.Text = ""
        txtAdminPassword2.Text = ""
    End Sub

End Class 'frmSecuritySettings
