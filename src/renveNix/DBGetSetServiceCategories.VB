Public Class DBGetSetServiceCategories
    Private ConnectionString As String

    Public Sub New(ByVal classConnectionString As String)
        Me.ConnectionString = classConnectionString
    End Sub

    Public Property CategoryName() As String
        Get
            Return _CategoryName
        End Get
        Set(ByVal Value As String)
            _CategoryName = Value
        End Set
    End Property
    Private _CategoryName As String

    Public Property Color() As Integer
        Get
            Return _Color
        End Get
        Set(ByVal Value As Integer)
            _Color = Value
        End Set
    End Property
    Private _Color As Integer

    Public Sub GetInfoByID(ByVal categoryID As Integer)

        Dim SQL As String

        SQL = "Select * from ServiceCategoriesMain where ID=" & Convert.ToString(categoryID)
        Try
            Dim MyGetData As New GetData(ConnectionString)
            Dim ScheduleDataset As New DataSet
            Dim MyDataRow As DataRow
            ScheduleDataset = MyGetData.ReadData(SQL)
            For Each MyDataRow In ScheduleDataset.Tables(0).Rows
                CategoryName = "" & MyDataRow.Item("CategoryName")
                Color = Val("" & MyDataRow.Item("Color"))
            Next
        Catch ex As Exception
            Dim xErrorLogging As New ErrorLogging
            Dim ThisProjectName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            xErrorLogging.LogError(ThisProjectName, sProcName, ex.Message.ToString)
        End Try

    End Sub

    Public Sub WriteData(ByVal iD As Integer, ByVal CategoryName As String, ByVal Color As Integer, ByVal connectionString As String)
        Dim SQL As String
        Dim MyRunSql As RunSql

        SQL = "Update ServiceCategoriesMain SET "
        sql = sql & "CategoryName = '" & Replace(CategoryName, "'", "''") & "',"
        SQL = SQL & "Color = " & CStr(Color) & " "
        SQL = SQL & " where ID=" & CStr(iD)
        MyRunSql = New RunSql(connectionString)
        MyRunSql.RunQuery(SQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)

    End Sub

End Class
