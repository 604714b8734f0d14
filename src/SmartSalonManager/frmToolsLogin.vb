''' <summary>
''' Login dialog that decides who may enter the program. The Login button calls this form's own
''' Validate, which sets booPassValidation. The login ID "admin" is checked against the decrypted
''' AdminPassword from SettingsMain. Any other ID is looked up in EmployeesMain with a parameterized
''' query. On success it greets the user by time of day and first name, stores the trimmed,
''' lowercased ID in strPublicLoginID and closes. The Close button ends the process, and the text
''' handlers lowercase the login ID as it is typed and the password when its box loses focus.
''' </summary>
Public Class frmToolsLogin
    ''' <summary>
    ''' Set by Validate and read by btnLogin_Click right after that call.
    ''' </summary>
    Dim booPassValidation As Boolean
    Dim strComputerType, strTimeMessage, strFirstName, strSQL As String

    Private Sub frmToolsLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copies the public path field from the default instance of the splash form.
        strServerPath = frmSplash.strServerPath
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Dim imageIcon As Icon = New Icon("ss.ico")
            Me.Icon = imageIcon


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' End stops the whole process, so cancelling the login exits the program.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Try
            ' This calls the parameterless Validate declared below, not the base form's
            ' validation.
            Me.Validate()
            If booPassValidation = False Then
                ' On any failure both boxes are cleared for another try.
                txtLoginID.Text = ""
                txtPassword.Text = ""
            Else
                GetTimeOfDay()
                MsgBox(strTimeMessage & strFirstName, , "Smart Salon Manager")
                strPublicLoginID = Trim(LCase(txtLoginID.Text))
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox("There was an error processing your login." & vbCrLf & "Please try again.", MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub Validate()
        Dim myCrypt As New renveNix.NcryptDcrypt
        Dim strAdminPassword As String              'represents admin password
        booPassValidation = False

        ' "admin" is matched after trimming and lowercasing. The decrypted password is compared
        ' with the trimmed, lowercased entry.
        If Trim(LCase$(txtLoginID.Text)) = "admin" Then

            strAdminPassword = GetStringSetting("SettingsMain", "AdminPassword")
            If myCrypt.Dcrypt(strAdminPassword) = Trim(LCase$(txtPassword.Text)) Then
                booPassValidation = True
                strFirstName = "Admin"
            Else
                MsgBox("Invalid Login ID or Password, please re-enter.", MsgBoxStyle.Information)
                booPassValidation = False
            End If
            ' Admin logins return here and never query EmployeesMain.
            Exit Sub
        Else

            ' A blank ID or password is refused before any database access.
            If Trim$(txtLoginID.Text) = "" Or Trim$(txtPassword.Text) = "" Then
                booPassValidation = False
                MsgBox("Invalid Login ID or Password, please re-enter.", MsgBoxStyle.Information)
                Exit Sub
            End If

            Try
                ' OleDb binds "?" by position, so the parameter name given below does not matter.
                strSQL = "select ID, FirstName, LastName, LoginID, TechPassword from EmployeesMain where LoginID=?"
                Using DbConsultasComision As New OleDb.OleDbConnection(strPublicConnectionString)
                    'OleDbConnection must be of the "System.Data.OleDb" type.
                    DbConsultasComision.Open()
                    Dim command As New OleDb.OleDbCommand(strSQL, DbConsultasComision)
                    'OleDbCommand must be of "System.Data.OleDb" type.
                    command.Parameters.AddWithValue("LoginID", Trim(txtLoginID.Text))
                    Using dr2 As OleDb.OleDbDataReader = command.ExecuteReader()
                        If dr2.Read() Then
                            ' Only the first matching employee row is checked, and its
                            ' TechPassword is compared with the untrimmed entry.
                            If dr2("TechPassword") <> txtPassword.Text Then
                                MsgBox("Invalid Password.", MsgBoxStyle.Information)
                                booPassValidation = False
                                Exit Sub
                            ElseIf dr2("TechPassword") = txtPassword.Text Then
                                booPassValidation = True
                                ' The first name is used in the greeting shown by btnLogin_Click.
                                strFirstName = dr2("FirstName")
                            Else
                                MsgBox("Invalid LoginID.", MsgBoxStyle.Information)
                                booPassValidation = False
                                Exit Sub
                            End If
                        Else
                            MsgBox("Invalid LoginID.", MsgBoxStyle.Information)
                            booPassValidation = False
                            Exit Sub
                        End If
                        dr2.Close()
                    End Using
                    DbConsultasComision.Close()
                End Using

            Catch ex As Exception
                ' A database error counts as a failed login, so btnLogin_Click clears the boxes.
                booPassValidation = False
                LogError(Me.Name & ": " & strPublicProcedureName & ": " & ex.Message & " ")
                MsgBox("There was an error processing your login." & vbCrLf & "Please try again.", MsgBoxStyle.Information)
            End Try

        End If

    End Sub

    Private Sub GetTimeOfDay()

        Dim dteTimeNow = DateTime.Now

        ' The short time string carries no seconds, so each minute falls into one range. For
        ' example, 17:30 becomes "5:30 PM" and gives the afternoon greeting, and 23:59 is before
        ' 11:59:59 PM and gives the evening one.
        If CDate(dteTimeNow.ToShortTimeString) >= CDate("5:00 AM") And CDate(dteTimeNow.ToShortTimeString) < CDate("11:59:59 AM") Then
            strTimeMessage = "Good Morning, "
        ElseIf CDate(dteTimeNow.ToShortTimeString) >= CDate("12:00 PM") And CDate(dteTimeNow.ToShortTimeString) < CDate("5:59:59 PM") Then
            strTimeMessage = "Good Afternoon, "
        ElseIf CDate(dteTimeNow.ToShortTimeString) >= CDate("6:00 PM") And CDate(dteTimeNow.ToShortTimeString) < CDate("11:59:59 PM") Then
            strTimeMessage = "Good Evening, "
        ElseIf CDate(dteTimeNow.ToShortTimeString) >= CDate("12:00 AM") And CDate(dteTimeNow.ToShortTimeString) < CDate("4:59:59 AM") Then
            strTimeMessage = "Hello, "
        End If

    End Sub

    Private Sub txtPassword_LostFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.LostFocus
        ' Lowercasing here means an employee password is compared in lowercase when the box lost
        ' focus before Login was clicked.
        txtPassword.Text = LCase(txtPassword.Text)
    End Sub

    Private Sub txtLoginID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoginID.TextChanged
        ' Assigning Text moves the caret, so its position is saved here and restored afterwards.
        Dim intCaretPos As Integer = txtLoginID.SelectionStart
        txtLoginID.Text = LCase(txtLoginID.Text)
        txtLoginID.SelectionStart = intCaretPos
    End Sub

    Private Sub btnSelectDB_Click(sender As Object, e As EventArgs) Handles btnSelectDB.Click
        ' Opens the database chooser as a modal dialog from the login screen.
        frmToolsSelectAccessDatabase.ShowDialog()
    End Sub
End Class
