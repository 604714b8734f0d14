''' <summary>
''' Builds today's end-of-day takings report. When Generate is clicked, it drops and recreates two
''' report tables. It then sums today's cash, check and credit-card amounts from SalesMain and
''' today's tips from TipsMain, either over all sales or only for the employee picked in the combo.
''' The totals are inserted as a row in rptTotalsEndOfDay, and the designer table adapter fills its
''' dataset from that table before the viewer refreshes. The combo sets the shared EmployeeID field,
''' which filters the per-employee queries, while the combo text alone chooses which path runs.
''' Every sales query spans today's date to tomorrow's date as #-delimited literals built by
''' TranslateDates.MakeUSDate. Read errors are logged through modLogFile and swallowed, so a failed
''' lookup leaves its default of 0.
''' </summary>
Public Class EndOfDay
    Private ConnectionString As String
    Private AppInitials As String
    Private EmployeeID As Integer
    ''' <summary>
    ''' Shared by the helper functions and the two writers; UpdateDataAllEmps and
    ''' UpdateDataSingleEmployee declare their own local instance with the same name, which hides
    ''' this field inside them.
    ''' </summary>
    Private TranslateDates As New renveNix.TranslateDates

    ''' <summary>
    ''' The connection string is kept so each query can build its own data objects, and the initials
    ''' are kept so GetIcon can find the icon file.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        ConnectionString = classConnectionString
        InitializeComponent()
        AppInitials = classAppInitials
    End Sub

    Private Sub EndOfDay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReportViewer1.Clear()
        ' Assigning btnClose as CancelButton makes the Esc key close the form.
        CancelButton = btnClose
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' btnGenerate_Click compares this exact text, so the default selection produces the
        ' all-employees report; EmployeeID 0 matches the value of the first combo entry.
        cmbEmployee.Text = "All Employees"
        EmployeeID = 0
        PopulateCombos()
        GetIcon()
    End Sub

    ''' <summary>
    ''' Loads "&lt;AppInitials&gt;.ico" relative to the working folder; any failure, such as a
    ''' missing file, is ignored and the form keeps its existing icon.
    ''' </summary>
    Private Sub GetIcon()
        Try
            Me.Icon = New Icon(AppInitials + ".ico")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub UpdateDataAllEmps()
        Dim DBGetSetSettings As New renveNix.DBGetSetSettings(ConnectionString)
        Dim DBGetSetEmployees As New renveNix.DBGetSetEmployees(ConnectionString)
        Dim TranslateDates As New renveNix.TranslateDates
        Dim strSqlSelect As String = String.Empty
        ' An employee ID of 0 makes GetTips sum every tip recorded for today.
        Dim Tips As Double = GetTips(Date.Now, 0)
        Dim BusinessName As String = DBGetSetSettings.BusinessName
        Dim ReportName As String = "End Of Day - All"
        ' BETWEEN includes both ends, so the window runs from the start of today up to and
        ' including the first instant of tomorrow.
        strSqlSelect = "select * from SalesMain where DateOfSale between  #" & TranslateDates.MakeUSDate(Date.Now.ToShortDateString) & "# and #" & TranslateDates.MakeUSDate(Date.Now.AddDays(1).ToShortDateString) & "#"
        Try
            Dim dbGetData As renveNix.GetData
            dbGetData = New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(strSqlSelect)
            ' Each total comes from its own SUM query in GetRptData, and all of them land in one
            ' rptTotalsEndOfDay row with an empty logo value.
            WriteReportInfo(Date.Now, GetRptData("CashAmount"), GetRptData("CheckAmount"), GetRptData("CreditCardAmount"), Tips, BusinessName, ReportName, "")
        Catch ex As Exception
            modLogFile.LogError(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name() + ": " + ex.Message + " ")
        End Try
    End Sub

    Private Sub UpdateDataSingleEmployee()
        Dim DBGetSetSettings As New renveNix.DBGetSetSettings(ConnectionString)
        Dim DBGetSetEmployees As New renveNix.DBGetSetEmployees(ConnectionString)
        Dim TranslateDates As New renveNix.TranslateDates
        Dim strSqlSelect As String = String.Empty
        ' Loads the selected employee so that FullName can go into the report name.
        DBGetSetEmployees.GetInfoByID(EmployeeID)
        Dim BusinessName As String = DBGetSetSettings.BusinessName
        Dim Tips As Double = GetTips(Date.Now, EmployeeID)
        Dim ReportName As String = "End Of Day - " & DBGetSetEmployees.FullName
        ' First pass covers sales where the employee is recorded as EmployeeID1; the loop only
        ' tests whether such a row exists, and Exit For keeps it to a single temp row.
        strSqlSelect = "select * from SalesMain where DateOfSale between #" & TranslateDates.MakeUSDate(Date.Now.ToShortDateString) & "# and #" & TranslateDates.MakeUSDate(Date.Now.AddDays(1).ToShortDateString) & "# and EmployeeID1=" & EmployeeID
        Try
            Dim dbGetData As renveNix.GetData
            dbGetData = New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(strSqlSelect)
            For Each r As DataRow In ds.Tables(0).Rows
                ' The totals passed here are full SUMs from GetDataEmp1, not values taken from the
                ' looped row r.
                WriteTempReportInfo(Date.Now, GetDataEmp1("CashAmount"), GetDataEmp1("CheckAmount"), GetDataEmp1("CreditCardAmount"), Tips, EmployeeID)
                Exit For
            Next r
        Catch ex As Exception
            modLogFile.LogError(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name() + ": " + ex.Message + " ")
        End Try
        ' Second pass repeats the same check for sales where the employee is EmployeeID2, so one
        ' employee can contribute up to two temp rows, one per role.
        strSqlSelect = "select * from SalesMain where DateOfSale between #" & TranslateDates.MakeUSDate(Date.Now.ToShortDateString) & "# and #" & TranslateDates.MakeUSDate(Date.Now.AddDays(1).ToShortDateString) & "# and EmployeeID2=" & EmployeeID
        Try
            Dim dbGetData As renveNix.GetData
            dbGetData = New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(strSqlSelect)
            For Each r As DataRow In ds.Tables(0).Rows
                WriteTempReportInfo(Date.Now, GetDataEmp2("CashAmount"), GetDataEmp2("CheckAmount"), GetDataEmp2("CreditCardAmount"), Tips, EmployeeID)
                Exit For
            Next r
        Catch ex As Exception
            modLogFile.LogError(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name() + ": " + ex.Message + " ")
        End Try

        ' If any temp row exists for this employee, one final report row is written from
        ' GetDataSingleEmployee, which adds the temp rows together. For example, cash of 100 as
        ' EmployeeID1 and 40 as EmployeeID2 gives temp rows of 100 and 40 and a final cash total
        ' of 140.
        strSqlSelect = "select * from rptTotalsEndOfDayTmpSingleEmployee where EmployeeID=" & EmployeeID
        Try
            Dim dbGetData As renveNix.GetData
            dbGetData = New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(strSqlSelect)
            For Each r As DataRow In ds.Tables(0).Rows
                WriteReportInfo(Date.Now, GetDataSingleEmployee("Cash"), GetDataSingleEmployee("Checks"), GetDataSingleEmployee("CreditCard"), Tips, BusinessName, ReportName, "")
                Exit For
            Next r
        Catch ex As Exception
            modLogFile.LogError(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name() + ": " + ex.Message + " ")
        End Try
        ' This loop has no Exit For, so one final row is written for every temp row this query
        ' returns.
        strSqlSelect = "select * from rptTotalsEndOfDayTmpSingleEmployee where EmployeeID2=" & EmployeeID
        Try
            Dim dbGetData As renveNix.GetData
            dbGetData = New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(strSqlSelect)
            For Each r As DataRow In ds.Tables(0).Rows
                WriteReportInfo(Date.Now, GetDataSingleEmployee("Cash"), GetDataSingleEmployee("Checks"), GetDataSingleEmployee("CreditCard"), Tips, BusinessName, ReportName, "")
            Next r
        Catch ex As Exception
            modLogFile.LogError(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name() + ": " + ex.Message + " ")
        End Try

    End Sub

    ''' <summary>
    ''' Sums one SalesMain column over today's window. FieldName is placed straight into the SQL as
    ''' a column name, so callers pass fixed column names. When there are no sales the SUM is null,
    ''' and Val of "" &amp; null gives 0.
    ''' </summary>
    Private Function GetRptData(ByVal FieldName As String) As Object
        Dim retValue As Object
        retValue = 0
        Dim strSqlSelect As String = String.Empty
        strSqlSelect = "select SUM(" + FieldName + ") as TotalAmount from SalesMain where DateOfSale between #" & TranslateDates.MakeUSDate(Date.Now.ToShortDateString) & "# and #" & TranslateDates.MakeUSDate(Date.Now.AddDays(1).ToShortDateString) & "#"
        Try
            Dim dbGetData As renveNix.GetData
            dbGetData = New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(strSqlSelect)
            For Each r As DataRow In ds.Tables(0).Rows
                retValue = Val("" & r.Item("TotalAmount"))
            Next r
        Catch ex As Exception
            modLogFile.LogError(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name() + ": " + ex.Message + " ")
        End Try
        Return retValue
    End Function
    ''' <summary>
    ''' Same SUM as GetRptData but only for sales where the employee is EmployeeID1. It returns the
    ''' raw field without Val, and it is only called after a matching sale was found, so the SUM has
    ''' rows to add.
    ''' </summary>
    Private Function GetDataEmp1(ByVal FieldName As String) As Object
        Dim retValue As Object
        retValue = 0
        Dim strSqlSelect As String = String.Empty
        strSqlSelect = "select SUM(" + FieldName + ") as TotalAmount from SalesMain where DateOfSale between #" & TranslateDates.MakeUSDate(Date.Now.ToShortDateString) & "# and #" & TranslateDates.MakeUSDate(Date.Now.AddDays(1).ToShortDateString) & "# and EmployeeID1=" & EmployeeID
        Try
            Dim dbGetData As renveNix.GetData
            dbGetData = New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(strSqlSelect)
            For Each r As DataRow In ds.Tables(0).Rows
                retValue = r.Item("TotalAmount")
            Next r
        Catch ex As Exception
            modLogFile.LogError(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name() + ": " + ex.Message + " ")
        End Try
        Return retValue
    End Function
    ''' <summary>
    ''' Counterpart of GetDataEmp1 for sales where the employee is EmployeeID2, called under the
    ''' same condition.
    ''' </summary>
    Private Function GetDataEmp2(ByVal FieldName As String) As Object
        Dim retValue As Object
        retValue = 0
        Dim strSqlSelect As String = String.Empty
        strSqlSelect = "select SUM(" + FieldName + ") as TotalAmount from SalesMain where DateOfSale between #" & TranslateDates.MakeUSDate(Date.Now.ToShortDateString) & "# and #" & TranslateDates.MakeUSDate(Date.Now.AddDays(1).ToShortDateString) & "# and EmployeeID2=" & EmployeeID
        Try
            Dim dbGetData As renveNix.GetData
            dbGetData = New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(strSqlSelect)
            For Each r As DataRow In ds.Tables(0).Rows
                retValue = r.Item("TotalAmount")
            Next r
        Catch ex As Exception
            modLogFile.LogError(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name() + ": " + ex.Message + " ")
        End Try
        Return retValue
    End Function

    ''' <summary>
    ''' Sums the temp table over today's TransactionDate window without filtering by employee. It
    ''' relies on btnGenerate_Click recreating that table on every run, so the table holds only rows
    ''' written for the current employee.
    ''' </summary>
    Private Function GetDataSingleEmployee(ByVal FieldName As String) As Object
        Dim retValue As Object
        retValue = 0
        Dim strSqlSelect As String = String.Empty
        strSqlSelect = "select SUM(" + FieldName + ") as TotalAmount from rptTotalsEndOfDayTmpSingleEmployee where TransactionDate between #" & TranslateDates.MakeUSDate(Date.Now.ToShortDateString) & "# and #" & TranslateDates.MakeUSDate(Date.Now.AddDays(1).ToShortDateString) & "#"
        Try
            Dim dbGetData As renveNix.GetData
            dbGetData = New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(strSqlSelect)
            For Each r As DataRow In ds.Tables(0).Rows
                retValue = r.Item("TotalAmount")
            Next r
        Catch ex As Exception
            modLogFile.LogError(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name() + ": " + ex.Message + " ")
        End Try
        Return retValue
    End Function

    ''' <summary>
    ''' The EmployeeID parameter hides the form field: 0 sums all of today's tips, and any other
    ''' value limits the sum to that employee. Tips are matched by equality on today's date rather
    ''' than by the two-day window used for sales.
    ''' </summary>
    Private Function GetTips(ByVal TipDate As Date, ByVal EmployeeID As Integer) As Object
        Dim retValue As Object
        retValue = 0
        Dim strSqlSelect As String = String.Empty
        If EmployeeID = 0 Then
            strSqlSelect = "select SUM(Amount) as Amt from TipsMain where DatePurchased = #" & TranslateDates.MakeUSDate(Date.Now.ToShortDateString) & "#"
        Else
            strSqlSelect = "select SUM(Amount) as Amt from TipsMain where DatePurchased = #" & TranslateDates.MakeUSDate(Date.Now.ToShortDateString) & "# and EmployeeID=" & EmployeeID
        End If
        Try
            Dim dbGetData As renveNix.GetData
            dbGetData = New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(strSqlSelect)
            For Each r As DataRow In ds.Tables(0).Rows
                ' Val turns a null SUM, which happens when no tips exist, into 0; a failed query
                ' also leaves 0.
                retValue = Val("" & r.Item("Amt"))
            Next r
        Catch ex As Exception
            modLogFile.LogError(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name() + ": " + ex.Message + " ")
        End Try
        Return retValue
    End Function
    ''' <summary>
    ''' Builds one INSERT into rptTotalsEndOfDay. Cash, Checks and CreditCard are quoted and turned
    ''' to text with the current culture's default conversion. Text values have single quotes
    ''' doubled, so Joe's Diner is written as 'Joe''s Diner'.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal TransactionDate As Date, ByVal Cash As Double, ByVal Checks As Double, ByVal CreditCard As Double, ByVal Tips As Double, ByVal BusinessName As String, ByVal ReportName As String, ByVal Logo1 As String)
        Dim values As String = "Insert into rptTotalsEndOfDay ("
        values += "TransactionDate, "
        values += "Cash, "
        values += "Checks, "
        values += "CreditCard, "
        values += "Tips, "
        values += "BusinessName,"
        values += "ReportName,"
        values += "Logo1"
        values += ") Values ( "
        values += "#" & TranslateDates.MakeUSDate(TransactionDate.ToShortDateString) & "#,"
        values += "'" & Cash & "',"
        values += "'" & Checks & "',"
        values += "'" & CreditCard & "',"
        ' Tips is written unquoted with the invariant culture, so 12.5 becomes 12.5 and not 12,5
        ' under a comma-decimal culture.
        values += "" & Tips.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        values += "'" & Replace("" & BusinessName, "'", "''") & "',"
        values += "'" & Replace("" & ReportName, "'", "''") & "',"
        values += "'" & Replace("" & Logo1, "'", "''") & "'"
        values += ")"
        Dim runSql As New renveNix.RunSql(ConnectionString)
        runSql.RunQuery(values, Me.Text + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name())
    End Sub
    ''' <summary>
    ''' Same shape as WriteReportInfo but writes to the temp table; there are no text columns to
    ''' escape, and EmployeeID goes in as a bare integer.
    ''' </summary>
    Private Sub WriteTempReportInfo(ByVal TransactionDate As Date, ByVal Cash As Double, ByVal Checks As Double, ByVal CreditCard As Double, ByVal Tips As Double, ByVal EmployeeID As Integer)
        Dim values As String = "Insert into rptTotalsEndOfDayTmpSingleEmployee ("
        values += "TransactionDate, "
        values += "Cash, "
        values += "Checks, "
        values += "CreditCard, "
        values += "Tips, "
        values += "EmployeeID"
        values += ") Values ( "
        values += "#" & TranslateDates.MakeUSDate(TransactionDate.ToShortDateString) & "#,"
        values += "'" & Cash & "',"
        values += "'" & Checks & "',"
        values += "'" & CreditCard & "',"
        values += "" & Tips.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        values += "" & EmployeeID & ""
        values += ")"
        Dim runSql As New renveNix.RunSql(ConnectionString)
        runSql.RunQuery(values, Me.Text + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name())
    End Sub

    ''' <summary>
    ''' Creates both report tables with AUTOINCREMENT, money and ntext column types.
    ''' btnGenerate_Click drops them first, because CREATE TABLE on a table that already exists
    ''' raises an error. One RunSql instance runs both statements.
    ''' </summary>
    Public Sub CreateTables()
        Dim values As String = "CREATE TABLE rptTotalsEndOfDay ("
        values += "[ID] AUTOINCREMENT PRIMARY KEY,"
        values += "TransactionDate datetime,"
        values += "Cash money,"
        values += "Checks money,"
        values += "CreditCard money,"
        values += "Tips money,"
        values += "BusinessName nvarchar(100),"
        values += "ReportName nvarchar(100),"
        values += "Logo1 ntext"
        values += ")"
        Dim runSql As New renveNix.RunSql(ConnectionString)
        runSql.RunQuery(values, Me.Text + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name())

        values = "CREATE TABLE rptTotalsEndOfDayTmpSingleEmployee ("
        values += "[ID] AUTOINCREMENT PRIMARY KEY,"
        values += "TransactionDate datetime,"
        values += "Cash money,"
        values += "Checks money,"
        values += "CreditCard money,"
        values += "Tips money,"
        values += "EmployeeID int,"
        ' The temp table has an EmployeeID2 column that UpdateDataSingleEmployee queries;
        ' WriteTempReportInfo fills only EmployeeID.
        values += "EmployeeID2 int"
        values += ")"
        runSql.RunQuery(values, Me.Text + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name())
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The first entry has value 0, the same value UpdateDataAllEmps passes to GetTips; employees
    ''' follow sorted by last name and shown by full name. If the read fails, only that first entry
    ''' remains.
    ''' </summary>
    Private Sub PopulateCombos()
        cmbEmployee.Items.Clear()
        cmbEmployee.Items.Add(New VDPair(0, "All Employees"))
        Dim strSqlSelect As String = String.Empty
        strSqlSelect = "select ID, FullName, LastName from EmployeesMain order by LastName"
        Try
            Dim dbGetData As renveNix.GetData
            dbGetData = New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(strSqlSelect)
            For Each r As DataRow In ds.Tables(0).Rows
                ' "" & FullName turns a null name into an empty string so the item can still be
                ' added.
                cmbEmployee.Items.Add(New VDPair(r.Item("ID"), "" & r.Item("FullName")))
            Next r
        Catch ex As Exception
            modLogFile.LogError(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name() + ": " + ex.Message + " ")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen entry's Value into EmployeeID for the per-employee queries; an exception,
    ''' for example when no item is selected, is swallowed and EmployeeID keeps its old value.
    ''' </summary>
    Private Sub cmbEmployee_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmployee.SelectedIndexChanged
        Try
            EmployeeID = CType(cmbEmployee.SelectedItem, VDPair).Value
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The steps must run in this order: drop, recreate, write the totals, then fill and refresh.
    ''' The fill reads whatever rows the update methods inserted, and dropping first gives every run
    ''' empty tables.
    ''' </summary>
    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        Dim DBGetSetcommon As New renveNix.DBGetSetCommon(ConnectionString)
        DBGetSetcommon.PublicDropTable("rptTotalsEndOfDay")
        DBGetSetcommon.PublicDropTable("rptTotalsEndOfDayTmpSingleEmployee")
        CreateTables()
        PauseTime(0)
        ' The branch depends on the combo's text, not on EmployeeID; any text other than "All
        ' Employees" takes the single-employee path.
        If cmbEmployee.Text = "All Employees" Then
            UpdateDataAllEmps()
        Else
            UpdateDataSingleEmployee()
        End If
        PauseTime(0)
        ' Points the designer table adapter at the same database the form was given, so the fill
        ' reads the rows just written.
        rptTotalsEndOfDayTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptTotalsEndOfDayTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptTotalsEndOfDay)
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
