Imports System.Reflection

''' <summary>
''' Loads and updates the ToolName and Notes of one HandToolsMain row, selected by its ID.
''' </summary>
Public Class DBGetSetHandTools
    ''' <summary>
    ''' Connection string for the database calls
    ''' </summary>
    Private _ConnectionString As String
    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
    Private _ToolName As String
    Public Property ToolName() As String
        Get
            Return _ToolName
        End Get
        Set(ByVal value As String)
            _ToolName = value
        End Set
    End Property
    Private _Notes As String
    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property

    Public Sub New(ByVal classConnectionString As String)
        'Sets the private variable of the connection string to the public connection string
        ConnectionString = classConnectionString
    End Sub
    ''' <summary>
    ''' toolID is matched against the ID column. With no match, ToolName and Notes keep their earlier
    ''' values. Read errors are logged, not thrown.
    ''' </summary>
    Public Sub GetInfo(ByVal toolID As Integer)
        Dim sqlStr As String = "Select * from HandToolsMain where ID=" & toolID
        Try
            Dim sysafenData As GetData = New GetData(ConnectionString)
            Dim myDS As DataSet = New DataSet
            myDS = sysafenData.ReadData(sqlStr)
            'Always assumes only one row - will just load the final one.
            For Each thisRow As DataRow In myDS.Tables(0).Rows
                ' A null column becomes an empty string through the "" concatenation.
                ToolName = "" & thisRow("ToolName")
                Notes = "" & thisRow("Notes")
            Next
        Catch ex As Exception
            Dim myError As New ErrorLogging
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = MethodBase.GetCurrentMethod.Name
            myError.LogError(appName, methodName, ex.Message)
        End Try
    End Sub
    Public Sub WriteData(ByVal iD_1 As Integer, _
             ByVal toolName_1 As String, _
             ByVal notes_1 As String)
        Dim sqlstr As String = "Update HandToolsMain SET "
        sqlstr = sqlstr & "ToolName='" & Replace(toolName_1, "'", "''") & "', "
        ' Quotes are doubled so the text stays inside its literal. This is the last SET item, so
        ' it ends with a space rather than a comma.
        sqlstr = sqlstr & "Notes='" & Replace(notes_1, "'", "''") & "' "

        sqlstr = sqlstr & " where ID=" & iD_1

        Dim sysafenSql As New RunSql(ConnectionString)
        sysafenSql.RunQuery(sqlstr, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

End Class
