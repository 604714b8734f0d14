Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' 007 Scheduling's jobs, from the appointment book frmMainPage1 as 005 constructs it, on a new
''' database holding one employee in the book (Bo Lee), one customer (Ann Ray) and one 30-minute
''' service (Cut, category Hair). The day starts at 8:00 AM in 15-minute slots, so row 4 is 9:00.
''' </summary>
Public Class SchedulingTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test runs against its own
    ''' new database.
    ''' </summary>
    Private ReadOnly cs As String = TestDb.NewDatabase("ss")

    ''' <summary>
    ''' Seeds the data each test starts from. On a fresh database, Bo Lee, Ann Ray, Hair and Cut
    ''' each get ID 1, which the tests use as fixed values.
    ''' </summary>
    Public Sub New()
        Dim sql As New renveNix.RunSql(cs)
        sql.RunQuery("insert into EmployeesMain (FirstName, LastName, FullName, IncludeInApptNotebook, NotebookSortOrder) values ('Bo', 'Lee', 'Bo Lee', True, 1)", "test")
        ' Ann Ray's appointment message is enabled, so booking her shows "No dye". A test that
        ' reopens her booking turns it off first.
        sql.RunQuery("insert into CustomersMain (FirstName, LastName, FullName, EnableCustomerApptMsg, CustomerApptMessage) values ('Ann', 'Ray', 'Ann Ray', True, 'No dye')", "test")
        sql.RunQuery("insert into ServiceCategoriesMain (CategoryName, Color) values ('Hair', -16776961)", "test")
        ' Cut's 30 in EstimatedLaborHours becomes the 30-minute length of an appointment booked
        ' for it.
        sql.RunQuery("insert into ItemsMain (ItemType, ItemCode, ItemName, EstimatedLaborHours, CategoryID) values (10, 'C1', 'Cut', 30, 1)", "test")
        ' These are reached through the UI type rather than an instance, so they are reset before
        ' each test.
        UI.Messages.Clear()
        UI.Answer = String.Empty
    End Sub

    Private Function OpenBook(ByVal day As Date) As Form
        ' dtStartDate is shared and is set before the form is built, so the book opens on that
        ' day. It keeps its value for any form built later.
        Scheduling.frmMainPage1.dtStartDate = day
        Dim page As New Scheduling.frmMainPage1(cs, "ss", "admin", "")
        UI.Open(page)
        ' Unchecked so that a double-click opens the full editor, frmEdit. The simple-appointment
        ' tests check it again and get frmEditSimple instead.
        UI.Ctl(Of CheckBox)(page, "chkSimpleAppointments").Checked = False
        Return page
    End Function

    Private Sub DoubleClickSlot(ByVal page As Form, ByVal row As Integer, ByVal ParamArray onDialogs() As Action(Of Form))
        Dim grid As DataGridView = UI.Ctl(Of DataGridView)(page, "Schedule1")
        ' OnCellDoubleClick is protected, so it is reached by reflection. Column 0 is Bo Lee, the
        ' only employee. The row gives the time, 8:00 plus 15 minutes a row, so row 4 is 9:00 and
        ' row 8 is 10:00. Running it through UI.Run hands the dialogs that open to onDialogs in
        ' order.
        UI.Run(Sub() GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row)}), onDialogs)
    End Sub

    Private Sub CellClick(ByVal grid As DataGridView, ByVal row As Integer)
        ' Clicks the row's first visible cell, because a cell in a hidden column cannot become the
        ' current cell.
        UI.ClickCell(grid, grid.Rows(row).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible).ColumnIndex, row)
    End Sub

    Private Function Count(ByVal grid As DataGridView) As Integer
        ' Counts the bound DataTable's rows rather than the grid's, so the grid's new row never
        ' adds to the count.
        Return CType(grid.DataSource, DataTable).Rows.Count
    End Function

    Private Function Rows(ByVal sql As String) As DataRowCollection
        Return New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows
    End Function

    ''' <summary>Picks the item, answering the message boxes that the pick opens.</summary>
    Private Sub Pick(ByVal owner As Form, ByVal name As String, ByVal index As Integer)
        ' Setting SelectedIndex fires the combo's selection handlers, which is where the message
        ' boxes come from.
        UI.Run(Sub() UI.Ctl(Of ComboBox)(owner, name).SelectedIndex = index, {})
    End Sub

    ''' <summary>Ann Ray for Cut in frmEdit, as a user picks them.</summary>
    Private Sub FillAppointment(ByVal edit As Form)
        Pick(edit, "cmbCustomerName", 0)
        ' Index 1 of the service list is Cut, as the saved Service1Name in the adding test shows.
        Pick(edit, "cmbService1", 1)
    End Sub

    ''' <summary>Types the text into the combo's edit box, as a user does, without picking from its list.</summary>
    Private Sub TypeText(ByVal owner As Form, ByVal name As String, ByVal text As String)
        Dim combo As ComboBox = UI.Ctl(Of ComboBox)(owner, name)
        ' Sets the Text of the ComboBox's inner edit box, found through the non-public field
        ' textbox_ctrl. GetField returns Nothing where ComboBox has no field of that name, and the
        ' test then stops on the Nothing.
        DirectCast(GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(combo), TextBox).Text = text
    End Sub

    <Fact>
    Public Sub BookShowsTheDaysAppointmentsInTheirEmployeesSlots()
        ' GetMainID gives the ID of a new AppointmentsMain row, which UpdateApptRecord then fills
        ' with Ann Ray's Cut with Bo Lee at 9:00 AM on 1 March 2027.
        Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("AppointmentsMain", "Notes", "admin")
        Call New renveNix.ApptProcs(cs).UpdateApptRecord(False, id, "R1", #3/1/2027#, "9:00 AM", 1, "Ann Ray", 1, "Bo Lee", 0, 45, False, 5, False, False, 1, 1, "Cut", 0, "", 0, "", 0, "", 0, "", False, False, False, 0, "", "9:00 AM Ann Ray Cut", False)
        Dim page As Form = OpenBook(#3/1/2027#)
        Dim grid As DataGridView = UI.Ctl(Of DataGridView)(page, "Schedule1")
        Assert.Equal("Bo Lee", grid.Columns(0).HeaderText)
        Assert.Equal("9:00 AM Ann Ray Cut", grid(0, 4).Value)
        ' The booking covers rows 4 to 6 (9:00, 9:15, 9:30), each tagged with its ID, while row 7
        ' (9:45) stays free. This matches the 45 passed as the length: 45 / 15 = 3 slots.
        Assert.Equal(id, CInt(grid(0, 6).Tag))
        Assert.Null(grid(0, 7).Tag)
        ' Moving to 2 March reloads the book, and 9:00 on that day has no booking.
        UI.Ctl(Of DateTimePicker)(page, "dtpDate").Value = #3/2/2027#
        Assert.Null(grid(0, 4).Tag)
        page.Close()
    End Sub

    <Fact>
    Public Sub AddingInAnEmptySlotWritesTheAppointmentAndShowsTheCustomersMessage()
        Dim page As Form = OpenBook(#3/1/2027#)
        DoubleClickSlot(page, 4, Sub(edit)
                                     FillAppointment(edit)
                                     UI.SetText(edit, "txtNotes", "Bring photo")
                                     UI.Click(edit, "btnSaveAndClose")
                                 End Sub)
        Dim appt As DataRow = Rows("select * from AppointmentsMain where CustomerName='Ann Ray'")(0)
        ' StartDate and StartTime are stored separately, and the date plus the time's time of day
        ' must give 9:00 AM, the slot that was double-clicked.
        Assert.Equal(#3/1/2027 9:00:00 AM#, CDate(appt("StartDate")).Add(CDate(appt("StartTime")).TimeOfDay))
        ' Each value is joined to "" to get its text, which also turns a null column into "".
        ' Length 30 comes from Cut.
        Assert.Equal({"1", "Bo Lee", "Cut", "30", "Bring photo", "5"}, {"" & appt("CustomerID"), "" & appt("EmployeeName"), "" & appt("Service1Name"), "" & appt("Length"), "" & appt("Notes"), "" & appt("AppointmentType")})
        ' The customer message is shown because Ann Ray has it enabled.
        Assert.Contains("No dye", UI.Messages)
        ' Row 5 (9:15) lies inside the new 30-minute appointment, so it carries the appointment's
        ' ID.
        Assert.Equal(CInt(appt("ID")), CInt(UI.Ctl(Of DataGridView)(page, "Schedule1")(0, 5).Tag))
        page.Close()
    End Sub

    <Fact>
    Public Sub AddingTakesTheTypedCustomerAndLength()
        Call New renveNix.RunSql(cs).RunQuery("insert into CustomersMain (FirstName, LastName, FullName) values ('Cy', 'Dean', 'Cy Dean')", "test")
        Dim page As Form = OpenBook(#3/1/2027#)
        DoubleClickSlot(page, 4, Sub(edit)
                                     FillAppointment(edit)
                                     ' Ann Ray is picked first, then Cy Dean is typed over her
                                     ' name and 50 over the length. The saved row must follow the
                                     ' typed text: CustomerID 2 is Cy Dean, the second customer,
                                     ' and Length is 50.
                                     TypeText(edit, "cmbCustomerName", "Cy Dean")
                                     TypeText(edit, "cmbDuration", "50")
                                     UI.Click(edit, "btnSaveAndClose")
                                 End Sub)
        Dim appt As DataRow = Rows("select * from AppointmentsMain where CustomerName='Cy Dean'")(0)
        Assert.Equal({"2", "50"}, {"" & appt("CustomerID"), "" & appt("Length")})
        page.Close()
    End Sub

    <Fact>
    Public Sub EditingABookedSlotChangesItsLength()
        Dim page As Form = OpenBook(#3/1/2027#)
        DoubleClickSlot(page, 4, Sub(edit)
                                     FillAppointment(edit)
                                     UI.Click(edit, "btnSaveAndClose")
                                 End Sub)
        ' Turned off so that reopening Ann Ray's appointment shows no message.
        Call New renveNix.RunSql(cs).RunQuery("update CustomersMain set EnableCustomerApptMsg=False", "test")
        ' Row 5 (9:15) falls inside the 9:00 appointment, so the double-click opens that
        ' appointment with its customer already shown.
        DoubleClickSlot(page, 5, Sub(edit)
                                     Assert.Equal("Ann Ray", UI.Ctl(Of ComboBox)(edit, "cmbCustomerName").Text)
                                     UI.SetText(edit, "cmbDuration", "60")
                                     UI.Click(edit, "btnSaveAndClose")
                                 End Sub)
        Assert.Equal(60, CInt(Rows("select Length from AppointmentsMain where CustomerName='Ann Ray'")(0)("Length")))
        ' 60 minutes from 9:00 reaches 9:45, so row 7, free while the length was 30, is now
        ' covered.
        Assert.NotNull(UI.Ctl(Of DataGridView)(page, "Schedule1")(0, 7).Tag)
        page.Close()
    End Sub

    <Fact>
    Public Sub SimpleAppointmentsAddWithCustomerDurationAndNotes()
        Dim page As Form = OpenBook(#3/1/2027#)
        UI.Ctl(Of CheckBox)(page, "chkSimpleAppointments").Checked = True
        Try
            ' Row 0 is the 8:00 slot.
            DoubleClickSlot(page, 0, Sub(edit)
                                         Assert.IsType(Of Scheduling.frmEditSimple)(edit)
                                         Pick(edit, "cmbCustomerName", 0)
                                         UI.SetText(edit, "txtNotes", "Walk-in")
                                         UI.Click(edit, "btnSaveAndClose")
                                     End Sub)
        Finally
            ' Reset in Finally so the box is unchecked again even if an assertion inside the
            ' dialog fails.
            UI.Ctl(Of CheckBox)(page, "chkSimpleAppointments").Checked = False
        End Try
        Dim appt As DataRow = Rows("select * from AppointmentsMain where CustomerName='Ann Ray'")(0)
        ' With no service picked, the length is 15 (one slot), and the row is marked as a simple
        ' appointment.
        Assert.Equal({"15", "Walk-in", "True"}, {"" & appt("Length"), "" & appt("Notes"), "" & CBool(appt("SimpleAppointment"))})
        page.Close()
    End Sub

    <Fact>
    Public Sub SimpleAppointmentsEditKeepsTheServices()
        Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("AppointmentsMain", "Notes", "admin")
        Call New renveNix.ApptProcs(cs).UpdateApptRecord(False, id, "R1", #3/1/2027#, "9:00 AM", 1, "Ann Ray", 1, "Bo Lee", 0, 45, False, 5, False, False, 1, 1, "Cut", 0, "", 0, "", 0, "", 0, "", False, False, False, 0, "", "9:00 AM Ann Ray Cut", False)
        Dim page As Form = OpenBook(#3/1/2027#)
        UI.Ctl(Of CheckBox)(page, "chkSimpleAppointments").Checked = True
        Try
            ' The simple editor opens on the existing 9:00 booking, and only its length is
            ' changed.
            DoubleClickSlot(page, 4, Sub(edit)
                                         UI.SetText(edit, "cmbDuration", "60")
                                         UI.Click(edit, "btnSaveAndClose")
                                     End Sub)
        Finally
            UI.Ctl(Of CheckBox)(page, "chkSimpleAppointments").Checked = False
        End Try
        Dim appt As DataRow = Rows("select * from AppointmentsMain")(0)
        ' Saving from the simple editor must leave Service1ID 1 and its name Cut in place.
        Assert.Equal({"60", "1", "Cut"}, {"" & appt("Length"), "" & appt("Service1ID"), "" & appt("Service1Name")})
        page.Close()
    End Sub

    <Fact>
    Public Sub SimpleAppointmentsAddTheTypedCustomerAndLength()
        Call New renveNix.RunSql(cs).RunQuery("insert into CustomersMain (FirstName, LastName, FullName) values ('Cy', 'Dean', 'Cy Dean')", "test")
        Dim page As Form = OpenBook(#3/1/2027#)
        UI.Ctl(Of CheckBox)(page, "chkSimpleAppointments").Checked = True
        Try
            DoubleClickSlot(page, 0, Sub(edit)
                                         Pick(edit, "cmbCustomerName", 0)
                                         ' As in the full editor, the pick is overwritten by typed
                                         ' text, and the typed customer (ID 2) and length 50 are
                                         ' what get saved.
                                         TypeText(edit, "cmbCustomerName", "Cy Dean")
                                         TypeText(edit, "cmbDuration", "50")
                                         UI.Click(edit, "btnSaveAndClose")
                                     End Sub)
        Finally
            UI.Ctl(Of CheckBox)(page, "chkSimpleAppointments").Checked = False
        End Try
        Dim appt As DataRow = Rows("select * from AppointmentsMain where CustomerName='Cy Dean'")(0)
        Assert.Equal({"2", "50"}, {"" & appt("CustomerID"), "" & appt("Length")})
        page.Close()
    End Sub

    <Fact>
    Public Sub SetTimeOffBooksTheSlotOff()
        Dim page As Form = OpenBook(#3/1/2027#)
        ' Row 8 is the 10:00 slot.
        DoubleClickSlot(page, 8, Sub(edit)
                                     UI.SetText(edit, "cmbDuration", "60")
                                     UI.Click(edit, "btnSetTimeOff")
                                 End Sub)
        ' Set Time Off books the slot under the customer name "Time Off" for the slot's employee.
        Dim appt As DataRow = Rows("select * from AppointmentsMain where CustomerName='Time Off'")(0)
        Assert.Equal({"60", "Bo Lee", "10:00"}, {"" & appt("Length"), "" & appt("EmployeeName"), CDate(appt("StartTime")).ToString("HH:mm")})
        ' 60 minutes from 10:00 covers rows 8 to 11, so 10:45 also carries the booking.
        Assert.NotNull(UI.Ctl(Of DataGridView)(page, "Schedule1")(0, 11).Tag)
        page.Close()
    End Sub

    ''' <summary>Saves Ann Ray's Cut marked recurring in the slot at 9:00 and fills frmRecurring.</summary>
    Private Sub AddRecurring(ByVal day As Date, ByVal onRecurring As Action(Of Form))
        Dim page As Form = OpenBook(day)
        DoubleClickSlot(page, 4, Sub(edit)
                                     FillAppointment(edit)
                                     ' With recurring checked, saving opens frmRecurring, which
                                     ' the second handler receives.
                                     UI.Ctl(Of CheckBox)(edit, "chkRecurringAppointment").Checked = True
                                     UI.Click(edit, "btnSaveAndClose")
                                 End Sub,
                                 Sub(recur)
                                     UI.Ctl(Of ComboBox)(recur, "cmbDuration").SelectedIndex = 1
                                     onRecurring(recur)
                                     UI.Click(recur, "btnSaveAndClose")
                                 End Sub)
        page.Close()
    End Sub

    Private Function Dates() As String()
        ' Ann Ray's dates in ascending order as yyyy-MM-dd, with the first, non-repeated booking
        ' included.
        Return (From r As DataRow In Rows("select StartDate from AppointmentsMain where CustomerName='Ann Ray' order by StartDate") Select CDate(r("StartDate")).ToString("yyyy-MM-dd")).ToArray()
    End Function

    <Fact>
    Public Sub RecurringWeeklyByCountAddsOneAppointmentAWeek()
        ' Three occurrences after the first booking: 8, 15 and 22 March following 1 March.
        AddRecurring(#3/1/2027#, Sub(recur) UI.SetText(recur, "txtNumOfOccurances", "3"))
        Assert.Equal({"2027-03-01", "2027-03-08", "2027-03-15", "2027-03-22"}, Dates())
        Dim series As DataRow = Rows("select TypeOfRecur, CustomerID from RecurringAppointments")(0)
        ' One series row records the recurrence type and the customer.
        Assert.Equal({"Weekly", "1"}, {"" & series("TypeOfRecur"), "" & series("CustomerID")})
    End Sub

    <Fact>
    Public Sub RecurringMonthlyByEndDateKeepsTheYearOfDecember()
        AddRecurring(#11/10/2027#, Sub(recur)
                                       UI.Ctl(Of RadioButton)(recur, "radRecurMonthly").Checked = True
                                       ' Index 9 chooses the 10th, which is the day of month in
                                       ' the expected dates.
                                       UI.Ctl(Of ComboBox)(recur, "cmbWhichDate").SelectedIndex = 9
                                       UI.Ctl(Of RadioButton)(recur, "radEndBy").Checked = True
                                       ' Ending on 20 January 2028 takes 10 December 2027 and then
                                       ' 10 January 2028, the year moving on after December.
                                       UI.Ctl(Of DateTimePicker)(recur, "dtEndBy").Value = #1/20/2028#
                                   End Sub)
        Assert.Equal({"2027-11-10", "2027-12-10", "2028-01-10"}, Dates())
    End Sub

    <Fact>
    Public Sub RecurringMonthlyOnTheSecondMondayKeepsThatWeekday()
        AddRecurring(#3/1/2027#, Sub(recur)
                                     UI.Ctl(Of RadioButton)(recur, "radRecurMonthly").Checked = True
                                     ' Day every month, in the 2nd week, on the weekday of 1 March
                                     ' 2027, which is a Monday.
                                     UI.Ctl(Of RadioButton)(recur, "radDayEveryMonth").Checked = True
                                     UI.Ctl(Of ComboBox)(recur, "cmbWhichWeek").Text = "2nd"
                                     UI.Ctl(Of RadioButton)(recur, "radEndBy").Checked = True
                                     UI.Ctl(Of DateTimePicker)(recur, "dtEndBy").Value = #6/30/2027#
                                 End Sub)
        ' Second Mondays: 1 April 2027 is a Thursday, so 5 and 12 April, then 10 May and 14 June.
        ' 1 March stays as the first booking.
        Assert.Equal({"2027-03-01", "2027-04-12", "2027-05-10", "2027-06-14"}, Dates())
    End Sub

    <Fact>
    Public Sub RecurringMonthlyStartsOnTheAppointmentsWeekAndTakesTheChosenDay()
        AddRecurring(#3/10/2027#, Sub(recur)
                                      UI.Ctl(Of RadioButton)(recur, "radRecurMonthly").Checked = True
                                      ' The week comes from the appointment's date: 10 March falls
                                      ' in days 8 to 14, the 2nd week.
                                      Assert.Equal("2nd", UI.Ctl(Of ComboBox)(recur, "cmbWhichWeek").Text)
                                      UI.Ctl(Of RadioButton)(recur, "radDayEveryMonth").Checked = True
                                      UI.Ctl(Of ComboBox)(recur, "cmbMonthlyWhichDay").Text = "Friday"
                                      UI.Ctl(Of RadioButton)(recur, "radEndBy").Checked = True
                                      UI.Ctl(Of DateTimePicker)(recur, "dtEndBy").Value = #6/30/2027#
                                  End Sub)
        ' Second Fridays after the Wednesday 10 March booking: 9 April, 14 May and 11 June.
        Assert.Equal({"2027-03-10", "2027-04-09", "2027-05-14", "2027-06-11"}, Dates())
    End Sub

    ''' <summary>
    ''' The dates are taken from the form itself: the database writes follow the registry's short-date
    ''' pattern (README), which stays month first here.
    ''' </summary>
    <Fact>
    Public Sub RecurringMonthlyDatesHoldUnderADayFirstCulture()
        ' Opening and closing the book sets the shared start date to 7 April 2027 for frmRecurring
        ' to read.
        OpenBook(#4/7/2027#).Close()
        Scheduling.frmMainPage1.dtStartTime = #4/7/2027 9:00:00 AM#
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' en-GB reads dates day first. The old culture is put back in Finally because the setting
        ' holds for the whole thread.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Dim recur As New Scheduling.frmRecurring
            UI.Open(recur)
            UI.Ctl(Of RadioButton)(recur, "radRecurMonthly").Checked = True
            ' 7 April falls in days 1 to 7, so the week defaults to 1st.
            Assert.Equal("1st", UI.Ctl(Of ComboBox)(recur, "cmbWhichWeek").Text)
            ' The private method that gives the next date for a day-of-month choice, reached by
            ' reflection.
            Dim nextDate As Reflection.MethodInfo = GetType(Scheduling.frmRecurring).GetMethod("GetNextMonthsScheduledDateDateEveryMonth", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim found As New List(Of Date)
            For Each pick As String In {"15th", "10th", "31st"}
                UI.SetText(recur, "cmbWhichDate", pick)
                ' Each pick is taken from 7 April. 15th and 10th give those days of April, and
                ' 31st becomes 30 April, the month's last day.
                found.Add(CDate(nextDate.Invoke(recur, {#4/7/2027#})))
            Next
            recur.Close()
            Assert.Equal({#4/15/2027#, #4/10/2027#, #4/30/2027#}, found)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub RecurringWeeklyRefusesAnEmptyOrZeroInterval()
        AddRecurring(#3/1/2027#, Sub(recur)
                                     UI.SetText(recur, "txtNumOfOccurances", "2")
                                     UI.Messages.Clear()
                                     ' Both a zero and an empty interval are refused with the same
                                     ' message and nothing is written, so only 1 March remains
                                     ' until 2 is entered.
                                     For Each interval As String In {"0", ""}
                                         UI.SetText(recur, "cmbEveryNumOfMonths", interval)
                                         UI.Click(recur, "btnSaveAndClose")
                                     Next
                                     Assert.Equal({"Invalid Number of Weeks.", "Invalid Number of Weeks."}, UI.Messages)
                                     Assert.Equal({"2027-03-01"}, Dates())
                                     UI.SetText(recur, "cmbEveryNumOfMonths", "2")
                                 End Sub)
        ' Every 2 weeks for two more occurrences: 15 and 29 March.
        Assert.Equal({"2027-03-01", "2027-03-15", "2027-03-29"}, Dates())
    End Sub

    <Fact>
    Public Sub QuickAddsACustomerAndAServiceFromTheAppointment()
        Dim page As Form = OpenBook(#3/1/2027#)
        DoubleClickSlot(page, 4, Sub(edit)
                                     ' Cy Dean is typed and is not in the list. The quick-add
                                     ' client form opens with Dean as the last name, taken from
                                     ' the typed text.
                                     UI.SetText(edit, "cmbCustomerName", "Cy Dean")
                                     UI.Click(edit, "btnNewClient", Sub(quick)
                                                                        Assert.Equal("Dean", UI.Ctl(Of TextBox)(quick, "txtLastName").Text)
                                                                        UI.Click(quick, "btnSaveAndClose")
                                                                    End Sub)
                                     UI.Click(edit, "btnNewService", Sub(quick)
                                                                         UI.SetText(quick, "txtItemCode", "P1")
                                                                         UI.SetText(quick, "txtItemName", "Perm")
                                                                         ' The 60 typed as the duration is stored as the
                                                                         ' service's EstimatedLaborHours, just as Cut's 30
                                                                         ' is.
                                                                         UI.SetText(quick, "cmbDuration", "60")
                                                                         UI.Click(quick, "btnSaveAndClose")
                                                                     End Sub)
                                     ' The new service appears in the appointment's service list
                                     ' right away.
                                     Assert.Contains("Perm", UI.Ctl(Of ComboBox)(edit, "cmbService1").Items.Cast(Of Object).Select(Function(i) i.ToString()))
                                     ' The appointment is closed without saving, yet the customer
                                     ' and the service stay written.
                                     edit.Close()
                                 End Sub)
        Assert.Equal(1, Rows("select ID from CustomersMain where FullName='Cy Dean'").Count)
        Assert.Equal("60", "" & Rows("select EstimatedLaborHours from ItemsMain where ItemType=10 and ItemName='Perm'")(0)("EstimatedLaborHours"))
        page.Close()
    End Sub

    <Fact>
    Public Sub QuickAddsAnEmployeeToTheBook()
        Dim page As Form = OpenBook(#3/1/2027#)
        UI.Click(page, "btnAddEmployee", Sub(quick)
                                             UI.SetText(quick, "txtFirstName", "Cy")
                                             UI.SetText(quick, "txtLastName", "Ames")
                                             UI.Click(quick, "btnSaveAndClose")
                                         End Sub)
        Dim grid As DataGridView = UI.Ctl(Of DataGridView)(page, "Schedule1")
        ' The new employee's column comes before Bo Lee's.
        Assert.Equal({"Cy Ames", "Bo Lee"}, grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToArray())
        page.Close()
    End Sub

    <Fact>
    Public Sub CategoryReferenceListsTheServicesOfACategory()
        Dim page As Form = OpenBook(#3/1/2027#)
        Dim listed As New List(Of String)
        DoubleClickSlot(page, 4, Sub(edit)
                                     UI.Click(edit, "btnCategoryReference", Sub(reference)
                                                                                ' Index 0 is Hair, the only category, whose only
                                                                                ' service is Cut.
                                                                                UI.Ctl(Of ComboBox)(reference, "cmbCategory").SelectedIndex = 0
                                                                                UI.Click(reference, "btnDisplayServices")
                                                                                listed.AddRange(UI.Ctl(Of ListBox)(reference, "ListBox1").Items.Cast(Of Object).Select(Function(i) i.ToString()))
                                                                                reference.Close()
                                                                            End Sub)
                                     edit.Close()
                                 End Sub)
        Assert.Equal({"Cut"}, listed)
        page.Close()
    End Sub

    <Fact>
    Public Sub PrintAllPreviewsTheSchedule()
        Dim page As Form = OpenBook(#3/1/2027#)
        Dim preview As Form = Nothing
        UI.Click(page, "btnPrint", Sub(print)
                                       ' Print All shows a PrintPreviewDialog, which is captured
                                       ' here and closed.
                                       UI.Click(print, "btnPrintAll", Sub(shown)
                                                                          preview = shown
                                                                          shown.Close()
                                                                      End Sub)
                                       print.Close()
                                   End Sub)
        Assert.IsType(Of PrintPreviewDialog)(preview)
        page.Close()
    End Sub

    <Fact>
    Public Sub WaitingListAddStartServiceReturnAndDelete()
        Dim page As Form = OpenBook(Date.Today)
        UI.Click(page, "btnWaitingList", Sub(list)
                                             Dim waiting As DataGridView = UI.Ctl(Of DataGridView)(list, "dgvWaitingForService")
                                             Dim inService As DataGridView = UI.Ctl(Of DataGridView)(list, "dgvInService")
                                             UI.Click(list, "btnAdd", Sub(add)
                                                                          ' The first entry of each list. The checks below
                                                                          ' read Ann Ray and Cut back.
                                                                          UI.Ctl(Of ComboBox)(add, "cmbCustomerName").SelectedIndex = 0
                                                                          UI.Ctl(Of ComboBox)(add, "cmbService").SelectedIndex = 0
                                                                          UI.Ctl(Of ComboBox)(add, "cmbRequestedEmployee").SelectedIndex = 0
                                                                          UI.Click(add, "btnSaveAndClose")
                                                                      End Sub)
                                             Assert.Equal(1, Count(waiting))
                                             CellClick(waiting, 0)
                                             ' Starting service moves the entry from the waiting
                                             ' grid to the in-service grid and writes an
                                             ' appointment for Cut marked CustomerInService.
                                             UI.Click(list, "btnStartService", Sub(start)
                                                                                   Assert.Equal("Ann Ray", UI.Ctl(Of TextBox)(start, "txtCustomer").Text)
                                                                                   UI.Click(start, "btnStartService")
                                                                               End Sub)
                                             Assert.Equal({0, 1}, {Count(waiting), Count(inService)})
                                             Assert.Equal("Cut", "" & Rows("select Service1Name from AppointmentsMain where CustomerInService=True")(0)("Service1Name"))
                                             CellClick(inService, 0)
                                             ' Removing from service moves the client back to the
                                             ' waiting grid.
                                             UI.Click(list, "btnRemoveFromServiceList")
                                             Assert.Equal({1, 0}, {Count(waiting), Count(inService)})
                                             CellClick(waiting, 0)
                                             UI.Click(list, "btnDelete")
                                             Assert.Equal(0, Count(waiting))
                                             list.Close()
                                         End Sub)
        ' After the delete, neither a waiting row nor Ann Ray's appointment is left.
        Assert.Equal(0, Rows("select ID from WaitingListMain").Count + Rows("select ID from AppointmentsMain where CustomerName='Ann Ray'").Count)
        page.Close()
    End Sub

    <Fact>
    Public Sub RemovingFromServiceAfterARefreshRemovesTheClickedClient()
        Dim book As Action(Of String, String) = Sub(time, name)
                                                     ' Books one Cut for today, then marks every
                                                     ' appointment as in service with WaitingListID 0,
                                                     ' since the update has no where clause.
                                                     Call New renveNix.ApptProcs(cs).UpdateApptRecord(False, New renveNix.DBGetSetCommon(cs).GetMainID("AppointmentsMain", "Notes", "admin"), name, Date.Today, time, 1, name, 1, "Bo Lee", 0, 30, False, 5, False, False, 1, 1, "Cut", 0, "", 0, "", 0, "", 0, "", False, False, False, 0, "", name, False)
                                                     Call New renveNix.RunSql(cs).RunQuery("update AppointmentsMain set CustomerInService=True, WaitingListID=0", "test")
                                                 End Sub
        book("10:00 AM", "Ann Ray")
        Dim page As Form = OpenBook(Date.Today)
        UI.Click(page, "btnWaitingList", Sub(list)
                                             ' Ann Ray's 10:00 booking is the only in-service row
                                             ' when it is clicked.
                                             CellClick(UI.Ctl(Of DataGridView)(list, "dgvInService"), 0)
                                             ' Cy Dean is booked at 9:00 and the grids are
                                             ' reloaded, so row 0 may now hold a different client
                                             ' from the one clicked.
                                             book("9:00 AM", "Cy Dean")
                                             DirectCast(list, Scheduling.frmWaitingListMain).FillDataGrids()
                                             UI.Click(list, "btnRemoveFromServiceList")
                                             list.Close()
                                         End Sub)
        ' Only Cy Dean remains: the removal took Ann Ray, the client clicked before the refresh.
        Assert.Equal({"Cy Dean"}, (From r As DataRow In Rows("select CustomerName from AppointmentsMain") Select "" & r("CustomerName")).ToArray())
        page.Close()
    End Sub

End Class
