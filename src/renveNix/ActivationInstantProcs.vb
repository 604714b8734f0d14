Imports System
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlException

''' <summary>
''' Combines lookups and writes against a fixed online activations database with writes to the local
''' settings store reached through the constructor's connection string. GetCustomerInfo fills the
''' public customer fields, and LockItDown later reads CustomerID from them.
''' </summary>
Public Class ActivationInstantProcs

    ''' <summary>
    ''' Local settings database, used by every DBGetSetSettings2 and DBGetSetSettings call here
    ''' except CheckIfTrial, which takes its own connection string.
    ''' </summary>
    Private Property ConnectionString As String

#Region "Declarations"
    ''' <summary>
    ''' Produces the long US date strings written to D1, LD and AdminPasswordLastUpdated.
    ''' </summary>
    Private TranslateDates As New TranslateDates
    Dim strActivationsConnectionString As String
#End Region

    Public Sub New(classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    'This returns false if not validated, true if validated. 
    Public Function ValidPurchaseEmail(emailAddress As String) As Boolean
        Dim selSql As String
        ' Becomes True exactly when a Customers row matches the lower-cased email; no format check
        ' of the address is made. It stays False on any database error.
        Dim EmailIsProperlyFormated As Boolean = False
        Try
            Dim sqlConnection As New SqlConnection("Data Source=sql.activations.example,1089;" & _
                                                   "Initial Catalog=ZennoVoTechActivations;User Id=activations_user;" & _
                                                   "Password=<password>;")
            sqlConnection.Open()
            selSql = "select ID, LockOut from Customers where EmailAddress=@EmailAddress"
            Dim sqlCommand As New SqlCommand(selSql, sqlConnection)
            sqlCommand.Parameters.AddWithValue("@EmailAddress", If(LCase(emailAddress), String.Empty))
            Dim reader As SqlDataReader
            reader = sqlCommand.ExecuteReader()
            If reader.Read Then
                EmailIsProperlyFormated = True
                ' A LockOut value of 1 sets the public LockOut field and returns at once, still
                ' with True, so callers must read LockOut separately to see a locked customer.
                If Val("" & reader("LockOut")) = 1 Then LockOut = True : Return EmailIsProperlyFormated
            End If
        Catch ex As Exception
            Dim errorLogging = New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()
            errorLogging.LogError(assemblyName, methodName, ex.Message.ToString)
        End Try
        Return EmailIsProperlyFormated
    End Function

    ''' <summary>
    ''' Returns the CustomerID of the first matching row, or 0 when there is no row, the value is
    ''' null or non-numeric, or the query fails. GetCustomerInfo treats 0 as not found.
    ''' </summary>
    Public Function GetCustomerIDFromEmail(emailAddress As String) As Integer
        Dim selSql As String
        Dim returnID As Integer = 0
        Try
            Dim sqlConnection As New SqlConnection("Data Source=sql.activations.example,1089;" & _
                                                   "Initial Catalog=ZennoVoTechActivations;User Id=activations_user;" & _
                                                   "Password=<password>;")
            sqlConnection.Open()
            selSql = "select ID, CustomerID from Customers where EmailAddress=@EmailAddress"
            Dim sqlCommand As New SqlCommand(selSql, sqlConnection)
            sqlCommand.Parameters.AddWithValue("@EmailAddress", If(LCase(emailAddress), String.Empty))
            Dim reader As SqlDataReader
            reader = sqlCommand.ExecuteReader()
            If reader.Read Then
                returnID = CInt(Val("" & reader("CustomerID")))
            End If
        Catch ex As Exception
            Dim errorLogging = New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()
            errorLogging.LogError(assemblyName, methodName, ex.Message.ToString)
        End Try
        Return returnID
    End Function

    ''' <summary>
    ''' Seeds the local settings for a fresh trial install. Each date is formatted as "MM/dd/yyyy"
    ''' and converted back to Date under the current culture, which drops the time of day. D1 and E2
    ''' are stored in plain text, LD, LD1, LD2, GD1 and XT3 encrypted, and UC, XT4 and XT5 as the
    ''' plain word "empty".
    ''' </summary>
    Public Sub InitialKeyAndSettingsCreation(DateToExipre As Date, InitTrialWareDateToExipre As Date)
        Dim LmD1, GmD1 As Date
        Dim NcryptDcrypt = New NcryptDcrypt
        LmD1 = DateToExipre
        LmD1 = Format(LmD1, "MM/dd/yyyy")

        GmD1 = Format(InitTrialWareDateToExipre, "MM/dd/yyyy")

        Dim WareExpires As String = CStr(GmD1)

        Dim DBGetSetSettings2 = New DBGetSetSettings2(ConnectionString)
        DBGetSetSettings2.WriteItem("D1", TranslateDates.MakeUSDateLongDate(CStr(Date.Now)))
        DBGetSetSettings2.WriteItem("E2", "*")
        DBGetSetSettings2.WriteItem("LD", NcryptDcrypt.Ncrypt(Format(TranslateDates.MakeUSDateLongDate(CStr(Date.Now)), "MM/dd/yyyy")))
        DBGetSetSettings2.WriteItem("LD1", NcryptDcrypt.Ncrypt(LmD1))
        ' LD2 starts as the encrypted "trial"; WriteActivationData later overwrites it with the
        ' encrypted owner type.
        DBGetSetSettings2.WriteItem("LD2", NcryptDcrypt.Ncrypt("trial"))
        DBGetSetSettings2.WriteItem("GD1", NcryptDcrypt.Ncrypt(WareExpires))
        DBGetSetSettings2.WriteItem("UC", "empty")
        DBGetSetSettings2.WriteItem("XT3", NcryptDcrypt.Ncrypt("empty"))
        DBGetSetSettings2.WriteItem("XT4", "empty")
        DBGetSetSettings2.WriteItem("XT5", "empty")
    End Sub

    'this function checks if seyEypiratuib date is empty of data.
    Public Function IsKeyEmpty(KeyName As String) As Boolean
        ' True only when GetInfoByKeyName returns String.Empty. Any stored text, including the
        ' plain "empty" written for UC, XT4 and XT5, counts as not empty.
        Dim IsEmpty As Boolean = False
        Dim DBGetSetSettings2 = New DBGetSetSettings2(ConnectionString)
        If DBGetSetSettings2.GetInfoByKeyName(KeyName) = String.Empty Then
            IsEmpty = True
        End If
        Return IsEmpty
    End Function

    Public Function IsActivationCodeValid(FinalActivation As Boolean, _
                                          ActivationCode As String) As Object
        Dim ReturnValue As Object = False

        Return ReturnValue
    End Function

    Public Sub CheckIfTrial(connectionString As String)
        Dim NcryptDcrypt = New NcryptDcrypt
        Dim DBGetSetSettings2 = New DBGetSetSettings2(connectionString)
        Dim WareType As String = DBGetSetSettings2.LD2
        WareType = NcryptDcrypt.Dcrypt(WareType)

    End Sub

    ''' <summary>
    ''' CustomerID and NumberOfUsers are set by GetCustomerInfo; LockOut is set by it and by
    ''' ValidPurchaseEmail. LockItDown uses CustomerID, so GetCustomerInfo must run first for it to
    ''' target a real customer.
    ''' </summary>
    Public CustomerID As Integer
    Public LockOut As Boolean
    Public NumberOfUsers As Integer
    Public strApplicationName As String
    Public strApplicationType As String
    ''' <summary>
    ''' Resolves the customer from the email, then reads the user count from CustApps for this
    ''' application and the lock flag from Customers. If no customer is found, it exits before
    ''' LockOut is reset, so all fields except CustomerID keep their earlier values.
    ''' </summary>
    Public Sub GetCustomerInfo(emailAddress_1 As String, appEnumID_1 As String)
        CustomerID = GetCustomerIDFromEmail(emailAddress_1)
        If CustomerID = 0 Then Exit Sub
        LockOut = False
        Dim strSQL As String
        strSQL = "select * from CustApps where CustomerID=" & CustomerID & " and ApplicationEnumID=@ApplicationEnumID"


        Try
            Dim sqlConnection As New SqlConnection("Data Source=sql.activations.example,1089;" & _
                                                   "Initial Catalog=ZennoVoTechActivations;User Id=activations_user;" & _
                                                   "Password=<password>;")
            sqlConnection.Open()
            Dim sqlCommand As New SqlCommand(strSQL, sqlConnection)
            sqlCommand.Parameters.AddWithValue("@ApplicationEnumID", appEnumID_1)
            Dim reader As SqlDataReader
            reader = sqlCommand.ExecuteReader()
            If reader.Read Then
                NumberOfUsers = CInt(Val("" & reader("NumberOfUsers")))
                ' A null or zero count becomes 1: DBNull gives Val("") = 0, which becomes 1. When
                ' no row matches, NumberOfUsers keeps its previous value.
                If NumberOfUsers = 0 Then NumberOfUsers = 1
            End If
        Catch ex As Exception
            Dim errorLogging = New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()
            errorLogging.LogError(assemblyName, methodName, ex.Message.ToString)
        End Try

        ' The second query uses its own connection and runs even if the first one failed.
        strSQL = "select * from Customers where CustomerID=" & CustomerID
        Try
            Dim sqlConnection As New SqlConnection("Data Source=sql.activations.example,1089;" & _
                                                   "Initial Catalog=ZennoVoTechActivations;User Id=activations_user;" & _
                                                   "Password=<password>;")
            sqlConnection.Open()
            Dim sqlCommand As New SqlCommand(strSQL, sqlConnection)
            Dim reader As SqlDataReader
            reader = sqlCommand.ExecuteReader()
            If reader.Read Then
                ' A null LockOut column leaves the False assigned above; any other value goes
                ' through CBool.
                If Not IsDBNull(reader("LockOut")) Then
                    LockOut = CBool(reader("LockOut"))
                End If
            End If
        Catch ex As Exception
            Dim errorLogging = New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()
            errorLogging.LogError(assemblyName, methodName, ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' GetRecordCount stops after one row, so this returns 1 when at least one matching
    ''' SuccessfulActivations row exists and 0 otherwise, including on error. The initial 55 is
    ''' always replaced.
    ''' </summary>
    Public Function GetSuccessfulActivations(customerID_1 As Integer, appEnumID_1 As Integer) As Object
        Dim noOfSuccessfulActivations As Object = 55
        noOfSuccessfulActivations = GetRecordCount("select ID from SuccessfulActivations where " & _
                                                   "AppEnumID=" & appEnumID_1 & " and CustomerID=" & customerID_1)
        Return noOfSuccessfulActivations
    End Function

    ''' <summary>
    ''' Inserts the current time, the customer ID and the app ID online through
    ''' RunSql.RunOnlineQuery, tagging the call with "ClassName:MethodName" taken from reflection.
    ''' </summary>
    Public Sub LogSuccessfullActivation(CustomerID As Integer, appEnumID_1 As Integer)
        Dim sqlstring As String
        sqlstring = "Insert into SuccessfulActivations ("
        sqlstring = sqlstring & "DateTimeEntered, "
        sqlstring = sqlstring & "CustomerID, "
        sqlstring = sqlstring & "AppEnumID"
        sqlstring = sqlstring & ")VALUES ("
        sqlstring = sqlstring & "'" & Date.Now & "',"
        sqlstring = sqlstring & "'" & CustomerID & "',"
        sqlstring = sqlstring & "" & appEnumID_1 & " "
        sqlstring = sqlstring & ")"

        Dim RunSql As New RunSql("Data Source=sql.activations.example,1089;" & _
                                 "Initial Catalog=ZennoVoTechActivations;User Id=activations_user;" & _
                                 "Password=<password>;")
        RunSql.RunOnlineQuery(sqlstring, MethodInfo.GetCurrentMethod.DeclaringType.Name.ToString _
                                      & ":" & MethodInfo.GetCurrentMethod.Name.ToString)
    End Sub

    ''' <summary>
    ''' Writes the encrypted "lockitdown" marker to XT3 (the key the other writers set to "empty"),
    ''' then stamps DateLockedOut online for the CustomerID field, which is 0 unless GetCustomerInfo
    ''' ran earlier.
    ''' </summary>
    Public Sub LockItDown()
        Dim DBGetSetSettings2 = New DBGetSetSettings2(ConnectionString)
        Dim NcryptDcrypt = New NcryptDcrypt
        DBGetSetSettings2.WriteItem("XT3", NcryptDcrypt.Ncrypt("lockitdown"))
        Dim sqlstring As String
        sqlstring = "Update Customers SET "
        sqlstring = sqlstring & "DateLockedOut='" & Date.Now & "'"
        sqlstring = sqlstring & "where CustomerID=" & CustomerID
        Dim RunSql As New RunSql("Data Source=sql.activations.example,1089;" & _
                                 "Initial Catalog=ZennoVoTechActivations;User Id=activations_user;" & _
                                 "Password=<password>;")
        RunSql.RunOnlineQuery(sqlstring, MethodInfo.GetCurrentMethod.DeclaringType.Name.ToString _
                                       & ":" & MethodInfo.GetCurrentMethod.Name.ToString)
    End Sub

    ''' <summary>
    ''' Builds the Integer key the same way as ValidateActivationCodeAndGetUCType, but validity is
    ''' decided separately by IsValidActivationCode, which uses the stored E2 rather than the
    ''' customerCode argument. CDbl and CInt exceptions are not caught here.
    ''' </summary>
    Public Sub ActivateProcedure(softwareEnumID As Integer, _
                                 yearVersion As String, _
                                 customerCode As String, _
                                 activationCode As Integer)
        ' This procedure activates the program if possible
        ' & displays a message

        Dim ActivationChecks = New ActivationChecks
        Dim ApplicationIdentity = New ApplicationIdentity
        Dim DBGetSetSettings2 = New DBGetSetSettings2(ConnectionString)

        Dim ownType As String
        ' For example, an encrypted code of 20000000 with activation code 119999990 gives 20000000
        ' + 100000000 - 119999990 = 10.
        Dim value As Integer = CInt(CDbl(ActivationChecks.EncryptCustomerCode(customerCode)) + 100000000 - activationCode)
        ownType = ActivationChecks.GetOwnType(softwareEnumID, yearVersion, value)

        Dim ActivationCodeValid As Boolean
        ActivationCodeValid = ActivationChecks.IsValidActivationCode(softwareEnumID, yearVersion, DBGetSetSettings2.E2, CStr(activationCode))

        If ActivationCodeValid Then
            ' Writes whenever the manual check passes, even if ownType came back empty, in which
            ' case LD2, UC and XT4 receive an encrypted empty string.
            ActivationChecks.WriteActivationData(softwareEnumID, ownType, CType(activationCode, String), ConnectionString)
            MsgBox("Activation Successful.")
        Else
            MsgBox("Invalid Activation Code, please re-enter.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' A user count of 0 or 1 with "Pro" or "Express" picks a fixed value, and any other type gives
    ''' String.Empty. Larger counts are embedded in the string; for example, 3 gives
    ''' "2014freqown3packpro".
    ''' </summary>
    Private Function GetActivateVariable(NumberOfUsers As Integer, ApplicationType As String) As String
        Dim ActivateOnline As String = String.Empty
        If NumberOfUsers = 0 Or NumberOfUsers = 1 Then
            If ApplicationType = "Pro" Then
                ActivateOnline = "2014freqown1packpro"
            ElseIf ApplicationType = "Express" Then
                ActivateOnline = "2014freqownexpress"
            End If
        Else
            ActivateOnline = "2014freqown" & NumberOfUsers & "packpro"
        End If
        Return ActivateOnline
    End Function

    Private Sub ValidateLoginProc()
        Dim NcryptDcrypt = New NcryptDcrypt
        Dim DBGetSetSettings As New DBGetSetSettings(ConnectionString)
        Dim sSql As String
        Dim infoMsg As String
        ' The update below has no WHERE clause, so every SettingsMain row is switched on and its
        ' admin password reset to the encrypted "admin" with today's date before the login details
        ' are shown.
        Dim validateLogin As String = DBGetSetSettings.ValidateLogin
        If IsDBNull(validateLogin) Or Trim(validateLogin) = "" Or NcryptDcrypt.Dcrypt(validateLogin) = "validateloginno" Then
            sSql = "Update SettingsMain SET "
            sSql = sSql & "ValidateLogin='" & NcryptDcrypt.Ncrypt("validateloginyes") & "',"
            sSql = sSql & "AdminPassword='" & NcryptDcrypt.Ncrypt("admin") & "',"
            sSql = sSql & "AdminPasswordLastUpdated='" & TranslateDates.MakeUSDateLongDate(CStr(Date.Now)) & "'"
            Dim RunSql = New RunSql(ConnectionString)
            RunSql.RunQuery(sSql, MethodInfo.GetCurrentMethod.DeclaringType.Name.ToString _
                                           & ":" & MethodInfo.GetCurrentMethod.Name.ToString)
            infoMsg = "Logins must be validated for multi-user operation" & vbCrLf & vbCrLf
            infoMsg = infoMsg & "Admin login:" & vbCrLf & vbCrLf
            infoMsg = infoMsg & "LoginID: 'admin'" & vbCrLf
            infoMsg = infoMsg & "Password: 'admin'"
            MsgBox(infoMsg, MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Runs the given statement online and returns 1 if it yields at least one row, otherwise 0,
    ''' including when it throws. It never counts past one.
    ''' </summary>
    Public Function GetRecordCount(SQLStatement As String) As Object
        'This function tests to see if online record exists with this change.
        Dim DataExists As Object = 0
        Try
            Dim sqlConnection As New SqlConnection("Data Source=sql.activations.example,1089;" & _
                                                   "Initial Catalog=ZennoVoTechActivations;User Id=activations_user;" & _
                                                   "Password=<password>;")
            sqlConnection.Open()
            Dim sqlCommand As New SqlCommand(SQLStatement, sqlConnection)
            Dim reader As SqlDataReader
            reader = sqlCommand.ExecuteReader()
            If reader.Read Then
                DataExists = DataExists + 1
            End If
        Catch ex As Exception
            Dim errorLogging = New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()
            errorLogging.LogError(assemblyName, methodName, ex.Message.ToString)
        End Try
        Return DataExists
    End Function
End Class
