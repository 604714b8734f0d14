Option Explicit On

Imports System.Data.SqlClient

''' <summary>
''' Manages the program's licence state. It writes encrypted flag values into the local settings
''' store through DBGetSetSettings2, and it looks up customers, apps and activation rows in a remote
''' license database. PerformActivation reduces the customer code and activation code to one
''' difference and matches it against fixed constants. On a match it hands the own-type name to
''' ActivateProcedure, and multi-user types also switch on login validation. GetCustomerInfo fills
''' intCustomerID, booLockOut, strApplicationType and intNumberOfUsers, which the parameterless
''' ActivateProcedure reads later, so GetCustomerInfo must run first. GetMultiUserAndSoftwareType
''' reads the XT4 own type back to set the user count and SoftwareType.
''' </summary>
Public Class ActivationProcs2

#Region "Main Variables"

    ''' <summary>
    ''' Display text for the licensed user count, such as "3 user" or "unlimited", set by
    ''' GetMultiUserAndSoftwareType.
    ''' </summary>
    Public strMultiUser As String
    ''' <summary>
    ''' Numeric user count matching strMultiUser; the unlimited licence is stored as 100.
    ''' </summary>
    Public intMultiUser As Integer
    ''' <summary>
    ''' Set by GetMultiUserAndSoftwareType: 15 for free, 10 for express, 5 for everything else.
    ''' </summary>
    Public SoftwareType As Integer
    ''' <summary>
    ''' Shared encryptor used by WriteBusinessName, both ActivateProcedure overloads, LockItDown,
    ''' PerformActivation and ValidateLoginProc; several other methods declare a local of the same
    ''' name that hides it.
    ''' </summary>
    Private NcryptDcrypt As New NcryptDcrypt
    Private TranslateDates As New TranslateDates
    Private strActivationsConnectionString As String
    ''' <summary>
    ''' Set True by ValidPurchaseEmail or GetCustomerInfo when the customer row is locked out; only
    ''' GetCustomerInfo resets it to False.
    ''' </summary>
    Public booLockOut As Boolean
    ''' <summary>
    ''' Filled by GetCustomerInfo, 0 when no customer row is found or the lookup fails.
    ''' </summary>
    Public intCustomerID As Integer
    ''' <summary>
    ''' Filled from CustApps by GetCustomerInfo and raised to at least 1; ActivateProcedure() turns
    ''' it into an own-type name.
    ''' </summary>
    Public intNumberOfUsers As Integer
    Public strApplicationName As String
    ''' <summary>
    ''' Application type from CustApps ("Pro" or "Express" are the values GetActivateVariable
    ''' recognises).
    ''' </summary>
    Public strApplicationType As String
    Private _ConnectionString As String
    ''' <summary>
    ''' Connection to the local settings database, set once by the constructor; the remote license
    ''' queries use their own fixed connection string instead.
    ''' </summary>
    Private Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

#End Region

#Region "Routine Procedures"
    Sub New(classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Derives the user count and software type from the decrypted XT4 own type, or from "free"
    ''' when isFreeSoftware is set, without reading the settings store at all.
    ''' </summary>
    Public Sub GetMultiUserAndSoftwareType(isFreeSoftware As Boolean)

        Dim strSoftwareEnumID As String
        Dim NcryptDcrypt As New NcryptDcrypt

        ' Defaults, kept when the own type matches none of the names below, for example "empty" or
        ' a year-prefixed name.
        strMultiUser = "1 user"
        intMultiUser = 1
        If isFreeSoftware = True Then
            strSoftwareEnumID = "free"
        Else
            Dim DBGetSetSettings2 As New DBGetSetSettings2(ConnectionString)
            strSoftwareEnumID = DBGetSetSettings2.XT4
            strSoftwareEnumID = NcryptDcrypt.Dcrypt(strSoftwareEnumID)
        End If
        ' Only the names without a year prefix change the count; "freqown3packpro" gives "3 user"
        ' and 3.
        If strSoftwareEnumID = "freqownexpress" Or strSoftwareEnumID = "freqown1packpro" Or _
            strSoftwareEnumID = "freqown1packstandard" Then
            strMultiUser = "1 user"
            intMultiUser = 1
        ElseIf strSoftwareEnumID = "freqown2packpro" Then
            strMultiUser = "2 user"
            intMultiUser = 2
        ElseIf strSoftwareEnumID = "freqown3packpro" Then
            strMultiUser = "3 user"
            intMultiUser = 3
        ElseIf strSoftwareEnumID = "freqown4packpro" Then
            strMultiUser = "4 user"
            intMultiUser = 4
        ElseIf strSoftwareEnumID = "freqown5packpro" Then
            strMultiUser = "5 user"
            intMultiUser = 5
        ElseIf strSoftwareEnumID = "freqown6packpro" Then
            strMultiUser = "6 user"
            intMultiUser = 6
        ElseIf strSoftwareEnumID = "freqown7packpro" Then
            strMultiUser = "7 user"
            intMultiUser = 7
        ElseIf strSoftwareEnumID = "freqown8packpro" Then
            strMultiUser = "8 user"
            intMultiUser = 8
        ElseIf strSoftwareEnumID = "freqown9packpro" Then
            strMultiUser = "9 user"
            intMultiUser = 9
        ElseIf strSoftwareEnumID = "freqown10packpro" Then
            strMultiUser = "10 user"
            intMultiUser = 10
        ElseIf strSoftwareEnumID = "freqownunlimited" Then
            strMultiUser = "unlimited"
            intMultiUser = 100
        ElseIf strSoftwareEnumID = "trial" Then
            strMultiUser = "1 user"
        End If

        ' Independent of the chain above: "freqown3packpro" gives SoftwareType 5, "free" gives 15,
        ' and any unlisted value such as "empty" falls to 5.
        If strSoftwareEnumID = "freqownexpress" Or strSoftwareEnumID = "2014freqownexpress" Then
            SoftwareType = 10
        ElseIf strSoftwareEnumID = "freqown1packpro" Or strSoftwareEnumID = "freqown2packpro" Or strSoftwareEnumID = "freqown3packpro" Or _
            strSoftwareEnumID = "freqown4packpro" Or strSoftwareEnumID = "freqown5packpro" Or strSoftwareEnumID = "freqown6packpro" Or _
            strSoftwareEnumID = "freqown7packpro" Or strSoftwareEnumID = "freqown8packpro" Or strSoftwareEnumID = "freqown9packpro" Or _
            strSoftwareEnumID = "freqown10packpro" Then
            SoftwareType = 5
        ElseIf strSoftwareEnumID = "free" Then
            SoftwareType = 15
        Else
            SoftwareType = 5
        End If

    End Sub

    ''' <summary>
    ''' Sets initial settings and key in SettingsMain table
    ''' </summary>
    Public Sub InitialKeyAndSettingsCreation(DateToExipre As Date, InitTrialWareDateToExipre As Date)

        ' Seeds a fresh install: records today's date, the expiry dates, a "trial" activation
        ' state and placeholder values for the other keys.
        Dim DBGetSetSettings2 As New DBGetSetSettings2(ConnectionString)
        Dim UseThisDateToExpire As Date
        Dim TrialWareDateToExpire As Date
        Dim NcryptDcrypt As New NcryptDcrypt
        Dim GenDateVar As String
        Dim TranslateDates As New TranslateDates

        UseThisDateToExpire = DateToExipre
        ' Formatting and assigning back to a Date drops the time part of the expiry date before it
        ' is encrypted into LD1.
        UseThisDateToExpire = Format(UseThisDateToExpire, "MM/dd/yyyy")
        TrialWareDateToExpire = TranslateDates.GetShortDate(InitTrialWareDateToExipre)
        ' The trial expiry as short-date text, encrypted into GD1 below.
        GenDateVar = TrialWareDateToExpire

        ' Put date activated on computer in D1
        DBGetSetSettings2.WriteItem("D1", TranslateDates.MakeUSDateLongDate(Date.Now))

        ' Put activation code in E2
        DBGetSetSettings2.WriteItem("E2", "*")

        ' Put var LD in LD
        DBGetSetSettings2.WriteItem("LD", NcryptDcrypt.Ncrypt(Format(TranslateDates.MakeUSDateLongDate(Date.Now), "MM/dd/yyyy")))

        ' Put var LD1 in LD1
        DBGetSetSettings2.WriteItem("LD1", NcryptDcrypt.Ncrypt(UseThisDateToExpire))

        ' Put var LD2 in LD2
        DBGetSetSettings2.WriteItem("LD2", NcryptDcrypt.Ncrypt("trial"))

        'Put short date in GD1
        DBGetSetSettings2.WriteItem("GD1", NcryptDcrypt.Ncrypt(GenDateVar))

        ' Put UC into UC
        DBGetSetSettings2.WriteItem("UC", "empty")

        ' Used for settings activation type
        DBGetSetSettings2.WriteItem("XT3", NcryptDcrypt.Ncrypt("empty"))

        ' Used for owntype e.g. freqownexpress, freqown1packpro
        DBGetSetSettings2.WriteItem("XT4", "empty")

        ' XT5 is seeded with plain "empty", like UC and XT4.
        DBGetSetSettings2.WriteItem("XT5", "empty")

    End Sub

    ''' <summary>
    ''' Returns True when the remote Customers table has a row for the lower-cased address. Any
    ''' exception is logged and whatever retVal held at that point is returned.
    ''' </summary>
    Public Function ValidPurchaseEmail(ByVal EmailAddress As String) As Boolean

        Dim retVal As Boolean
        Dim LockOut As String

        retVal = False
        Dim myReader As SqlClient.SqlDataReader
        Dim myCommand As SqlClient.SqlCommand
        Dim myConnection As SqlClient.SqlConnection
        Dim mysql As String

        Try
            myConnection = New SqlClient.SqlConnection("Data Source=db.example,1089;Initial Catalog=LicenseStore;User Id=LicenseStoreLogin;Password=YOUR_PASSWORD;")
            myConnection.Open()

            mysql = "select ID, LockOut from Customers where EmailAddress=@EmailAddress"
            myCommand = New SqlClient.SqlCommand(mysql, myConnection)
            ' The address is lower-cased, so a match depends on stored addresses being lower case
            ' too.
            myCommand.Parameters.AddWithValue("@EmailAddress", LCase(EmailAddress))
            myReader = myCommand.ExecuteReader()

            If myReader.Read() Then
                retVal = True
                ' Check Lock Out
                LockOut = "" & myReader("LockOut")
                If Val(LockOut) = 1 Then
                    booLockOut = True
                    ' Leaves the Try with retVal already True; booLockOut is never reset to False
                    ' here.
                    Exit Try
                End If
            End If

        Catch ex As Exception
            Dim ErrLogging As New ErrorLogging
            ErrLogging.LogError(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, _
                                System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString, ex.Message.ToString)
        End Try

        Return retVal

    End Function

    ''' <summary>
    ''' Returns the business name read through DBGetSetSettings and mirrors any non-blank value into
    ''' E2, so E2 tracks the name the activation codes are derived from.
    ''' </summary>
    Public Function GetBusinessName() As String

        Dim BusinessName As String = String.Empty

        Dim DBGetSetSettings As New DBGetSetSettings(ConnectionString)
        Dim DBGetSetSettings2 As New DBGetSetSettings2(ConnectionString)

        ' Get business name
        BusinessName = DBGetSetSettings.BusinessName
        If BusinessName.Trim <> String.Empty Then
            WriteBusinessName(BusinessName)
        End If
        Return BusinessName

    End Function

    Public Sub WriteBusinessName(BusinessName As String)
        Dim DBGetSetSettings2 As New DBGetSetSettings2(ConnectionString)
        ' Replaces the "*" placeholder that InitialKeyAndSettingsCreation put in E2 with the
        ' encoded business name.
        DBGetSetSettings2.WriteItem("E2", NcryptDcrypt.BusNcrypt(BusinessName))
    End Sub

    ''' <summary>
    ''' Gets CustomerID, LockOut and the customer's application info
    ''' </summary>
    ''' <returns>
    ''' 1) Returns 0
    ''' OutPut:
    ''' 2) CustomerID,
    ''' 2) LockOut
    ''' </returns>
    Public Function GetCustomerInfo(ByVal EmailAddress As String, ByVal appEnumID_1 As Integer) As Integer

        ' Runs two separate remote queries, customer then app, each with its own error logging, so
        ' a failure in the first still lets the second run. The return value is always 0, and the
        ' results arrive only through the public fields.
        Dim result As Integer = 0

        intCustomerID = 0
        ' Reset first so a missing customer row leaves ID 0 and no lockout.
        booLockOut = False

        Try
            Dim myReader As SqlClient.SqlDataReader
            Dim myCommand As SqlClient.SqlCommand
            Dim myConnection As SqlClient.SqlConnection
            Dim mysql As String

            myConnection = New SqlClient.SqlConnection("Data Source=db.example,1089;Initial Catalog=LicenseStore;User Id=LicenseStoreLogin;Password=YOUR_PASSWORD;")
            myConnection.Open()

            mysql = "select * from Customers where EmailAddress=@EmailAddress"
            myCommand = New SqlClient.SqlCommand(mysql, myConnection)
            myCommand.Parameters.AddWithValue("@EmailAddress", LCase(EmailAddress))
            myReader = myCommand.ExecuteReader()

            If myReader.Read() Then
                intCustomerID = Val("" & myReader("CustomerID"))

                ' Check Lock Out
                If IsDBNull(myReader("LockOut")) Then
                    booLockOut = False
                ElseIf myReader("LockOut") = True Then
                    booLockOut = True
                    ' A locked-out customer returns at once, leaving strApplicationType and
                    ' intNumberOfUsers as they were.
                    Return result
                End If
            End If


        Catch ex As Exception
            Dim ErrLogging As New ErrorLogging
            ErrLogging.LogError(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, _
                                System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString, ex.Message.ToString)
        End Try

        ' Runs even when no customer was found; the query then asks for CustomerID 0.
        Try
            Dim myReader As SqlClient.SqlDataReader
            Dim myCommand As SqlClient.SqlCommand
            Dim myConnection As SqlClient.SqlConnection
            Dim mysql As String

            myConnection = New SqlClient.SqlConnection("Data Source=db.example,1089;Initial Catalog=LicenseStore;User Id=LicenseStoreLogin;Password=YOUR_PASSWORD;")
            myConnection.Open()

            mysql = "select * from CustApps where CustomerID=" & intCustomerID
            myCommand = New SqlClient.SqlCommand(mysql, myConnection)
            myReader = myCommand.ExecuteReader()

            ' Only the first CustApps row is read when a customer has several.
            If myReader.Read() Then
                appEnumID_1 = Val("" & myReader("ApplicationEnumID"))
                strApplicationType = "" & myReader("AppType")
                intNumberOfUsers = Val("" & myReader("NumberOfUsers"))
                ' A missing or zero user count is treated as one user, so GetActivateVariable
                ' picks a single-user type.
                If intNumberOfUsers = 0 Then
                    intNumberOfUsers = 1
                End If
            End If

        Catch ex As Exception
            Dim ErrLogging As New ErrorLogging
            ErrLogging.LogError(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, _
                                System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString, ex.Message.ToString)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Counts the SuccessfulActivations rows for one customer and app through DBGetSetCommon on the
    ''' local connection, returning whatever GetRecordCount gives.
    ''' </summary>
    Public Function GetSuccessfulActivations(ByVal CustomerID As Integer, ByVal AppEnumID As Integer)
        Dim DBGetSetCommon As New DBGetSetCommon(ConnectionString)
        Dim RecordCount As Object = 55

        RecordCount = DBGetSetCommon.GetRecordCount("select ID from SuccessfulActivations where AppEnumID=" & AppEnumID & " and CustomerID=" & CustomerID)

        Return RecordCount
    End Function
    ''' <summary>
    ''' Inserts one SuccessfulActivations row into the remote database, stamped with the current
    ''' time; the second RunOnlineQuery argument is "ActivationProcs:" plus this method's name.
    ''' </summary>
    Public Sub LogSuccessfullActivation(ByVal CustomerID As Integer, ByVal appEnumID_1 As Integer)
        Dim SqlCode As String
        Dim RunSql As RunSql

        SqlCode = "Insert into SuccessfulActivations ("
        SqlCode = SqlCode & "DateTimeEntered, "
        SqlCode = SqlCode & "CustomerID, "
        SqlCode = SqlCode & "AppEnumID"
        SqlCode = SqlCode & ")VALUES ("
        ' Date.Now is turned into text by the default date conversion of the current culture.
        SqlCode = SqlCode & "'" & Date.Now & "',"
        SqlCode = SqlCode & "'" & CustomerID & "',"
        SqlCode = SqlCode & "" & appEnumID_1 & ""
        SqlCode = SqlCode & ")"
        RunSql = New RunSql("Data Source=db.example,1089;Initial Catalog=LicenseStore;User Id=LicenseStoreLogin;Password=YOUR_PASSWORD;")
        RunSql.RunOnlineQuery(SqlCode, "ActivationProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Activates with an explicit own type: the same encrypted value goes into LD2, UC and XT4.
    ''' </summary>
    Public Sub ActivateProcedure(ByVal ActivateProcVar As String)

        ' Activate by writing variables into SettingsMain table

        Dim DBGetSetSettings2 As New DBGetSetSettings2(ConnectionString)
        ' Put var ActivateProc in LD2 and UC
        DBGetSetSettings2.WriteItem("LD2", NcryptDcrypt.Ncrypt(ActivateProcVar))
        ' XT3 is then reset to encrypted "empty", which also clears a mark left by LockItDown.
        DBGetSetSettings2.WriteItem("UC", NcryptDcrypt.Ncrypt(ActivateProcVar))
        ' Put var ActivateProc in XT4
        DBGetSetSettings2.WriteItem("XT4", NcryptDcrypt.Ncrypt(ActivateProcVar))
        ' Clear XT3 variable 
        DBGetSetSettings2.WriteItem("XT3", NcryptDcrypt.Ncrypt("empty"))

    End Sub

    ''' <summary>
    ''' This one used for activation website and program (default)
    ''' </summary>
    Public Sub ActivateProcedure()
        ' Activate by writing variables into SettingsMain table
        Dim DBGetSetSettings2 As New DBGetSetSettings2(ConnectionString)
        ' Builds the own type from the fields GetCustomerInfo filled. For example, 1 user and
        ' "Pro" gives "2014freqown1packpro". Unlike the other overload, it sets XT4 to encrypted
        ' "empty" rather than to the own type.
        Dim ActivateProcVar As String

        ' Put var ActivateProc in LD2 and UC
        ActivateProcVar = GetActivateVariable(intNumberOfUsers, strApplicationType)

        DBGetSetSettings2.WriteItem("LD2", NcryptDcrypt.Ncrypt(ActivateProcVar))
        DBGetSetSettings2.WriteItem("UC", NcryptDcrypt.Ncrypt(ActivateProcVar))

        ' Clear XT3 variable 
        DBGetSetSettings2.WriteItem("XT3", NcryptDcrypt.Ncrypt("empty"))

        ' Clear XT4 variable 
        DBGetSetSettings2.WriteItem("XT4", NcryptDcrypt.Ncrypt("empty"))

    End Sub

    ''' <summary>
    ''' Lock app down as tampered with
    ''' </summary>
    Public Sub LockItDown()
        ' Marks XT3 with encrypted "lockitdown"; either ActivateProcedure overload later
        ' overwrites XT3 with "empty".
        Dim DBGetSetSettings2 As New DBGetSetSettings2(ConnectionString)
        DBGetSetSettings2.WriteItem("XT3", NcryptDcrypt.Ncrypt("lockitdown"))
    End Sub

    ''' <summary>
    ''' Performs the activation
    ''' </summary>
    ''' <remarks>
    ''' Do activation. Clears XT3 and Verifies and activates app on verifing correct activation code
    ''' </remarks>
    Public Function PerformActivation(ByVal CustomerCode As String, ByVal ActivationCode As String) As Boolean

        ' Computes (Val(translated customer code) + 100000000) - Val(activation code) and
        ' activates the own type tied to the constant it equals. For example, a translated value
        ' of 12345678 and an activation code of 59478265 give 112345678 - 59478265 = 52867413, the
        ' express case. Returns False, changing nothing, when no constant matches.
        Dim retVal As Boolean
        Dim TranslatedCustomerCode As String

        ' The customer code goes through BusNcrypt and then AlphaTranss; Val reads only its
        ' leading number, and text with none counts as 0.
        TranslatedCustomerCode = NcryptDcrypt.AlphaTranss(NcryptDcrypt.BusNcrypt(CustomerCode))
        retVal = True
        If (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 52867413 Then
            ' 2014 New activation calc versions
            ActivateProcedure("2014freqownexpress")
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 51073413 Then
            ActivateProcedure("2014freqown1packpro")
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 34617113 Then
            ActivateProcedure("2014freqown2packpro")
            ' Every type from two users up, plus unlimited, also switches on login validation;
            ' express and 1-pack pro do not.
            ValidateLoginProc()

        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 75172413 Then
            ActivateProcedure("2014freqown3packpro")
            ValidateLoginProc()

        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 96771413 Then
            ActivateProcedure("2014freqown4packpro")
            ValidateLoginProc()

        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 67147413 Then
            ActivateProcedure("2014freqown5packpro")
            ValidateLoginProc()

        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 38175413 Then
            ActivateProcedure("2014freqown6packpro")
            ValidateLoginProc()

        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 29174213 Then
            ActivateProcedure("2014freqown7packpro")
            ValidateLoginProc()

        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 54974413 Then
            ActivateProcedure("2014freqown8packpro")
            ValidateLoginProc()

        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 72874413 Then
            ActivateProcedure("2014freqown9packpro")
            ValidateLoginProc()

        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 61773413 Then
            ActivateProcedure("2014freqown10packpro")
            ValidateLoginProc()

        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 26773413 Then
            ActivateProcedure("2014freqownunlimited")
            ValidateLoginProc()
        Else
            retVal = False
        End If

        Return retVal

    End Function

    ''' <summary>
    ''' Maps a user count and application type to an own-type name. For 0 or 1 user, only "Pro" or
    ''' "Express" give a name, and any other type returns an empty string. Above 1 user the type is
    ''' ignored and the count is built into the name, so 4 gives "2014freqown4packpro" and 12 gives
    ''' "2014freqown12packpro".
    ''' </summary>
    Private Function GetActivateVariable(ByVal NumberOfUsers As Integer, ByVal ApplicationType As String) As String

        Dim retVal As String = String.Empty

        If NumberOfUsers = 0 Or NumberOfUsers = 1 Then
            If ApplicationType = "Pro" Then
                retVal = "2014freqown1packpro"
            ElseIf ApplicationType = "Express" Then
                retVal = "2014freqownexpress"
            End If
        Else
            retVal = "2014freqown" & NumberOfUsers & "packpro"
        End If

        Return retVal

    End Function

    ''' <summary>
    ''' Turn on Validate Login and Set admin password.
    ''' </summary>
    Private Sub ValidateLoginProc()

        ' Switches on login validation only when the stored ValidateLogin is blank or decrypts to
        ' "validateloginno". It then sets an admin password of "admin" and tells the user; if
        ' validation is already on, nothing changes.
        Dim DBGetSetSettings As New DBGetSetSettings(ConnectionString)

        ' Turn on user login when a multi-user version
        Dim SqlCode As String
        Dim msg As String
        Dim ValidateLoginString As String = DBGetSetSettings.ValidateLogin
        If IsDBNull(ValidateLoginString) Or _
            Trim(ValidateLoginString) = "" Or _
            NcryptDcrypt.Dcrypt(ValidateLoginString) = "validateloginno" Then
            ' The update has no WHERE clause, so it applies to every row of SettingsMain.
            SqlCode = "Update SettingsMain SET "
            SqlCode = SqlCode & "ValidateLogin='" & NcryptDcrypt.Ncrypt("validateloginyes") & "',"
            SqlCode = SqlCode & "AdminPassword='" & NcryptDcrypt.Ncrypt("admin") & "',"
            SqlCode = SqlCode & "AdminPasswordLastUpdated='" & TranslateDates.MakeUSDateLongDate(Date.Now) & "'"
            Dim RunSql As New RunSql(ConnectionString)
            RunSql.RunQuery(SqlCode, "ActivationProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
            msg = "Logins must be validated for multi-user operation" & vbCrLf & vbCrLf
            msg = msg & "Admin login:" & vbCrLf & vbCrLf
            msg = msg & "LoginID: 'admin'" & vbCrLf
            msg = msg & "Password: 'admin'"
            ' A modal message box, so activation pauses until the user dismisses it.
            MsgBox(msg, MsgBoxStyle.Exclamation)
        End If

    End Sub


#End Region


End Class
