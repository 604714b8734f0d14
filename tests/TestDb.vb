Imports System.IO

''' <summary>
''' A fresh database for a test: a new file in a new temp folder, given every table and column by 001's
''' schema steps, and the first SettingsMain and Settings2 rows by 002, as a launcher's first start does.
''' The steps run once, on a database of their own; each test's database is a copy of it.
''' </summary>
Public Module TestDb

    Private schemaDatabase As String

    ''' <summary>The connection string of the new database, in the form the launchers use.</summary>
    Public Function NewDatabase(Optional ByVal initials As String = "se") As String
        If schemaDatabase Is Nothing Then
            schemaDatabase = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "SYSAFENApps.accdb")
            Dim schemaConnection As String = ConnectionTo(schemaDatabase)
            MilaLix.modCheckTables.CheckAllTables(schemaConnection)
            Call New renveNix.DBGetSetSettings(schemaConnection).InitializeSettings()
            Call New renveNix.DBGetSetSettings2(schemaConnection).CreateInitialRecord()
        End If
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "db", initials)
        Dim file As String = Path.Combine(folder, "SYSAFENApps.accdb")
        Directory.CreateDirectory(folder)
        ' The stand-in's database keeps its last writes in the -wal file beside it.
        For Each suffix In {"", "-wal"}
            If IO.File.Exists(schemaDatabase & suffix) Then IO.File.Copy(schemaDatabase & suffix, file & suffix)
        Next
        Return ConnectionTo(file)
    End Function

    Private Function ConnectionTo(ByVal file As String) As String
        Return "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & file & ";Persist Security Info=False;"
    End Function

End Module
