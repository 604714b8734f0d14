' Runs one SQL statement that returns no rows against the connection string given at construction,
' either through OLE DB or through SqlClient. Each call opens its own connection, runs the
' statement, and closes the connection in a Finally block, so no connection outlives a call.
' RunQuery and RunOnlineQuery record failures through ErrorLogging with the assembly and method
' name, while RunQueryNoError discards them. None of them rethrows, so a caller cannot tell from
' the call whether the statement ran.
#Region " Imports "

Imports System.Data.SqlClient

#End Region 'End Imports

Public Class RunSql

#Region " Local Fields "

    ''' <summary>
    ''' All three methods share this string, so it must suit whichever provider the caller picks:
    ''' OLE DB for the first two methods and SqlClient for RunOnlineQuery.
    ''' </summary>
    Private ConnectionString As String

#End Region 'End Local Fields

#Region " Constructors " '************************************************************************************************************************************

    Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

#End Region '*************************************************************************************************************************************************

#Region " Methods "

    Public Sub RunQuery(ByVal SQL As String, ByVal ProcedureName As String)

        Try
            Dim connection As New OleDb.OleDbConnection
            Dim mycommand As New OleDb.OleDbCommand

            connection = New OleDb.OleDbConnection(ConnectionString)
            ' The inner Try makes Close run even when Open or ExecuteNonQuery throws; the
            ' exception then still reaches the outer Catch.
            Try
                connection.Open()

                mycommand = New OleDb.OleDbCommand(SQL, connection)
                mycommand.ExecuteNonQuery()

            Finally
                connection.Close()
            End Try

        Catch ex As Exception
            Dim errorLog As New ErrorLogging
            Dim iAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            Dim iName As System.Reflection.AssemblyName = iAssembly.GetName()
            Dim assemblyName As String = iName.Name
            ' This runs inside this method's own Catch, so the logged method name is RunQuery
            ' itself.
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            errorLog.LogError(assemblyName, methodName, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as RunQuery, but any exception, including a bad connection string or
    ''' a failed statement, is dropped without a trace.
    ''' </summary>
    Public Sub RunQueryNoError(ByVal SQL As String, ByVal ProcedureName As String)

        Try
            Dim connection As New OleDb.OleDbConnection
            Dim mycommand As New OleDb.OleDbCommand

            connection = New OleDb.OleDbConnection(ConnectionString)
            Try
                connection.Open()

                mycommand = New OleDb.OleDbCommand(SQL, connection)
                mycommand.ExecuteNonQuery()

            Finally
                connection.Close()
            End Try

        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same flow as RunQuery through SqlClient, and logs failures the same way.
    ''' </summary>
    Public Sub RunOnlineQuery(ByVal SQL As String, ByVal ProcedureName As String)

        Try
            Dim connection As New SqlConnection
            Dim mycommand As New SqlCommand

            connection = New SqlClient.SqlConnection(ConnectionString)
            Try
                connection.Open()

                mycommand = New SqlCommand(SQL, connection)
                mycommand.ExecuteNonQuery()
            Finally
                connection.Close()
            End Try

        Catch ex As Exception
            Dim errorLog As New ErrorLogging
            Dim iAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            Dim iName As System.Reflection.AssemblyName = iAssembly.GetName()
            Dim assemblyName As String = iName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            errorLog.LogError(assemblyName, methodName, ex.Message)
        End Try

    End Sub

#End Region

End Class
