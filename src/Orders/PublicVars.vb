''' <summary>
''' Shared by every form here; frmMain's constructor sets them from its caller's arguments before any
''' form of this part loads its data.
''' </summary>
Module PublicVars
    Public PublicConnectionString As String
    Public PublicLoginID As String
    Public PublicAppInitials As String
    ''' <summary>5 = estimates, 10 = invoices.</summary>
    Public PublicOrderType As Integer
    Public PublicSoftwareType As Integer
    Public PublicAppTitle As String

    ''' <summary>
    ''' Whether the shop has login validation switched on, read from the settings each time.
    ''' </summary>
    Public ReadOnly Property PublicValidateLogin As Boolean
        Get
            Return New renveNix.Security(PublicConnectionString).GetValidateLogin()
        End Get
    End Property
End Module
