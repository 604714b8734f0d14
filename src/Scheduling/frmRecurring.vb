Public Class frmRecurring
    Dim strTypeOfRecur As String
    Dim strRefID As String
    Dim intDateClicked As String
    ''' <summary>
    ''' Declared As String but holds whole numbers, as do intWeekDayNumber and
    ''' intTargetWeekDayNumber. The arithmetic and comparisons on them depend on implicit
    ''' conversion, which needs Option Strict Off.
    ''' </summary>
    Dim intWeekNumber As String
    Dim intWeekDayNumber As String
    Dim intTargetWeekDayNumber As String
    Dim intTargetWeekNumber As Integer
    Dim intEmployeeID As Integer
    Dim intClientID As Integer
    Dim datFirstOfTheMonth As DateTime
    Dim datDateToWorkWith As DateTime
    Dim booPassValidations As Boolean
    Dim datGetNextMonthScheduledDate As DateTime

    ''' <summary>
    ''' radRecurWeekly is already checked in the designer, so ClearFields raises no CheckedChanged.
    ''' That is why the weekly type and layout are set up directly in this handler.
    ''' </summary>
    Private Sub frmRecurring_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clear the fields
        ClearFields()

        ' Duration initialization is based on the Employee clicked on
        Dim frmEdit2 As New frmEdit
        ' frmEdit2 is a new instance, so this reads the value that form starts with, not a value
        ' chosen in any frmEdit already open.
        cmbDuration.Text = frmEdit2.cmbDuration.Text

        ' Set Close button as Esc Control
        Me.CancelButton = Me.btnClose

        ' Specify that the form is for the client just clicked on
        Me.Text = "Recurring Appointment for " & frmMainPage1.strClientName

        ' Set Type of Recur
        strTypeOfRecur = "Weekly"
        ' Setup for a Weekly Recur
        SetupRecurType()
        ' Populate combos
        PopulateCombos()
        ' Set Form Properties
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            ' Set beginning position to center of screen
            StartPosition = FormStartPosition.CenterScreen
            ' Disable minimize and maximize box
            MaximizeBox = False
            ' The icon is loaded last: a missing icon file throws, the empty Catch swallows it,
            ' and the settings above are already applied.
            MinimizeBox = False
            ' Set the background color to white
            BackColor = Color.White
            ' Allow sizing on all sides
            FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            ' Set icon
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close the form when the close button is clicked
        Me.Close()
    End Sub

    Private Sub ClearFields()
        ' Clear this form's fields
        radRecurWeekly.Checked = True
        cmbDuration.Text = ""
        radDateEveryMonth.Checked = True
        txtNumOfOccurances.Text = ""
    End Sub

    ''' <summary>
    ''' The form closes only after validation passes and WriteData has run, so invalid input leaves
    ''' the dialog open for correction.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' Validate before saving
        Validations()
        ' Save if validations pass
        If (booPassValidations) Then
            WriteData()
            MsgBox("Recurring Appointment created.", vbOKOnly + vbInformation)
            Me.Close()
        End If
    End Sub

    Private Sub cmbMonthsInAdvance_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub PopulateCombos()
        ' Clear comboboxes
        cmbDayEveryWeek.Items.Clear()
        ' Populate comboboxes
        cmbDayEveryWeek.Items.Add("Sunday")
        cmbDayEveryWeek.Items.Add("Monday")
        cmbDayEveryWeek.Items.Add("Tuesday")
        cmbDayEveryWeek.Items.Add("Wednesday")
        cmbDayEveryWeek.Items.Add("Thursday")
        cmbDayEveryWeek.Items.Add("Friday")
        cmbDayEveryWeek.Items.Add("Saturday")

        ' Weekday with vbSunday numbers Sunday as 1 through Saturday as 7, matching the order of
        ' the items above.
        Select Case Weekday(frmMainPage1.dtStartTime, vbSunday)
            Case 1
                cmbDayEveryWeek.Text = "Sunday"
            Case 2
                cmbDayEveryWeek.Text = "Monday"
            Case 3
                cmbDayEveryWeek.Text = "Tuesday"
            Case 4
                cmbDayEveryWeek.Text = "Wednesday"
            Case 5
                cmbDayEveryWeek.Text = "Thursday"
            Case 6
                cmbDayEveryWeek.Text = "Friday"
            Case 7
                cmbDayEveryWeek.Text = "Saturday"
        End Select

        ' Clear comboboxes
        cmbEveryNumOfMonths.Items.Clear()

        ' Populate comboboxes
        Dim intRow As Integer = 1
        ' Adds 1 to 10. The same combo serves as the week interval in weekly mode.
        Do Until intRow = 11
            cmbEveryNumOfMonths.Items.Add(intRow)
            intRow = intRow + 1
        Loop


        ' Get beginning and ending times
        Dim DBGetSetSettings As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
        ' Get the appointment's start and end times
        Dim strStartTime As String = DBGetSetSettings.WorkdayStartTime
        Dim strEndTime As String = DBGetSetSettings.WorkdayEndTime
        ' Create a row value to increment
        Dim strRow As String = strStartTime

        ' Populate a weeknum dropdown for the month
        ' Clear dropdown
        cmbWhichWeek.Items.Clear()
        ' Populate dropdown combobox
        cmbWhichWeek.Items.Add("1st")
        cmbWhichWeek.Items.Add("2nd")
        cmbWhichWeek.Items.Add("3rd")
        cmbWhichWeek.Items.Add("4th")


        ' Create the dropdown list for the combobox for dates ahead of the current year
        ' Clear dropdown
        cmbWhichDate.Items.Clear()
        ' Populate dropdown combobox
        cmbWhichDate.Items.Add("1st")
        cmbWhichDate.Items.Add("2nd")
        cmbWhichDate.Items.Add("3rd")
        cmbWhichDate.Items.Add("4th")
        cmbWhichDate.Items.Add("5th")
        cmbWhichDate.Items.Add("6th")
        cmbWhichDate.Items.Add("7th")
        cmbWhichDate.Items.Add("8th")
        cmbWhichDate.Items.Add("9th")
        cmbWhichDate.Items.Add("10th")
        cmbWhichDate.Items.Add("11th")
        cmbWhichDate.Items.Add("12th")
        cmbWhichDate.Items.Add("13th")
        cmbWhichDate.Items.Add("14th")
        cmbWhichDate.Items.Add("15th")
        cmbWhichDate.Items.Add("16th")
        cmbWhichDate.Items.Add("17th")
        cmbWhichDate.Items.Add("18th")
        cmbWhichDate.Items.Add("19th")
        cmbWhichDate.Items.Add("20th")
        cmbWhichDate.Items.Add("21st")
        cmbWhichDate.Items.Add("22nd")
        cmbWhichDate.Items.Add("23rd")
        cmbWhichDate.Items.Add("24th")
        cmbWhichDate.Items.Add("25th")
        cmbWhichDate.Items.Add("26th")
        cmbWhichDate.Items.Add("27th")
        cmbWhichDate.Items.Add("28th")
        cmbWhichDate.Items.Add("29th")
        cmbWhichDate.Items.Add("30th")
        cmbWhichDate.Items.Add("31st")

        ' Create the dropdown list for the combobox for weeknum ahead of the current year
        ' Populate dropdown combobox
        cmbWhichWeek.Items.Add("1st")
        cmbWhichWeek.Items.Add("2nd")
        cmbWhichWeek.Items.Add("3rd")
        cmbWhichWeek.Items.Add("4th")

        ' Create the dropdown list for the combobox
        ' Populate dropdown combobox
        cmbMonthlyWhichDay.Items.Add("Sunday")
        cmbMonthlyWhichDay.Items.Add("Monday")
        cmbMonthlyWhichDay.Items.Add("Tuesday")
        cmbMonthlyWhichDay.Items.Add("Wednesday")
        cmbMonthlyWhichDay.Items.Add("Thursday")
        cmbMonthlyWhichDay.Items.Add("Friday")
        cmbMonthlyWhichDay.Items.Add("Saturday")
        ' Starts on the appointment's weekday, as cmbDayEveryWeek does.
        cmbMonthlyWhichDay.Text = cmbDayEveryWeek.Text

        ' Create the dropdown list for the combobox
        Dim intLogDuration As Integer = 15
        ' Clear dropdown
        cmbDuration.Items.Clear()
        ' Populate dropdown combobox
        Do Until intLogDuration > 240
            cmbDuration.Items.Add(intLogDuration)
            intLogDuration = intLogDuration + 15
        Loop
    End Sub

    Private Sub radDateEveryMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If radDateEveryMonth.Checked Then
            strTypeOfRecur = "DateEveryMonth"
            SetupRecurType()
        End If
    End Sub

    Private Sub radDayEveryMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If radDayEveryMonth.Checked Then
            strTypeOfRecur = "DayEveryMonth"
            SetupRecurType()
        End If
    End Sub

    Private Sub SetupRecurType()
        ' Figure out which week the date falls under, ie first, second, etc. of every month
        FigureOutWhichWeek()

        ' If the type of recurrency is monthly
        If strTypeOfRecur = "Monthly" Then
            ' Set frmRecur height
            Me.Width = 461
            Me.Height = 321

            ' Align the Recurrence Type Controls
            grpRecurrenceType.Top = 12
            grpRecurrenceType.Left = 12

            ' Hide the other group boxes
            grpWeeklyRecurrencePattern.Visible = False

            ' Show the applicable group boxes
            grpMonthlyRecurrencePattern.Visible = True
            grpMonthlyRecurrencePattern.Top = 74
            grpMonthlyRecurrencePattern.Left = 12

            grpRecurrenceDurationAndRange.Visible = True
            grpRecurrenceDurationAndRange.Left = 12
            grpRecurrenceDurationAndRange.Top = 164

            ' Make labels visible
            Label2.Visible = True
            lblMonthsOnThe.Visible = True
            lblMonthsOnThe.Text = "month(s) on the"
            cmbEveryNumOfMonths.Visible = True
            ' Switching type resets the interval to 1, discarding any earlier choice.
            cmbEveryNumOfMonths.Text = "1"

            ' Align buttons
            btnSaveAndClose.Top = 245
            btnSaveAndClose.Left = 219
            btnClose.Top = 245
            btnClose.Left = 347

            ' Align label
            lblDisplayTime.Top = 245
            lblDisplayTime.Left = 12
            lblDisplayTime.Visible = True
            lblDisplayTime.Text = ""
        ElseIf strTypeOfRecur = "Weekly" Then
            ' Set frmRecur height
            Me.Width = 461
            Me.Height = 301

            ' Hide the other group boxes
            grpMonthlyRecurrencePattern.Visible = False

            ' Show the weekly one
            grpWeeklyRecurrencePattern.Visible = True
            grpWeeklyRecurrencePattern.Top = 74
            grpWeeklyRecurrencePattern.Left = 12


            ' Align the Recurrence Type Controls
            grpRecurrenceType.Top = 12
            grpRecurrenceType.Left = 12

            ' Duration stuff
            grpRecurrenceDurationAndRange.Visible = True
            grpRecurrenceDurationAndRange.Left = 12
            grpRecurrenceDurationAndRange.Top = 144

            ' Make labels visible
            Label2.Text = "Schedule every"
            Label2.Visible = True
            lblMonthsOnThe.Text = "week(s)"
            lblMonthsOnThe.Visible = True
            cmbEveryNumOfMonths.Visible = True
            cmbEveryNumOfMonths.Text = "1"

            ' Align buttons
            btnSaveAndClose.Top = 225
            btnSaveAndClose.Left = 219
            btnClose.Top = 225
            btnClose.Left = 347

            lblDisplayTime.Visible = True
            lblDisplayTime.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The recurring record is created and updated before any appointment is added. Its ID is kept
    ''' in frmMainPage1.intRecurringID.
    ''' </summary>
    Private Sub WriteData()
        ' Instansiate classes
        Dim DBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        Dim Appointments As New renveNix.ApptProcs(PublicVars.PublicConnectionString)

        ' Save the id of the new recurring record
        frmMainPage1.intRecurringID = CInt(DBGetSetCommon.GetMainID("RecurringAppointments", "TypeOfRecur", PublicVars.PublicLoginID))

        ' Update it with the clientid and the type of recurrence
        Appointments.UpdateRecurringRecord(frmMainPage1.intRecurringID, Date.Now, frmMainPage1.intCustomerIDAdd, strTypeOfRecur)

        '' We'll do recur tasks here
        AddApptsToSched()

    End Sub

    Private Sub radEveryNumOfMonths_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub MakeControlsInvisible()
    End Sub
    Private Sub FigureOutWhichWeek()
        Dim datWorkDate As DateTime = frmMainPage1.dtStartTime
        Dim intFirstWeekDay As Integer
        Dim intFirstWeekNumber As Integer
        Dim FirstOfTheMonth As Date = DateSerial(datWorkDate.Year, datWorkDate.Month, 1)
        intFirstWeekDay = DatePart("w", FirstOfTheMonth, vbSunday)
        intWeekNumber = 1

        If datWorkDate.DayOfWeek > 2 Then
            ' intFirstWeekDay is numbered from 1 (Sunday = 1) while DayOfWeek counts from 0
            ' (Sunday = 0), hence the subtraction.
            Do Until (intFirstWeekDay - 1) > datWorkDate.DayOfWeek
                intFirstWeekDay = intFirstWeekDay + 7
                intWeekNumber = intWeekNumber + 1
            Loop
        End If

        If intWeekNumber = 1 Then
            cmbWhichWeek.Text = "1st"
        ElseIf intWeekNumber = 2 Then
            cmbWhichWeek.Text = "2nd"
        ElseIf intWeekNumber = 3 Then
            cmbWhichWeek.Text = "3rd"
        ElseIf intWeekNumber = 4 Then
            cmbWhichWeek.Text = "4th"
        ElseIf intWeekNumber = 5 Then
            cmbWhichWeek.Text = "4th"
        End If
    End Sub
    ''' <summary>
    ''' Stops at the first failed check, so the user sees one message at a time. booPassValidations
    ''' is reset to True on every call.
    ''' </summary>
    Private Sub Validations()
        ' Assume passing
        booPassValidations = True

        ' Make sure that the duration field indeed has numeric input
        If Val(cmbDuration.Text) = 0 Then
            booPassValidations = False
            MsgBox("Invalid duration.", vbInformation)
            Exit Sub
        End If

        ' End After must be at least 1
        If radEndAfter.Checked = True Then
            ' Rejects empty text, 0 and negative counts. It applies only when End After is chosen,
            ' since End By needs no count.
            If Val(txtNumOfOccurances.Text) < 1 Then
                booPassValidations = False
                MsgBox("Invalid number of occurences.", vbInformation)
                Exit Sub
            End If
        End If

        ' End After containing empty number of occurances for a weekly
        If strTypeOfRecur = "Weekly" Then
            If radEndAfter.Checked Then
                If Val(txtNumOfOccurances.Text) = 0 Then
                    booPassValidations = False
                    MsgBox("Invalid number of occurances.", vbInformation)
                    Exit Sub
                End If
            End If
        End If

        ' Number of weeks has to be between 1st and 4th
        If strTypeOfRecur = "Monthly" Then
            If cmbWhichWeek.Text <> "1st" And cmbWhichWeek.Text <> "2nd" And cmbWhichWeek.Text <> "3rd" And cmbWhichWeek.Text <> "4th" Then
                MsgBox("Invalid Number of Week.", vbInformation, "'")
                booPassValidations = False
                Exit Sub
            ElseIf cmbEveryNumOfMonths.Text <> "1" And cmbEveryNumOfMonths.Text <> "2" And cmbEveryNumOfMonths.Text <> "3" And _
            cmbEveryNumOfMonths.Text <> "4" And cmbEveryNumOfMonths.Text <> "5" And cmbEveryNumOfMonths.Text <> "6" Then
                MsgBox("Invalid Number of Months.", vbInformation, "SSM")
                booPassValidations = False
                Exit Sub
            End If
        ElseIf strTypeOfRecur = "Weekly" Then
            If cmbEveryNumOfMonths.Text <> "1" And cmbEveryNumOfMonths.Text <> "2" And cmbEveryNumOfMonths.Text <> "3" And _
            cmbEveryNumOfMonths.Text <> "4" And cmbEveryNumOfMonths.Text <> "5" And cmbEveryNumOfMonths.Text <> "6" And _
            cmbEveryNumOfMonths.Text <> "7" And cmbEveryNumOfMonths.Text <> "8" And cmbEveryNumOfMonths.Text <> "9" And _
            cmbEveryNumOfMonths.Text <> "10" Then
                MsgBox("Invalid Number of Weeks.", vbInformation, "SSM")
                booPassValidations = False
                Exit Sub
            End If
        End If
    End Sub
    Private Sub radEveryNumOfWeeks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Returns the date for one monthly occurrence. The date-every-month path keeps NewDate's month
    ''' and replaces only the day. The other path finds a week and weekday in NewDate's month.
    ''' </summary>
    Private Function GetNextMonthScheduledDate(ByVal NewDate As DateTime) As DateTime
        ' Get next month's scheduled date
        GetNextMonthScheduledDate = NewDate

        ' Check if the date belongs to the everydateeachmonth or the dayofeachmonth categories
        If radDateEveryMonth.Checked = True Then
            GetNextMonthScheduledDate = GetNextMonthsScheduledDateDateEveryMonth(NewDate)
        Else
            ' Check if the date belongs to the dayofeachmonth category
            ' Get the beginning of the month
            datDateToWorkWith = NewDate
            ' datTempDate keeps the target month. Example: from the 20th, intDayNum is 19, and
            ' subtracting 19 days gives that month's 1st.
            Dim datTempDate As Date = datDateToWorkWith
            ' Get back to the beginning of the month
            Dim intDayNum As Integer = DatePart(DateInterval.Day, datTempDate) - 1
            datDateToWorkWith = DateAdd("d", 0 - intDayNum, datTempDate)

            ' At the beginning of the month, figure out which week we are working with
            ' Get the number that corresponds to the week day ie. Sunday - 1, Saturday - 7
            TranslateWeekDayName()

            ' At this point you'll need more information regarding the time the user wants the appointment
            ' set for
            GetTargetWeekNumber()
            ' Get Week day number
            GetTargetWeekDayNumber()
            ' So far we have only covered Sundays.  Functionality needs to be added so that the date
            ' found becomes the FIRST OF THAT WEEK
            GetWeekNumber()
            ' The 1st of the month is in week 1.
            intWeekNumber = 1

            ' Now we need to get to:
            ' 1.  Number of weeks (matches coombo combobox selection)
            ' 2.  The day of the week (matches combo combobox selection)
            ' 3.  Then we study the date to retrieve the day number ie. 13

            Do Until intWeekNumber = intTargetWeekNumber
                datDateToWorkWith = DateAdd("ww", 1, datDateToWorkWith)
                intWeekNumber = intWeekNumber + 1
            Loop

            ' Get to it's beginning day
            GetToBeginningOfTheWeek()

            ' Moves forward at most six days. It relies on intTargetWeekDayNumber holding 1 to 7,
            ' which GetTargetWeekDayNumber sets only when cmbMonthlyWhichDay holds a full day name.
            Do Until Weekday(datDateToWorkWith, vbSunday) = intTargetWeekDayNumber
                datDateToWorkWith = DateAdd("d", 1, datDateToWorkWith)
            Loop
            ' Walking back to Sunday can land before the week's start day. Example: the 1st is a
            ' Wednesday and Monday of week 1 is wanted. The walk back reaches the Sunday three
            ' days earlier, and the forward search stops on the Monday before the 1st, so one
            ' week is added, giving Monday the 6th (and Monday the 13th for week 2).
            If datDateToWorkWith < DateAdd("ww", intTargetWeekNumber - 1, DateAdd("d", 0 - intDayNum, datTempDate)) Then
                datDateToWorkWith = DateAdd("ww", 1, datDateToWorkWith)
            End If
            GetNextMonthScheduledDate = datDateToWorkWith
        End If
    End Function

    ''' <summary>
    ''' The result is always in NewDate's own month, and only the day comes from cmbWhichDate. If no
    ''' entry matches, NewDate comes back unchanged.
    ''' </summary>
    Private Function GetNextMonthsScheduledDateDateEveryMonth(ByVal NewDate As DateTime) As DateTime
        ' Get next month's scheduled date
        GetNextMonthsScheduledDateDateEveryMonth = NewDate
        Dim strYear As String = NewDate.Year.ToString

        ' The date is built as month/day/year text and parsed as such whatever the culture. A
        ' day the month lacks, such as "4/31", fails to parse and goes to the Catch.
        Try
            If cmbWhichDate.Text = "1st" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/1/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "2nd" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/2/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "3rd" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/3/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "4th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/4/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "5th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/5/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "6th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/6/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "7th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/7/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "8th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/8/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "9th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/9/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "10th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/10/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "11th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/11/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "12th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/12/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "13th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/13/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "14th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/14/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "15th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/15/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "16th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/16/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "17th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/17/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "18th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/18/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "19th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/19/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "20th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/20/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "21st" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/21/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "22nd" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/22/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "23rd" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/23/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "24th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/24/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "25th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/25/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "26th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/26/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "27th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/27/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "28th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/28/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "29th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/29/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "30th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/30/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf cmbWhichDate.Text = "31st" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/31/" & strYear, Globalization.CultureInfo.InvariantCulture)
            End If
            Return (NewDate)
        Catch ex As Exception
            ' Handle non-existant dates by moving them to the 30th or 28th when needed
            If NewDate.Month.ToString = "6" And cmbWhichDate.Text = "31st" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/30/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf NewDate.Month.ToString = "9" And cmbWhichDate.Text = "31st" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/30/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf NewDate.Month.ToString = "4" And cmbWhichDate.Text = "31st" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/30/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf NewDate.Month.ToString = "11" And cmbWhichDate.Text = "31st" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/30/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf NewDate.Month.ToString = "2" And cmbWhichDate.Text = "31st" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/28/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf NewDate.Month.ToString = "2" And cmbWhichDate.Text = "30th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/28/" & strYear, Globalization.CultureInfo.InvariantCulture)
            ElseIf NewDate.Month.ToString = "2" And cmbWhichDate.Text = "29th" Then
                NewDate = Date.Parse(NewDate.Month.ToString & "/28/" & strYear, Globalization.CultureInfo.InvariantCulture)
            End If
            GetNextMonthsScheduledDateDateEveryMonth = NewDate
        End Try
    End Function

    ''' <summary>
    ''' Computes a Sunday-based week of the year for frmMainPage1.dtStartTime, where DayAdjustment
    ''' is the number of days before the first Sunday. Example: when the 1st of January is a
    ''' Wednesday the adjustment is 4, so day 12 becomes 8 and falls in week 2.
    ''' </summary>
    Private Sub GetWeekNumber()
        Dim intFirstWeekDay As Integer
        Dim intFirstWeekNumber As Integer
        Dim datWorkDate As DateTime = frmMainPage1.dtStartTime
        Dim DayAdjustment As Integer = 0
        Dim intDayNumber As Integer = datWorkDate.DayOfYear

        Dim strfirstdayofyear As String = "1/1/" & datWorkDate.Year.ToString
        Dim datfirstdayofyear As Date = DateValue(strfirstdayofyear)

        Select Case datfirstdayofyear.DayOfWeek

            Case DayOfWeek.Sunday
                DayAdjustment = 0
            Case DayOfWeek.Monday
                DayAdjustment = 6
            Case DayOfWeek.Tuesday
                DayAdjustment = 5
            Case DayOfWeek.Wednesday
                DayAdjustment = 4
            Case DayOfWeek.Thursday
                DayAdjustment = 3
            Case DayOfWeek.Friday
                DayAdjustment = 2
            Case DayOfWeek.Saturday
                DayAdjustment = 1
        End Select
        intDayNumber = intDayNumber - DayAdjustment

        Dim intWorkWeekNumber As Integer

        ' Rounds up: 14 gives week 2, 15 gives week 3.
        If intDayNumber Mod 7 = 0 Then
            intWorkWeekNumber = intDayNumber / 7
        Else
            intWorkWeekNumber = (intDayNumber \ 7) + 1
        End If

    End Sub


    ''' <summary>
    ''' Get the target week number from the week selected
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetTargetWeekNumber()
        ' Text other than "1st" to "5th" leaves intTargetWeekNumber at its previous value.
        If cmbWhichWeek.Text = "1st" Then
            intTargetWeekNumber = 1
        ElseIf cmbWhichWeek.Text = "2nd" Then
            intTargetWeekNumber = 2
        ElseIf cmbWhichWeek.Text = "3rd" Then
            intTargetWeekNumber = 3
        ElseIf cmbWhichWeek.Text = "4th" Then
            intTargetWeekNumber = 4
        ElseIf cmbWhichWeek.Text = "5th" Then
            intTargetWeekNumber = 5
        End If
    End Sub
    ''' <summary>
    ''' Steps back to the Sunday of the same week, and a Sunday is left as it is. Example: a
    ''' Wednesday (4) moves back 3 days.
    ''' </summary>
    Private Sub GetToBeginningOfTheWeek()
        ' Let us get the beginning of the week
        If Weekday(datDateToWorkWith, vbSunday) = 7 Then
            datDateToWorkWith = DateAdd("d", -6, datDateToWorkWith)
        ElseIf Weekday(datDateToWorkWith, vbSunday) = 6 Then
            datDateToWorkWith = DateAdd("d", -5, datDateToWorkWith)
        ElseIf Weekday(datDateToWorkWith, vbSunday) = 5 Then
            datDateToWorkWith = DateAdd("d", -4, datDateToWorkWith)
        ElseIf Weekday(datDateToWorkWith, vbSunday) = 4 Then
            datDateToWorkWith = DateAdd("d", -3, datDateToWorkWith)
        ElseIf Weekday(datDateToWorkWith, vbSunday) = 3 Then
            datDateToWorkWith = DateAdd("d", -2, datDateToWorkWith)
        ElseIf Weekday(datDateToWorkWith, vbSunday) = 2 Then
            datDateToWorkWith = DateAdd("d", -1, datDateToWorkWith)
        End If
    End Sub

    ''' <summary>
    ''' Get a weekday number based on it's name
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TranslateWeekDayName()
        ' Uses the same 1 to 7 numbering as Weekday with vbSunday. Unmatched text leaves the
        ' previous value.
        If cmbDayEveryWeek.Text = "Sunday" Then
            intWeekDayNumber = 1
        ElseIf cmbDayEveryWeek.Text = "Monday" Then
            intWeekDayNumber = 2
        ElseIf cmbDayEveryWeek.Text = "Tuesday" Then
            intWeekDayNumber = 3
        ElseIf cmbDayEveryWeek.Text = "Wednesday" Then
            intWeekDayNumber = 4
        ElseIf cmbDayEveryWeek.Text = "Thursday" Then
            intWeekDayNumber = 5
        ElseIf cmbDayEveryWeek.Text = "Friday" Then
            intWeekDayNumber = 6
        ElseIf cmbDayEveryWeek.Text = "Saturday" Then
            intWeekDayNumber = 7
        End If
    End Sub

    ''' <summary>
    ''' Convert week day name to number of 1 to 7
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetTargetWeekDayNumber()
        If cmbMonthlyWhichDay.Text = "Sunday" Then
            intTargetWeekDayNumber = 1
        ElseIf cmbMonthlyWhichDay.Text = "Monday" Then
            intTargetWeekDayNumber = 2
        ElseIf cmbMonthlyWhichDay.Text = "Tuesday" Then
            intTargetWeekDayNumber = 3
        ElseIf cmbMonthlyWhichDay.Text = "Wednesday" Then
            intTargetWeekDayNumber = 4
        ElseIf cmbMonthlyWhichDay.Text = "Thursday" Then
            intTargetWeekDayNumber = 5
        ElseIf cmbMonthlyWhichDay.Text = "Friday" Then
            intTargetWeekDayNumber = 6
        ElseIf cmbMonthlyWhichDay.Text = "Saturday" Then
            intTargetWeekDayNumber = 7
        End If
    End Sub

    Private Sub AddApptsToSched()
        Dim DBGetSetCustomers As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)
        Call DBGetSetCustomers.GetInfo(frmMainPage1.intCustomerIDAdd)
        Dim dtTempDate As DateTime
        Dim dtTempTime As DateTime
        dtTempTime = frmMainPage1.dtStartTime

        ' Assign end date for adding recurring appointments for this client
        If radEndAfter.Checked = True Then
            ' Val returns a Double. Passing it to the Integer parameter rounds to the nearest
            ' whole number with ties to even, so "2.5" gives 2 and "3.5" gives 4.
            dtTempDate = GetEndRecurDate(Val(txtNumOfOccurances.Text))
        ElseIf radEndBy.Checked = True Then
            dtTempDate = dtEndBy.Value
        End If

        ' Get the customer's name
        Dim strProposedCustName As String = DBGetSetCustomers.FullName

        ' increment beginning date
        Dim datIncrementDate As DateTime = frmMainPage1.dtStartDate
        If strTypeOfRecur = "Weekly" Then
            ' The first occurrence created is one interval after frmMainPage1.dtStartDate, so the
            ' start date itself gets no appointment from this loop. The weekly step comes from
            ' cmbEveryNumOfMonths, which the weekly layout labels as week(s).
            datIncrementDate = datIncrementDate.AddDays(7 * Val(cmbEveryNumOfMonths.Text))
        ElseIf strTypeOfRecur = "Monthly" Then
            datIncrementDate = datIncrementDate.AddMonths(1)
        End If

        Dim DBGetSetServiceCategories As New renveNix.DBGetSetServiceCategories(PublicVars.PublicConnectionString)
        DBGetSetServiceCategories.GetInfoByID(frmMainPage1.intServiceCategory1ID)

        Dim DBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        Dim Appointments As New renveNix.ApptProcs(PublicVars.PublicConnectionString)

        ' The end test is inclusive. Example, weekly every 1 week with 3 occurrences: the end date
        ' is the start plus 21 days, and passes at +7, +14 and +21 create three appointments, none
        ' on the start date itself.
        While datIncrementDate <= dtTempDate
            If strTypeOfRecur = "Weekly" Then
                strRefID = Appointments.CreateUniqueID(PublicVars.PublicLoginID)
                ' The note is the short time, then the customer name, then the first service name.
                ' The "t" pattern follows the current culture, e.g. "9:30 AM".
                Dim strProposedNote As String = dtTempTime.ToString("t") & " " & strProposedCustName & " " & frmMainPage1.strService1NameAdd
                ' A new strRefID and intTempID are fetched on every pass, not once per save, so
                ' each occurrence is written with its own identifiers.
                Dim intTempID As Integer = DBGetSetCommon.GetMainID("AppointmentsMain", "Notes", PublicVars.PublicLoginID)
                Appointments.UpdateApptRecord(False, intTempID, strRefID, datIncrementDate, dtTempTime, frmMainPage1.intCustomerIDAdd, strProposedCustName, frmMainPage1.intEmployeeID, _
                frmMainPage1.strRoom, DBGetSetServiceCategories.Color, Val(cmbDuration.Text), False, renveNix.Enums.AppointmentTypes.Recurring, False, False, frmMainPage1.intServiceCategory1ID, _
                frmMainPage1.intService1IDAdd, frmMainPage1.strService1NameAdd, frmMainPage1.intService2IDAdd, _
                frmMainPage1.strService2NameAdd, frmMainPage1.intService3IDAdd, frmMainPage1.strService3NameAdd, _
                frmMainPage1.intService4IDAdd, frmMainPage1.strService4NameAdd, frmMainPage1.intService5IDAdd, _
                frmMainPage1.strService5NameAdd, False, False, False, 0, String.Empty, strProposedNote, False)

                ' cmbEveryNumOfMonths must read as a positive number here. If Val gives 0 the date
                ' stays where it is and the While test never turns false.
                datIncrementDate = datIncrementDate.AddDays(7 * Val(cmbEveryNumOfMonths.Text))

            ElseIf strTypeOfRecur = "Monthly" Then

                strRefID = Appointments.CreateUniqueID(PublicVars.PublicLoginID)
                ' The end test above runs on the date before this adjustment, so a chosen day
                ' later in the month can put the last appointment after dtTempDate.
                datIncrementDate = GetNextMonthScheduledDate(datIncrementDate)

                Dim strProposedNote As String = dtTempTime.ToString("t") & " " & strProposedCustName & " " & frmMainPage1.strService1NameAdd
                Dim intTempID As Integer = DBGetSetCommon.GetMainID("AppointmentsMain", "Notes", PublicVars.PublicLoginID)
                Appointments.UpdateApptRecord(False, intTempID, strRefID, datIncrementDate, dtTempTime, frmMainPage1.intCustomerIDAdd, strProposedCustName, frmMainPage1.intEmployeeID, _
                frmMainPage1.strRoom, DBGetSetServiceCategories.Color, Val(cmbDuration.Text), False, renveNix.Enums.AppointmentTypes.Recurring, False, False, frmMainPage1.intServiceCategory1ID, _
                frmMainPage1.intService1IDAdd, frmMainPage1.strService1NameAdd, frmMainPage1.intService2IDAdd, _
                frmMainPage1.strService2NameAdd, frmMainPage1.intService3IDAdd, frmMainPage1.strService3NameAdd, _
                frmMainPage1.intService4IDAdd, frmMainPage1.strService4NameAdd, frmMainPage1.intService5IDAdd, _
                frmMainPage1.strService5NameAdd, False, False, False, 0, String.Empty, strProposedNote, False)
                ' AddMonths clamps to the last valid day, so the 31st plus one month gives the
                ' 30th of a 30-day month. On the date-every-month path the next pass pins the
                ' chosen day again, so that shift does not carry over.
                datIncrementDate = datIncrementDate.AddMonths(1)
            End If
        End While
    End Sub

    Private Sub radRecurMonthly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radRecurMonthly.CheckedChanged
        If radRecurMonthly.Checked = True Then
            strTypeOfRecur = "Monthly"
            SetupRecurType()
        End If
    End Sub

    Private Sub radRecurWeekly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radRecurWeekly.CheckedChanged
        If radRecurWeekly.Checked = True Then
            strTypeOfRecur = "Weekly"
            SetupRecurType()
        End If
    End Sub

    ''' <summary>
    ''' Only the 16 values from the list get text. Any other duration leaves the label as it was.
    ''' </summary>
    Private Sub cmbTotalDuration_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDuration.SelectedIndexChanged
        ' Display the text value of the duration 
        If Val(cmbDuration.Text) = 15 Then
            lblDisplayTime.Text = "15 minutes"
        ElseIf Val(cmbDuration.Text) = 30 Then
            lblDisplayTime.Text = "30 minutes"
        ElseIf Val(cmbDuration.Text) = 45 Then
            lblDisplayTime.Text = "45 minutes"
        ElseIf Val(cmbDuration.Text) = 60 Then
            lblDisplayTime.Text = "1 hour"
        ElseIf Val(cmbDuration.Text) = 75 Then
            lblDisplayTime.Text = "1 hour 15 minutes"
        ElseIf Val(cmbDuration.Text) = 90 Then
            lblDisplayTime.Text = "1 hour 30 minutes"
        ElseIf Val(cmbDuration.Text) = 105 Then
            lblDisplayTime.Text = "1 hour 45 minutes"
        ElseIf Val(cmbDuration.Text) = 120 Then
            lblDisplayTime.Text = "2 hours"
        ElseIf Val(cmbDuration.Text) = 135 Then
            lblDisplayTime.Text = "2 hours 15 minutes"
        ElseIf Val(cmbDuration.Text) = 150 Then
            lblDisplayTime.Text = "2 hours 30 minutes"
        ElseIf Val(cmbDuration.Text) = 165 Then
            lblDisplayTime.Text = "2 hours 45 minutes"
        ElseIf Val(cmbDuration.Text) = 180 Then
            lblDisplayTime.Text = "3 hours"
        ElseIf Val(cmbDuration.Text) = 195 Then
            lblDisplayTime.Text = "3 hours 15 minutes"
        ElseIf Val(cmbDuration.Text) = 210 Then
            lblDisplayTime.Text = "3 hours 30 minutes"
        ElseIf Val(cmbDuration.Text) = 225 Then
            lblDisplayTime.Text = "3 hours 45 minutes"
        ElseIf Val(cmbDuration.Text) = 240 Then
            lblDisplayTime.Text = "4 hours"
        End If
    End Sub

    ''' <summary>
    ''' Weekly example: 3 occurrences every 2 weeks gives 3 × 14 = 42 days after the start date.
    ''' </summary>
    Private Function GetEndRecurDate(ByVal NumberOfAppointments As Integer) As DateTime
        Dim dtEndDate As DateTime
        ' Get interval between appointments
        Dim intInterval As Integer = Val(cmbEveryNumOfMonths.Text)
        ' Assign beginning date
        dtEndDate = frmMainPage1.dtStartDate
        ' Increment date by interval
        If strTypeOfRecur = "Weekly" Then
            dtEndDate = dtEndDate.AddDays(NumberOfAppointments * (7 * intInterval))
            ' Return the value
            Return dtEndDate
        ElseIf strTypeOfRecur = "Monthly" Then
            ' Monthly steps one month per occurrence, as AddApptsToSched does, so intInterval
            ' isn't used here.
            dtEndDate = dtEndDate.AddMonths(NumberOfAppointments)
            ' Return the value
            Return dtEndDate
        End If
        ' Any other recurrence type returns the start date unchanged.
        Return dtEndDate
    End Function

    Private Sub lblMonthsOnThe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMonthsOnThe.Click

    End Sub

    Private Sub lblOccurances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOccurances.Click

    End Sub

    Private Sub txtNumOfOccurances_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumOfOccurances.TextChanged

    End Sub

    Private Sub radEndAfter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radEndAfter.CheckedChanged

    End Sub

    Private Sub dtEndBy_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtEndBy.ValueChanged

    End Sub

    Private Sub radEndBy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radEndBy.CheckedChanged

    End Sub
End Class
