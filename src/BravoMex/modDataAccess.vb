''' <summary>
''' Each helper runs one non-query SQL statement on a connection it opens and disposes itself.
''' RunSQL and RunSQLNoError target Access through PublicConnectionString, so that string must be
''' set before they are called. RunOnlineSQL targets SQL Server with a connection string passed by
''' the caller. No failure reaches the caller: two helpers log the exception message and
''' RunSQLNoError discards it.
''' </summary>
Module modDataAccess

    Public Sub RunSQL(ByVal SQL As String, ByVal ProcedureName As String)
        Try
            Dim oleDBCon As New OleDb.OleDbConnection
            Dim oleDBCmd As New OleDb.OleDbCommand

            oleDBCon = New OleDb.OleDbConnection(PublicConnectionString)
            ' Using disposes the connection even when ExecuteNonQuery throws, so the catch block
            ' runs with the connection already released.
            Using oleDBCon
                oleDBCon.Open()
                oleDBCmd = New OleDb.OleDbCommand(SQL, oleDBCon)
                oleDBCmd.ExecuteNonQuery()
                oleDBCon.Close()
            End Using
        Catch ex As Exception
            Dim strProcName As String
            Dim objError As New renveNix.ErrorLogging
            ' The log entry names this assembly and this method, for example RunSQL, along with
            ' the exception text.
            strProcName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            objError.LogError(strProcName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' This works the same as RunSQL, except that any failure, including a bad connection string,
    ''' is dropped without a trace, so callers cannot tell whether the statement ran.
    ''' </summary>
    Public Sub RunSQLNoError(ByVal SQL As String, ByVal ProcedureName As String)
        Try
            Dim oleDBCon As New OleDb.OleDbConnection
            Dim oleDBCmd As New OleDb.OleDbCommand

            oleDBCon = New OleDb.OleDbConnection(PublicConnectionString)
            Using oleDBCon
                oleDBCon.Open()
                oleDBCmd = New OleDb.OleDbCommand(SQL, oleDBCon)
                oleDBCmd.ExecuteNonQuery()
                oleDBCon.Close()
            End Using
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' PublicConnectionString plays no part here. The caller's string alone picks the server.
    ''' </summary>
    Public Sub RunOnlineSQL(ByVal SQL As String, ByVal ProcedureName As String, ByVal ConnectionString As String)
        Try
            Dim sqlCon As New SqlClient.SqlConnection
            Dim sqlCmd As New SqlClient.SqlCommand

            sqlCon = New SqlClient.SqlConnection(ConnectionString)
            Using sqlCon
                sqlCon.Open()
                sqlCmd = New SqlClient.SqlCommand(SQL, sqlCon)
                sqlCmd.ExecuteNonQuery()
                sqlCon.Close()
            End Using
        Catch ex As Exception
            Dim strProcName As String
            Dim objError As New renveNix.ErrorLogging
            strProcName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            objError.LogError(strProcName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
        End Try
    End Sub
End Module
