''' <summary>
''' Turns a decrypted setting value into a licensed user count and a software type. The count goes
''' into two public fields, and the type goes into the shared PublicSoftwareType.
''' GetMultiUserAndSoftwareType must run before those fields are read, because until then they hold
''' only their defaults.
''' </summary>
Public Class SetupProcs
    Public strMultiUser As String
    Public intMultiUser As Integer
    Sub GetMultiUserAndSoftwareType()
        Dim DBGS As New renveNix.DBGetSetSettings2(PublicConnectionString)
        Dim NcryptDcrypt As New NcryptDcrypt

        ' These defaults apply to any value not matched below, including free.
        strMultiUser = "1 user"
        intMultiUser = 1

        Dim xt4 As String
        ' Type 15 skips the database read and decryption and is treated as free, which sets it to
        ' 15 again below.
        If PublicSoftwareType = 15 Then
            xt4 = "free"
        Else
            xt4 = DBGS.XT4
            xt4 = NcryptDcrypt.Dcrypt(xt4)
        End If
        If xt4 = "2014freqownexpress" Or xt4 = "2014freqown1packpro" Or xt4 = "2014freqown1packstandard" Then
            strMultiUser = "1 user"
            intMultiUser = 1
        ElseIf xt4 = "2014freqown2packpro" Then
            strMultiUser = "2 user"
            intMultiUser = 2
        ElseIf xt4 = "2014freqown3packpro" Then
            strMultiUser = "3 user"
            intMultiUser = 3
        ElseIf xt4 = "2014freqown4packpro" Then
            strMultiUser = "4 user"
            intMultiUser = 4
        ElseIf xt4 = "2014freqown5packpro" Then
            strMultiUser = "5 user"
            intMultiUser = 5
        ElseIf xt4 = "2014freqown6packpro" Then
            strMultiUser = "6 user"
            intMultiUser = 6
        ElseIf xt4 = "2014freqown7packpro" Then
            strMultiUser = "7 user"
            intMultiUser = 7
        ElseIf xt4 = "2014freqown8packpro" Then
            strMultiUser = "8 user"
            intMultiUser = 8
        ElseIf xt4 = "2014freqown9packpro" Then
            strMultiUser = "9 user"
            intMultiUser = 9
        ElseIf xt4 = "2014freqown10packpro" Then
            strMultiUser = "10 user"
            intMultiUser = 10
        ElseIf xt4 = "2014freqownunlimited" Then
            strMultiUser = "unlimited"
            ' Unlimited is recorded numerically as 100.
            intMultiUser = 100
        ElseIf xt4 = "trial" Then
            ' Trial changes only the text; the count stays at the default 1.
            strMultiUser = "1 user"
        End If

        ' This second pass sets the type: express gives 10, the one- to ten-pack values give 5,
        ' free gives 15, and anything else, including unlimited and trial, falls to 5. For
        ' example, 2014freqown3packpro ends as 3 user, a count of 3 and type 5.
        If xt4 = "2014freqownexpress" Then
            PublicSoftwareType = 10
        ElseIf xt4 = "2014freqown1packpro" Or _
                xt4 = "2014freqown2packpro" Or _
                xt4 = "2014freqown3packpro" Or _
                xt4 = "2014freqown4packpro" Or _
                xt4 = "2014freqown5packpro" Or _
                xt4 = "2014freqown6packpro" Or _
                xt4 = "2014freqown7packpro" Or _
                xt4 = "2014freqown8packpro" Or _
                xt4 = "2014freqown9packpro" Or _
                xt4 = "2014freqown10packpro" Then
            PublicSoftwareType = 5
        ElseIf xt4 = "free" Then
            PublicSoftwareType = 15
        Else
            PublicSoftwareType = 5
        End If
    End Sub
End Class
