' Runs the main form's startup sequence: it loads settings, checks trial and multi-user status,
' resolves the login, records a live-login row, builds the caption and enforces login counts
' before applying edition limits and form appearance. Login bookkeeping uses the LiveLogins table:
' LogIn inserts a row with ping time, login ID and machine name, CheckDuplicatedLogin counts rows
' for the current ID against intMultiUser, and LogOut deletes that ID's rows at shutdown. Module
' permissions come from SecuritySettings columns named after a module plus "View", which the IDs
' "melraVio" and "admin" bypass. Most steps share module-level state such as strSQL,
' strPublicLoginID and strPublicProcedureName, so the call order in frmMain_Load matters.
Imports renveNix

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order is significant: LogIn inserts this session's LiveLogins row before
    ''' CheckDuplicatedLogin counts rows, so the new row is part of that count.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '   Hide the Splash Form
        frmSplash.Visible = False

        '   Load Public Public Vars
        strPublicLoginID = "melraVio"
        ' The login ID is given a value before any setting is loaded, so every later step sees a
        ' non-empty ID even when login validation is off.
        LoadPublicVars()

        '   Check if trial period is over
        CheckIfTrial()

        '   Get MultiUser Status
        GetMultiUserAndSoftwareType()

        '   If Admin then don't validate
        If strPublicLoginID = "melraVio" Or strPublicLoginID = "admin" Then
            ' This test runs before ValidateLogin, so it sees the ID assigned above unless one of
            ' the preceding calls changes it.
            booPublicSecurityAllowModify = True
        End If

        '   Validate the Login
        ValidateLogin()

        '   Login System
        LogIn()

        '   Setup the Caption
        SetupCaption()

        '   Check Ping Time
        CheckLoginPingTime()

        '   Check for duplicate logins
        CheckDuplicatedLogin()

        ' Start Ping To DB
        PingLiveLogins()

        '   Check if we need to open the firstrun setup form
        If booPublicFirstRun = True Then
            ' The settings dialog is modal, so the rest of startup waits until it closes. The flag
            ' is then cleared so the dialog does not open again.
            frmSettingsMain.ShowDialog()
            booPublicFirstRun = False
        End If

        booExitFirstRun = False

        ' Only the exact value "Lite" triggers LiteDisables. Any other value, including an empty
        ' one, leaves the features as they are.
        If strPublicSoftwareType = "Lite" Then
            LiteDisables()
        Else

        End If

        ' The licence checks run after the edition limits and after the login row has been
        ' written.
        LicenceComplianceCheckEmployeeCount()
        LicenceComplianceCheckProductServiceCount()

        '   Set the form's properties
        SetFormProperties()

    End Sub
    ''' <summary>
    ''' Runs last in startup. The icon is read from the relative path "ss.ico" against the working
    ''' directory. Any exception is swallowed, and because the icon is set last, the earlier
    ''' property changes remain in place.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.BackColor = System.Drawing.Color.White
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon("ss.ico")

        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EndProgram()
    End Sub
    ''' <summary>
    ''' LogOut removes the LiveLogins rows before AutoBackup runs. End then stops the process at
    ''' once, so nothing after it executes.
    ''' </summary>
    Private Sub EndProgram()
        LogOut()
        AutoBackup()
        End

    End Sub
    ''' <summary>
    ''' Counts the LiveLogins rows for the current login ID. intID ends up holding the ID of the
    ''' last row read, and the query has no ORDER BY. If the query fails, the count stays 0 and
    ''' nothing is deleted.
    ''' </summary>
    Private Sub CheckDuplicatedLogin()
        Dim strMachineName As String = Environment.MachineName.ToString
        Dim intMachineCount As Integer = 0
        Dim intID As Integer = 0
        Dim strSQLDelete As String

        ' Doubling single quotes keeps an ID such as O'Neil inside the SQL string literal.
        strSQL = "select * from LiveLogins where LoginID='" & Replace(strPublicLoginID, "'", "''") & "'"

        Try
            Dim dynMembers As New GetData
            Dim dsMembers As New DataSet
            dsMembers = dynMembers.ReadData(strSQL)

            Dim dataRow As DataRow
            For Each dataRow In dsMembers.Tables(0).Rows
                intMachineCount += 1
                intID = dataRow("ID")
            Next

        Catch ex As Exception
            LogError(Me.Name.ToString & ": " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try


        ' Example: with intMultiUser = 2 and three rows for this ID, 3 > 2, so the last-read row
        ' is deleted first.
        If intMachineCount > intMultiUser Then
            '   Delete the duplicate record immediately
            strSQLDelete = "DELETE from LiveLogins where ID=" & intID
            RunSQL(strSQLDelete, Me.Name.ToString & ":" & Reflection.MethodBase.GetCurrentMethod.Name)

            '   Delete all from this machine
            strSQLDelete = "DELETE from LiveLogins where MachineName='" & strMachineName & "'"
            ' This second delete matches on machine name only, so it removes every row from this
            ' computer whatever its login ID, including the row LogIn just wrote.
            RunSQL(strSQLDelete, Me.Name.ToString & ":" & Reflection.MethodBase.GetCurrentMethod.Name)

        End If

    End Sub
    ''' <summary>
    ''' Writes this session's LiveLogins row using the shared strSQL. The time is formatted by
    ''' MakeUSDateLongDate, and the ID is the one left by ValidateLogin.
    ''' </summary>
    Private Sub LogIn()
        Dim objTranslatedDates As New TranslateDates
        strSQL = "Insert into LiveLogins ("
        strSQL = strSQL & "LastPing, "
        strSQL = strSQL & "LoginID, "
        strSQL = strSQL & "MachineName "
        strSQL = strSQL & ") Values ("
        strSQL = strSQL & "'" & objTranslatedDates.MakeUSDateLongDate(Date.Now) & "',"
        strSQL = strSQL & "'" & Replace(strPublicLoginID, "'", "''") & "',"
        strSQL = strSQL & "'" & Environment.MachineName.ToString & "'"
        strSQL = strSQL & ")"

        RunSQL(strSQL, Me.Name.ToString & ":" & Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' Trial users send feedback before EndProgram ends the process.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If booPublicTrial = True Then
            SendFeedbackRoutine(True)
        End If
        EndProgram()
    End Sub
    ''' <summary>
    ''' Records its own name in strPublicProcedureName, then reads and decrypts the ValidateLogin
    ''' setting to decide whether the login dialog appears.
    ''' </summary>
    Private Sub ValidateLogin()
        strPublicProcedureName = Reflection.MethodBase.GetCurrentMethod.Name

        Dim NcryptDcrypt As New NcryptDcrypt
        Dim Validate As Object = NcryptDcrypt.Dcrypt(DBGetSet.GetStringSetting("SettingsMain", "ValidateLogin"))
        ' Any other decrypted value, including an empty one, skips the login form. Both branches
        ' first reset the ID to "melraVio".
        If Validate = "validateloginyes" Then
            strPublicLoginID = "melraVio"
            booPublicValidateLogin = True
            ' The dialog is modal. Any ID it leaves behind is what the menu check below sees.
            frmToolsLogin.ShowDialog()
        Else
            strPublicLoginID = "melraVio"
        End If


        '   Disable Menus
        If strPublicLoginID <> "melraVio" And strPublicLoginID <> "admin" Then
            ' When validation is off, the ID is always "melraVio" at this point, so menu
            ' restriction can only happen after the login dialog has run.
            ToolsToolStripMenuItem.Enabled = False
            CheckMenuSecurity()
        End If

    End Sub
    ''' <summary>
    ''' Queries SettingsMain twice, each time on its own connection. Errors are logged under the
    ''' procedure name stored on entry.
    ''' </summary>
    Sub LoadPublicVars()
        strPublicProcedureName = Reflection.MethodBase.GetCurrentMethod.Name

        '   Load SettingsMain Settings
        Try
            Dim strSettingsSQL As String = "select * from SettingsMain"

            Dim myConnection As New OleDb.OleDbConnection(strPublicConnectionString)
            myConnection.Open()
            Dim myCommand As New OleDb.OleDbCommand(strSettingsSQL, myConnection)
            Dim myReader As OleDb.OleDbDataReader = myCommand.ExecuteReader()

            If myReader.Read() Then 

            End If

            myReader.Close()
            myConnection.Close()

        Catch ex As Exception
            LogError(Me.Name & ": " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try

        Try
            Dim strSettingsSQL As String = "select * from SettingsMain"

            Dim myConnection As New OleDb.OleDbConnection(strPublicConnectionString)
            myConnection.Open()
            Dim myCommand As New OleDb.OleDbCommand(strSettingsSQL, myConnection)
            Dim myReader As OleDb.OleDbDataReader = myCommand.ExecuteReader()

            If myReader.Read() Then


            Else
                ' An empty SettingsMain table hides the loyalty point settings menu. A failed
                ' query leaves the menu unchanged, because the exception skips this branch.
                LoyaltyPointSettingsToolStripMenuItem.Visible = False

            End If

            myReader.Close()
            myConnection.Close()

        Catch ex As Exception
            LogError(Me.Name & ": " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try

    End Sub
    Private Sub SecurityAccessDenied(ModuleName As String)
        MsgBox("Access to " & ModuleName & " is Denied." & vbCrLf & "Please contact your Administrator to obtain access permissions.", MsgBoxStyle.Exclamation, "")
    End Sub
    ''' <summary>
    ''' Stores the encrypted "lockitdown" marker under Settings2/XT3 through WriteTextSetting.
    ''' </summary>
    Private Sub LockItDown()
        Dim NcryptDcrypt As New NcryptDcrypt
        WriteTextSetting("Settings2", "XT3", NcryptDcrypt.Ncrypt("lockitdown"))
    End Sub
    Private Sub frmMain_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub
    ''' <summary>
    ''' The two built-in IDs get True without any database lookup. For other IDs the result comes
    ''' from AllowAccessToModule, and a False result also shows the denial message.
    ''' </summary>
    Private Function CheckSecurityAccess(ModuleToAccess As String) As Boolean
        Dim booReturn As Boolean = True
        If strPublicLoginID <> "melraVio" And strPublicLoginID <> "admin" Then
            If AllowAccessToModule(ModuleToAccess) = False Then
                booReturn = False
                SecurityAccessDenied(ModuleToAccess)
            Else
            
            End If
        Else
        
        End If

        Return booReturn

    End Function
    Private Function AllowAccessToModule(ModuleToAccess As String) As Boolean
        strPublicProcedureName = Reflection.MethodBase.GetCurrentMethod.Name
        Dim booReturn As Boolean = False
        Try
            strSQL = "select * from SecuritySettings where LoginID=?"
            Dim myConnection As New OleDb.OleDbConnection(strPublicConnectionString)
            myConnection.Open()
            Dim myCommand As New OleDb.OleDbCommand(strSQL, myConnection)
            myCommand.Parameters.AddWithValue("@LoginID", strPublicLoginID)
            Dim myReader As OleDb.OleDbDataReader = myCommand.ExecuteReader()

            ' With no SecuritySettings row for the ID, the result stays False. A missing column or
            ' a database error ends in the catch, which also returns False.
            If myReader.Read Then

                If myReader(ModuleToAccess & "View") = True Then
                    booReturn = True
                End If

            End If

            myReader.Close()
            myConnection.Close()

        Catch ex As Exception
            LogError(Me.Name & ": " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try


        Return booReturn

    End Function
    ''' <summary>
    ''' The delete matches on login ID, not machine, so rows for the same ID from other computers
    ''' are removed as well.
    ''' </summary>
    Private Sub LogOut()

        '   Delete all from this machine
        strSQL = "DELETE from LiveLogins where LoginID='" & Replace(strPublicLoginID, "'", "''") & "'"
        RunSQL(strSQL, Me.Name.ToString & ":" & Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' Both timers are set to 10,000 ms, so each fires every 10 seconds.
    ''' </summary>
    Private Sub SetupTimers()
        timBusinessName.Enabled = True
        timBusinessName.Interval = 10000
        tim5Minute.Enabled = True
        tim5Minute.Interval = 10000
    End Sub
    Private Sub SetupSoftwareExpiredRoutine()
        timSoftwareExpired.Enabled = True
        ' 30,000 ms means this timer fires every 30 seconds.
        timSoftwareExpired.Interval = 30000
    End Sub
    Public Sub SetupCaption()
        Dim strVerion As String
        Dim fvi As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location())
        strVerion = " - Version: " & fvi.FileMajorPart & "." & fvi.FileBuildPart
        fvi = Nothing   ' Release Object

        Dim strUserID As String = strPublicLoginID
        ' The built-in "melraVio" ID is shown in the caption as "Admin".
        If strPublicLoginID = "melraVio" Then
            strUserID = "Admin"
        End If

        Me.Text = Me.Text & " " & strVerion

        strPublicCaption = Me.Text

        ' booPublicValidateLogin is set in ValidateLogin only when the login dialog was shown, so
        ' the user name appears only after a real login.
        If booPublicValidateLogin = True Then
            Me.Text = GetStringSetting("SettingsMain", "BusinessName") & " - " & "Smart Salon Manager" & " " & strPublicSoftwareType & " - User: " & strUserID & strVerion
        Else
            Me.Text = GetStringSetting("SettingsMain", "BusinessName") & " - " & "Smart Salon Manager" & " " & strPublicSoftwareType & strVerion
        End If

        ' The caption built above replaces the earlier one, so strPublicCaption ends up holding
        ' the full final title.
        strPublicCaption = Me.Text

    End Sub
    Private Sub SetupMenu()
        If strPublicSoftwareType <> "Pro" And strPublicSoftwareType <> "Standard" Then

        End If
    End Sub
    Public Sub FirstRunSetup()

    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        EndProgram()
    End Sub
    ''' <summary>
    ''' Applies current sales in three separate passes, one each for 'Services', 'Service Packages'
    ''' and 'Products'. Each pass has its own Try, so a failure in one pass does not stop the
    ''' others.
    ''' </summary>
    Private Sub ChangeToSalesPrice()


        '   SERVICES MAIN
        Dim objTranslatedDates As New TranslateDates
        Try
            ' The sale window is tested against today's date as text from MakeUSDate: the start
            ' must be on or before today and the end after today.
            strSQL = "select ID, Price, SalePrice, SaleStartDate, SaleEndDate, NormalPrice, CurrentPricingType from ItemsMain where ItemType='Services' and SaleStartDate <= '" & objTranslatedDates.MakeUSDate(Date.Now.ToShortDateString) & "' and SaleEndDate > '" & objTranslatedDates.MakeUSDate(Date.Now.ToShortDateString) & "'"
            Using myConnection As New OleDb.OleDbConnection(strPublicConnectionString)
                myConnection.Open()
                Dim myCommand As New OleDb.OleDbCommand(strSQL, myConnection)
                Dim myReader As OleDb.OleDbDataReader = myCommand.ExecuteReader()

                Dim strSQLUpdate As String
                Do While myReader.Read()
                    ' Rows that pass the SQL filter are checked again against the current date and
                    ' time. A row whose SaleEndDate is earlier than Date.Now is left unchanged.
                    If Not (myReader("SaleEndDate") < Date.Now) Then
                        ' Val reads the leading numeric part, so Price 40 and SalePrice 32 trigger
                        ' an update. If Price is already 32, no update is made, so repeated runs
                        ' write nothing new.
                        If Val(myReader("Price")) <> Val(myReader("SalePrice")) Then
                            strSQLUpdate = "Update ItemsMain SET Price=" & myReader("SalePrice") & ", CurrentPricingType='Sales Pricing' where ID=" & myReader("ID")
                            RunSQL(strSQLUpdate, Me.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
                        End If
                    End If
                Loop

                myReader.Close()
                myConnection.Close()
            End Using

        Catch ex As Exception
            ' The procedure name is recorded only when an error is being logged.
            strPublicProcedureName = Reflection.MethodBase.GetCurrentMethod.Name
            LogError(Me.Name & ": " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try


        '   SERVICES PACKAGES
        Try
            strSQL = "select ID, Price, SalePrice, SaleStartDate, SaleEndDate, NormalPrice, CurrentPricingType from ItemsMain where SaleStartDate <= '" & objTranslatedDates.MakeUSDate(Date.Now.ToShortDateString) & "' and SaleEndDate > '" & objTranslatedDates.MakeUSDate(Date.Now.ToShortDateString) & "' and ItemType='Service Packages'"
            Using myConnection As New OleDb.OleDbConnection(strPublicConnectionString)
                myConnection.Open()
                Dim myCommand As New OleDb.OleDbCommand(strSQL, myConnection)
                Dim myReader As OleDb.OleDbDataReader = myCommand.ExecuteReader()

                Dim strSQLUpdate As String
                Do While myReader.Read()
                    If Not (myReader("SaleEndDate") < Date.Now) Then
                        If Val(myReader("Price")) <> Val(myReader("SalePrice")) Then
                            ' Same rule as for services: Price takes SalePrice and the pricing
                            ' type is marked 'Sales Pricing'.
                            strSQLUpdate = "Update ItemsMain SET Price=" & myReader("SalePrice") & ", CurrentPricingType='Sales Pricing' where ID=" & myReader("ID")
                            RunSQL(strSQLUpdate, Me.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
                        End If
                    End If
                Loop

                myReader.Close()
                myConnection.Close()
            End Using

        Catch ex As Exception
            strPublicProcedureName = Reflection.MethodBase.GetCurrentMethod.Name
            LogError(Me.Name & ": " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try



        '   PRODUCTS
        Try
            strSQL = "select ID, Price, SalePrice, SaleStartDate, SaleEndDate, NormalPrice, CurrentPricingType from ItemsMain where ItemType='Products' and SaleStartDate <= '" & objTranslatedDates.MakeUSDate(Date.Now.ToShortDateString) & "' and SaleEndDate > '" & objTranslatedDates.MakeUSDate(Date.Now.ToShortDateString) & "'"
            Using myConnection As New OleDb.OleDbConnection(strPublicConnectionString)
                myConnection.Open()
                Dim myCommand As New OleDb.OleDbCommand(strSQL, myConnection)
                Dim myReader As OleDb.OleDbDataReader = myCommand.ExecuteReader()

                Dim strSQLUpdate As String
                Do While myReader.Read()
                    If Not (myReader("SaleEndDate") < Date.Now) Then
                        If Val(myReader("Price")) <> Val(myReader("SalePrice")) Then
                            ' Products follow the same update rule as the two passes above.
                            strSQLUpdate = "Update ItemsMain SET Price=" & myReader("SalePrice") & ", CurrentPricingType='Sales Pricing' where ID=" & myReader("ID")
                            RunSQL(strSQLUpdate, Me.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
                        End If
                    End If
                Loop

                myReader.Close()
                myConnection.Close()
            End Using

        Catch ex As Exception
            strPublicProcedureName = Reflection.MethodBase.GetCurrentMethod.Name
            LogError(Me.Name & ": " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try

    End Sub
End Class
