' Stand-in for the Microsoft Access database engine (the ACE OLE DB provider behind System.Data.OleDb),
' which can't be had here. These Friend classes take the place of System.Data.OleDb's in each part that
' uses them, with only the members the code calls, and hand the work to SQLite through Mono.Data.Sqlite.
' The connection string's Data Source names the database file: backslashes become "/", so
' "C:\SYSAFENApps\db\se\SYSAFENApps.accdb" is the relative path C:/SYSAFENApps/db/se/SYSAFENApps.accdb
' under the current folder, made with its folder when missing. Each command's Access SQL is translated
' on its way in (AccessSql.vb).
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Class OleDbConnection
        Inherits DbConnection

        Private strConnectionString As String = String.Empty
        Friend Inner As SqliteConnection
        ' One connection stays open for each database file, so that SQLite keeps its WAL files between the
        ' code's connections (it opens one for each statement) instead of making them anew each time.
        Private Shared ReadOnly KeptOpen As New Dictionary(Of String, SqliteConnection)

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            strConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return strConnectionString
            End Get
            Set(ByVal value As String)
                strConnectionString = value
            End Set
        End Property

        ''' <summary>The database file: Data Source with "/" for "\". Provider and the other keys are ignored.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim keys As New DbConnectionStringBuilder With {.ConnectionString = strConnectionString}
                Return CStr(keys("Data Source")).Replace("\", "/")
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return String.Empty
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, Inner.State)
            End Get
        End Property

        Public Overrides Sub Open()
            Dim dbFile As String = DataSource
            Dim folder As String = Path.GetDirectoryName(dbFile)
            If folder <> String.Empty Then Directory.CreateDirectory(folder)
            ' WAL lets a reader that the code leaves open stand beside other connections' writes, as in Access.
            Dim settings As String = "Data Source=" & dbFile & ";Journal Mode=WAL"
            Inner = New SqliteConnection(settings)
            Inner.Open()
            ' An Access file holds each write once it is made, and the code copies the file itself (AutoBackup):
            ' each commit goes on from the WAL into the database file.
            Using autoCheckpoint As New SqliteCommand("PRAGMA wal_autocheckpoint=1", Inner)
                autoCheckpoint.ExecuteNonQuery()
            End Using
            SyncLock KeptOpen
                If Not KeptOpen.ContainsKey(dbFile) Then
                    KeptOpen(dbFile) = New SqliteConnection(settings)
                    KeptOpen(dbFile).Open()
                End If
            End SyncLock
        End Sub

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then Inner.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand(String.Empty, Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
