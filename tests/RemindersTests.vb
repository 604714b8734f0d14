Imports Xunit

''' <summary>
''' Reminders: general reminders (frmMain, frmModGeneral), the due-reminder popup as RemindersProcs opens it,
''' and maintenance intervals as 018's customer's-equipment screen opens frmAddMaintenance.
''' </summary>
Public Class RemindersTests

    ''' <summary>
    ''' Takes the connection string as an argument because each test here makes its own database
    ''' instead of sharing a field.
    ''' </summary>
    Private Shared Function Rows(ByVal cs As String, ByVal sql As String) As DataRow()
        Return New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows.Cast(Of DataRow)().ToArray()
    End Function

    Private Shared Function Listed(ByVal list As Form) As String()
        ' Reads the Subject column of each listed reminder and skips the grid's blank new-entry
        ' row.
        Return UI.Ctl(Of DataGridView)(list, "DataGridView1").Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("Subject").Value)).ToArray()
    End Function

    ''' <summary>Clicks the grid's first row, as the user picks a reminder.</summary>
    Private Shared Sub ClickFirstRow(ByVal owner As Form)
        Dim grid = UI.Ctl(Of DataGridView)(owner, "DataGridView1")
        UI.ClickCell(grid, 1, 0)
    End Sub

    ''' <summary>Fills frmModGeneral and saves it.</summary>
    Private Shared Function Fill(ByVal subject As String, ByVal detail As String, ByVal due As Date) As Action(Of Form)
        ' Returns the steps as a callback for UI.Click to run on the editor that btnAdd or btnEdit
        ' opens. The same value goes into both the date picker and the time picker.
        Return Sub(editor)
                   UI.SetText(editor, "txtSubject", subject)
                   UI.SetText(editor, "txtDetail", detail)
                   UI.Ctl(Of DateTimePicker)(editor, "dtDateToRemind").Value = due
                   UI.Ctl(Of DateTimePicker)(editor, "dtTimeToRemind").Value = due
                   UI.Click(editor, "btnSaveAndClose")
               End Sub
    End Function

    <Fact>
    Public Sub AddedReminderIsListedForItsLoginFoundAndDeleted()
        Dim cs = TestDb.NewDatabase("ss")
        Dim list As New Reminders.frmMain(cs, "ss", "admin")
        UI.Open(list)
        UI.Click(list, "btnAdd", Fill("Order towels", "Ten boxes", Date.Today.AddDays(3)))
        UI.Click(list, "btnAdd", Fill("Call supplier", "About dye", Date.Today.AddDays(4)))
        ' "Call supplier" is listed first even though it was added second and is due later.
        Assert.Equal({"Call supplier", "Order towels"}, Listed(list))
        ' Each saved reminder records the login of the list that created it.
        Assert.Equal({"admin", "admin"}, Rows(cs, "select LoginID from RemindersMain").Select(Function(r) CStr(r(0))))

        ' The partial text "towel" is enough to find "Order towels".
        UI.SetText(list, "cmbFind", "towel")
        UI.Click(list, "btnFind")
        Assert.Equal({"Order towels"}, Listed(list))
        ClickFirstRow(list)
        UI.Click(list, "btnDelete")
        ' The delete removes the chosen reminder from RemindersMain, not only from the grid.
        Assert.Equal({"Call supplier"}, Rows(cs, "select Subject from RemindersMain").Select(Function(r) CStr(r(0))))
        list.Close()

        Dim other As New Reminders.frmMain(cs, "ss", "jane")
        UI.Open(other)
        ' A list opened under the login "jane" shows none of admin's reminders.
        Assert.Empty(Listed(other))
        other.Close()
    End Sub

    <Fact>
    Public Sub EditShowsTheStoredReminderAndSavesTheChange()
        Dim cs = TestDb.NewDatabase("ss")
        Dim list As New Reminders.frmMain(cs, "ss", "admin")
        UI.Open(list)
        UI.Click(list, "btnAdd", Fill("Order towels", "Ten boxes", New Date(2030, 5, 6, 14, 30, 0)))
        ClickFirstRow(list)
        UI.Click(list, "btnEdit", Sub(editor)
                                      Assert.Equal("Ten boxes", UI.Ctl(Of TextBox)(editor, "txtDetail").Text)
                                      ' The editor loads the stored date into the date picker.
                                      ' Only the date part is compared.
                                      Assert.Equal(New Date(2030, 5, 6), UI.Ctl(Of DateTimePicker)(editor, "dtDateToRemind").Value.Date)
                                      UI.SetText(editor, "txtDetail", "Twelve boxes")
                                      UI.Click(editor, "btnSaveAndClose")
                                  End Sub)
        Dim row = Rows(cs, "select Subject, Detail, DateTimeToRemind from RemindersMain").Single()
        Assert.Equal("Twelve boxes", row("Detail"))
        ' The stored DateTimeToRemind keeps 14:30 even though only the detail was changed. The
        ' time comes from the time picker and the date from the date picker.
        Assert.Equal(New Date(2030, 5, 6, 14, 30, 0), CDate(row("DateTimeToRemind")))
        ' The subject was left as it was, so the list still shows the same single reminder.
        Assert.Equal({"Order towels"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub PopupShowsDueRemindersWithTheirDetailAndDismissesOne()
        Dim cs = TestDb.NewDatabase("ss")
        Dim list As New Reminders.frmMain(cs, "ss", "admin")
        UI.Open(list)
        ' One reminder is due yesterday and the other a week from now, so only the first should be
        ' in the popup.
        UI.Click(list, "btnAdd", Fill("Call Mrs Lee", "About Friday", Date.Now.AddDays(-1)))
        UI.Click(list, "btnAdd", Fill("Not yet", "Next week", Date.Now.AddDays(7)))
        list.Close()

        Dim shown As String() = Nothing
        ' Runs CheckReminders for admin and hands each form it opens to the next handler in the
        ' array. Here there is one handler, for the popup.
        UI.Run(Sub() Call New renveNix.RemindersProcs(cs).CheckReminders("admin", "ss"),
               {Sub(popup)
                    shown = Listed(popup)
                    ClickFirstRow(popup)
                    Assert.Equal("About Friday", UI.Ctl(Of TextBox)(popup, "txtDetail").Text)
                    UI.Click(popup, "btnDismiss")
                    ' After the dismiss, the popup's list is empty because the only due reminder
                    ' is gone from it.
                    Assert.Empty(Listed(popup))
                    UI.Click(popup, "btnClose")
                End Sub})
        Assert.Equal({"Call Mrs Lee"}, shown)
        ' Sorted by subject, "Call Mrs Lee" comes before "Not yet", so only the dismissed reminder
        ' is flagged True.
        Assert.Equal({True, False}, Rows(cs, "select Dismissed from RemindersMain order by Subject").Select(Function(r) CBool(r(0))))
    End Sub

    ''' <summary>A customer's vehicle at 42000 miles and one service (ItemType 10).</summary>
    Private Shared Function SeedVehicleAndService(ByVal cs As String, ByRef equipmentID As Integer) As Integer
        Dim common As New renveNix.DBGetSetCommon(cs)
        equipmentID = common.GetMainID("EquipmentMain", "EquipmentName", "truck")
        ' Sets the vehicle's current mileage to 42000, the base for the mileage interval test.
        Call New renveNix.DBGetSetEquipment(cs).WriteCurrentRunTime(42000, equipmentID)
        Dim serviceID As Integer = common.GetMainID("ItemsMain", "ItemName", "seed")
        ' Writes the service with 10 as its first argument, which the mileage test later reads
        ' back as MaintType.
        Call New renveNix.DBGetSetItems(cs).WriteLaborItem(10, serviceID, "", "", "", "Oil change", 0, 0, False, False, 0, 0, "")
        Return serviceID
    End Function

    Private Shared Sub SaveInterval(ByVal cs As String, ByVal equipmentID As Integer, ByVal fill As Action(Of Form))
        Dim form As New Reminders.frmAddMaintenance(cs, 0, equipmentID, "se")
        UI.Open(form)
        fill(form)
        UI.Click(form, "btnSaveAndClose")
        ' A refused save leaves the form open, so it is closed here. A form already disposed by a
        ' successful save is left alone.
        If Not form.IsDisposed Then form.Close()
    End Sub

    <Fact>
    Public Sub MileageIntervalIsWrittenFromTheVehiclesCurrentMileage()
        Dim cs = TestDb.NewDatabase("se")
        Dim equipmentID As Integer
        Dim serviceID = SeedVehicleAndService(cs, equipmentID)
        SaveInterval(cs, equipmentID, Sub(form)
                                          UI.Ctl(Of ComboBox)(form, "cmbService").SelectedIndex = 0
                                          UI.SetText(form, "txtMileageInterval", "5000")
                                      End Sub)
        Dim row = Rows(cs, "select * from EquipmentMaintenance").Single()
        ' The next mileage is the current 42000 plus the 5000 interval, which gives 47000.
        Assert.Equal({serviceID, equipmentID, 10, 5000, 42000, 47000}, {"ServiceID", "EquipmentID", "MaintType", "RunTimeInterval", "LastRunTimeIn", "NextRunTimeIn"}.Select(Function(c) CInt(row(c))))

        ' A service already scheduled is not offered again.
        Dim again As New Reminders.frmAddMaintenance(cs, 0, equipmentID, "se")
        UI.Open(again)
        ' The only service is already scheduled for this vehicle, so the service list is empty.
        Assert.Empty(UI.Ctl(Of ComboBox)(again, "cmbService").Items)
        again.Close()
        ' It is still offered for another vehicle.
        Dim other As New Reminders.frmAddMaintenance(cs, 0, equipmentID + 1, "se")
        UI.Open(other)
        ' A different equipment ID has nothing scheduled, so the one service is offered again.
        Assert.Single(UI.Ctl(Of ComboBox)(other, "cmbService").Items)
        other.Close()
    End Sub

    <Fact>
    Public Sub MonthsIntervalIsDueThatManyMonthsFromToday()
        Dim cs = TestDb.NewDatabase("se")
        Dim equipmentID As Integer
        SeedVehicleAndService(cs, equipmentID)
        SaveInterval(cs, equipmentID, Sub(form)
                                          UI.Ctl(Of RadioButton)(form, "optMonthsMaintenance").Checked = True
                                          UI.Ctl(Of ComboBox)(form, "cmbService").SelectedIndex = 0
                                          ' The months interval is set as the combo box's text
                                          ' rather than by choosing an item.
                                          UI.SetText(form, "cmbMonthsInterval", "6")
                                      End Sub)
        Dim row = Rows(cs, "select * from EquipmentMaintenance").Single()
        ' Choosing the months option stores MaintType 5 instead of the 10 used by the mileage
        ' test.
        Assert.Equal(5, CInt(row("MaintType")))
        Assert.Equal(6, CInt(row("MonthsInterval")))
        Assert.Equal(Date.Today, CDate(row("LastDate")))
        ' The last date is today and the next date is today plus the 6-month interval.
        Assert.Equal(Date.Today.AddMonths(6), CDate(row("NextDate")))
    End Sub

    <Fact>
    Public Sub IntervalWithoutAServiceIsRefused()
        Dim cs = TestDb.NewDatabase("se")
        Dim equipmentID As Integer
        SeedVehicleAndService(cs, equipmentID)
        UI.Messages.Clear()
        ' No service is chosen, so the save is refused even though a mileage is given.
        SaveInterval(cs, equipmentID, Sub(form) UI.SetText(form, "txtMileageInterval", "5000"))
        Assert.Equal({"Invalid Service."}, UI.Messages)
        ' The refusal writes no row.
        Assert.Empty(Rows(cs, "select * from EquipmentMaintenance"))
    End Sub

    <Fact>
    Public Sub AppointmentReminderByEmailIsHandedToTools()
        Dim cs = TestDb.NewDatabase("ss")
        Dim templates As New Settings.frmApptReminderMessage(cs)
        UI.Open(templates)
        ' <**date**> and <**time**> are the placeholders that get filled from the appointment
        ' pickers.
        UI.SetText(templates, "txtSubject", "Your visit on <**date**>")
        UI.SetText(templates, "txtBody", "See you at <**time**>.")
        UI.Click(templates, "btnSaveAndClose")

        Dim form As New Reminders.frmSchedulingMod(cs, "ss", False, 0, "admin")
        UI.Open(form)
        UI.Ctl(Of DateTimePicker)(form, "dtAppointmentDate").Value = New Date(2030, 5, 6)
        UI.Ctl(Of DateTimePicker)(form, "dtAppointmentTime").Value = New Date(2030, 5, 6, 14, 30, 0)
        UI.Ctl(Of RadioButton)(form, "radEmail").Checked = True
        ' Calls the non-public ReplaceSubjectDetailWildCards by reflection so the placeholders are
        ' filled from the pickers before the send.
        form.GetType().GetMethod("ReplaceSubjectDetailWildCards", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
        ' Tools.exe is not beside the test's folder: the start is refused and logged, the hand-over stays.
        Dim folder = Environment.CurrentDirectory
        Environment.CurrentDirectory = IO.Path.GetTempPath()
        UI.Click(form, "btnSend")
        ' Restores the working folder straight after the click so that code run afterwards uses
        ' the original folder.
        Environment.CurrentDirectory = folder
        form.Close()
        ' The hand-over is a ModuleArguments row keyed by login, naming the form to load and
        ' carrying the subject and body.
        Dim row = Rows(cs, "select LoadForm, Option1, Option2 from ModuleArguments where LoginID='admin'").Single()
        ' The expected text uses ToShortDateString and ToShortTimeString, so it matches whatever
        ' culture the test runs under. The values are compared in the select's column order.
        Assert.Equal({"frmSendEmail", "Your visit on " & New Date(2030, 5, 6).ToShortDateString(), "See you at " & New Date(2030, 5, 6, 14, 30, 0).ToShortTimeString() & "."}, row.ItemArray.Select(Function(v) CStr(v)))
    End Sub

End Class
