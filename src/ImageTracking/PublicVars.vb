''' <summary>
''' Values shared by the part's forms; frmMain and frmTrackImages set them from their arguments.
''' </summary>
Module PublicVars
    Public Property PublicConnectionString As String
    Public PublicLoginID As String
    Public PublicAppInitials As String
    Public PublicAppTitle As String
    Public PublicImageType As Integer
    Public PublicRefID As Integer
End Module
