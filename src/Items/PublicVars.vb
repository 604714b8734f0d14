''' <summary>
''' Shared by the part's forms; frmMain's constructor sets them from its caller's arguments (Items.exe
''' from the command line and the ModuleArguments row), and frmMain's Load reads PublicValidateLogin.
''' </summary>
Module PublicVars
    Public PublicConnectionString As String
    Public PublicLoginID As String
    Public PublicAppInitials As String
    ''' <summary>10 = Express, which disables some options.</summary>
    Public PublicSoftwareType As Integer
    ''' <summary>5 parts/products, 10 labor/services, 15 sublets, 25 misc items, 45 service packages.</summary>
    Public PublicItemType As Integer
    Public PublicValidateLogin As String
    Public PublicAppTitle As String
End Module
