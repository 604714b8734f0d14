''' <summary>
''' Process-wide values; GetArguments sets the connection string, login ID and app initials before
''' any help file opens.
''' </summary>
Module PublicVars
    'GLOBAL VARIABLES
    Public PublicConnectionString As String
    Public PublicLoginID As String
    Public PublicSoftwareType As String
    Public PublicValidateLogin As String
    Public PublicAppName As String
    Public PublicAppInitials As String

    'START EMAIL CLASS
    Public PublicEmailSubject As String
    Public PublicEmailBody As String
    Public PublicEmailEmailAddress As String
    'END EMAIL CLASS

    'START SMS CLASS
    Public PublicSMSPhoneNumber As String
    Public PublicSMSMessage As String
    'END SMS CLASS

    'START ABOUT
    Public PublicYearVersion As String
    'END ABOUT
End Module
