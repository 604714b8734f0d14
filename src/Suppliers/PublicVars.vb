''' <summary>
''' Shared by the part's forms; frmMain's constructor (or GetArguments, when Suppliers.exe is shelled) sets
''' them, and frmMain's Load reads PublicValidateLogin from the settings.
''' </summary>
Module PublicVars
    Public PublicConnectionString As String
    Public PublicLoginID As String
    Public PublicAppInitials As String
    Public PublicValidateLogin As Boolean
End Module
