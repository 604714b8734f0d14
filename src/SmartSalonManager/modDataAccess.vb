' Each helper opens a new connection, runs one statement that returns no rows, and lets Using
' dispose of the connection. RunSQL and RunSQLNoError use OLE DB with
' PublicVars.strPublicConnectionString, so that string must be set before either is called.
' RunOnlineSQL uses SqlClient with a connection string the caller passes in. None of them returns
' a result or a row count, so the caller cannot tell whether the statement succeeded.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Module modDataAccess

    'Function runs SQL statement - logs action if unsuccessful
    Public Sub RunSQL(ByVal SQL As String, ByVal ProcedureName As String)

        Try
            Dim oleDbConnectionObj As New OleDbConnection
            Dim OleDbCommandObj As New OleDbCommand

            ' The connection string is read on every call, so a change in PublicVars takes effect
            ' on the next statement.
            oleDbConnectionObj = New OleDbConnection(PublicVars.strPublicConnectionString)
            Using oleDbConnectionObj
                oleDbConnectionObj.Open()

                OleDbCommandObj = New OleDbCommand(SQL, oleDbConnectionObj)
                ' ExecuteNonQuery returns the number of affected rows, and that count is
                ' discarded.
                OleDbCommandObj.ExecuteNonQuery()

                oleDbConnectionObj.Close()
            End Using

        Catch ex As Exception
            ' The entry is prefixed with the caller's name. For example, ProcedureName
            ' "SaveCustomer" gives "SaveCustomer: " followed by the error message and a trailing
            ' space.
            LogError(ProcedureName & ": " & ex.Message & " ")
        End Try

    End Sub

    'Function runs SQL statement - does not log action on failure
    Public Sub RunSQLNoError(ByVal SQL As String, ByVal ProcedureName As String)

        ' Any failure, including an empty connection string, ends in the empty Catch below with no
        ' message box and no log entry.
        Try
            Dim oleDbConnectionObj As New OleDbConnection
            Dim OleDbCommandObj As New OleDbCommand

            oleDbConnectionObj = New OleDbConnection(PublicVars.strPublicConnectionString)
            Using oleDbConnectionObj
                oleDbConnectionObj.Open()

                OleDbCommandObj = New OleDbCommand(SQL, oleDbConnectionObj)
                OleDbCommandObj.ExecuteNonQuery()

                oleDbConnectionObj.Close()
            End Using

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' This helper ignores PublicVars and talks only to the SQL Server named in ConnectionString.
    ''' </summary>
    Public Sub RunOnlineSQL(ByVal SQL As String, ByVal ProcedureName As String, ByVal ConnectionString As String)

        Try
            Dim SqlConnectionObj As New SqlConnection
            Dim SqlCommandObj As New SqlCommand

            SqlConnectionObj = New SqlConnection(ConnectionString)
            Using SqlConnectionObj
                SqlConnectionObj.Open()

                SqlCommandObj = New SqlCommand(SQL, SqlConnectionObj)
                SqlCommandObj.ExecuteNonQuery()

                SqlConnectionObj.Close()
            End Using

        Catch ex As Exception
            LogError(ProcedureName & ": " & ex.Message & " ")
        End Try

    End Sub

End Module
