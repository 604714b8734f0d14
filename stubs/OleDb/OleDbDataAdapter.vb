' Part of the Access database stand-in (see OleDbConnection.vb): the data adapter fills DataSets and
' DataTables from an OleDbCommand; the command builder gives it the INSERT, UPDATE and DELETE commands
' for DataAdapter.Update, built by System.Data.Common from the select command's columns.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Friend Class OleDbDataAdapter
        Inherits DbDataAdapter

        Friend Builder As OleDbCommandBuilder

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            SelectCommand = New OleDbCommand(sql, connection)
        End Sub

        Public Sub New(ByVal sql As String, ByVal connectionString As String)
            SelectCommand = New OleDbCommand(sql, New OleDbConnection(connectionString))
        End Sub

        Protected Overrides Sub OnRowUpdating(ByVal value As RowUpdatingEventArgs)
            If Builder IsNot Nothing Then Builder.BuildCommand(value)
        End Sub
    End Class

    Friend Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            QuotePrefix = "["
            QuoteSuffix = "]"
            DataAdapter = adapter
        End Sub

        Friend Sub BuildCommand(ByVal value As RowUpdatingEventArgs)
            RowUpdatingHandler(value)
        End Sub

        Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As DbDataAdapter)
            CType(adapter, OleDbDataAdapter).Builder = If(adapter Is DataAdapter, Nothing, Me)
        End Sub

        ''' <summary>
        ''' The empty body leaves each parameter as DbCommandBuilder made it, with no type set from
        ''' the schema row; the real OleDbCommandBuilder sets the parameter's OleDbType, precision
        ''' and scale there.
        ''' </summary>
        Protected Overrides Sub ApplyParameterInfo(ByVal parameter As DbParameter, ByVal row As DataRow, ByVal statementType As StatementType, ByVal whereClause As Boolean)
        End Sub

        Protected Overrides Function GetParameterName(ByVal parameterOrdinal As Integer) As String
            Return "@p" & parameterOrdinal
        End Function

        Protected Overrides Function GetParameterName(ByVal parameterName As String) As String
            Return "@" & parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(ByVal parameterOrdinal As Integer) As String
            Return "?"
        End Function
    End Class

End Namespace
