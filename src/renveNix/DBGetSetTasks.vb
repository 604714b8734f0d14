' Holds one task row from TasksMain in properties, filled by GetInfo and written back with
' WriteData. WriteData takes every value as a parameter and does not read the properties, so a
' caller that edits the properties must pass them back explicitly. Both methods identify the row
' by its integer ID. The constructor only stores the connection string.
Imports System.Reflection

Public Class DBGetSetTasks
    ''' <summary>
    ''' Set once by the constructor and passed to every GetData and RunSql created here.
    ''' </summary>
    Private _ConnectionString As String
    Private Property ConnectionString() As String
        Get
            Return Me._ConnectionString
        End Get
        Set(ByVal value As String)
            Me._ConnectionString = value
        End Set
    End Property
    Private _TaskName As String
    Public Property TaskName() As String
        Get
            Return Me._TaskName
        End Get
        Set(ByVal value As String)
            Me._TaskName = value
        End Set
    End Property
    Private _TaskType As Integer
    Public Property TaskType() As Integer
        Get
            Return Me._TaskType
        End Get
        Set(ByVal value As Integer)
            Me._TaskType = value
        End Set
    End Property
    Private _RefID As Integer
    Public Property RefID() As Integer
        Get
            Return Me._RefID
        End Get
        Set(ByVal value As Integer)
            Me._RefID = value
        End Set
    End Property
    Private _StartDate As Date
    Public Property StartDate() As Date
        Get
            Return Me._StartDate
        End Get
        Set(ByVal value As Date)
            Me._StartDate = value
        End Set
    End Property
    Private _CompletionDate As Date
    Public Property CompletionDate() As Date
        Get
            Return Me._CompletionDate
        End Get
        Set(ByVal value As Date)
            Me._CompletionDate = value
        End Set
    End Property
    Private _Complete As Boolean
    Public Property Complete() As Boolean
        Get
            Return Me._Complete
        End Get
        Set(ByVal value As Boolean)
            Me._Complete = value
        End Set
    End Property
    Private _ProjectedCost As Double
    Public Property ProjectedCost() As Double
        Get
            Return Me._ProjectedCost
        End Get
        Set(ByVal value As Double)
            Me._ProjectedCost = value
        End Set
    End Property
    Private _ProjectedLaborTime As Double
    Public Property ProjectedLaborTime() As Double
        Get
            Return Me._ProjectedLaborTime
        End Get
        Set(ByVal value As Double)
            Me._ProjectedLaborTime = value
        End Set
    End Property

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' taskID is matched against TasksMain.ID. With no matching row, every property keeps its
    ''' previous value.
    ''' </summary>
    Public Sub GetInfo(ByVal taskID As Integer)
        Dim SQL As String = "Select * from TasksMain where ID=" & taskID

        Try
            Dim myData As New GetData(ConnectionString)
            Dim MyDataset As New DataSet()
            MyDataset = myData.ReadData(SQL)

            For Each ThisRecord As DataRow In MyDataset.Tables(0).Rows
                TaskName = "" & ThisRecord.Item("TaskName")
                ' TaskType and RefID go through Val, so a DBNull or empty value becomes 0 instead
                ' of failing. The dates, Complete and the two Doubles are converted directly, so a
                ' DBNull in any of them throws and leaves that property and every later one
                ' unchanged.
                TaskType = Val("" & ThisRecord.Item("TaskType"))
                RefID = Val("" & ThisRecord.Item("RefID"))
                StartDate = ThisRecord.Item("StartDate")
                CompletionDate = ThisRecord.Item("CompletionDate")
                Complete = ThisRecord.Item("Complete")
                ProjectedCost = ThisRecord.Item("ProjectedCost")
                ProjectedLaborTime = ThisRecord.Item("ProjectedLaborTime")
            Next
        Catch ex As Exception
            ' The error is logged with the assembly name and "GetInfo" and not rethrown, so a
            ' caller sees unchanged properties either way.
            Dim myLogging As New ErrorLogging()
            Dim applicationName = Assembly.GetExecutingAssembly().GetName().Name
            Dim CallingMethod = MethodInfo.GetCurrentMethod().Name
            myLogging.LogError(applicationName, CallingMethod, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Integers and Booleans are concatenated using their current-culture string forms, and
    ''' Doubles and Dates using the invariant culture, so the database has to accept those formats.
    ''' </summary>
    Public Sub WriteData(ByVal iD_1 As Integer, ByVal job_1 As String, ByVal taskType_1 As Integer, ByVal refID_1 As Integer, ByVal startDate_1 As Date, ByVal completeDate_1 As Date, ByVal complete_1 As Boolean, ByVal projectedCost_1 As Double, ByVal projectedLaborTime_1 As Double)
        Dim SQL As String = "Update TasksMain SET "
        ' job_1 fills TaskName; its single quotes are doubled so the text stays inside the
        ' literal.
        SQL &= "TaskName='" & Replace(job_1, "'", "''") & "', "
        SQL &= "TaskType=" & taskType_1 & ", "
        SQL &= "RefID=" & refID_1 & ", "
        ' The fixed pattern yyyy-MM-dd HH:mm:ss gives the same text on every machine whatever its
        ' regional settings, and it drops fractions of a second.
        SQL &= "StartDate='" & startDate_1.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', "
        SQL &= "CompletionDate='" & completeDate_1.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', "
        ' Concatenation writes the Boolean as the word True or False, not as 1 or 0.
        SQL &= "Complete=" & complete_1 & ", "
        ' A Double is written with the invariant culture, so 12.5 stays 12.5 where the comma is
        ' the separator.
        SQL &= "ProjectedCost=" & projectedCost_1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        SQL &= "ProjectedLaborTime=" & projectedLaborTime_1.ToString(System.Globalization.CultureInfo.InvariantCulture) & " "
        ' iD_1 alone picks the row; no other parameter affects which row changes, and an unmatched
        ' ID updates none.
        SQL &= " where ID=" & iD_1

        Dim myRunSQL = New RunSql(ConnectionString)
        ' Unlike GetInfo, WriteData has no Try block, so any exception raised while running the
        ' update reaches the caller.
        myRunSQL.RunQuery(SQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

End Class
