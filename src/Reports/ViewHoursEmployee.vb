''' <summary>
''' Builds a report table of one employee's completed clock-in/clock-out records within a chosen
''' date range. Run Report first drops a table named rptViewHoursEmployee followed by the login ID,
''' then recreates it and fills it. To fill it, GetTotals sums the employee's minutes and hours into
''' fields, and PopulateTable carries the minutes into hours. PopulateTable then inserts each
''' qualifying transaction through WriteToTempTable, copying the grand total onto every row. Each
''' database step catches its own exceptions and shows a message box, so a failed step does not stop
''' the steps after it.
''' </summary>
Public Class ViewHoursEmployee
    Private intReportNumber As Integer
    ''' <summary>
    ''' Raw sums of the Minutes and Hours columns as written by GetTotals; minutes here can exceed
    ''' 59.
    ''' </summary>
    Private intTTLTimeMinutes As Integer
    Private intTTLTimeHours As Integer
    Private strTTLTimeDisplay As String
    Dim strSQL As String
    Private strPublicProcedureName As String
    ''' <summary>
    ''' Normalized grand total computed in PopulateTable, with minutes always between 0 and 59 and
    ''' the overflow carried into the hours.
    ''' </summary>
    Private intTimeRoundMinutes As Integer
    Private intTimeRoundHours As Integer
    Private booRunReport As Boolean
    Private ConnectionString As String

    ''' <summary>
    ''' Stores the connection string that every query on this form uses, and writes the initials to
    ''' PublicVars, which GetIcon later reads to find the icon file.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        PublicVars.AppInitials = classAppInitials
    End Sub

    Private Sub ViewHoursEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GetIcon()
        Me.CancelButton = btnClose
        ClearFields()
    End Sub
    Private Sub GetIcon()
        Try
            ' Loads an .ico file named after the app initials, relative to the working directory;
            ' if it is missing or unreadable, the exception is swallowed and the default form icon
            ' stays.
            Me.Icon = New Icon(PublicVars.AppInitials + ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ClearFields()
        ' Both pickers start at today, so running the report without changes covers a single day.
        dtFrom.Value = Date.Now
        dtTo.Value = Date.Now
    End Sub

    ''' <summary>
    ''' Must run after CreateTable, because every inserted row targets the table that CreateTable
    ''' builds for this login.
    ''' </summary>
    Private Sub PopulateTable()
        strSQL = "select * from TimeTransactions where TransactionDate >= '" + dtFrom.Text + "' and TransactionDate <= '" + dtTo.Text + "'"
        Dim strNorthwindConnection As String = ""
        Dim thisConnection As OleDb.OleDbConnection = Nothing
        Dim myDataReader As OleDb.OleDbDataReader = Nothing
        Try

            GetTotals()
            ' Carries whole hours out of the minute sum using integer division; for example, 7
            ' hours and 135 minutes gives 7 + 135 \ 60 = 9 hours and 135 Mod 60 = 15 minutes.
            intTimeRoundHours = intTTLTimeHours + intTTLTimeMinutes \ 60
            intTimeRoundMinutes = intTTLTimeMinutes Mod 60

            Dim intRecordsAffected As Integer
            ' OleDb binds ? placeholders by position, so the two parameters below must be added in
            ' this order; their names are not used for matching.
            Dim strSqlText As String = "select * from TimeTransactions where TransactionDate >= ? and TransactionDate <= ?"
            thisConnection = New OleDb.OleDbConnection(ConnectionString)
            thisConnection.Open()
            Dim thisCommand As New OleDb.OleDbCommand(strSqlText, thisConnection)
            ' Value.Date strips the time of day, so both bounds are midnight of the chosen days.
            thisCommand.Parameters.Add("@DateFrom", OleDb.OleDbType.Date).Value = dtFrom.Value.Date
            thisCommand.Parameters.Add("@DateTo", OleDb.OleDbType.Date).Value = dtTo.Value.Date

            myDataReader = thisCommand.ExecuteReader()

            Dim dateCurrent As Date
            ' The query is not filtered by employee, so every transaction in the range is read and
            ' the employee match is checked row by row.
            While myDataReader.Read()

                dateCurrent = myDataReader.Item("TransactionDate")
                If (myDataReader.Item("EmployeeID") = intPublicTimeClockEmployeeIDClicked) Then

                    ' Rows without a TimeOut are skipped, although GetTotals sums them too. Each
                    ' written row stores its own hours and minutes as TTLTimeDisplay, and the same
                    ' total string goes into GrandTTLTimeDisplay, TTLRegularPay and
                    ' TTLOvertimePay. The date is formatted and parsed again to drop its time
                    ' portion.
                    If Not IsDBNull(myDataReader.Item("TimeOut")) Then

                        'INSERT data into rptViewHoursEmployee_# table
                        WriteToTempTable(CDate(CDate(myDataReader.Item("TransactionDate")).ToString("d")),
                                                strPublicTimeClockEmployeeNameClicked,
                                                CDate(myDataReader.Item("TimeIn")).ToString("t"),
                                                CDate(myDataReader.Item("TimeOut")).ToString("t"),
                                                myDataReader.Item("Minutes"),
                                                myDataReader.Item("Hours"),
                                                intTimeRoundMinutes,
                                                intTimeRoundHours,
                                                myDataReader.Item("Hours") & " Hours " & myDataReader.Item("Minutes") & " Minutes ",
                                                "Total: " + CStr(intTimeRoundHours) + " Hours " + CStr(intTimeRoundMinutes) + " Minutes ",
                                                "Total: " + CStr(intTimeRoundHours) + " Hours " + CStr(intTimeRoundMinutes) + " Minutes ",
                                                "Total: " + CStr(intTimeRoundHours) + " Hours " + CStr(intTimeRoundMinutes) + " Minutes ")


                    End If

                End If
            End While
            myDataReader.Close()
            thisConnection.Close()


        Catch myException As Exception
            MsgBox(strPublicProcedureName + ": " + myException.Message + " ")
        Finally
            ' Runs even after an exception in the loop so the reader and connection are released;
            ' closing an already closed reader or connection again has no effect.
            If myDataReader IsNot Nothing Then myDataReader.Close()
            If thisConnection IsNot Nothing Then thisConnection.Close()
        End Try
        PauseTime(4)
    End Sub
    Private Sub UpdateTTLTime()
        Try
            Dim thisConnection As New OleDb.OleDbConnection
            Dim thisCommand As New OleDb.OleDbCommand
            thisConnection = New OleDb.OleDbConnection(ConnectionString)
            thisConnection.Open()
            Dim strSQL As String
            strSQL = "Update tmpViewHoursEmployee" + strPublicLoginID + " SET "
            thisCommand = New OleDb.OleDbCommand(strSQL, thisConnection)
            thisCommand.ExecuteNonQuery()
        Catch myException As Exception
            MsgBox(strPublicProcedureName + ": " + myException.Message + " ")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts exactly one report row on a new connection per call. The twelve parameters are bound
    ''' by position, so their order must match the column list in the INSERT text.
    ''' </summary>
    Public Sub WriteToTempTable(ByVal WorkDate As Date,
                                ByVal Employee As String,
                                ByVal TimeIn As String,
                                ByVal TimeOut As String,
                                ByVal Minutes As Integer,
                                ByVal Hours As Integer,
                                ByVal TTLTimeMinutes As Integer,
                                ByVal TTLTimeHours As Integer,
                                ByVal TTLTimeDisplay As String,
                                ByVal GrandTTLTimeDisplay As String,
                                ByVal TTLRegularPay As String,
                                ByVal TTLOvertimePay As String)
        ' Declared outside the Try so the Finally block can close it even when Open or the insert
        ' fails.
        Dim thisConnection As New OleDb.OleDbConnection
        Try
            Dim thisCommand As New OleDb.OleDbCommand
            thisConnection = New OleDb.OleDbConnection(ConnectionString)
            thisConnection.Open()

            ' The table suffix must match the name used by CreateTable and by the drop in
            ' btnRunReport_Click, or the insert fails on a missing table.
            strSQL = "INSERT INTO rptViewHoursEmployee" + strPublicLoginID
            strSQL = strSQL + "(WorkDate, "
            strSQL = strSQL + "Employee, "
            strSQL = strSQL + "TimeIn, "
            strSQL = strSQL + "TimeOut, "
            strSQL = strSQL + "Minutes, "
            strSQL = strSQL + "Hours, "
            strSQL = strSQL + "TTLTimeMinutes, "
            strSQL = strSQL + "TTLTimeHours, "
            strSQL = strSQL + "TTLTimeDisplay, "
            strSQL = strSQL + "GrandTTLTimeDisplay, "
            strSQL = strSQL + "TTLRegularPay, "
            strSQL = strSQL + "TTLOvertimePay "
            strSQL = strSQL + ") values ("
            strSQL = strSQL + "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

            thisCommand = New OleDb.OleDbCommand(strSQL, thisConnection)
            ' WorkDate is typed explicitly as a Date; the remaining parameters take their OleDb
            ' types from the runtime values passed in.
            thisCommand.Parameters.Add("@WorkDate", OleDb.OleDbType.Date).Value = WorkDate
            thisCommand.Parameters.AddWithValue("@Employee", Employee)
            thisCommand.Parameters.AddWithValue("@TimeIn", TimeIn)
            thisCommand.Parameters.AddWithValue("@TimeOut", TimeOut)
            thisCommand.Parameters.AddWithValue("@Minutes", Minutes)
            thisCommand.Parameters.AddWithValue("@Hours", Hours)
            thisCommand.Parameters.AddWithValue("@TTLTimeMinutes", TTLTimeMinutes)
            thisCommand.Parameters.AddWithValue("@TTLTimeHours", TTLTimeHours)
            thisCommand.Parameters.AddWithValue("@TTLTimeDisplay", TTLTimeDisplay)
            thisCommand.Parameters.AddWithValue("@GrandTTLTimeDisplay", GrandTTLTimeDisplay)
            thisCommand.Parameters.AddWithValue("@TTLRegularPay", TTLRegularPay)
            thisCommand.Parameters.AddWithValue("@TTLOvertimePay", TTLOvertimePay)
            thisCommand.ExecuteNonQuery()
        Catch myException As Exception
            MsgBox(strPublicProcedureName + ": " + myException.Message + " ")
        Finally
            thisConnection.Close()
        End Try
    End Sub
    Public Sub CreateTable()
        'Can be called multiple times, If we want to run more than one report.
        '   So, we append the login ID to the Table name
        Try
            Dim strSqlText As String
            ' CREATE TABLE fails if the table already exists, which is why btnRunReport_Click
            ' drops it first.
            strSqlText = "CREATE TABLE rptViewHoursEmployee" + strPublicLoginID + " ("
            strSqlText += "[ID] AUTOINCREMENT PRIMARY KEY,"
            strSqlText += "[WorkDate] datetime,"
            strSqlText += "[Employee] varchar(75),"
            strSqlText += "[TimeIn] varchar(30),"
            strSqlText += "[TimeOut] varchar(30),"
            strSqlText += "[Minutes] double,"
            strSqlText += "[Hours] double,"
            strSqlText += "[TTLTimeMinutes] double,"
            strSqlText += "[TTLTimeHours] double,"
            strSqlText += "[TTLRegularPay] varchar(50),"
            strSqlText += "[TTLOvertimePay] varchar(50),"
            strSqlText += "[TTLTimeDisplay] varchar(25),"
            strSqlText += "[GrandTTLTimeDisplay] varchar(35))"
            ' The second argument passes the form caption and this method's name to the RunSql
            ' helper along with the statement.
            Dim objRunSql As New renveNix.RunSql(ConnectionString)
            objRunSql.RunQuery(strSqlText, Me.Text + ":" + System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Catch myException As Exception
            MsgBox(strPublicProcedureName + ": " + myException.Message + " ")
        End Try
    End Sub

    ''' <summary>
    ''' The SQL filters by employee and returns a single aggregate row. When no rows match, SUM
    ''' returns DBNull and both totals become 0. If the query throws, the fields keep the values
    ''' from the previous run.
    ''' </summary>
    Private Sub GetTotals()
        'Get the Grand Total:

        Try
            Dim strSqlText As String = "select SUM(Minutes) as SumMinutes, sum(Hours) as SumHours from TimeTransactions where TransactionDate >= ? and TransactionDate <= ? and EmployeeID = ?"
            Dim thisConnection As New OleDb.OleDbConnection(ConnectionString)
            thisConnection.Open()
            Dim thisCommand As New OleDb.OleDbCommand(strSqlText, thisConnection)
            thisCommand.Parameters.Add("@DateFrom", OleDb.OleDbType.Date).Value = dtFrom.Value.Date
            thisCommand.Parameters.Add("@DateTo", OleDb.OleDbType.Date).Value = dtTo.Value.Date
            thisCommand.Parameters.AddWithValue("@EmployeeID", intPublicTimeClockEmployeeIDClicked)

            Dim myDataReader As OleDb.OleDbDataReader
            myDataReader = thisCommand.ExecuteReader()

            While myDataReader.Read()
                If IsDBNull(myDataReader.Item("SumMinutes")) Then
                    intTTLTimeMinutes = 0
                Else
                    ' The sum is converted implicitly to Integer, so a fractional total would be
                    ' rounded.
                    intTTLTimeMinutes = myDataReader.Item("SumMinutes")
                End If
                If IsDBNull(myDataReader.Item("SumHours")) Then
                    intTTLTimeHours = 0
                Else
                    intTTLTimeHours = myDataReader.Item("SumHours")
                End If
            End While
            myDataReader.Close()
            thisConnection.Close()
        Catch myException As Exception
            MsgBox(strPublicProcedureName + ": " + myException.Message + " ")
        End Try
    End Sub
    Private Sub TimeRound(ByVal intHours As Integer, ByVal intMinutes As Integer)

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnRunReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunReport.Click
        ' The wait cursor is shown for the duration of the synchronous drop, create and populate
        ' steps.
        Cursor.Current = Cursors.WaitCursor
        Me.CancelButton = btnClose
        Dim objDBGetSet As New renveNix.DBGetSetCommon(ConnectionString)
        'Call and drop the table
        objDBGetSet.PublicDropTable("rptViewHoursEmployee" + strPublicLoginID)
        CreateTable()
        ' Populating depends on the table just created; running these two calls in the opposite
        ' order would make every insert fail.
        PopulateTable()
        Cursor.Current = Cursors.Default

    End Sub


    ''' <summary>
    ''' This is the handler wired to the Close button, and it is also the form's CancelButton, so
    ''' Escape closes the form.
    ''' </summary>
    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
