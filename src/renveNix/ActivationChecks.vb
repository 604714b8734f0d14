Imports System
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlException
Imports System.Configuration
''' <summary>
''' Turns a customer code and an activation code into an owner-type string by routing on a numeric
''' software ID and a year string to the matching year-version class, and stores the result as
''' encrypted settings through DBGetSetSettings2. Only the year "2014" with IDs 5, 10 or 15 leads to
''' a lookup; every other combination yields String.Empty, False or 0.
''' </summary>
Public Class ActivationChecks

#Region "Declares"
    ''' <summary>
    ''' Shared by the encrypt, decrypt and write methods below; WriteBusinessName creates its own
    ''' local instance instead of using this one.
    ''' </summary>
    Private NcryptDcrypt As New NcryptDcrypt
#End Region


    ''' <summary>
    ''' Derives an owner type from the encrypted customer code and the activation code, and writes
    ''' the activation settings to connectionString when one is found. ValidateResult stays
    ''' String.Empty on every path, so the outcome shows only in the written settings.
    ''' </summary>
    Public Function ValidateActivationCodeAndGetUCType(softwareEnumID As Integer, _
                                                        yearVersion As String, _
                                                        customerCode As String, _
                                                        activationCode As String, _
                                                        connectionString As String) As String
        'for Vers #' >20 used for software activation application
        'encrypts customer code [as local var, not writen db] and calcs if activation code is authentic.
        Dim ValidateResult As String = String.Empty
        Dim ecustomerCode As String
        Dim ownType As String

        ' Val reads only the leading numeric part of this encrypted string, and gives 0 when it
        ' has none, so the key computed below depends on the string starting with digits.
        ecustomerCode = EncryptCustomerCode(customerCode)

        ' The lookup key is encryptedCode + 100000000 - activationCode; for example, 12345678 and
        ' 112345000 give 12345678 + 100000000 - 112345000 = 678. CInt rounds any fraction and
        ' throws OverflowException when the result falls outside the Integer range.
        ownType = GetOwnType(softwareEnumID, _
                              yearVersion, _
                              CInt(Val(ecustomerCode) + 100000000 - Val(activationCode)))

        ' An empty owner type means the ID, year or key did not match, and in that case no setting
        ' is written.
        If ownType <> String.Empty Then
            WriteActivationData(softwareEnumID, ownType, activationCode, connectionString)
        End If

        Return ValidateResult
    End Function

#Region "Encrypt and Decrypt"
    ''' <summary>
    ''' Applies BusNcrypt first and AlphaTranss second. ActivateProcedure passes the result to CDbl,
    ''' which throws if the string is not numeric.
    ''' </summary>
    Public Function EncryptCustomerCode(customerCode As String) As String
        Dim LocalCustomerCode As String = String.Empty
        LocalCustomerCode = NcryptDcrypt.AlphaTranss(NcryptDcrypt.BusNcrypt(customerCode))
        Return LocalCustomerCode
    End Function

    ''' <summary>
    ''' Reverses the E2 setting with BusDcrypt, so it only round-trips values written by
    ''' WriteBusinessName. After InitialKeyAndSettingsCreation, E2 holds a plain "*" until
    ''' WriteBusinessName replaces it.
    ''' </summary>
    Public Function DcryptAndGetCustomerCode(connectionString As String) As String
        Dim DBGetSetSettings = New DBGetSetSettings2(connectionString)
        Dim customerCode As String = NcryptDcrypt.BusDcrypt(DBGetSetSettings.E2)
        Return customerCode
    End Function
#End Region

#Region "Get Own Type"
    ''' <summary>
    ''' This overload takes the customer and activation codes separately and calls each year-version
    ''' class's GetOwnType2014. Any ID other than 5, 10 or 15 returns String.Empty.
    ''' </summary>
    Public Function GetOwnType(softwareEnumID As Integer, _
                               yearVersion As String, _
                               customerCode_1 As String, _
                               activationCode_1 As String) As String
        'used by both Activation Setup App and Main Application by passing customerCode, encryption set in callers
        'Used in class RemoteDatEntry to test activation functions


        Dim ownType As String = String.Empty

        Select Case softwareEnumID
            Case Is = 5
                ownType = GetOwnTypeSA(yearVersion, customerCode_1, activationCode_1)
            Case Is = 10
                ownType = GetOwnTypeSE(yearVersion, customerCode_1, activationCode_1)
            Case Is = 15
                ownType = GetOwnTypeSS(yearVersion, customerCode_1, activationCode_1)
        End Select

        Return ownType

    End Function

    ''' <summary>
    ''' This overload takes the already combined Integer key (see ValidateActivationCodeAndGetUCType
    ''' and ActivateProcedure) and calls each class's Ver2014 instead.
    ''' </summary>
    Public Function GetOwnType(softwareEnumID As Integer, _
                           yearVersion As String, _
                           value As Integer) As String
        'used by both Activation Setup App and Main Application by passing customerCode, encryption set in callers

        Dim ownType As String = String.Empty

        Select Case softwareEnumID
            Case Is = 5
                ownType = GetOwnTypeSA(yearVersion, value)
            Case Is = 10
                ownType = GetOwnTypeSE(yearVersion, value)
            Case Is = 15
                ownType = GetOwnTypeSS(yearVersion, value)
        End Select

        Return ownType

    End Function

    ''' <summary>
    ''' The year is compared as an exact string, so any value other than "2014", including one with
    ''' surrounding spaces, returns String.Empty.
    ''' </summary>
    Private Function GetOwnTypeSA(yearVersion As String, customerCode As String, activationCode As String) As String
        Dim SAYearVersions = New SAYearVersions
        Dim ownType As String = String.Empty
        Select Case yearVersion
            Case Is = "2014"
                ownType = SAYearVersions.GetOwnType2014(customerCode, activationCode)
        End Select
        Return ownType
    End Function

    ''' <summary>
    ''' A new SAYearVersions is created on every call, so no instance is reused between lookups.
    ''' </summary>
    Private Function GetOwnTypeSA(yearVersion As String, value As Integer) As String
        Dim SAYearVersions = New SAYearVersions
        Dim ownType As String = String.Empty
        Select Case yearVersion
            Case Is = "2014"
                ownType = SAYearVersions.Ver2014(value)
        End Select
        Return ownType
    End Function

    ''' <summary>
    ''' Same pattern as the SA lookups: a fresh SSYearVersions per call, and an empty result for any
    ''' year other than "2014".
    ''' </summary>
    Private Function GetOwnTypeSS(yearVersion As String, customerCode As String, activationCode As String) As String
        Dim SSYearVersions = New SSYearVersions
        Dim ownType As String = String.Empty
        Select Case yearVersion
            Case Is = "2014"
                ownType = SSYearVersions.GetOwnType2014(customerCode, activationCode)
        End Select
        Return ownType
    End Function

    Private Function GetOwnTypeSS(yearVersion As String, value As Integer) As String
        Dim SSYearVersions = New SSYearVersions
        Dim ownType As String = String.Empty
        Select Case yearVersion
            Case Is = "2014"
                ownType = SSYearVersions.Ver2014(value)
        End Select
        Return ownType
    End Function

    Private Function GetOwnTypeSE(yearVersion As String, customerCode As String, activationCode As String) As String
        Dim SEYearVersions = New SEYearVersions
        Dim ownType As String = String.Empty
        Select Case yearVersion
            Case Is = "2014"
                ownType = SEYearVersions.GetOwnType2014(customerCode, activationCode)
        End Select
        Return ownType
    End Function

    ''' <summary>
    ''' Integer-key SE lookup; an unmatched year returns String.Empty, which stops
    ''' ValidateActivationCodeAndGetUCType from writing.
    ''' </summary>
    Private Function GetOwnTypeSE(yearVersion As String, value As Integer) As String
        Dim SEYearVersions = New SEYearVersions
        Dim ownType As String = String.Empty
        Select Case yearVersion
            Case Is = "2014"
                ownType = SEYearVersions.Ver2014(value)
        End Select
        Return ownType
    End Function
#End Region

#Region "Is valid Checks"

    ''' <summary>
    ''' Dispatches on the app ID only, with no year check, unlike GetOwnType and GetActivationCode.
    ''' It returns False for any ID other than 5, 10 or 15.
    ''' </summary>
    Public Function IsValidActivationCode(appEnumID_1 As Integer, _
                                          yearVersion As String, _
                                          customerCode As String, _
                                          activationCode As String) As Boolean

        Dim validActivationCode As Boolean = False

        Select Case appEnumID_1
            Case Is = 5
                Dim SAYearVersions = New SAYearVersions
                validActivationCode = SAYearVersions.PassCheckActivationCodeForManualActivation(customerCode, activationCode)
            Case Is = 15
                Dim SSYearVersions = New SSYearVersions
                validActivationCode = SSYearVersions.PassCheckActivationCodeForManualActivation(customerCode, activationCode)
            Case Is = 10
                Dim SEYearVersions = New SEYearVersions
                validActivationCode = SEYearVersions.PassCheckActivationCodeForManualActivation(customerCode, activationCode)
        End Select
        Return validActivationCode
    End Function

    Public Function IsValidRegistration(softwareEnumID As Integer) As Boolean
        Dim validRegistration As Boolean = False
        Return validRegistration
    End Function
#End Region

#Region "Write Activation & User Data"
    ''' <summary>
    ''' Stores the Ncrypt-encrypted owner type under LD2, UC and XT4, then resets XT3 to the
    ''' encrypted "empty" marker. UC and XT4 therefore hold either the plain "empty" written by
    ''' InitialKeyAndSettingsCreation or an encrypted value from here.
    ''' </summary>
    Public Sub WriteActivationData(softwareEnumID As Integer,
                                   ownType As String,
                                   activationCode As String,
                                   connectionString As String)

        Dim ApplicationIdentity As ApplicationIdentity
        Dim DBGetSetSettings2 As New DBGetSetSettings2(connectionString)
        ' Purpose: encryption is set in caller programs.

        DBGetSetSettings2.WriteItem("LD2", NcryptDcrypt.Ncrypt(ownType))
        DBGetSetSettings2.WriteItem("UC", NcryptDcrypt.Ncrypt(ownType))
        DBGetSetSettings2.WriteItem("XT4", NcryptDcrypt.Ncrypt(ownType))

        'XT3 is used as a indicator where XT3 store 'empty' means 
        'uptime is not past due, reg #1.
        DBGetSetSettings2.WriteItem("XT3", NcryptDcrypt.Ncrypt("empty"))

        ApplicationIdentity = New ApplicationIdentity
        'if main program, XT5 = actcode
        If ApplicationIdentity.IsAMainApplication(softwareEnumID) Then
            DBGetSetSettings2.WriteItem("XT5", NcryptDcrypt.Ncrypt(activationCode))
        End If
    End Sub

    ''' <summary>
    ''' Stores the business name under E2 with BusNcrypt. DcryptAndGetCustomerCode reverses this,
    ''' and ActivateProcedure passes E2 on as the customer code for IsValidActivationCode.
    ''' </summary>
    Public Sub WriteBusinessName(businessName As String, connectionString As String)
        Dim NcryptDcrypt = New NcryptDcrypt
        Dim DBGetSetSettings2 As New DBGetSetSettings2(connectionString)
        DBGetSetSettings2.WriteItem("E2", NcryptDcrypt.BusNcrypt(businessName))
    End Sub
#End Region

#Region "Get Activation Code"
    ''' <summary>
    ''' Works in the opposite direction to GetOwnType, producing the numeric activation code for a
    ''' customer code and owner type. It returns 0 for an unlisted ID or any year other than "2014",
    ''' so 0 means no code.
    ''' </summary>
    Public Function GetActivationCode(softwareEnumID As Integer, _
                                   yearVersion As String, _
                                   customerCode As String, _
                                   owntype As String) As Integer

        Dim activationCode As Integer = 0

        Select Case softwareEnumID
            Case Is = 5
                Dim SAYearVersions = New SAYearVersions
                If yearVersion = "2014" Then
                    activationCode = SAYearVersions.GetCodeVer2014(customerCode, owntype)
                End If
            Case Is = 15
                Dim SSYearVersions = New SSYearVersions
                If yearVersion = "2014" Then
                    activationCode = SSYearVersions.GetCodeVer2014(customerCode, owntype)
                End If
            Case Is = 10
                Dim SEYearVersions = New SEYearVersions
                If yearVersion = "2014" Then
                    activationCode = SEYearVersions.GetCodeVer2014(customerCode, owntype)
                End If
        End Select

        Return activationCode

    End Function
#End Region

#Region "Pull largest ownTypedSettings from Online Activations"
    ''' <summary>
    ''' Maps the ApplicationEnumID of the customer's first CustApps row to an owner type: 5, 10 and
    ''' 20 give the three listed strings. Any other value, no row, or a failed query gives
    ''' String.Empty. Despite its name, numberOfUsers holds that column here.
    ''' </summary>
    Public Function PullOnlineOwnType(customerID As Integer) As String
        'fetches current highest ownType setting
        Dim ownType As String = String.Empty
        Dim sqlString As String = String.Empty
        Dim numberOfUsers As Integer = 0
        sqlString = "select * from CustApps where CustomeriD=" & customerID
        Try
            Dim sqlConnection As New SqlConnection("Data Source=sql.activations.example,1089;" & _
                                                   "Initial Catalog=ZennoVoTechActivations;User Id=activations_user;" & _
                                                   "Password=<password>;")
            sqlConnection.Open()
            Dim sqlCommand As New SqlCommand(sqlString, sqlConnection)
            Dim reader As SqlDataReader
            reader = sqlCommand.ExecuteReader()
            ' Only the first row is read, and the query has no ORDER BY, so for a customer with
            ' several rows the row picked is not fixed.
            If reader.Read Then
                ' The "" & prefix turns DBNull into an empty string; Val then gives 0, which
                ' matches no Case below.
                numberOfUsers = CInt(Val("" & reader("ApplicationEnumID")))
            End If
            sqlConnection.Close()
            reader.Close()
        Catch ex As Exception
            Dim Errorlogging = New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()
            Errorlogging.LogError(assemblyName, methodName, ex.Message.ToString)
        End Try
        Select Case numberOfUsers
            Case 5
                ownType = "freqown1packpro"
            Case 10
                ownType = "freqownexpress"
            Case 20
                ownType = "freqownuno"
        End Select

        Return ownType
    End Function
#End Region

End Class
