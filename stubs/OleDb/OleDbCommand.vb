' Part of the Access database stand-in (see OleDbConnection.vb): a command runs its Access SQL, translated
' by AccessSql, on the connection's SQLite database. The parameters the code adds are kept in order and
' bound to the SQL's markers ("?" or "@name") by position, as OLE DB does.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Enum OleDbType
        [Date] = DbType.DateTime
    End Enum

    Friend Class OleDbCommand
        Inherits DbCommand

        ' Only a holder for the parameters the code adds; it never runs.
        Private ReadOnly parameterHolder As New SqliteCommand()

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String)
            CommandText = sql
        End Sub

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            CommandText = sql
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText As String
        Public Overrides Property CommandTimeout As Integer
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource
        Protected Overrides Property DbTransaction As DbTransaction
        Public Shadows Property Connection As OleDbConnection

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As New OleDbParameterCollection(parameterHolder.Parameters)

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return parameterHolder.Parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New SqliteParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = Translated()
                Dim count As Integer = command.ExecuteNonQuery()
                If AccessSql.IsInsert(CommandText) Then
                    ' Access hands out the new AutoNumber to SELECT @@IDENTITY on its pooled session.
                    command.Parameters.Clear()
                    command.CommandText = "SELECT last_insert_rowid()"
                    AccessSql.LastIdentity = CLng(command.ExecuteScalar())
                End If
                Return count
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(Translated().ExecuteReader(behavior))
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using reader As OleDbDataReader = ExecuteReader()
                Return If(reader.Read(), reader.GetValue(0), Nothing)
            End Using
        End Function

        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Sub Cancel()
        End Sub

        Private Function Translated() As SqliteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The connection is not open.")
            End If
            Dim values As New List(Of Object)
            For Each parameter As SqliteParameter In parameterHolder.Parameters
                values.Add(parameter.Value)
            Next
            Return AccessSql.Translate(CommandText, values, Connection.Inner)
        End Function
    End Class

    ''' <summary>
    ''' The parameters the code adds. OLE DB binds them by position, so two may share a name ("?"); each is
    ''' kept under a name of its own, in the order added.
    ''' </summary>
    Friend Class OleDbParameterCollection
        Private ReadOnly inner As SqliteParameterCollection

        Public Sub New(ByVal inner As SqliteParameterCollection)
            Me.inner = inner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return inner.Count
            End Get
        End Property

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As SqliteParameter
            Return inner.AddWithValue("@p" & inner.Count, value)
        End Function

        Public Function Add(ByVal name As String, ByVal type As OleDbType) As SqliteParameter
            Dim parameter As New SqliteParameter("@p" & inner.Count, CType(type, DbType))
            inner.Add(parameter)
            Return parameter
        End Function
    End Class

End Namespace
