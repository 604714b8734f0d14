''' <summary>
''' Application-wide values read by forms, such as the connection string and the icon-file prefix.
''' </summary>
Module modPublicVars

    Public Property PublicConnectionString() As String
    Public Property PublicLoginID As String
    Public Property PublicAppInitials As String
    Public Property PublicSoftwareType As String
    Public Property PublicValidateLogin As Boolean


End Module
