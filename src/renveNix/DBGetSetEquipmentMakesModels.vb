' Reads and updates one row of the EquipmentMakesModels table, chosen by its ID, using the
' connection string given to the constructor. GetInfoByID copies the row's columns into the Make,
' Model and EquipType properties. WriteData builds an UPDATE from its arguments and runs it
' through RunSql.
Imports System.Data
Imports Tools

Public Class DBGetSetEquipmentMakesModels

    Dim ConnectionString As String
    Private _Make As String
    Public Property Make() As String
        Get
            Return _Make
        End Get
        Set(ByVal Value As String)
            _Make = Value
        End Set
    End Property
    Private _Model As String
    Public Property Model() As String
        Get
            Return _Model
        End Get
        Set(ByVal Value As String)
            _Model = Value
        End Set
    End Property
    Private _EquipType As String
    Public Property EquipType() As String
        Get
            Return _EquipType
        End Get
        Set(ByVal Value As String)
            _EquipType = Value
        End Set
    End Property
    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub
    ''' <summary>
    ''' Each returned row overwrites the three properties, so the last row wins. With no rows they
    ''' keep their earlier values. Joining "" with a column value turns a null into an empty string.
    ''' A failed read is logged rather than thrown, so callers cannot tell it apart from an empty
    ''' result.
    ''' </summary>
    Public Sub GetInfoByID(ByVal makeModelID As Integer)
        Dim SQL As String = "Select * from EquipmentMakesModels where ID=" & makeModelID
        Try
            Dim objData As New Data.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objData.ReadData(SQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                Make = "" & dr("Make")
                Model = "" & dr("Model")
                EquipType = "" & dr("EquipType")
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim currentAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim currentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(currentAssembly, currentMethod, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Each single quote in the text values is doubled so it stays inside its SQL literal.
    ''' EquipType is taken as an Integer and written unquoted, although the property that reads it
    ''' back is a String. Nothing here catches exceptions from RunQuery.
    ''' </summary>
    Public Sub WriteData(ByVal dbID As Integer, ByVal make_1 As String, ByVal model_1 As String, ByVal equipType_1 As Integer)
        Dim SQL As String = "Update EquipmentMakesModels SET "
        SQL &= "Make=" & "'" & Replace(make_1, "'", "''") & "', "
        SQL &= "Model=" & "'" & Replace(model_1, "'", "''") & "', "
        SQL &= "EquipType=" & equipType_1 & " "
        SQL &= "where ID=" & dbID
        Dim obj As New RunSql(ConnectionString)
        obj.RunQuery(SQL, Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
End Class
