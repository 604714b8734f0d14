''' <summary>
''' Maps between the 2014 own-type names and the fixed difference constants that PerformActivation
''' also uses. Ver2014 turns a difference into a year-prefixed name, and
''' PassCheckActivationCodeForManualActivation only tests whether the codes give any known
''' difference. GetCodeVer2014 runs the check equation backwards to produce an activation code, and
''' GetOwnType2014 returns a name for a code pair. None of the methods touch stored settings.
''' </summary>
Public Class SAYearVersions

    ''' <summary>
    ''' Returns the year-prefixed own type for an already computed difference, or an empty string
    ''' for any other value.
    ''' </summary>
    Public Function Ver2014(ByVal generatedValue As Integer) As String

        'Version 2014 - March
        '7921-png 2014 lock 10-6

        Dim retVal As String = String.Empty

        Select Case generatedValue
            Case 52867413
                retVal = "2014freqownexpress"
            Case 51073413
                retVal = "2014freqown1packpro"
            Case 34617113
                retVal = "2014freqown2packpro"
            Case 75172413
                retVal = "2014freqown3packpro"
            Case 96771413
                retVal = "2014freqown4packpro"
            Case 67147413
                retVal = "2014freqown5packpro"
            Case 38175413
                retVal = "2014freqown6packpro"
            Case 29174213
                retVal = "2014freqown7packpro"
            Case 54974413
                retVal = "2014freqown8packpro"
            Case 72874413
                retVal = "2014freqown9packpro"
            Case 61773413
                retVal = "2014freqown10packpro"
            Case 26773413
                retVal = "2014freqownunlimited"

        End Select

        Return retVal

    End Function

    ''' <summary>
    ''' Runs the same difference test as PerformActivation but writes no settings and turns on no
    ''' logins; True when the difference equals any of the twelve constants.
    ''' </summary>
    Public Function PassCheckActivationCodeForManualActivation(CustomerCode As String, ActivationCode As String) As Boolean

        Dim retVal As Boolean = False
        Dim NcryptDcrypt As New NcryptDcrypt

        Dim TranslatedCustomerCode As String
        TranslatedCustomerCode = NcryptDcrypt.AlphaTranss(NcryptDcrypt.BusNcrypt(CustomerCode))
        ' For example, a translated value of 12345678 and an activation code of 59478265 give
        ' 52867413 and pass.
        If (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 52867413 Then
            retVal = True
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 51073413 Then
            retVal = True
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 34617113 Then
            retVal = True
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 75172413 Then
            retVal = True
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 96771413 Then
            retVal = True
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 67147413 Then
            retVal = True
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 38175413 Then
            retVal = True
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 29174213 Then
            retVal = True
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 54974413 Then
            retVal = True
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 72874413 Then
            retVal = True
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 61773413 Then
            retVal = True
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 26773413 Then
            retVal = True
        End If
        Return retVal

    End Function

    ''' <summary>
    ''' Solves the check equation for the activation code: Val(encrypted customer code) + 100000000
    ''' - constant for the own type. For example, an encrypted code of 12345678 with
    ''' "2014freqownexpress" gives 59478265. An unknown own type returns 0.
    ''' </summary>
    Public Function GetCodeVer2014(customerCode As String, ownType As String) As Integer

        Dim returnVal As Integer = 0

        Dim ActivationChecks As New ActivationChecks
        Dim ass As String
        ' The customer code is encoded by ActivationChecks.EncryptCustomerCode here, where the
        ' checking methods use AlphaTranss over BusNcrypt.
        ass = ActivationChecks.EncryptCustomerCode(customerCode)

        Select Case ownType
            Case "2014freqownexpress"
                ' Val returns a Double, and assigning it to the Integer result raises an overflow
                ' error when it falls outside the Integer range.
                returnVal = (Val(ass)) + 100000000 - 52867413
            Case "2014freqown1packpro"
                returnVal = (Val(ass)) + 100000000 - 51073413
            Case "2014freqown2packpro"
                returnVal = (Val(ass)) + 100000000 - 34617113
            Case "2014freqown3packpro"
                returnVal = (Val(ass)) + 100000000 - 75172413
            Case "2014freqown4packpro"
                returnVal = (Val(ass)) + 100000000 - 96771413
            Case "2014freqown5packpro"
                returnVal = (Val(ass)) + 100000000 - 67147413
            Case "2014freqown6packpro"
                returnVal = (Val(ass)) + 100000000 - 38175413
            Case "2014freqown7packpro"
                returnVal = (Val(ass)) + 100000000 - 29174213
            Case "2014freqown8packpro"
                returnVal = (Val(ass)) + 100000000 - 54974413
            Case "2014freqown9packpro"
                returnVal = (Val(ass)) + 100000000 - 72874413
            Case "2014freqown10packpro"
                returnVal = (Val(ass)) + 100000000 - 61773413
            Case "2014freqownunlimited"
                returnVal = (Val(ass)) + 100000000 - 26773413
        End Select

        Return returnVal

    End Function

    ''' <summary>
    ''' Returns an own-type name for a customer and activation code pair, using the same difference
    ''' test, or an empty string when none matches.
    ''' </summary>
    Public Function GetOwnType2014(CustomerCode As String, ActivationCode As String) As String

        Dim retval As String = String.Empty
        Dim NcryptDcrypt As New NcryptDcrypt

        Dim TranslatedCustomerCode As String
        TranslatedCustomerCode = NcryptDcrypt.AlphaTranss(NcryptDcrypt.BusNcrypt(CustomerCode))
        If (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 52867413 Then
            ' These names lack the "2014" prefix that Ver2014 uses, so they match the names
            ' GetMultiUserAndSoftwareType checks.
            retval = "freqownexpress"
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 51073413 Then
            retval = "freqown1packpro"
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 34617113 Then
            retval = "freqown2packpro"
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 75172413 Then
            retval = "freqown3packpro"
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 96771413 Then
            retval = "freqown4packpro"
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 67147413 Then
            retval = "freqown5packpro"
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 38175413 Then
            retval = "freqown6packpro"
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 29174213 Then
            retval = "freqown7packpro"
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 54974413 Then
            retval = "freqown8packpro"
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 72874413 Then
            retval = "freqown9packpro"
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 61773413 Then
            retval = "freqown10packpro"
        ElseIf (Val(TranslatedCustomerCode) + 100000000) - Val(ActivationCode) = 26773413 Then
            ' This case returns the year-prefixed name, unlike the other cases in this method.
            retval = "2014freqownunlimited"
        End If

        Return retval

    End Function

End Class
