Imports System.IO

''' <summary>
''' A fresh database for a test: a new file in a new temp folder, given every table and column by 001's
''' schema steps, and the first SettingsMain and Settings2 rows by 002, as a launcher's first start does.
''' </summary>
Public Module TestDb

    ''' <summary>The connection string of the new database, in the form the launchers use.</summary>
    Public Function NewDatabase(Optional ByVal initials As String = "se") As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "db", initials)
        Dim connectionString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Path.Combine(folder, "SYSAFENApps.accdb") & ";Persist Security Info=False;"
        MilaLix.modCheckTables.CheckAllTables(connectionString)
        Call New renveNix.DBGetSetSettings(connectionString).InitializeSettings()
        Call New renveNix.DBGetSetSettings2(connectionString).CreateInitialRecord()
        Return connectionString
    End Function

End Module
