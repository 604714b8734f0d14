' Base class for data-access helpers that run a SQL text query and return its rows, as a DataSet
' through OleDb or as a DataTable through SqlClient. Each query method opens its own connection
' from the passed connection string, fills the result, closes the connection and rethrows any
' error after passing it to Handle_Exception. The two command builders turn a flat list of
' name/value pairs into stored-procedure parameters.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public MustInherit Class SqlBase

    Dim strPublicDatabaseType As String = "oledb"
    ''' <summary>
    ''' Protected, so only derived classes can create instances; the class keeps no connection, and
    ''' each call receives its connection string as an argument.
    ''' </summary>
    Protected Sub New()

    End Sub

    ''' <summary>
    ''' Uses OleDb. A failed query passes its exception on to the caller, so it cannot be
    ''' mistaken for no rows.
    ''' </summary>
    Public Function GetDataSet(ByVal SQL As String, ByVal ConnectionString As String) As DataSet

        Dim ds As New DataSet

        ' Get_oledb_Connection has already tried to open the connection, and Using disposes it
        ' even when the rethrow below leaves the method.
        Using cn As OleDbConnection = Get_oledb_Connection(ConnectionString)

            Try
                Dim cmd As New OleDbCommand
                Dim da As New OleDbDataAdapter

                cmd = New OleDbCommand(SQL, cn)
                da.SelectCommand = cmd
                ' Fill leaves an already open connection open, hence the explicit close in
                ' Finally; if the earlier Open had failed, Fill opens the closed connection itself
                ' and any error surfaces here.
                da.Fill(ds)
            Catch ex As Exception
                Handle_Exception(ex)
                ' Throw without an argument rethrows the same exception with its original stack
                ' trace.
                Throw
            Finally
                If cn.State = ConnectionState.Open Then cn.Close()
            End Try
        End Using

        Return ds

    End Function

    ''' <summary>
    ''' Uses SqlClient, unlike GetDataSet, so the connection string must suit SQL Server. A failure
    ''' passes its exception on to the caller.
    ''' </summary>
    Public Function GetDataTable(ByVal str_Query As String, ByVal ConnectionString As String) As DataTable

        Dim dt As New DataTable

        Using cn As SqlClient.SqlConnection = Get_SQL_Connection(ConnectionString)

            Try
                Dim cmd As New System.Data.SqlClient.SqlCommand(str_Query, cn)
                cmd.CommandType = CommandType.Text
                Dim sda As New System.Data.SqlClient.SqlDataAdapter(cmd)
                ' Same pattern as GetDataSet: an open connection stays open after Fill, so Finally
                ' closes it.
                sda.Fill(dt)

            Catch ex As Exception
                Handle_Exception(ex)
                Throw
            Finally
                If cn.State = ConnectionState.Open Then cn.Close()
            End Try
        End Using

        Return dt


    End Function
    ''' <summary>
    ''' An Open failure goes to Handle_Exception and the still-closed connection is returned anyway,
    ''' so the error reappears when the caller's Fill opens it again.
    ''' </summary>
    Private Function Get_SQL_Connection(ByVal ConnectionString As String) As System.Data.SqlClient.SqlConnection

        Dim SQL_Connection As New System.Data.SqlClient.SqlConnection(ConnectionString)
        Try
            SQL_Connection.Open()
        Catch ex As Exception
            Handle_Exception(ex)
        End Try

        Return SQL_Connection

    End Function

    Private Function Get_oledb_Connection(ByVal ConnectionString) As OleDbConnection

        Dim oledb_Connection As New OleDbConnection(ConnectionString)
        Try
            oledb_Connection.Open()
        Catch ex As Exception
            Handle_Exception(ex)
        End Try

        Return oledb_Connection

    End Function

    Private Function Get_SQL_Command(ByVal str_Sproc_Name As String, ByRef Sql_Connection As SqlClient.SqlConnection, ByVal ParamArray object_Params() As Object) As SqlClient.SqlCommand

        Dim Sql_Command As New SqlClient.SqlCommand(str_Sproc_Name, Sql_Connection)
        Sql_Command.CommandType = CommandType.StoredProcedure

        ' Arguments come in name/value pairs, e.g. ("@Id", 5, "@Name", "x") adds two parameters;
        ' an odd count such as 3 throws "Incorrect number of parameters passed: 3" before any
        ' parameter is added.
        If object_Params.Length Mod 2 <> 0 Then

            Throw New Exception(String.Format("Incorrect number of parameters passed: {0}", object_Params.Length))
        End If
        Dim i As Integer
        For i = 0 To object_Params.Length - 1 Step 2
            Sql_Command.Parameters.AddWithValue(object_Params(i).ToString, object_Params(i + 1))
        Next

        Return Sql_Command

    End Function
    ''' <summary>
    ''' Builds the same SqlClient stored-procedure command as Get_SQL_Command, under the same
    ''' pairing rule.
    ''' </summary>
    Private Function Get_oledb_Command(ByVal str_Sproc_Name As String, ByRef Sql_Connection As SqlClient.SqlConnection, ByVal ParamArray object_Params() As Object) As SqlClient.SqlCommand

        Dim Sql_Command As New SqlClient.SqlCommand(str_Sproc_Name, Sql_Connection)
        Sql_Command.CommandType = CommandType.StoredProcedure

        If object_Params.Length Mod 2 <> 0 Then

            Throw New Exception(String.Format("Incorrect number of parameters passed: {0}", object_Params.Length))
        End If
        Dim i As Integer
        For i = 0 To object_Params.Length - 1 Step 2
            Sql_Command.Parameters.AddWithValue(object_Params(i).ToString, object_Params(i + 1))
        Next

        Return Sql_Command

    End Function

    ''' <summary>
    ''' Every catch in the class calls this; its body is empty, so only the Throw after it in the
    ''' two query methods lets an error reach the caller.
    ''' </summary>
    Private Sub Handle_Exception(ByVal ex As Exception)

    End Sub

End Class
