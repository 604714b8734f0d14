Imports Xunit

''' <summary>
''' Rules of 002 renveNix that the jobs rest on.
''' </summary>
Public Class RenveNixRulesTests

    ''' <summary>
    ''' The current user's short-date pattern is set month-first before the converter is built. The
    ''' input's day is 14, which can only be a day, so a day/month swap would show in the result.
    ''' The expected value keeps the date as given and drops the time of day.
    ''' </summary>
    <Fact>
    Public Sub MakeUSDateKeepsMonthFirstDateUnderUSShortDatePattern()
        ' The machine's short-date pattern is the one Windows keeps in the registry (README).
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "M/d/yyyy")
        ' The converter is created only after the registry write, so it sees the month-first
        ' pattern when the call runs.
        Dim dates As New renveNix.TranslateDates
        Assert.Equal("12/14/2026", dates.MakeUSDate("12/14/2026 1:05:00 PM"))
    End Sub

    <Fact>
    Public Sub MakeNonUSDatesReadAMonthFirstDateUnderAMonthFirstCulture()
        ' Both the registry pattern and the thread culture are made month-first here, so both date
        ' readings the converter could rely on agree.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "M/d/yyyy")
        ' The thread's culture is saved before it is replaced and is restored in Finally, so a
        ' failing assertion cannot leave en-US on the test thread for later tests.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Dim dates As New renveNix.TranslateDates
            ' The short input, month 3 and day 14, must come back day-first with a month
            ' abbreviation and a midnight time. The long input, month 3 and day 4, must come back
            ' year-first with a zero-padded month and day, and its afternoon time must become
            ' midnight.
            Assert.Equal("14/Mar/2027 00:00:00", dates.MakeNonUSDate("3/14/2027"))
            Assert.Equal("2027/03/04 00:00:00", dates.MakeNonUSDateLongDate("3/4/2027 1:05:00 PM"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub WildCardReplacementFillsEveryWildCard()
        Dim f As New renveNix.FormattingProcs
        ' The seven arguments arrive as date, time, customer, employee, service, phone and email.
        ' That order differs from the order of the markers in the template, so the expected string
        ' also pins which argument fills which marker.
        Dim text As String = f.WildCardReplacement("<**customer**>: <**service**> on <**date**> at <**time**> with <**employee**>, call <**phone**> or <**email**>",
                                                   "1/2/2027", "9:00 AM", "Ann Lee", "Bo", "Cut", "555-0100", "a@b.example")
        Assert.Equal("Ann Lee: Cut on 1/2/2027 at 9:00 AM with Bo, call 555-0100 or a@b.example", text)
    End Sub

    <Fact>
    Public Sub CreateUniqueIDGivesEachAppointmentOfASeriesItsOwnReference()
        ' A recurring series makes one reference per occurrence, all within the same second.
        Dim appointments As New renveNix.ApptProcs("")
        ' Two hundred references are made back to back for the same login, with an empty
        ' connection string, so they fall within one clock second. The test passes only if
        ' Distinct finds no two equal.
        Dim ids As String() = Enumerable.Range(1, 200).Select(Function(i) CStr(appointments.CreateUniqueID("admin"))).ToArray()
        Assert.Equal(ids.Length, ids.Distinct().Count())
    End Sub

    <Fact>
    Public Sub SettingsReadTheEstimateFooterFromItsOwnColumn()
        ' Each test builds its own database, so rows written by other tests cannot change what the
        ' settings read back.
        Dim cs = TestDb.NewDatabase()
        Dim settings As New renveNix.DBGetSetSettings(cs)
        ' The invoice footer is written first with different text. A reader that took the wrong
        ' column would return that text instead of the estimate footer.
        settings.WriteSettingsMainSetting("InvoiceFooter", "Thank you for your business")
        settings.WriteSettingsMainSetting("EstimateFooter", "Good for 30 days")
        ' A second settings object does the reading, so the footer must come from the database and
        ' not from anything the writing instance kept in memory.
        Assert.Equal("Good for 30 days", New renveNix.DBGetSetSettings(cs).EstimateFooter)
    End Sub

    <Fact>
    Public Sub TaskLoadsItsDatesAndTheColumnsAfterThem()
        Dim cs = TestDb.NewDatabase()
        ' The row is inserted with only its name. The test relies on it getting ID 1, so that
        ' WriteData(1, ...) below updates it.
        Call New renveNix.RunSql(cs).RunQuery("insert into TasksMain (TaskName) values ('Paint')", "RenveNixRulesTests")
        Dim task As New renveNix.DBGetSetTasks(cs)
        task.WriteData(1, "Paint", 2, 7, #3/4/2027#, #3/9/2027#, True, 120.5, 6)
        UI.Run(Sub() task.GetInfo(1), {})
        ' Invariant formatting of the dates and the cost makes the expected string hold on a
        ' machine of any culture.
        Dim us = Globalization.CultureInfo.InvariantCulture
        ' Start date, completion date, completion flag, projected cost and labor time are joined
        ' in one string. A misread column shifts or breaks the whole line, not just one field.
        Assert.Equal("3/4/2027 3/9/2027 True 120.5 6", String.Join(" ", task.StartDate.ToString("M/d/yyyy", us), task.CompletionDate.ToString("M/d/yyyy", us), task.Complete, task.ProjectedCost.ToString(us), task.ProjectedLaborTime))
    End Sub

    <Fact>
    Public Sub ServiceInfoTaxesAServiceByItsTaxBoxes()
        Dim cs = TestDb.NewDatabase()
        ' A single tax row with rates 5 and 7 is written; the service below has both tax boxes
        ' set.
        Call New renveNix.TaxProcs(cs).WriteData(0, 1, 0, "GST", "PST", 5, 7)
        Call New renveNix.RunSql(cs).RunQuery("insert into ItemsMain (ItemName, Price, Tax1, Tax2) values ('Brakes', 100, True, True)", "RenveNixRulesTests")
        Dim appointments As New renveNix.ApptProcs(cs)
        ' The service is looked up by its ID as text. Because both boxes are ticked, the two labor
        ' tax fields are expected to carry 5 and 7.
        appointments.GetServiceInfo("1")
        Assert.Equal({5.0, 7.0}, {appointments.CreateOrderLaborTax1, appointments.CreateOrderLaborTax2})
    End Sub

    <Fact>
    Public Sub GetTotalsAddsThePricesOfTheAppointmentsServices()
        Dim cs = TestDb.NewDatabase()
        Dim sql As New renveNix.RunSql(cs)
        sql.RunQuery("insert into ItemsMain (ItemName, Price) values ('Cut', 30)", "RenveNixRulesTests")
        sql.RunQuery("insert into ItemsMain (ItemName, Price) values ('Color', 45.5)", "RenveNixRulesTests")
        ' The appointment refers to both items by their IDs, 1 and 2. Summing their Price column
        ' gives 30 + 45.5 = 75.5.
        sql.RunQuery("insert into AppointmentsMain (RefID, Service1ID, Service2ID) values ('R1', 1, 2)", "RenveNixRulesTests")
        Assert.Equal(75.5, New renveNix.ApptProcs(cs).GetTotals("R1", "Price"))
    End Sub

    <Fact>
    Public Sub ItemValidationRefusesACodeOrNameInUse()
        Dim cs = TestDb.NewDatabase()
        Call New renveNix.RunSql(cs).RunQuery("insert into ItemsMain (ItemCode, ItemName) values ('BR-1', 'Brakes')", "RenveNixRulesTests")
        Dim passed As Boolean = True
        Dim items As New renveNix.ItemsProcs(cs)
        ' Or, unlike OrElse, runs both checks. passed ends False only when both the code check and
        ' the name check refuse. Its True start makes the test fail if the lambda never runs.
        UI.Run(Sub() passed = items.PassItemNameCodeValidation(False, "BR-1") Or items.PassItemNameCodeValidation(True, "Brakes"), {})
        Assert.False(passed)
    End Sub

    <Fact>
    Public Sub JobPackPartsGoBackToStockByTheirItemCode()
        Dim cs = TestDb.NewDatabase()
        Dim sql As New renveNix.RunSql(cs)
        ' The part starts with 4 on hand at location 1, and the job pack holds 2 of it.
        sql.RunQuery("insert into ItemsMain (ItemCode, ItemName, ItemType, Loc1QtyOnHand) values ('OF-1', 'Oil filter', 5, 4)", "RenveNixRulesTests")
        sql.RunQuery("insert into JobPacksMain (JobPackCode, JobPackName) values ('JP-1', 'Oil change')", "RenveNixRulesTests")
        sql.RunQuery("insert into JobPacksContents (JobPackMainID, ItemType, ItemID, Quantity) values (1, 5, 1, 2)", "RenveNixRulesTests")
        Dim inventory As New renveNix.InventoryProcs(cs)
        ' Removing the pack leaves 4 - 2 = 2 at location 1. Adding it back must restore 4, which
        ' shows the lines are matched to stock by item code.
        inventory.RemoveLineItemFromInventoryJobPack1("JP-1")
        Assert.Equal(2, inventory.GetLocationPartQty("OF-1", 1))
        inventory.AddPartBackToInventoryJobPacks1("JP-1")
        Assert.Equal(4, inventory.GetLocationPartQty("OF-1", 1))
    End Sub

    <Fact>
    Public Sub DailyTotalsSumTwoClockInsOfOneDayIntoOneRow()
        Dim cs = TestDb.NewDatabase()
        Dim sql As New renveNix.RunSql(cs)
        ' The scratch table's name ends with the login passed as the last argument of
        ' PopulateRptDailyTempTable. The test creates that table itself before filling it.
        sql.RunQuery("create table tmpRptDailyTotalsadmin ([ID] AUTOINCREMENT PRIMARY KEY, [Employee] varchar(75), [EmployeeID] int, [WorkDate] datetime, [TotalMinutes] double)", "RenveNixRulesTests")
        ' The two clock-ins on one day last 2 h 00 and 1 h 30, which is 120 + 90 = 210 minutes.
        ' The test expects them as a single row.
        sql.RunQuery("insert into TimeTransactions (EmployeeID, TimeIn, TimeOut, Hours, Minutes) values (1, #3/4/2027 9:00:00 AM#, #3/4/2027 11:00:00 AM#, 2, 0)", "RenveNixRulesTests")
        sql.RunQuery("insert into TimeTransactions (EmployeeID, TimeIn, TimeOut, Hours, Minutes) values (1, #3/4/2027 1:00:00 PM#, #3/4/2027 2:30:00 PM#, 1, 30)", "RenveNixRulesTests")
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Call New renveNix.TimeClockProcs(cs).PopulateRptDailyTempTable(1, #3/4/2027#, #3/4/2027#, "admin")
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Dim rows = New renveNix.GetData(cs).ReadData("select WorkDate, TotalMinutes from tmpRptDailyTotalsadmin").Tables(0).Rows
        ' Rows are joined with ";", so a second row would appear as an extra segment. The one
        ' expected entry therefore also checks that the day produced exactly one row.
        Assert.Equal("3/4/2027 210", String.Join(";", rows.Cast(Of Data.DataRow).Select(Function(r) CDate(r("WorkDate")).ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture) & " " & r("TotalMinutes"))))
    End Sub

End Class
