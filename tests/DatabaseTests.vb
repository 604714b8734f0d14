Imports Xunit

''' <summary>
''' The Access database as the program's own data classes use it (002's GetData, RunSql and DBGetSet*), on
''' a new database made by 001's schema steps. Each test fails when the SQL they send is not run as Access
''' runs it; a SQL error shows in a message box (ErrorLogging), which UI.Run answers and keeps.
''' </summary>
Public Class DatabaseTests

    Private Shared Function MessagesOf(ByVal work As Action) As List(Of String)
        Dim before As Integer = UI.Messages.Count
        UI.Run(work, {})
        Return UI.Messages.Skip(before).ToList()
    End Function

    <Fact>
    Public Sub NewRowsGetTheirIDsAndAreCountedAndBlankOnesDeleted()
        Dim common As New renveNix.DBGetSetCommon(TestDb.NewDatabase())
        ' An AutoNumber comes back as an Integer (Access's Long).
        Assert.Equal(Of Object)(1, common.GetMainID("CustomersMain", "FullName", "ann"))
        Assert.Equal(Of Object)(2, common.GetMainID("CustomersMain", "FullName", "o'neil"))
        Assert.Equal(2, common.GetRecordCount("select ID from CustomersMain"))
        common.DeleteBlankRecords("CustomersMain", "FullName", "o'neil")
        Assert.Equal(1, common.GetRecordCount("select ID from CustomersMain where FullName='*ANN'"))
    End Sub

    <Fact>
    Public Sub SettingWrittenIsReadBack()
        Dim common As New renveNix.DBGetSetCommon(TestDb.NewDatabase())
        common.WriteTextSetting("SettingsMain", "BusinessName", "Ann's #1 Salon?")
        Assert.Equal("Ann's #1 Salon?", common.GetStringSetting("SettingsMain", "BusinessName"))
    End Sub

    <Fact>
    Public Sub EmployeeKeepsFractionalCommissionAfterColumnTypeChange()
        Dim cs As String = TestDb.NewDatabase()
        Dim employees As New renveNix.DBGetSetEmployees(cs)
        Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("EmployeesMain", "FullName", "admin")
        Assert.Empty(MessagesOf(Sub() employees.WriteData(id, "Ann", "Lee", "", "", "", "", "", "", "", True, "", "ann", 0.15, 0.1)))
        employees.GetInfoByID(id)
        Assert.Equal(0.15, employees.ServiceCommission)
    End Sub

    <Fact>
    Public Sub AppointmentIsFoundOnItsDayOnly()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "M/d/yyyy")
        Dim cs As String = TestDb.NewDatabase()
        Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("AppointmentsMain", "CustomerName", "admin")
        Dim appointments As New renveNix.ApptProcs(cs)
        Assert.Empty(MessagesOf(Sub() appointments.UpdateApptRecord(False, id, "r1", #12/14/2026#, "10:30 AM", 1, "Ann Lee", 1, "Bo", "255", 30, False, 0, False, False,
                                                                    0, 0, "", 0, "", 0, "", 0, "", 0, "", False, False, False, 0, "", "", True)))
        Dim found As New renveNix.DBGetSetAppointments(cs)
        found.GetInfoByStartDate(#12/15/2026#)
        Assert.Equal(0, found.ID)
        found.GetInfoByStartDate(#12/14/2026#)
        Assert.Equal(id, found.ID)
        Assert.Equal(New TimeSpan(10, 30, 0), found.StartTime.TimeOfDay)
    End Sub

    <Fact>
    Public Sub RemindersAreSelectedByDateRange()
        Dim cs As String = TestDb.NewDatabase()
        Dim common As New renveNix.DBGetSetCommon(cs)
        Dim reminders As New renveNix.DBGetSetReminders(cs)
        For Each day As Integer In {-1, 1}
            Dim id As Integer = common.GetMainID("RemindersMain", "Subject", "admin")
            reminders.WriteData(id, 0, 0, 0, 0, 0, Date.Today.AddDays(day).AddHours(15), "Call", "", False)
        Next
        ' As RemindersProcs.CheckReminders and the reports ask.
        Assert.Equal(1, common.GetRecordCount("select * from RemindersMain where Dismissed=0 and DateTimeToRemind<'" & Date.Now & "'"))
        Assert.Equal(2, common.GetRecordCount("select * from RemindersMain where DateTimeToRemind between #" & Date.Today.AddDays(-1).ToString("M/d/yyyy") & "# and #" & Date.Today.AddDays(2).ToString("M/d/yyyy") & "# order by DateTimeToRemind"))
    End Sub

    <Fact>
    Public Sub InsertedRowIDIsReadBackByIdentity()
        ' An INSERT through RunSql, then SELECT @@IDENTITY through GetData, each on its own connection.
        Dim cs As String = TestDb.NewDatabase()
        Call New renveNix.RunSql(cs).RunQuery("INSERT INTO BaysMain (BayName,Notes)VALUES('Bay 1','')", "")
        Call New renveNix.RunSql(cs).RunQuery("INSERT INTO BaysMain (BayName,Notes)VALUES('Bay 2','')", "")
        Dim ds As DataSet = New renveNix.GetData(cs).ReadData("SELECT @@IDENTITY AS NewID")
        Assert.Equal(2, Convert.ToInt32(ds.Tables(0).Rows(0)("NewID")))
    End Sub

End Class
