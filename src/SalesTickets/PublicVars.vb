''' <summary>
''' Shared by every form here; frmMain's constructor (or GetArguments, when SalesTickets.exe is shelled)
''' sets them before any form of this part loads its data.
''' </summary>
Module PublicVars
    Public PublicConnectionString As String
    Public PublicLoginID As String
    Public PublicAppInitials As String
    Public PublicValidateLogin As Boolean
End Module
