''' <summary>
''' Holds app-wide connection, login and branding values shared by the forms.
''' </summary>
Module modPublicVars
    Public PublicConnectionString As String
    Public PublicLoginID As String
    Public PublicAppInitials As String
    Public PublicAppTitle As String
End Module
