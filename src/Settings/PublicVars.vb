''' <summary>
''' Holds module-level strings that any code can read or change unqualified, each Nothing until
''' assigned.
''' </summary>
Module PublicVars

    Public PublicConnectionString As String
    Public PublicLoginID As String
    Public PublicSoftwareType As String
    Public PublicValidateLogin As String
    Public PublicAppName As String
    Public PublicAppInitials As String

End Module
