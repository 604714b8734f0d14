Imports System.Data.SqlClient
Imports System.Drawing.Printing


''' <summary>
''' Keeps the application's licence state (trial, activated or locked) as encrypted values in local
''' settings through DBGetSet, and checks customers against a remote activations database. The
''' online path calls GetCustomerInfo first. It fills the customer, lockout, application and
''' user-count fields and the activations connection string, which LogSuccessfullActivation,
''' LockItDown and the parameterless ActivateProcedure then use. The offline path uses
''' PerformActivation, which tests a customer code against an activation code with arithmetic and
''' writes a licence variant through ActivateProcedure. CheckIfTrial and SetupFormGoodReg link these
''' states to the forms.
''' </summary>
Public Class ActivationProcs
    Dim DBGetSet As New DBGetSet
    Dim NcryptDcrypt As New renveNix.NcryptDcrypt
    Dim TranslateDates As New renveNix.TranslateDates
    ''' <summary>
    ''' Empty until GetCustomerInfo assigns it, so LogSuccessfullActivation and LockItDown need
    ''' GetCustomerInfo to run before them.
    ''' </summary>
    Dim strActivationsConnectionString As String
    ''' <summary>
    ''' ValidPurchaseEmail and GetCustomerInfo both set this, but only GetCustomerInfo resets it to
    ''' False first.
    ''' </summary>
    Public booLockOut As Boolean
    Public intCustomerID As Integer
    ''' <summary>
    ''' GetCustomerInfo fills this and turns 0 into 1; the parameterless ActivateProcedure reads it.
    ''' </summary>
    Public intNumberOfUsers As Integer
    Public strApplicationName As String
    Public strApplicationType As String
    ''' <summary>
    ''' ValidPurchaseEmail and GetRecordCount connect with this string; the online methods use
    ''' strActivationsConnectionString.
    ''' </summary>
    Private strConnectionString As String = "Data Source=sql.activations.example,1089;Initial Catalog=ActivationsDb;User Id=ActivationsUser;Password=YOUR_PASSWORD;" 'production

    Public Function ValidPurchaseEmail(ByVal EmailAddress As String) As Boolean
        'does email address exist in our customer database/
        ValidPurchaseEmail = False
        Try
            Dim myConn As New SqlConnection(strConnectionString)
            myConn.Open()
            Dim sqlSelect As String = "select ID, LockOut from Customers where EmailAddress=@EmailAddress"
            Dim cmd As New SqlCommand(sqlSelect, myConn)
            ' The address is lowercased before matching, and appending "" turns a Nothing argument
            ' into an empty string.
            cmd.Parameters.AddWithValue("@EmailAddress", LCase(EmailAddress) & "")
            Dim myReader As SqlDataReader = cmd.ExecuteReader
            If myReader.Read Then
                ValidPurchaseEmail = True
                ' Val of a DBNull value turns into Val(""), which is 0, so a missing LockOut
                ' counts as not locked; the function still returns True.
                If Val("" & myReader.Item("LockOut")) = 1 Then
                    booLockOut = True
                    Exit Function
                End If
            End If
        Catch ex As Exception
            ' On any database error the message is shown and the result stays False.
            MsgBox(ex.Message)
        End Try
    End Function

    Public Sub InitialKeyAndSettingsCreation(ByVal DateToExipre As Date, ByVal InitTrialWareDateToExipre As Date)
        Dim AppExpireDate As Date = DateToExipre
        ' Format turns each date into an MM/dd/yyyy string, which is converted back to Date, so
        ' the time of day is dropped.
        AppExpireDate = Format(AppExpireDate, "MM/dd/yyyy")
        Dim InitTrialWareDateText As Date = Format(InitTrialWareDateToExipre, "MM/dd/yyyy")
        Dim InitialGlobalDate As String = (InitTrialWareDateText)
        DBGetSet.WriteSettings2("D1", TranslateDates.MakeUSDateLongDate(Date.Now))
        ' "*" is the initial business value; GetBusinessName falls back to SettingsMain when
        ' BusDcrypt of it gives an empty string.
        DBGetSet.WriteSettings2("E2", "*")
        'app specific
        DBGetSet.WriteSettings2("LD", NcryptDcrypt.Ncrypt(Format(TranslateDates.MakeUSDateLongDate(Date.Now), "MM/dd/yyyy")))
        DBGetSet.WriteSettings2("LD1", NcryptDcrypt.Ncrypt(AppExpireDate))
        ' CheckIfTrial looks for this encrypted "trial" marker; both ActivateProcedure overloads
        ' overwrite it.
        DBGetSet.WriteSettings2("LD2", NcryptDcrypt.Ncrypt("trial"))
        DBGetSet.WriteSettings2("GD1", NcryptDcrypt.Ncrypt(InitialGlobalDate))
        DBGetSet.WriteSettings2("UC", "empty")
        DBGetSet.WriteSettings2("XT3", NcryptDcrypt.Ncrypt("empty"))
        DBGetSet.WriteSettings2("XT4", "empty")
        DBGetSet.WriteSettings2("XT5", "empty")

    End Sub

    Public Function IsKeyEmpty(ByVal KeyName As String) As Boolean
        IsKeyEmpty = False
        ' Or does not short-circuit, so the setting is read twice and both tests always run.
        If IsDBNull(DBGetSet.GetSettings2(KeyName)) Or DBGetSet.GetSettings2(KeyName) = "" Then
            IsKeyEmpty = True
        End If
    End Function

    Public Function IsActivationCodeValid(ByVal FinalActivation As Boolean, ByVal ActivationCode As String)
        IsActivationCodeValid = False
    End Function

    Public Sub CheckIfTrial()
        ' These locals shadow the class fields with fresh instances for this call.
        Dim NcryptDcrypt As New renveNix.NcryptDcrypt
        Dim DBGetSet As New DBGetSet
        Dim strCode As String = DBGetSet.GetSettings2("LD2")
        strCode = NcryptDcrypt.Dcrypt(strCode)
        If strCode = "trial" Then
            ' The dialog opens only while LD2 still decrypts to "trial", meaning no activation has
            ' replaced it.
            frmUnregisteredSoftware.ShowDialog()
        End If
    End Sub

    Public Function GetBusinessName() As String
        GetBusinessName = NcryptDcrypt.BusDcrypt(DBGetSet.GetSettings2("E2"))
        If GetBusinessName = "" Then
            GetBusinessName = DBGetSet.GetStringSetting("SettingsMain", "BusinessName")
        End If
    End Function

    Public Sub WriteBusinessName(ByVal BusinessName As String)
        DBGetSet.WriteSettings2("E2", NcryptDcrypt.BusNcrypt(BusinessName))
    End Sub

    'the next procedures are used to activate the databases online
    Public Function GetCustomerInfo(ByVal EmailAddress As String, ByVal AppName As String) As Integer
        'does email address exist in our customer database/
        GetCustomerInfo = 0
        intCustomerID = 0
        booLockOut = False
        ' Set here so the later online calls that use the field have a connection string.
        strActivationsConnectionString = "Data Source=sql.activations.example,1089;Initial Catalog=ActivationsDb;User Id=ActivationsUser;Password=YOUR_PASSWORD;" 'production
        Try
            Dim myConn As New SqlConnection(strActivationsConnectionString)
            myConn.Open()
            Dim sqlSelect As String = "select * from Customers where EmailAddress=@EmailAddress"
            Dim cmd As New SqlCommand(sqlSelect, myConn)
            cmd.Parameters.AddWithValue("@EmailAddress", LCase(EmailAddress) & "")
            Dim myReader As SqlDataReader = cmd.ExecuteReader
            If myReader.Read Then
                intCustomerID = Val("" & myReader.Item("CustomerID"))
                If IsDBNull(myReader.Item("LockOut")) Then
                    booLockOut = False
                ElseIf myReader.Item("LockOut") = True Then
                    booLockOut = True
                    GoTo ExitFun
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            Dim myConn As New SqlConnection(strActivationsConnectionString)
            myConn.Open()
            ' If no customer row was found, intCustomerID stays 0 and this query runs with
            ' CustomerID=0.
            Dim sqlSelect As String = "select * from CustApps where CustomerID=" & intCustomerID
            Dim cmd As New SqlCommand(sqlSelect, myConn)
            Dim myReader As SqlDataReader = cmd.ExecuteReader
            ' Only the first CustApps row for the customer is used.
            If myReader.Read Then
                strApplicationName = "" & myReader.Item("AppName")
                strApplicationType = "" & myReader.Item("AppType")
                intNumberOfUsers = Val("" & myReader.Item("NumberOfUsers"))
                If intNumberOfUsers = 0 Then
                    intNumberOfUsers = 1
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
ExitFun:
    End Function

    Public Function GetSuccessfulActivations(ByVal CustomerID As Integer, ByVal AppName As String)
        Dim intNumCustApps As Object = 55
        ' GetRecordCount returns 1 when the query yields any row and 0 otherwise, so this returns
        ' 0 or 1, not a full count.
        intNumCustApps = GetRecordCount("select ID from SuccessfulActivations where AppName='" & Replace(AppName, "'", "''") & "' and CustomerID=" & CustomerID)
        GetSuccessfulActivations = intNumCustApps
    End Function

    Public Sub LogSuccessfullActivation(ByVal CustomerID As Integer)
        Dim strInsertInto As String = "Insert into SuccessfulActivations ("
        strInsertInto &= "DateTimeEntered, "
        strInsertInto &= "CustomerID, "
        strInsertInto &= "AppName"
        strInsertInto &= ")VALUES ("
        ' Date.Now is written as text in the current culture's format, and AppName is fixed
        ' whatever the caller's application is.
        strInsertInto &= "'" & Date.Now & "',"
        strInsertInto &= "'" & CustomerID & "',"
        strInsertInto &= "'Smart Salon Manager' "
        strInsertInto &= ")"
        RunOnlineSQL(strInsertInto, "ActivationProcs" & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name, strActivationsConnectionString)
    End Sub

    ''' <summary>
    ''' Writes the given variant as the licence value, which replaces the trial marker, and resets
    ''' XT3 to "empty", which clears a lock from LockItDown.
    ''' </summary>
    Public Sub ActivateProcedure(ByVal ActivateProcVar As String)
        DBGetSet.WriteSettings2("LD2", NcryptDcrypt.Ncrypt(ActivateProcVar))
        DBGetSet.WriteSettings2("UC", NcryptDcrypt.Ncrypt(ActivateProcVar))
        DBGetSet.WriteSettings2("XT4", NcryptDcrypt.Ncrypt(ActivateProcVar))
        DBGetSet.WriteSettings2("XT3", NcryptDcrypt.Ncrypt("empty"))
    End Sub

    ''' <summary>
    ''' Gets the variant from the fields GetCustomerInfo filled; unlike the overload, it sets XT4 to
    ''' "empty" instead of the variant.
    ''' </summary>
    Public Sub ActivateProcedure()
        Dim ActivateProcVar As String
        ActivateProcVar = GetActivateVariable(intNumberOfUsers, strApplicationType)
        DBGetSet.WriteSettings2("LD2", NcryptDcrypt.Ncrypt(ActivateProcVar))
        DBGetSet.WriteSettings2("UC", NcryptDcrypt.Ncrypt(ActivateProcVar))
        DBGetSet.WriteSettings2("XT3", NcryptDcrypt.Ncrypt("empty"))
        DBGetSet.WriteSettings2("XT4", NcryptDcrypt.Ncrypt("empty"))
    End Sub

    Public Sub LockItDown()
        DBGetSet.WriteSettings2("XT3", NcryptDcrypt.Ncrypt("lockitdown"))
        Dim strUpdateSQL As String = "Update Customers SET "
        strUpdateSQL &= "DateLockedOut='" & Date.Now & "'"
        ' intCustomerID comes from the last GetCustomerInfo call; with no call it is 0.
        strUpdateSQL &= "where CustomerID=" & intCustomerID
        RunOnlineSQL(strUpdateSQL, "ActivationProcs" & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name, strActivationsConnectionString)
    End Sub

    Public Function PerformActivation(ByVal CustomerCode As String, ByVal ActivationCode As String) As Boolean
        ' The customer code is encoded with BusNcrypt and then AlphaTranss, and the first step of
        ' each test reads the leading numeric part of the result with Val.
        Dim strCustomerCode As String = NcryptDcrypt.AlphaTranss(NcryptDcrypt.BusNcrypt(CustomerCode))
        PerformActivation = True
        ' Each branch computes customer value + 100000000 − activation value and checks it against
        ' a fixed constant for one variant; a non-numeric code has a Val of 0.
        If Val(strCustomerCode) + 100000000 - Val(ActivationCode) = 54246423 Then
            'activate procedure
            ActivateProcedure("2014freqownuno")
        ElseIf Val(strCustomerCode) + 100000000 - Val(ActivationCode) = 55223423 Then
            ActivateProcedure("2014freqownexpress")
        ElseIf Val(strCustomerCode) + 100000000 - Val(ActivationCode) = 37212123 Then
            ActivateProcedure("2014freqownpro")
        ElseIf Val(strCustomerCode) + 100000000 - Val(ActivationCode) = 37352123 Then
            ActivateProcedure("2014freqownmulti")
            ' Only the multi-user variant also turns on login validation.
            ValidateLoginProc()
        Else
            ' Any result that matches none of the four constants returns False and leaves the
            ' settings as they were.
            PerformActivation = False
        End If
    End Function

    ''' <summary>
    ''' Example: 5 users gives "2014freqown5packpro". With 0 or 1 users, "Pro" gives
    ''' "2014freqown1packpro" and "Express" gives "2014freqownexpress"; any other type gives an
    ''' empty string.
    ''' </summary>
    Private Function GetActivateVariable(ByVal NumberOfUsers As Integer, ByVal ApplicationType As String) As String
        GetActivateVariable = String.Empty
        If NumberOfUsers = 0 Or NumberOfUsers = 1 Then
            'numberofusers isnt populated
            If ApplicationType = "Pro" Then
                GetActivateVariable = "2014freqown1packpro"
            ElseIf ApplicationType = "Express" Then
                GetActivateVariable = "2014freqownexpress"
            End If
        Else
            GetActivateVariable = "2014freqown" & NumberOfUsers & "packpro"
        End If
    End Function

    Private Sub ValidateLoginProc()
        Dim strValidateLogin As String = DBGetSet.GetStringSetting("SettingsMain", "ValidateLogin")
        ' Runs only when ValidateLogin is blank or decrypts to "validateloginno", so a setting
        ' that is already on keeps its admin password.
        If IsDBNull(strValidateLogin) Or Trim(strValidateLogin) = "" Or NcryptDcrypt.Dcrypt(strValidateLogin) = "validateloginno" Then
            Dim strUpdateSQL As String
            ' This UPDATE has no WHERE clause, so it changes every SettingsMain row, and it goes
            ' through RunSQL on the local database, not RunOnlineSQL.
            strUpdateSQL = "Update SettingsMain SET "
            strUpdateSQL &= "ValidateLogin='" & NcryptDcrypt.Ncrypt("validateloginyes") & "',"
            strUpdateSQL &= "AdminPassword='" & NcryptDcrypt.Ncrypt("admin") & "',"
            strUpdateSQL &= "AdminPasswordLastUpdated='" & TranslateDates.MakeUSDateLongDate(Date.Now) & "'"
            RunSQL(strUpdateSQL, "ActivationProcs" & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
            Dim CustomerMessage As String
            CustomerMessage = "Logins must be validated for multi-user operation" & vbCrLf & vbCrLf
            CustomerMessage &= "Admin login:" & vbCrLf & vbCrLf
            CustomerMessage &= "LoginID: 'admin'" & vbCrLf
            CustomerMessage &= "Password: 'admin'"
            ' Shows the user the default admin login that was just stored.
            MsgBox(CustomerMessage, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Public Function GetRecordCount(ByVal SQLStatement As String)
        GetRecordCount = 0
        Try
            Dim myConn As New SqlConnection(strConnectionString)
            myConn.Open()
            Dim cmd As New SqlCommand(SQLStatement, myConn)
            Dim myReader As SqlDataReader = cmd.ExecuteReader
            If myReader.Read Then
                ' Adds at most 1, because the reader moves only to the first row.
                GetRecordCount += 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Public Sub SetupFormGoodReg()
        MsgBox(Language.rm.GetString("827"))
        frmSplash.btnOK.Visible = True
        ' Makes the splash OK button visible at a fixed position and clears booExpired, then shows
        ' resource string 827 both in a message box and in the splash label.
        frmSplash.btnOK.Location = New Point(279, 200)
        frmSplash.booExpired = False
        frmSplash.lblMessage.Text = ""
        frmSplash.lblMessage.Text = Language.rm.GetString("827")
    End Sub
End Class
