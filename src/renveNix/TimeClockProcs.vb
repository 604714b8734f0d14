' Records employee clock-in and clock-out times in the TimeTransactions table and fills a
' per-login daily totals table for reporting. ClockOut reads the stored TimeIn for a transaction,
' takes the minute span to the clock-out time and splits it with GetHours and GetMinutes before
' writing Hours and Minutes back. PopulateRptDailyTempTable walks one employee's transactions in a
' date range. For each one it makes sure that day has a row in the login's tmpRptDailyTotals
' table, then rewrites that row's TotalMinutes from GetSummedMinutes. Each method builds its own
' data helper from the constructor's connection string, and table names built at run time pass
' through QuoteTableName.
Imports renveNix.DBGetSet
Imports renveNix.Utils
Imports renveNix.ErrorLogging

Public Class TimeClockProcs

    ''' <summary>
    ''' Set once by the constructor and handed to every RunSql, GetData and DBGetSet object the
    ''' methods create, so all queries of one instance go to the same database.
    ''' </summary>
    Private Property ConnectionString As String
    Dim TranslateDates As New TranslateDates
    ''' <summary>
    ''' Counts the transactions read by the last PopulateRptDailyTempTable run; it is reset to zero
    ''' at the start of each run, so after an error it holds the rows counted before the failure.
    ''' </summary>
    Private intTotalTransactions As Integer

    ''' <summary>
    ''' These two hold the outcome of the last TimeRound call; every branch of TimeRound sets both,
    ''' so each call overwrites the previous pair.
    ''' </summary>
    Private Property TimeRoundHours As Integer
    Private Property TimeRoundMinutes As Integer

    ''' <summary>
    ''' Only stores the connection string; no database work happens until a method is called.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Updates an existing TimeTransactions row found by id_1 rather than inserting one, so the row
    ''' must already exist; an UPDATE whose WHERE matches nothing changes no row. The Boolean
    ''' adminModified_1 is concatenated in its VB string form, True or False.
    ''' </summary>
    Public Sub ClockIn(ByVal id_1 As Integer, _
                       ByVal employeeID_1 As Integer, _
                       ByVal timeIn_1 As Date, _
                       ByVal adminModified_1 As Boolean, _
                       ByVal notes_1 As String)

        'Build query
        Dim sqlQuery As String = "UPDATE TimeTransactions SET "
        sqlQuery &= "EmployeeID= " & employeeID_1 & ", "
        ' TransactionDate gets only the date part of the clock-in time as a short date string in
        ' the current culture, while TimeIn keeps the full date and time.
        sqlQuery &= "TransactionDate= '" & timeIn_1.ToShortDateString() & "', "
        sqlQuery &= "TimeIn= '" & timeIn_1 & "', "
        ' Doubling single quotes keeps a note that contains an apostrophe inside the SQL string
        ' literal instead of ending the literal early.
        sqlQuery &= "Notes= '" & Replace(notes_1, "'", "''") & "', "
        sqlQuery &= "AdminModified= " & adminModified_1 & " "
        sqlQuery &= "WHERE ID=" & id_1

        'Execute query
        Dim RunSqlProc As RunSql
        RunSqlProc = New RunSql(ConnectionString)
        RunSqlProc.RunQuery(sqlQuery, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Only the clock-out time is passed in; the start of the shift comes from the stored row, so
    ''' TimeIn must already be set for id_1, as ClockIn or UpdateTimeEntry do.
    ''' </summary>
    Public Sub ClockOut(ByVal id_1 As Integer, _
                        ByVal timeOut_1 As Date, _
                        ByVal adminModified_1 As Boolean, _
                        ByVal notes_1 As String)

        'From the ID above get the Time In
        Dim classTimeTransactions As New DBGetSetTimeTransactions(ConnectionString)
        ' GetInfoByID fills the object's properties for this ID, and the next line reads TimeIn
        ' from them.
        classTimeTransactions.GetInfoByID(id_1)
        Dim timeIn As Date = classTimeTransactions.TimeIn

        ' DateDiff counts minute boundaries crossed, so 9:59:50 to 10:00:10 counts as 1 minute.
        ' The span runs from the stored TimeIn to timeOut_1, so Hours and Minutes
        ' match the stored TimeOut.
        Dim timeDiff As Integer = DateDiff(DateInterval.Minute, timeIn, timeOut_1)

        ' For example, a TimeIn of 9:00 and a timeOut_1 of 17:45 give timeDiff 525, which splits
        ' into 8 hours and 45 minutes. If timeOut_1 is earlier than TimeIn the span is negative,
        ' and -30 gives Hours 0 and Minutes -30.
        Dim diffHours As Integer = GetHours(timeDiff)
        Dim diffMinutes As Integer = GetMinutes(timeDiff)

        'Subtract that from Time Out column
        Dim sqlQuery As String = "UPDATE TimeTransactions SET "
        sqlQuery &= "TimeOut= '" & timeOut_1 & "', "
        sqlQuery &= "AdminModified= " & adminModified_1 & ", "
        ' Hours and Minutes are stored as two separate columns, and GetSummedMinutes later
        ' recombines them as Hours * 60 + Minutes.
        sqlQuery &= "Hours= " & diffHours & ", "
        sqlQuery &= "Minutes= " & diffMinutes & ", "
        sqlQuery &= "Notes= '" & Replace(notes_1, "'", "''") & "' "
        sqlQuery &= "WHERE ID=" & id_1

        'Execute query
        Dim RunSqlProc As RunSql
        RunSqlProc = New RunSql(ConnectionString)
        RunSqlProc.RunQuery(sqlQuery, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & _
                System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Returns the whole hours in a span of minutes. For example, 125 gives 2, and
    ''' anything under 60, negatives included, gives 0.
    ''' </summary>
    Public Function GetHours(ByVal intMinutes As Integer)
        ' The variable and the function have no declared type, so the function returns an Object
        ' holding an Integer, which callers convert, as ClockOut does by assigning it to an
        ' Integer.
        Dim result

        ' For any input from 0 up, the branches give the same value as intMinutes \ 60; the
        ' explicit ranges reach 1499 and the Else branch divides the rest, so 1530 gives 25.
        If intMinutes <= 59 Then 'Exactly 1 hour
            result = 0
        ElseIf intMinutes > 59 And intMinutes <= 119 Then '2 hours
            result = 1
        ElseIf intMinutes > 119 And intMinutes <= 179 Then '3 hours
            result = 2
        ElseIf intMinutes > 179 And intMinutes <= 239 Then '4 hours
            result = 3
        ElseIf intMinutes > 239 And intMinutes <= 299 Then '5 hours
            result = 4
        ElseIf intMinutes > 299 And intMinutes <= 359 Then '6 hours
            result = 5
        ElseIf intMinutes > 359 And intMinutes <= 419 Then '7 hours
            result = 6
        ElseIf intMinutes > 419 And intMinutes <= 479 Then '8 hours
            result = 7
        ElseIf intMinutes > 479 And intMinutes <= 539 Then '9 hours
            result = 8
        ElseIf intMinutes > 539 And intMinutes <= 599 Then '10 hours
            result = 9
        ElseIf intMinutes > 599 And intMinutes <= 659 Then '11 hours
            result = 10
        ElseIf intMinutes > 659 And intMinutes <= 719 Then '12 hours
            result = 11
        ElseIf intMinutes > 719 And intMinutes <= 779 Then '13 hours
            result = 12
        ElseIf intMinutes > 779 And intMinutes <= 839 Then '14 hours
            result = 13
        ElseIf intMinutes > 839 And intMinutes <= 899 Then '15 hours
            result = 14
        ElseIf intMinutes > 899 And intMinutes <= 959 Then '16 hours
            result = 15
        ElseIf intMinutes > 959 And intMinutes <= 1019 Then '17 hours
            result = 16
        ElseIf intMinutes > 1019 And intMinutes <= 1079 Then '18 hours
            result = 17
        ElseIf intMinutes > 1079 And intMinutes <= 1139 Then '19 hours
            result = 18
        ElseIf intMinutes > 1139 And intMinutes <= 1199 Then '20 hours
            result = 19
        ElseIf intMinutes > 1199 And intMinutes <= 1259 Then '21 hours
            result = 20
        ElseIf intMinutes > 1259 And intMinutes <= 1319 Then '22 hours
            result = 21
        ElseIf intMinutes > 1319 And intMinutes <= 1379 Then '23 hours
            result = 22
        ElseIf intMinutes > 1379 And intMinutes <= 1439 Then '24 hours
            result = 23
        ElseIf intMinutes > 1439 And intMinutes <= 1499 Then '25 hours
            result = 24
        Else
            result = intMinutes \ 60
        End If

        Return result
    End Function

    ''' <summary>
    ''' Returns the minutes left after whole hours, so GetHours(n) * 60 + GetMinutes(n) equals n for
    ''' any n from 0 up; for example 525 gives 45 and 119 gives 59.
    ''' </summary>
    Public Function GetMinutes(ByVal intMinutes As Integer)
        Dim result


        ' An input of exactly 59 passes neither this test nor the next, so it reaches the Else
        ' branch, where 59 Mod 60 still gives 59. A negative input is returned unchanged from this
        ' branch, so -30 gives -30.
        If intMinutes < 59 Then 'Exactly 1 hour
            result = intMinutes
        ElseIf intMinutes > 59 And intMinutes <= 119 Then '2 hours
            result = intMinutes - 60
        ElseIf intMinutes > 119 And intMinutes <= 179 Then '3 hours
            result = intMinutes - 120
        ElseIf intMinutes > 179 And intMinutes <= 239 Then '4 hours
            result = intMinutes - 180
        ElseIf intMinutes > 239 And intMinutes <= 299 Then '5 hours
            result = intMinutes - 240
        ElseIf intMinutes > 299 And intMinutes <= 359 Then '6 hours
            result = intMinutes - 300
        ElseIf intMinutes > 359 And intMinutes <= 419 Then '7 hours
            result = intMinutes - 360
        ElseIf intMinutes > 419 And intMinutes <= 479 Then '8 hours
            result = intMinutes - 420
        ElseIf intMinutes > 479 And intMinutes <= 539 Then '9 hours
            result = intMinutes - 480
        ElseIf intMinutes > 539 And intMinutes <= 599 Then '10 hours
            result = intMinutes - 540
        ElseIf intMinutes > 599 And intMinutes <= 659 Then '11 hours
            result = intMinutes - 600
        ElseIf intMinutes > 659 And intMinutes <= 719 Then '12 hours
            result = intMinutes - 660
        ElseIf intMinutes > 719 And intMinutes <= 779 Then '13 hours
            result = intMinutes - 720
        ElseIf intMinutes > 779 And intMinutes <= 839 Then '14 hours
            result = intMinutes - 780
        ElseIf intMinutes > 839 And intMinutes <= 899 Then '15 hours
            result = intMinutes - 840
        ElseIf intMinutes > 899 And intMinutes <= 959 Then '16 hours
            result = intMinutes - 900
        ElseIf intMinutes > 959 And intMinutes <= 1019 Then '17 hours
            result = intMinutes - 960
        ElseIf intMinutes > 1019 And intMinutes <= 1079 Then '18 hours
            result = intMinutes - 1020
        ElseIf intMinutes > 1079 And intMinutes <= 1139 Then '19 hours
            result = intMinutes - 1080
        ElseIf intMinutes > 1139 And intMinutes <= 1199 Then '20 hours
            result = intMinutes - 1140
        ElseIf intMinutes > 1199 And intMinutes <= 1259 Then '21 hours
            result = intMinutes - 1200
        ElseIf intMinutes > 1259 And intMinutes <= 1319 Then '22 hours
            result = intMinutes - 1260
        ElseIf intMinutes > 1319 And intMinutes <= 1379 Then '23 hours
            result = intMinutes - 1320
        ElseIf intMinutes > 1379 And intMinutes <= 1439 Then '24 hours
            result = intMinutes - 1380
        ElseIf intMinutes > 1439 And intMinutes <= 1499 Then '25 hours
            result = intMinutes - 1440
        Else
            ' Beyond 1499 minutes Mod keeps the remainder, so 1530 gives 30, pairing with
            ' GetHours' 25 for the same input.
            result = intMinutes Mod 60
        End If

        If result > 59 Then
            result = 60 - result
        End If

        If result = 60 Then
            result = 0
        End If

        Return result
    End Function

    ''' <summary>
    ''' Rounds a duration already split into hours and minutes to a quarter or half hour according
    ''' to the RoundingType setting, which is read from the database on each call, and stores the
    ''' outcome in TimeRoundHours and TimeRoundMinutes instead of returning it.
    ''' </summary>
    Public Sub TimeRound(ByVal intHours As Integer, ByVal intMinutes As Integer)
        Dim classDBGetSetSettings As New DBGetSetSettings(ConnectionString)
        ' Quarter-hour rounding: 2 h 7 m gives 2 h 0 m, 2 h 22 m gives 2 h 15 m, 2 h 52 m gives 2
        ' h 45 m and 2 h 53 m gives 3 h 0 m. Any minutes of 53 or more, values above 59 included,
        ' move to the next hour with 0 minutes.
        If classDBGetSetSettings.RoundingType = Enums.RoundingTypes.Minute15 Then
            If intMinutes < 8 Then
                Me.TimeRoundMinutes = 0
                Me.TimeRoundHours = intHours
            ElseIf intMinutes >= 8 And intMinutes < 23 Then
                Me.TimeRoundMinutes = 15
                Me.TimeRoundHours = intHours
            ElseIf intMinutes >= 23 And intMinutes < 38 Then
                Me.TimeRoundMinutes = 30
                Me.TimeRoundHours = intHours
            ElseIf intMinutes >= 38 And intMinutes < 53 Then
                Me.TimeRoundMinutes = 45
                Me.TimeRoundHours = intHours
            ElseIf intMinutes >= 53 Then
                Me.TimeRoundMinutes = 0
                Me.TimeRoundHours = intHours + 1
            End If
        ElseIf classDBGetSetSettings.RoundingType = Enums.RoundingTypes.Minute30 Then
            ' Half-hour rounding: 0 to 15 minutes round down to the hour, 16 to 45 give 30, and 46
            ' or more give the next hour, so 4 h 46 m becomes 5 h 0 m.
            If intMinutes < 16 Then
                Me.TimeRoundMinutes = 0
                Me.TimeRoundHours = intHours
            ElseIf intMinutes >= 16 And intMinutes < 46 Then
                Me.TimeRoundMinutes = 30
                Me.TimeRoundHours = intHours
            ElseIf intMinutes >= 46 Then
                Me.TimeRoundMinutes = 0
                Me.TimeRoundHours = intHours + 1
            End If
        Else
            ' Any other rounding type keeps the hours and minutes exactly as passed.
            Me.TimeRoundMinutes = intMinutes 'No Rounding
            Me.TimeRoundHours = intHours
        End If
    End Sub

    ''' <summary>
    ''' Cuts the number's string form at the first period and returns the part before it as an
    ''' Integer, so, when that form uses a period as the decimal separator, 12.75 gives 12 and -3.5
    ''' gives -3; the fraction is dropped, not rounded.
    ''' </summary>
    Public Function GetBeforeDecimal(ByVal Number As Double)
        Dim result
        Dim strNumber As String
        strNumber = CType(Number, String)
        Dim strArray() As String = strNumber.Split(".")
        result = CType(strArray(0), Integer)
        Return result
    End Function

    ''' <summary>
    ''' Returns the text before the first asterisk, or the whole string when it has none, so
    ''' "A12*note" gives "A12" and an empty string gives an empty string.
    ''' </summary>
    Public Function GetBeforeAsterisk(ByVal strString As String)

        Dim strArray() As String = strString.Split("*")
        Return strArray(0)
    End Function

    'Gets the Exp ID of this record
    Public Function GetAppIDForRemove(ByVal TableName As String, ByVal RecordID As Integer)
        ' Starts as an empty string, which is what the caller gets when no row matches or the
        ' query fails; with several matching rows the last one read wins.
        Dim result As Object = String.Empty

        Dim query As String

        Try
            'Build Query
            query = "Select AppID from " & QuoteTableName(TableName) & " where ID=" & RecordID
            'Create dataset
            Dim ds As DataSet
            'Get data
            Dim GetDataProc As New GetData(ConnectionString)
            'Open connection
            ds = New DataSet
            'Run query
            ds = GetDataProc.ReadData(query)
            For Each dr As DataRow In ds.Tables(0).Rows
                result = dr("AppID")
            Next
        Catch ex As Exception
            ' Errors, including the ArgumentException QuoteTableName throws for an empty or
            ' bracketed table name, are logged with the assembly and method names and not
            ' rethrown.
            Dim classErrorLogging As New ErrorLogging
            Dim AppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            classErrorLogging.LogError(AppName, methodName, ex.Message)
        End Try

        Return result
    End Function

    'Wraps a table name in brackets so it is read as a single identifier
    Private Shared Function QuoteTableName(ByVal name As String) As String
        ' A bracket inside the name could end the quoted identifier early, so such a name is
        ' refused rather than escaped; "Orders" becomes "[Orders]", while "tmp]x" throws.
        If String.IsNullOrEmpty(name) OrElse name.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid table name.", "name")
        End If
        Return "[" & name & "]"
    End Function

    ''' <summary>
    ''' Minutes become hours rounded to two decimals before the multiplication, so 100 minutes at a
    ''' rate of 20.00 gives 1.67 * 20 = 33.40 rather than 33.33; the pay itself is not rounded.
    ''' </summary>
    Public Function CalculateRegularPay(ByVal EmployeeID As Integer, ByVal TotalMinutes As Integer, ByVal RegularPayRate As Double) As Double
        Dim result As Double = 0

        'Get full hours
        Dim hrs As Double = TotalMinutes / 60
        hrs = Math.Round(hrs, 2)

        'Calculate the pay
        result = hrs * RegularPayRate

        Return result
    End Function

    ''' <summary>
    ''' Same calculation as CalculateRegularPay with the overtime rate, so 45 minutes at 30.00 gives
    ''' 0.75 * 30 = 22.50.
    ''' </summary>
    Public Function CalculateOTPay(ByVal EmployeeID As Integer, ByVal TotalMinutes As Integer, ByVal OTPayRate As Double) As Double
        Dim result As Double = 0

        'Get full hours
        Dim hrs As Double = TotalMinutes / 60
        hrs = Math.Round(hrs, 2)

        'Calculate the pay
        result = hrs * OTPayRate

        Return result
    End Function

    ''' <summary>
    ''' Returns the employee's OvertimePay; Val reads a Null field, turned into an empty string by
    ''' the concatenation, as 0, and the result also stays 0 when no row matches or the query fails.
    ''' </summary>
    Private Function GetOvertimePayRate(ByVal EmployeeID As Integer) As Double
        Dim result As Double = 0
        'Get data from main table
        Dim query As String = String.Empty
        query = "SELECT ID, OvertimePay from EmployeesMain where ID=" & EmployeeID

        Try
            'Create dataset
            Dim ds As DataSet
            'Get data
            Dim GetDataProc As New GetData(ConnectionString)
            'Open connection
            ds = New DataSet
            'Run query
            ds = GetDataProc.ReadData(query)
            For Each dr As DataRow In ds.Tables(0).Rows
                result = Val("" & dr("OvertimePay"))
            Next
        Catch ex As Exception
            Dim classErrorLogging As New ErrorLogging
            Dim AppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            classErrorLogging.LogError(AppName, methodName, ex.Message)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Minutes to hours rounded to two decimals, so 50 gives 0.83 and 90 gives 1.5.
    ''' </summary>
    Public Function ConvertToHrs(ByVal Minutes As Integer) As Double
        Dim result As Double = 0

        result = Minutes / 60
        result = Math.Round(result, 2)

        Return result
    End Function

    'Populate Daily Report table
    Public Sub PopulateRptDailyTempTable(ByVal EmployeeID As Integer, _
                                         ByVal StartDate As Date, _
                                         ByVal EndDate As Date, _
                                         ByVal loginID As String)
        Dim UtilsProc As New Utils
        ' Reset here so the count covers only the transactions read in this run.
        intTotalTransactions = 0

        'Add one day to last date to include end date
        EndDate = EndDate.AddDays(1)

        'Build query
        Dim query As String
        Dim EmployeesProc As DBGetSetEmployees
        Dim Employee As String = String.Empty

        'Get Employee name
        EmployeesProc = New DBGetSetEmployees(ConnectionString)
        ' The name is looked up once and written into every row this run creates.
        Employee = EmployeesProc.GetEmployeeName(EmployeeID)

        'Get all the transactions
        query = String.Empty
        ' The range runs from StartDate inclusive to the day after EndDate exclusive, so when
        ' EndDate has no time part a transaction late on the end date itself is still included.
        ' Dates go between # signs in their default string form.
        query = "select * from TimeTransactions where TimeIn >= #" & StartDate & _
                "# and TimeIn < #" & EndDate & "# and EmployeeID=" & EmployeeID & " order by TimeIn"

        Try
            'Create dataset
            Dim ds As DataSet
            'Get data
            Dim GetDataProc As New GetData(ConnectionString)
            'Open connection
            ds = New DataSet
            'Run query
            ds = GetDataProc.ReadData(query)
            ' Rows arrive ordered by TimeIn, so a day's transactions come together. Each one
            ' repeats the create and update for its day, and since the update sums the whole day,
            ' later passes rewrite the same total.
            For Each dr As DataRow In ds.Tables(0).Rows
                'Get the total transactions of this employee
                'This is for display purposes only
                intTotalTransactions += 1

                ' The row is created before the update below, because the update only changes a
                ' row that already matches EmployeeID and WorkDate. WorkDate here is the day of
                ' TimeIn, time of day dropped, so all of a day's transactions share one row. An
                ' error on one transaction ends the loop, and rows written up to then remain.
                CreateTempTableRecords(Employee, EmployeeID, CDate(dr("TimeIn")).Date, loginID)
                UtilsProc.PauseTime(1)
                UpdateTempTableWithSummedMinutes(EmployeeID, CDate(dr("TimeIn")).Date, loginID)
                UtilsProc.PauseTime(1)
            Next
        Catch ex As Exception
            ' Errors are logged with the assembly and method names and not rethrown, so the caller
            ' sees no failure beyond the log entry.
            Dim classErrorLogging As New ErrorLogging
            Dim AppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            classErrorLogging.LogError(AppName, methodName, ex.Message)
        End Try
        UtilsProc.PauseTime(1)
    End Sub

    ''' <summary>
    ''' Each login has its own table, named tmpRptDailyTotals followed by loginID, so report runs
    ''' under different logins keep separate rows. If the query fails, the error is logged and False
    ''' is returned, so CreateTempTableRecords goes on to insert.
    ''' </summary>
    Private Function IsTempTableRecordAlreadyCreated(ByVal EmployeeID As Integer, ByVal WorkDate As Date, ByVal loginID As String) As Boolean
        Dim result As Boolean = False
        'Create the temp table record if not yet created
        Dim query As String = String.Empty
        Try
            ' WorkDate carries no time of day when it comes from PopulateRptDailyTempTable, so
            ' this equality matches the row inserted for that day.
            query = "select ID from " & QuoteTableName("tmpRptDailyTotals" & loginID) & " where EmployeeID=" & EmployeeID & " and WorkDate=#" & WorkDate & "#"
            'Create dataset
            Dim ds As DataSet
            'Get data
            Dim GetDataProc As New GetData(ConnectionString)
            'Open connection
            ds = New DataSet
            'Run query
            ds = GetDataProc.ReadData(query)
            For Each dr As DataRow In ds.Tables(0).Rows
                'If exists then return True
                result = True
            Next
        Catch ex As Exception
            Dim classErrorLogging As New ErrorLogging
            Dim AppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            classErrorLogging.LogError(AppName, methodName, ex.Message)
        End Try

        Return result
    End Function

    Private Sub CreateTempTableRecords(ByVal Employee As String, ByVal EmployeeID As Integer, ByVal WorkDate As Date, ByVal loginID As String)
        ' The existence check keeps one report row per employee and WorkDate, even when several
        ' transactions fall on the same day.
        If IsTempTableRecordAlreadyCreated(EmployeeID, WorkDate, loginID) = True Then
            'record created earlier, do nothing
            Exit Sub
        Else
            'Create the temp table record if not yet created
            Dim query As String = String.Empty
            ' This matches any TimeIn on the WorkDate day, and DISTINCT over a single EmployeeID
            ' yields at most one row, so at most one record is inserted.
            query = "select DISTINCT EmployeeID from TimeTransactions where TimeIn>=#" & WorkDate & "# AND TimeIn<#" & WorkDate.AddDays(1) & "# AND EmployeeID=" & EmployeeID

            Try
                'Create dataset
                Dim ds As DataSet
                'Get data
                Dim GetDataProc As New GetData(ConnectionString)
                'Open connection
                ds = New DataSet
                'Run query
                ds = GetDataProc.ReadData(query)
                ' When no transaction falls on WorkDate the loop body never runs and no row is
                ' inserted; exceptions thrown by CreateTempTableRecord are caught and logged
                ' below.
                For Each dr As DataRow In ds.Tables(0).Rows
                    'Create the records
                    CreateTempTableRecord(Employee, EmployeeID, WorkDate, loginID)
                Next
            Catch ex As Exception
                Dim classErrorLogging As New ErrorLogging
                Dim AppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim methodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                classErrorLogging.LogError(AppName, methodName, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Inserts the day's row with Employee, EmployeeID and WorkDate only; TotalMinutes is filled
    ''' afterwards by UpdateTempTableWithSummedMinutes. There is no Try block here, so an exception
    ''' from QuoteTableName goes up to the caller's handler.
    ''' </summary>
    Private Sub CreateTempTableRecord(ByVal Employee As String, ByVal EmployeeID As Integer, ByVal WorkDate As Date, ByVal loginID As String)
        Dim strSqlQuery As String = String.Empty

        strSqlQuery = "INSERT INTO " & QuoteTableName("tmpRptDailyTotals" & loginID)
        strSqlQuery &= "(Employee, "
        strSqlQuery &= "EmployeeID, "
        strSqlQuery &= "WorkDate "
        strSqlQuery &= ") values ("
        ' Quotes in the employee name are doubled so a name with an apostrophe stays inside the
        ' literal.
        strSqlQuery &= "'" & Replace(Employee, "'", "''") & "',"
        strSqlQuery &= "" & EmployeeID & ","
        ' WorkDate is written in its default string form between single quotes, while the SELECT
        ' queries delimit dates with # signs.
        strSqlQuery &= "'" & WorkDate & "'"
        strSqlQuery &= ")"

        Dim RunSqlProc As New RunSql(ConnectionString)

        'Create the main record
        RunSqlProc.RunQuery(strSqlQuery, "CreateTempTableRecord")

        strSqlQuery = "select ID, DepartmentName from DepartmentsMain order by DepartmentName"
    End Sub

    ''' <summary>
    ''' Recomputes the day's total from TimeTransactions on every call instead of adding to the
    ''' stored value, so calling it again for the same day leaves the same TotalMinutes.
    ''' </summary>
    Private Sub UpdateTempTableWithSummedMinutes(ByVal EmployeeID As Integer, ByVal WorkDate As Date, ByVal loginID As String)
        Dim query As String = String.Empty

        query = "Update " & QuoteTableName("tmpRptDailyTotals" & loginID) & " SET " 'Dont DELETE blank column
        ' GetSummedMinutes returns 0 when no transaction matches or its query fails, so the row
        ' then gets TotalMinutes=0.
        query += "TotalMinutes=" & GetSummedMinutes(EmployeeID, WorkDate) & " "
        ' Only the row with this EmployeeID and WorkDate changes; if CreateTempTableRecords made
        ' none, the UPDATE matches nothing.
        query &= "where EmployeeID=" & EmployeeID & " AND WorkDate='" & WorkDate & "'"

        Dim RunSqlProc As New RunSql(ConnectionString)
        RunSqlProc.RunQuery(query, "UpdateTempTableWithSummedMinutes")
    End Sub

    ''' <summary>
    ''' Declared without a return type, so the Object holding the total is concatenated straight
    ''' into the UPDATE text by UpdateTempTableWithSummedMinutes.
    ''' </summary>
    Private Function GetSummedMinutes(ByVal EmployeeID As Integer, ByVal WorkDate As Date)
        Dim result As Object = 0
        Dim parseHours As Integer
        Dim Hours As Integer = 0
        Dim Minutes As Integer = 0

        'Get data from main table
        Dim query As String = String.Empty

        ' All transactions whose TimeIn falls on the WorkDate day are summed. With no match SUM
        ' gives Null, which Val reads as 0.
        query = "select SUM(Hours) as SummedHours, SUM(Minutes) as SummedMinutes from TimeTransactions where TimeIn >= #" & WorkDate & "# and TimeIn < #" & WorkDate.AddDays(1) & "# and EmployeeID=" & EmployeeID


        Try
            'Create dataset
            Dim ds As DataSet
            'Get data
            Dim GetDataProc As New GetData(ConnectionString)
            'Open connection
            ds = New DataSet
            'Run query
            ds = GetDataProc.ReadData(query)
            ' Hours and Minutes are summed as separate columns and then combined, so shifts of 2 h
            ' 50 m and 3 h 20 m give SummedHours 5 and SummedMinutes 70, and 5 * 60 + 70 = 370
            ' minutes.
            For Each dr As DataRow In ds.Tables(0).Rows
                'Convert to hours
                parseHours = Val("" & dr.Item("SummedHours"))
                Hours = parseHours
                Minutes = Val("" & dr.Item("SummedMinutes"))
                'Convert to minutes
                result = (Hours * 60) + Minutes
            Next
        Catch ex As Exception
            Dim classErrorLogging As New ErrorLogging
            Dim AppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            classErrorLogging.LogError(AppName, methodName, ex.Message)
        End Try

        Return result
    End Function

    'Unused
    Private Sub CreateTempTableRecordsUpdate(ByVal Employee As String, _
                                             ByVal EmployeeID As Integer, _
                                             ByVal WorkDate As Date, _
                                             ByVal ID As Integer, _
                                             ByVal loginID As String)
        'Create the main record
        Dim strSqlQuery As String = String.Empty

        strSqlQuery = "Update " & QuoteTableName("tmpRptDailyTotals" & loginID) & " SET "
        strSqlQuery &= "Employee='" & Replace(Employee, "'", "''") & "',"
        strSqlQuery &= "EmployeeID=" & EmployeeID & ","
        strSqlQuery &= "WorkDate='" & WorkDate & ", "
        strSqlQuery &= "where ID=" & ID
        Dim RunSqlProc As New RunSql(ConnectionString)
        RunSqlProc.RunQuery(strSqlQuery, "CreateTempTableRecordsUpdate")
    End Sub

    Private Sub GetDateDiff(ByVal TimeIn As Date, ByVal TimeOut As Date)
        Dim result As Integer

        result = DateDiff(DateInterval.Minute, TimeIn, TimeOut)
    End Sub

    'Used to update the Time Tracking info
    Public Sub UpdateTimeEntry(ByVal id_1 As Integer, _
                               ByVal timeIn_1 As Date, _
                               ByVal timeOut_1 As Date, _
                               ByVal notes_1 As String, _
                               ByVal hours_1 As Integer, _
                               ByVal minutes_1 As Integer)
        ' Hours and Minutes are taken as passed rather than derived from timeIn_1 and timeOut_1 as
        ' in ClockOut, so the caller must supply values matching the two times, for example
        ' GetHours and GetMinutes of their minute difference. AdminModified is set to 1 on every
        ' call.
        Dim strSqlQuery As String = "Update TimeTransactions SET "
        strSqlQuery &= "TimeIn='" & timeIn_1 & "',"
        strSqlQuery &= "TimeOut='" & timeOut_1 & "',"
        strSqlQuery &= "AdminModified=1, "
        strSqlQuery &= "Notes='" & Replace(notes_1, "'", "''") & "', "
        strSqlQuery &= "Hours='" & hours_1 & "', "
        strSqlQuery &= "Minutes='" & minutes_1 & "' "
        strSqlQuery &= "WHERE ID = " & id_1
        Dim RunSqlProc As New RunSql(ConnectionString)
        RunSqlProc.RunQuery(strSqlQuery, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & _
                System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

End Class
