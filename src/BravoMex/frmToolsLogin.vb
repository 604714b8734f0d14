''' <summary>
''' Checks a login ID and password, greets the user by time of day, records the login in
''' PublicLoginID and closes. btnLogin_Click drives the flow. ValidateLogin sets booPassValidation
''' and strFirstName, then GetTimeOfDay sets strTimeMessage. These form-level fields carry results
''' between the methods, so validation must run before the greeting is built. The login "admin" is
''' checked against a decrypted stored setting, and every other login is checked against the
''' employee table.
''' </summary>
Public Class frmToolsLogin

    ''' <summary>
    ''' Set by ValidateLogin. Only a matching password makes it True.
    ''' </summary>
    Dim booPassValidation As Boolean
    Dim strComputerType As String
    Dim strTimeMessage As String
    Dim strFirstName As String
    Dim strSQL As String


    Private Sub frmToolsLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Login"
        SetFormProperties()
    End Sub
    Private Sub SetFormProperties()


        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New Icon("se.ico")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' End stops the whole application, not just this form, so closing the login screen exits the
    ''' program.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Try
            ValidateLogin()
            ' On failure both boxes are cleared and the form stays open for another try.
            If booPassValidation = False Then
                txtLoginID.Text = ""
                txtPassword.Text = ""
                Exit Sub
            End If
            GetTimeOfDay()


            MsgBox(strTimeMessage & strFirstName)
            ' Saved trimmed and lowercased, so " Bob " is stored as "bob".
            PublicLoginID = Trim(LCase(txtLoginID.Text))

            Me.Close()

        Catch ex As Exception
            MsgBox("There was an error processing your login. Please try again.")
        End Try
    End Sub
    Private Sub ValidateLogin()
        Dim X As renveNix.DBGetSetCommon

        Dim n1 As New NcryptDcrypt

        ' Reset first, so a success from an earlier attempt never carries over.
        booPassValidation = False

        X = New renveNix.DBGetSetCommon(PublicConnectionString)
        Dim strAdminPassword As String

        ' Checked before the blank-field test, so for admin a blank password is still compared
        ' against the decrypted setting.
        If Trim(LCase(txtLoginID.Text)) = "admin" Then
            strAdminPassword = X.GetStringSetting("SettingsMain", "AdminPassword")
            ' The decrypted value is lowercased and the typed password is trimmed and lowercased,
            ' so case and surrounding spaces do not matter here.
            If LCase(n1.Dcrypt(strAdminPassword)) = Trim(LCase(txtPassword.Text)) Then
                booPassValidation = True
                strFirstName = "Admin"
                Exit Sub

            Else
                MsgBox("Invalid Login ID or Password, please re-enter.")
                booPassValidation = False
                Exit Sub
            End If
        End If

        If Trim(txtLoginID.Text) = "" Or Trim(txtPassword.Text) = "" Then
            booPassValidation = False
            MsgBox("Invalid Login ID or Password, please re-enter.")
            Exit Sub
        End If


        ' Single quotes are doubled, so a login containing ' stays inside the SQL literal.
        strSQL = "select ID, FirstName, LastName, LoginID, TechPassword from EmployeesMain where LoginID=" & "'" & Replace(Trim(txtLoginID.Text), "'", "''") & "'"

        Try
            Dim Y As New renveNix.GetData(PublicConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = Y.ReadData(strSQL)

            If dsTemp.Tables(0).Rows.Count < 1 Then
                MsgBox("Invalid Login ID or Password, please re-enter.")
                booPassValidation = False
                Exit Sub
            End If

            For Each dr As DataRow In dsTemp.Tables(0).Rows
                ' The stored password is lowercased and the typed text is compared as it stands.
                ' This relies on the LostFocus handler having already lowercased the box.
                If LCase(dr("TechPassword")) <> txtPassword.Text Then
                    MsgBox("Invalid Password.")
                    booPassValidation = False

                    Exit Sub
                End If
                ' If several rows share the login, each must match, and strFirstName comes from
                ' the last row.
                If LCase(dr("TechPassword")) = txtPassword.Text Then
                    booPassValidation = True
                    strFirstName = dr("FirstName")
                Else
                    MsgBox("Invalid LoginID.")
                    booPassValidation = False
                    Exit Sub
                End If

            Next

        Catch excp As Exception
            booPassValidation = False
            ' Logs the assembly name, this method's name and the message, then shows the general
            ' error.
            Dim el As New renveNix.ErrorLogging
            Dim source As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodType As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(source, methodType, excp.Message)
            MsgBox("There was an error processing your login. Please try again.")
        End Try


    End Sub
    Private Sub GetTimeOfDay()
        Dim dte As DateTime
        dte = DateTime.Now


        ' The current time is cut to its short form and parsed back, so only hours and minutes are
        ' compared. For example, 14:30 gives "Good Afternoon, ".
        If CDate(dte.ToShortTimeString) >= CDate("5:00 AM") And CDate(dte.ToShortTimeString) < CDate("11:59:59 AM") Then
            strTimeMessage = "Good Morning, "
        ElseIf CDate(dte.ToShortTimeString) >= CDate("12:00 PM") And CDate(dte.ToShortTimeString) < CDate("5:59:59 PM") Then
            strTimeMessage = "Good Afternoon, "
        ElseIf CDate(dte.ToShortTimeString) >= CDate("6:00 PM") And CDate(dte.ToShortTimeString) < CDate("11:59:59 PM") Then
            strTimeMessage = "Good Evening, "
        ElseIf CDate(dte.ToShortTimeString) >= CDate("12:00 AM") And CDate(dte.ToShortTimeString) < CDate("4:59:59 AM") Then
            strTimeMessage = "Hello, "
        End If
    End Sub

    Private Sub txtPassword_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.LostFocus
        ' Lowercases the text, matching the lowercased stored values used in ValidateLogin.
        txtPassword.Text = LCase(txtPassword.Text)
    End Sub

    Private Sub txtLoginID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoginID.LostFocus
        txtLoginID.Text = LCase(txtLoginID.Text)
    End Sub

    Private Sub txtLoginID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoginID.TextChanged

    End Sub

    Private Sub btnSelectDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectDB.Click
        ' Opens the database chooser modally, so the login form waits until it closes.
        frmToolsSelectAccessDatabase.ShowDialog()
    End Sub

End Class
