''' <summary>
''' Works out the licensed user count and the software edition. It either forces the free edition or
''' decrypts the Settings2 XT4 setting, then fills strMultiUser and intMultiUser and overwrites
''' PublicVars.strPublicSoftwareType for later code to read.
''' </summary>
Public Class SetupProcs

    Public strMultiUser As String
    Public intMultiUser As Integer

    Public Sub GetMultiUserAndSoftwareType()

        Dim mySettings As New DBGetSet
        Dim myNcrypt As New renveNix.NcryptDcrypt
        Dim MyString As String

        ' Defaults to one user, so an unmatched value still leaves a usable count.
        strMultiUser = "1 user"
        intMultiUser = 1

        If PublicVars.strPublicSoftwareType = "Free" Then
            MyString = "free"
        Else
            MyString = mySettings.GetStringSetting("Settings2", "XT4")
            MyString = myNcrypt.Dcrypt(MyString)
        End If

        If MyString = "2014freqownexpress" Or MyString = "2014freqownpro" Then
            strMultiUser = "1 user"
            intMultiUser = 1
        ElseIf MyString = "2014freqownmulti" Then
            strMultiUser = "100 user"
            intMultiUser = 100
        ElseIf MyString = "trial" Then
            ' intMultiUser keeps the 1 set above.
            strMultiUser = "1 user"
        End If

        If MyString = "2014freqownexpress" Then
            PublicVars.strPublicSoftwareType = "Express"
        ElseIf MyString = "2014freqownpro" Then
            PublicVars.strPublicSoftwareType = "Pro"
        ElseIf MyString = "free" Then
            PublicVars.strPublicSoftwareType = "Free"
        Else
            ' Any other value, trial included, ends up as Pro.
            PublicVars.strPublicSoftwareType = "Pro"
        End If

    End Sub

End Class
