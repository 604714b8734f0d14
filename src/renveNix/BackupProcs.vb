' Creating an instance immediately copies the Access database named by the connection string's
' Data Source into a date-stamped backup file. The target folder comes from the AutoBackupLocation
' setting in SettingsMain, or a per-application default under C:\SYSAFENApps\db. Every exception
' inside the backup is caught and dropped, so callers see no error.
Imports sysafenTimedMessageBox
Public Class BackupProcs

    Dim TranslateDates As New TranslateDates

    Dim ConnectionString As String
    Dim AppInitials As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ConnectionString = classConnectionString
        AppInitials = classAppInitials

        ' The backup runs during construction, so both fields must be assigned before this call.
        AutoBackup()

    End Sub

    Public Sub AutoBackup()

        BackupAccess()

    End Sub

    Private Sub BackupAccess()

        Dim dbGetSet As New DBGetSetCommon(ConnectionString)
        Dim TranslateDates As New TranslateDates

        Try

            Dim BackupLocation As String = dbGetSet.GetStringSetting("SettingsMain", "AutoBackupLocation")

            ' A blank or whitespace-only setting falls back to the default folder for these
            ' initials.
            If BackupLocation.Trim = "" Then BackupLocation = "C:\SYSAFENApps\db\" & AppInitials

            Dim BackupDate As String = TranslateDates.MakeUSDateLongDate(Date.Now)
            ' Slashes, spaces and colons are removed so the date text can sit inside a file name.
            BackupDate = BackupDate.Replace("/", "-")
            BackupDate = BackupDate.Replace(" ", "")
            BackupDate = BackupDate.Replace(":", "")

            ' The database in use is the connection string's Data Source.
            Dim BackupPath As String = CStr(New System.Data.Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}("Data Source"))

            ' A setting equal to the default database file path is treated as that file, so the
            ' backup lands beside it. Any other value is treated as a folder.
            If BackupLocation = "C:\SYSAFENApps\db\" & AppInitials & "\SYSAFENApps.accdb" Then
                BackupLocation = "C:\SYSAFENApps\db\" & AppInitials & "\SYSAFENAppsBackup" & BackupDate & ".accdb"
            Else
                BackupLocation = BackupLocation & "\SYSAFENAppsBackup" & BackupDate & ".accdb"
            End If

            ' File.Copy does not overwrite, so an existing target raises an error that the Catch
            ' discards. "\" divides folders on Windows only; elsewhere the separator is "/".
            BackupPath = BackupPath.Replace("\", IO.Path.DirectorySeparatorChar)
            BackupLocation = BackupLocation.Replace("\", IO.Path.DirectorySeparatorChar)
            ' If the source file does not exist, no copy is attempted and nothing is reported.
            If System.IO.File.Exists(BackupPath) Then System.IO.File.Copy(BackupPath, BackupLocation)

        Catch ex As Exception

        End Try

    End Sub

End Class
