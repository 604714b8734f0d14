Option Strict On
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.OleDb

Public Class GetData
    ''' <summary>
    ''' Holds the connection string given at construction; each query opens its own connection from
    ''' it and releases that connection when the query ends.
    ''' </summary>
    Private strConnectionString As String

    Public Sub New(ByVal ConnectionString As String)
        strConnectionString = ConnectionString
    End Sub
    '**************************************************************
    Public Function ReadData(ByVal SQL As String) As DataSet
        Dim ds As New DataSet
        Dim intReturn As Int32 = 0
        Try
            ds = GetDataSet(SQL)
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function
    '--------------------------------------------------------
    Public Function WriteData(ByVal SQL As String) As DataSet
        Dim ds As New DataSet
        Dim intReturn As Int32 = 0
        Try
            ' WriteData runs the same Fill path as ReadData, so a statement that returns no result
            ' set gives back a DataSet with no tables.
            ds = GetDataSet(SQL)
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function
    '############################################################
    '##  GENERAL DATABASE FUNCTIONS
    '############################################################
    Public Function GetDataSet(ByVal SQL As String) As DataSet
        Dim ds As New DataSet
        ' Get_oledb_Connection hands back an already open connection, and the Using block disposes
        ' it even when Fill throws.
        Using Sql_Connection As System.Data.OleDb.OleDbConnection = Get_oledb_Connection()
            Try
                Dim Sql_Command As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
                Dim Sql_Data_Adapter As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter

                Sql_Command = New System.Data.OleDb.OleDbCommand(SQL, Sql_Connection)
                Sql_Data_Adapter.SelectCommand = Sql_Command
                ' Fill adds one table per result set, so the first result set is Tables(0). It
                ' leaves the open connection open.
                Sql_Data_Adapter.Fill(ds)
            Catch ex As Exception
                ' A bare Throw rethrows with the original stack trace kept.
                Throw
            Finally
                If Sql_Connection.State = ConnectionState.Open Then Sql_Connection.Close()
            End Try
        End Using
        Return ds
    End Function
    '--------------------------------------------------------
    Private Function Get_oledb_Connection() As System.Data.OleDb.OleDbConnection
        Dim Sql_Connection As New System.Data.OleDb.OleDbConnection(strConnectionString)

        Try
            ' Opening here makes connection failures surface before any command is built. On
            ' failure the connection is disposed before the rethrow.
            Sql_Connection.Open()
        Catch ex As Exception
            Sql_Connection.Dispose()
            Throw
        End Try

        Return Sql_Connection
    End Function
    '--------------------------------------------------------
    Private Function Get_oledb_Command(ByVal str_Sproc_Name As String, ByRef Sql_Connection As System.Data.OleDb.OleDbConnection, ByVal ParamArray object_Params() As Object) As System.Data.OleDb.OleDbCommand
        Dim int_Loop As Integer
        Dim Sql_Command As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand(str_Sproc_Name, Sql_Connection)

        ' With StoredProcedure, the command text is taken as the procedure's name.
        Sql_Command.CommandType = CommandType.StoredProcedure

        ' Parameters come as name/value pairs, so an odd count cannot pair up. For example,
        ' ("@ID", 5, "@Name") has length 3 and throws.
        If object_Params.Length Mod 2 <> 0 Then
            Throw New Exception(String.Format("Incorrect number of parameters passed: {0}", object_Params.Length))
        End If

        For int_Loop = 0 To object_Params.Length - 1 Step 2
            ' Each even index gives the name through ToString, and the next index gives its value.
            ' OleDb binds parameters by position, so the pairs must follow the procedure's
            ' parameter order.
            Sql_Command.Parameters.AddWithValue(object_Params(int_Loop).ToString, object_Params(int_Loop + 1))
        Next

        Return Sql_Command
    End Function
    '--------------------------------------------------------
    Private Sub Handle_Exception(ByVal ex As Exception)
    End Sub
End Class
