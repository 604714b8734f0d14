''' <summary>
''' Reads one JobsMain row into properties and writes a full row back by ID. GetInfo reads through
''' GetData and logs failures through ErrorLogging. WriteData builds an UPDATE of every column and
''' hands it to RunSql with an audit tag naming the class and method. WriteData takes its values as
''' parameters, not from the properties.
''' </summary>
Public Class DBGetSetJobs

#Region "Properties"
    Private Property ConnectionString As String
    Public Property JobName As String
    Public Property JobType As Integer
    Public Property RefID As Integer
    Public Property EquipmentID As Integer
    Public Property StartDate As Date
    Public Property CompletionDate As Date
    Public Property Complete As Boolean
    Public Property ProjectedCost As Double
    Public Property ProjectedLaborTime As Double
#End Region

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    Public Sub GetInfo(jobID As Integer)
        Dim sql As String = "Select * from JobsMain where ID=" & jobID
        Dim ds As DataSet
        Try
            Dim t As New GetData(ConnectionString)
            Dim dr As DataRow
            ds = New DataSet
            ds = t.ReadData(sql)
            For Each dr In ds.Tables(0).Rows
                JobName = "" & dr("JobName")
                JobType = Val("" & dr("JobType"))
                RefID = Val("" & dr("RefID"))
                EquipmentID = Val("" & dr("EquipmentID"))
                ' Unlike the text and integer columns above, these five are assigned directly
                ' without Val, so a DBNull or mismatched value throws. The catch logs it, and the
                ' properties after the failing one keep their earlier values.
                StartDate = dr("StartDate")
                CompletionDate = dr("CompletionDate")
                Complete = dr("Complete")
                ProjectedCost = dr("ProjectedCost")
                ProjectedLaborTime = dr("ProjectedLaborTime")
            Next
        Catch ex As Exception
            Dim loger As New ErrorLogging
            Dim appName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            loger.LogError(appName, methodName, ex.Message)
        End Try
    End Sub
    Public Sub WriteData(iD_1 As Integer, job_1 As String, jobType_1 As Integer, refID_1 As Integer, equipmentID_1 As Integer, startDate_1 As Date, completionDate_1 As Date, complete_1 As Boolean, projectedCost_1 As Double, projectedLaborTime_1 As Double)
        Dim sql As String
        sql = "Update JobsMain SET "
        sql = sql & "JobName='" & Replace(job_1, "'", "''") & "', "
        sql = sql & "JobType=" & jobType_1 & ", "
        sql = sql & "RefID=" & refID_1 & ", "
        sql = sql & "EquipmentID=" & equipmentID_1 & ", "
        ' Dates use a fixed pattern and invariant culture so the literal has the same layout
        ' whatever the machine's regional settings.
        sql = sql & "StartDate='" & startDate_1.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "', "
        sql = sql & "CompletionDate='" & completionDate_1.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "', "
        ' Concatenating a Boolean gives the text True or False.
        sql = sql & "Complete=" & complete_1 & ", "
        ' Invariant culture keeps a dot as the decimal separator, e.g. 1.5 stays 1.5 instead of
        ' 1,5 under a comma culture, which would split the SET list.
        sql = sql & "ProjectedCost=" & projectedCost_1.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sql = sql & "ProjectedLaborTime=" & projectedLaborTime_1.ToString(Globalization.CultureInfo.InvariantCulture) & " "
        sql = sql & " where ID=" & iD_1
        Dim typeName As String = Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name
        Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
        ' The tag reads DBGetSetJobs:WriteData and goes to RunQuery with the statement.
        Dim auditing As String = typeName & ":" & methodName
        ' There is no Try here, so any exception thrown out of RunQuery reaches the caller.
        Dim runIt As New RunSql(ConnectionString)
        runIt.RunQuery(sql, auditing)
    End Sub
End Class
