''' <summary>
''' The data routines read this on every call, so it must be set before any of them runs.
''' </summary>
Module PublicVars
    'This contains the global public connection string
    Public strPublicConnectionString As String
    'This holds the database type MSSQL or SQLCE
    Public strPublicDatabaseType As String

End Module
