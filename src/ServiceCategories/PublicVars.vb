''' <summary>
''' Global connection string, login, software type and app-initial settings that forms share.
''' </summary>
Module PublicVars
    Public PublicConnectionString As String
    Public PublicLoginID As String
    Public PublicSoftwareType As String
    Public PublicAppInitials As String = "sa"
    Public PublicValidateLogin As String
End Module
