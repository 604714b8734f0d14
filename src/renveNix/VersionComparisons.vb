Imports Tools
Imports Reminders
''' <summary>
''' Holds one fixed table of twelve offsets, each paired with a tier name, and every method in this
''' class uses that table. An activation code is defined as Val(encoded customer code) + 10^8 −
''' offset, so the offset can be recovered from the codes. It is recovered as Val(encoded customer
''' code) + 10^8 − Val(activation code).
''' </summary>
Public Class SEYearVersions

#Region "2014"

    'Codes for versions 2014
    Function Ver2014(ByVal generatedValue As Integer) As String
        ' Turns a recovered offset into a tier name with the "2014" prefix. If no offset matches,
        ' the result stays as the empty string.
        Dim dbVersionName As String = String.Empty
        ' generatedValue is widened to Double so it can be compared with the floating-point case
        ' expressions. The first equal case wins.
        Select Case generatedValue
            ' Written as 5.4867223 * 10 ^ 7, so it compares as the whole number 54867223. That is
            ' the same offset GetCodeVer2014 subtracts for the express tier.
            Case (5.4867223 * 10 ^ 7)
                dbVersionName = "2014freqownexpress"
            Case (5.5043423 * 10 ^ 7)
                dbVersionName = "2014freqown1packpro"
            Case (3.7517123E+07)
                dbVersionName = "2014freqown2packpro"
            Case (7.6162423E+07)
                dbVersionName = "2014freqown3packpro"
            Case (9.9771723E+07)
                dbVersionName = "2014freqown4packpro"
            Case (6.1847423E+07)
                dbVersionName = "2014freqown5packpro"
            Case (3.2975423E+07)
                dbVersionName = "2014freqown6packpro"
            Case (2.0174223E+07)
                dbVersionName = "2014freqown7packpro"
            Case (5.5914423E+07)
                dbVersionName = "2014freqown8packpro"
            Case (7.5872423E+07)
                dbVersionName = "2014freqown9packpro"
            Case (6.1373423E+07)
                dbVersionName = "2014freqown10packpro"
            Case (2.1774423E+07)
                dbVersionName = "2014freqownunlimited"
        End Select
        ' An empty result means the value matched none of the twelve offsets.
        Return dbVersionName
    End Function

    ''' <summary>
    ''' Tells whether an activation code fits any one of the twelve offsets for this customer. It
    ''' says nothing about which tier matched; use GetOwnType2014 for that.
    ''' </summary>
    Function PassCheckActivationCodeForManualActivation(ByVal CustomerCode As String, ByVal ActivationCode As String) As Boolean
        Dim passCheck As Boolean = False
        Dim ncrypt As New NcryptDcrypt
        ' The customer code is encoded in two steps, BusNcrypt and then AlphaTranss, before Val
        ' reads it as a number. The result must match the encoding that GetCodeVer2014 gets from
        ' ActivationChecks.EncryptCustomerCode, or no code will pass.
        Dim strCustomerCodeAlphaEncrypted As String = ncrypt.AlphaTranss(ncrypt.BusNcrypt(CustomerCode))
        ' Example: if the encoded customer code reads as 12345678 and the activation code is
        ' "57478455", then 12345678 + 100000000 − 57478455 = 54867223, and this first branch
        ' passes. Val reads only the leading numeric part of each string, so an empty or
        ' non-numeric string counts as 0.
        If (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (5.4867223 * 10 ^ 7) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (5.5043423 * 10 ^ 7) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (3.7517123E+07) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (7.6162423E+07) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (9.9771723E+07) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (6.1847423E+07) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (3.2975423E+07) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (2.0174223E+07) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (5.5914423E+07) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (7.5872423E+07) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (6.1373423E+07) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (2.1774423E+07) Then
            passCheck = True
        End If
        ' Stays False unless one branch matched. Every branch tests the same difference against a
        ' different offset.
        Return passCheck
    End Function

    ''' <summary>
    ''' Builds the activation code for a customer and a prefixed tier name. It is the inverse of the
    ''' check in PassCheckActivationCodeForManualActivation and GetOwnType2014.
    ''' </summary>
    Function GetCodeVer2014(ByVal customerCode As String, ByVal ownType_1 As String) As Integer
        Dim activationCode As Integer = 0
        Dim act As New ActivationChecks
        ' This encoding comes from ActivationChecks rather than from NcryptDcrypt, which the
        ' checking methods use.
        Dim encryptedCustomerCode As String = act.EncryptCustomerCode(customerCode)
        If ownType_1 = "2014freqownexpress" Then
            ' Example: an encoded customer code of 12345678 gives 12345678 + 100000000 − 54867223
            ' = 57478455. The Double result is converted implicitly to the Integer activationCode.
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (5.4867223 * 10 ^ 7)
        ElseIf ownType_1 = "2014freqown1packpro" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (5.5043423 * 10 ^ 7)
        ElseIf ownType_1 = "2014freqown2packpro" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (3.7517123E+07)
        ElseIf ownType_1 = "2014freqown3packpro" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (7.6162423E+07)
        ElseIf ownType_1 = "2014freqown4packpro" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (9.9771723E+07)
        ElseIf ownType_1 = "2014freqown5packpro" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (6.1847423E+07)
        ElseIf ownType_1 = "2014freqown6packpro" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (3.2975423E+07)
        ElseIf ownType_1 = "2014freqown7packpro" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (2.0174223E+07)
        ElseIf ownType_1 = "2014freqown8packpro" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (5.5914423E+07)
        ElseIf ownType_1 = "2014freqown9packpro" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (7.5872423E+07)
        ElseIf ownType_1 = "2014freqown10packpro" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (6.1373423E+07)
        ElseIf ownType_1 = "2014freqownunlimited" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (2.1774423E+07)
        End If
        ' A tier name that matches no branch returns 0. Matching is exact, so a name without the
        ' "2014" prefix also returns 0.
        Return activationCode
    End Function

    ''' <summary>
    ''' Recovers the tier from a customer code and an activation code. It uses the same difference
    ''' as PassCheckActivationCodeForManualActivation but returns names without the "2014" prefix.
    ''' These are the keys GetSoftwareTypeEnum looks up.
    ''' </summary>
    Function GetOwnType2014(ByVal CustomerCode As String, ByVal ActivationCode As String) As String
        Dim ownType_1 As String = String.Empty
        Dim ncrypt As New NcryptDcrypt
        Dim strCustomerCodeAlphaEncrypted As String = ncrypt.AlphaTranss(ncrypt.BusNcrypt(CustomerCode))
        ' Branches run in table order and stop at the first offset equal to the difference. Only
        ' one can hold, because the offsets are distinct.
        If (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (5.4867223 * 10 ^ 7) Then
            ownType_1 = "freqownexpress"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (5.5043423 * 10 ^ 7) Then
            ownType_1 = "freqown1packpro"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (3.7517123E+07) Then
            ownType_1 = "freqown2packpro"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (7.6162423E+07) Then
            ownType_1 = "freqown3packpro"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (9.9771723E+07) Then
            ownType_1 = "freqown4packpro"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (6.1847423E+07) Then
            ownType_1 = "freqown5packpro"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (3.2975423E+07) Then
            ownType_1 = "freqown6packpro"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (2.0174223E+07) Then
            ownType_1 = "freqown7packpro"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (5.5914423E+07) Then
            ownType_1 = "freqown8packpro"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (7.5872423E+07) Then
            ownType_1 = "freqown9packpro"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (6.1373423E+07) Then
            ownType_1 = "freqown10packpro"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (2.1774423E+07) Then
            ownType_1 = "freqownunlimited"
        End If
        ' Empty when the codes do not fit any offset. This is the same outcome for which
        ' PassCheckActivationCodeForManualActivation returns False.
        Return ownType_1
    End Function
#End Region
End Class

''' <summary>
''' Uses the same offset scheme as SEYearVersions, with its own table of four offsets. Its four
''' methods convert between offsets, tier names and codes in the same way.
''' </summary>
Public Class SSYearVersions
#Region "2014"

    'Codes for versions 2014
    Function Ver2014(ByVal generatedValue As Integer) As String
        Dim dbVersionName As String = String.Empty
        ' An unmatched value leaves the result empty.
        Select Case generatedValue
            Case (5.4246423 * 10 ^ 7)
                dbVersionName = "2014freqownuno"
            Case (5.5223423 * 10 ^ 7)
                dbVersionName = "2014freqownexpress"
            ' Written as literal integers rather than in scientific notation. They are compared in
            ' the same way as the two offsets above.
            Case (37212123)
                dbVersionName = "2014freqownpro"
            Case (37352123)
                dbVersionName = "2014freqownmulti"
        End Select
        Return dbVersionName
    End Function

    ''' <summary>
    ''' Returns True when the recovered difference equals any of this class's four offsets.
    ''' </summary>
    Function PassCheckActivationCodeForManualActivation(ByVal CustomerCode As String, ByVal ActivationCode As String) As Boolean
        Dim passCheck As Boolean = False
        Dim ncrypt As New NcryptDcrypt
        ' Uses the same two-step encoding as the checking methods of SEYearVersions.
        Dim strCustomerCodeAlphaEncrypted As String = ncrypt.AlphaTranss(ncrypt.BusNcrypt(CustomerCode))
        ' Example: an encoded value of 12345678 with activation code "58099255" gives 112345678 −
        ' 58099255 = 54246423, which passes here.
        If (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (5.4246423 * 10 ^ 7) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (5.5223423 * 10 ^ 7) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (37212123) Then
            passCheck = True
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (37352123) Then
            passCheck = True
        End If

        ' False unless one of the four branches matched.
        Return passCheck
    End Function

    ''' <summary>
    ''' Builds an activation code as Val(encoded customer code) + 10^8 − offset for the given
    ''' prefixed tier name.
    ''' </summary>
    Function GetCodeVer2014(ByVal customerCode As String, ByVal ownType_1 As String) As Integer
        Dim activationCode As Integer = 0
        Dim act As New ActivationChecks
        Dim encryptedCustomerCode As String = act.EncryptCustomerCode(customerCode)
        ' Three names are handled here. Any other name, including one without the prefix, leaves
        ' the code at 0.
        If ownType_1 = "2014freqownuno" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (5.4246423 * 10 ^ 7)
        ElseIf ownType_1 = "2014freqownexpress" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (5.5223423 * 10 ^ 7)
        ElseIf ownType_1 = "2014freqownpro" Then
            activationCode = Val(encryptedCustomerCode) + (10 ^ 8) - (37212123)
        End If
        Return activationCode
    End Function

    ''' <summary>
    ''' Maps the recovered difference to an unprefixed tier name, the form that GetSoftwareTypeEnum
    ''' reads.
    ''' </summary>
    Function GetOwnType2014(ByVal CustomerCode As String, ByVal ActivationCode As String) As String
        Dim ownType_1 As String = String.Empty
        Dim ncrypt As New NcryptDcrypt
        Dim strCustomerCodeAlphaEncrypted As String = ncrypt.AlphaTranss(ncrypt.BusNcrypt(CustomerCode))
        If (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (5.4246423 * 10 ^ 7) Then
            ownType_1 = "freqownuno"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (5.5223423 * 10 ^ 7) Then
            ownType_1 = "freqownexpress"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (37212123) Then
            ' The 37212123 offset maps to "freqown1packpro". GetSoftwareTypeEnum gives 5 for that
            ' name.
            ownType_1 = "freqown1packpro"
        ElseIf (Val(strCustomerCodeAlphaEncrypted) + (10 ^ 8)) - Val(ActivationCode) = (37352123) Then
            ownType_1 = "freqownmulti"
        End If
        ' Empty when no offset matches.
        Return ownType_1
    End Function

#End Region
End Class

    ''' <summary>
    ''' Maps short application initials to numeric IDs, display names and category flags, and back.
    ''' The same six initials appear in AppInitialsToAppID, GetApplicationInitials and
    ''' GetApplicationName.
    ''' </summary>
    Public Class ApplicationIdentity

        'Return true if is for Equipment or false if its for Vehicle
        Public Function ReturnEquipmentOrVehicle(ByVal appInitials As String) As Boolean
            ' Defaults to False, so any initials other than "se", including unknown or empty ones,
            ' count as not equipment.
            Dim tbName As Boolean = False
            ' String cases match exactly, so "SE" in a different case does not match unless Option
            ' Compare Text is in effect.
            Select Case appInitials
                Case "sa"
                    tbName = False
                Case "se"
                    tbName = True
            End Select
            Return tbName
        End Function

        Function IsASalonTypeApplication(ByVal appInitials As String) As Boolean
            ' Defaults to False for initials not listed below.
            Dim isSalon As Boolean = False
            ' "ss", "fo", "ba" and "ap" return True; "sa", "se" and "vr" return False explicitly.
            Select Case appInitials
                Case "ss"
                    isSalon = True
                Case "fo"
                    isSalon = True
                Case "ba"
                    isSalon = True
                Case "sa"
                    isSalon = False
                Case "se"
                    isSalon = False
                Case "vr"
                    isSalon = False
                Case "ap"
                    isSalon = True
            End Select
            Return isSalon
        End Function

        Function AppInitialsToAppID(ByVal appInitials As String) As Integer
            ' 0 is returned for any initials not in the table.
            Dim appID As Integer = 0
            ' The IDs are multiples of five from 5 to 30. GetApplicationInitials reverses this
            ' mapping for the same six pairs.
            Select Case appInitials
                Case "ss"
                    appID = 15
                Case "fo"
                    appID = 20
                Case "ba"
                    appID = 25
                Case "sa"
                    appID = 5
                Case "se"
                    appID = 10
                Case "vr"
                    appID = 30
            End Select
            Return appID
        End Function

        'Enum methods
        Public Function GetApplicationInitials(ByVal enumID As Integer) As String
            Dim Enums As New Enums
            Dim applicationInitials As String = ""
            ' Inverse of AppInitialsToAppID: 5→"sa", 10→"se", 15→"ss", 20→"fo", 25→"ba", 30→"vr".
            ' Any other ID gives "".
            If enumID = 5 Then
                applicationInitials = "sa"
            ElseIf enumID = 10 Then
                applicationInitials = "se"
            ElseIf enumID = 15 Then
                applicationInitials = "ss"
            ElseIf enumID = 20 Then
                applicationInitials = "fo"
            ElseIf enumID = 25 Then
                applicationInitials = "ba"
            ElseIf enumID = 30 Then
                applicationInitials = "vr"
            End If
            Return applicationInitials
        End Function

        'Get Application Name
        Public Function GetApplicationName(ByVal applicationInitials As String) As String
            Dim Enums As New Enums
            Dim applicationName As String = String.Empty

            ' Covers the same six initials as AppInitialsToAppID. Unknown initials leave the name
            ' empty.
            If applicationInitials = "sa" Then
                applicationName = "Smart Auto Shop"
            ElseIf applicationInitials = "se" Then
                applicationName = "SBM Equipment Repair"
            ElseIf applicationInitials = "ss" Then
                applicationName = "Smart Salon Manager"
            ElseIf applicationInitials = "fo" Then
                applicationName = "Focus On Salons"
            ElseIf applicationInitials = "ba" Then
                applicationName = "Smart Barber Shop"
            ElseIf applicationInitials = "vr" Then
                applicationName = "Smart Vehicle Restoration"
            End If

            Return applicationName
        End Function

        'Get Software Type
        Function GetSoftwareType(ByVal softwareTypeEnumID As Integer) As String
            ' Only the IDs 5, 10 and 15 have a name; any other ID returns an empty string.
            Dim software_type As String = String.Empty
            ' These IDs come from the same numbering GetSoftwareTypeEnum produces: 5 for the
            ' pack-pro tiers and 10 for express.
            Select Case softwareTypeEnumID
                Case 10
                    software_type = "Express"
                Case 15
                    software_type = "Free"
                Case 5
                    software_type = "Pro"
            End Select
            Return software_type
        End Function

        'Get version type
        Function IsAMainApplication(ByVal softwareEnumID As Integer) As Boolean
            ' True only for the six IDs 5, 10, 15, 20, 25 and 30, which are the values
            ' AppInitialsToAppID can return other than 0.
            Dim is_main As Boolean = False
            Select Case softwareEnumID
                Case 5
                    is_main = True
                Case 20
                    is_main = True
                Case 25
                    is_main = True
                Case 10
                    is_main = True
                Case 15
                    is_main = True
                Case 30
                    is_main = True
            End Select
            Return is_main
        End Function


        Public Function GetSoftwareTypeEnum(ByVal appType_1 As String) As Integer
            ' 0 is returned for any name not listed.
            Dim typeEnum As Integer = 0

            ' Keys are tier names. Most are the unprefixed forms returned by GetOwnType2014, so a
            ' prefixed name from Ver2014 falls through to 0.
            Select Case appType_1
                ' Example: GetOwnType2014 returning "freqownexpress" leads here to 10, and
                ' GetSoftwareType(10) gives "Express".
                Case "freqownexpress"
                    typeEnum = 10
                Case "freqownuno"
                    typeEnum = 20
                ' Every numbered pack-pro tier, from 1 to 10, maps to the same ID 5, so the pack
                ' count is not carried into this ID.
                Case "freqown1packpro"
                    typeEnum = 5
                Case "freqown2packpro"
                    typeEnum = 5
                Case "freqown3packpro"
                    typeEnum = 5
                Case "freqown4packpro"
                    typeEnum = 5
                Case "freqown5packpro"
                    typeEnum = 5
                Case "freqown6packpro"
                    typeEnum = 5
                Case "freqown7packpro"
                    typeEnum = 5
                Case "freqown8packpro"
                    typeEnum = 5
                Case "freqown9packpro"
                    typeEnum = 5
                Case "freqown10packpro"
                    typeEnum = 5
                Case "2014freqownunlimited"
                    typeEnum = 5
            End Select

            Return typeEnum
        End Function

    End Class
