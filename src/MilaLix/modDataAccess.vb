Imports System.Data.OleDb
Imports System.Data.SqlClient
Module modDataAccess


    '----------------------------------------------------------------------------------------------------
    'This code will run a SQL statement
    '----------------------------------------------------------------------------------------------------
    Public Sub RunSQL(ByVal SQL As String, ByVal ProcedureName As String)
        ' Each call opens its own connection from strPublicConnectionString and closes it
        ' afterwards. A failure is handed to LogError with ProcedureName in front and is not
        ' rethrown, so the caller carries on.
        Dim cnnCurrentConnection As New OleDbConnection
        Dim cmdCurrentCommand As New OleDbCommand
        Try
            cnnCurrentConnection = New OleDbConnection(strPublicConnectionString)
            cnnCurrentConnection.Open()
            cmdCurrentCommand = New OleDbCommand(SQL, cnnCurrentConnection)
            cmdCurrentCommand.ExecuteNonQuery()
            cnnCurrentConnection.Close()
        Catch ex As Exception
            ' Close also runs here so a failed Open or ExecuteNonQuery does not leave the
            ' connection open.
            cnnCurrentConnection.Close()
            LogError(ProcedureName + ": " + ex.Message + " ")
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------
    'This code will run a SQL statement and will ignore any errors from SQL Server
    'Use this when running that may throw an error from SQL Server because maybe the field or table already exists
    '----------------------------------------------------------------------------------------------------
    Public Sub RunSQLNoError(ByVal SQL As String, ByVal ProcedureName As String)
        ' Errors are handled exactly as in RunSQL: caught, passed to LogError, not thrown.
        Dim cnnCurrentConnection As New OleDbConnection
        Dim cmdCurrentCommand As New OleDbCommand
        Try
            cnnCurrentConnection = New OleDbConnection(strPublicConnectionString)
            cnnCurrentConnection.Open()
            cmdCurrentCommand = New OleDbCommand(SQL, cnnCurrentConnection)
            cmdCurrentCommand.ExecuteNonQuery()
            cnnCurrentConnection.Close()
        Catch ex As Exception
            cnnCurrentConnection.Close()
            LogError(ProcedureName + ": " + ex.Message + " ")
        End Try
    End Sub
End Module
