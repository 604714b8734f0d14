''' <summary>
''' Builds a commission report for one employee over a chosen date range. The user picks the
''' employee from a combo box filled from EmployeesMain. Generate drops and recreates
''' rptEmployeeCommissions, inserts one row per matching sale, then fills the report's table adapter
''' and refreshes the viewer. The selected ID is held in intCombobox1ID, which the selection handler
''' sets and UpdateData reads, while WriteReportInfo takes the employee name from the combo's text.
''' The steps must run in the order drop, create, insert, fill, and query errors are logged rather
''' than rethrown, so a failed pass simply yields fewer rows.
''' </summary>
Public Class Commissions
    ''' <summary>
    ''' Shared by UpdateData and WriteReportInfo, which pass every short date string through
    ''' MakeUSDate before placing it in SQL.
    ''' </summary>
    Private TranslateDates As New renveNix.TranslateDates
    ''' <summary>
    ''' Holds the ID from the selected VDPair; it is reset to 0 on load, so generating with no
    ''' selection filters sales on employee ID 0.
    ''' </summary>
    Private intCombobox1ID As Integer
    Dim ConnectionString As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        ' Stored in the shared PublicVars so GetIcon can build the icon file name, e.g. initials
        ' "AB" give "AB.ico", resolved against the current directory.
        PublicVars.AppInitials = classAppInitials
    End Sub

    Private Sub Commissions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared on each load so an ID from an earlier selection is not reused.
        intCombobox1ID = 0
        ReportViewer1.Clear()
        Me.CancelButton = btnClose

        ComboBox1.Text = ""
        ReportViewer1.Clear()
        PopulateCombos()
        GetIcon()
    End Sub

    Private Sub GetIcon()
        Try
            ' A missing or unreadable file throws here, and the empty catch leaves the form's
            ' existing icon in place.
            Me.Icon = New Icon(PublicVars.AppInitials + ".ico")
        Catch ex As Exception
            'something went wrong, use default icon
        End Try
    End Sub

    Private Sub UpdateData()
        Dim strSQL As String
        Dim con As OleDb.OleDbConnection
        Dim com As OleDb.OleDbCommand
        Dim rdr As OleDb.OleDbDataReader

        Dim dcSettings As New renveNix.DBGetSetSettings(ConnectionString)
        Dim BusinessName As String = dcSettings.BusinessName

        Dim dcCustomers As New renveNix.DBGetSetCustomers(ConnectionString)

        Dim dcEmployee1 As New renveNix.DBGetSetEmployees(ConnectionString)
        dcEmployee1.GetInfoByID(intCombobox1ID)

        Dim LaborAmount As Double
        Dim ProductAmount As Double

        'first go through and get all sales by EmployeeID1 in between the date ranges
        Try
            LaborAmount = dcEmployee1.ServiceCommission
            ProductAmount = dcEmployee1.ProductCommission

            ' Dates are wrapped in # as Jet date literals. With start 3/1 and end 3/5, the query
            ' covers 3/1 up to but not including 3/6 midnight, so all of 3/5 is included.
            strSQL = "select * from SalesMain where DateOfSale >= #" & TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# AND DateOfSale < #" & TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & "# And EmployeeID1 = " & intCombobox1ID
            con = New OleDb.OleDbConnection(ConnectionString)
            con.Open()
            com = New OleDb.OleDbCommand(strSQL, con)
            rdr = com.ExecuteReader
            While rdr.Read
                ' Concatenating with "" turns a null CustomerID into an empty string, which Val
                ' reads as 0 instead of throwing.
                dcCustomers.GetInfo(Val("" & rdr("CustomerID")))
                ' Only the date, customer and commission carry data; the item fields are blank or
                ' zero. The commission is stringified with the invariant culture because Val reads
                ' only '.' as the decimal point, so 12.5 stays 12.5 on a comma-decimal system.
                WriteReportInfo(rdr("DateOfSale"), dcCustomers.FullName, "", "", 0, 0, 0, 0, Val(Convert.ToString(rdr("Employee1Commission"), Globalization.CultureInfo.InvariantCulture)), "", BusinessName, "")

            End While
            rdr.Close()
            con.Close()
        Catch ex As Exception
            'set error into errorlogging
            Dim errorLog As New renveNix.ErrorLogging
            Dim strProjectName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            ' The error is only logged, so execution continues to the EmployeeID2 pass.
            errorLog.LogError(strProjectName, strMethodName, ex.Message)
        End Try

        'Then go through and get all sales by EmployeeID2 in between the date ranges. We want an additional day because the format changes the time to 00:00:00am which doesn't include sales on the day selected.
        strSQL = "select * from SalesMain where DateOfSale >= #" & TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# AND DateOfSale < #" & TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & "# And EmployeeID2 = " & intCombobox1ID
        Try
            con = New OleDb.OleDbConnection(ConnectionString)
            con.Open()
            com = New OleDb.OleDbCommand(strSQL, con)
            rdr = com.ExecuteReader
            While rdr.Read
                dcCustomers.GetInfo(Val("" & rdr("CustomerID")))
                ' Mirrors the first pass but reads Employee2Commission, since this employee was
                ' the second person on these sales.
                WriteReportInfo(rdr("DateOfSale"), dcCustomers.FullName, "", "", 0, 0, 0, 0, Val(Convert.ToString(rdr("Employee2Commission"), Globalization.CultureInfo.InvariantCulture)), "", BusinessName, "")
            End While
            rdr.Close()
            con.Close()
        Catch ex As Exception
            'set error into errorlogging
            Dim errorLog As New renveNix.ErrorLogging
            Dim strProjectName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            errorLog.LogError(strProjectName, strMethodName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one report row by building a literal SQL string. Text values have quotes doubled,
    ''' e.g. O'Brien becomes 'O''Brien', and doubles are written with the invariant culture so
    ''' 1234.5 is never sent as 1234,5.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal TransactionDate As Date, ByVal CustomerName As String, ByVal ItemType As String, ByVal ItemName As String, ByVal Quantity As String, ByVal SalePrice As Double, ByVal totalsale As Double, ByVal CommissionRate As Double, ByVal CommissionAmt As Double, ByVal ReportName As String, ByVal BusinessName As String, ByVal Logo1 As String)
        Dim strSQL As String = "Insert into rptEmployeeCommissions ("
        strSQL &= "TransactionDate, "
        strSQL &= "CustomerName, "
        strSQL &= "EmployeeName, "
        strSQL &= "ItemType, "
        strSQL &= "ItemName, "
        strSQL &= "Quantity, "
        strSQL &= "SalePrice, "
        strSQL &= "TotalSale, "
        strSQL &= "CommissionRate, "
        strSQL &= "CommissionAmt, "
        strSQL &= "BusinessName,"
        strSQL &= "Logo1"
        strSQL &= ") Values ( "
        ' The date is sent as a quoted string, and the database converts it into the datetime
        ' column.
        strSQL &= "'" & TranslateDates.MakeUSDate(TransactionDate.ToShortDateString) & "',"
        strSQL &= "'" & Replace(CustomerName, "'", "''") & "',"
        ' EmployeeName comes from the combo's current text rather than from a parameter, so it
        ' matches whatever is displayed when Generate runs.
        strSQL &= "'" & Replace(ComboBox1.Text, "'", "''") & "',"
        strSQL &= "'" & Replace(ItemType, "'", "''") & "',"
        strSQL &= "'" & Replace(ItemName, "'", "''") & "',"
        ' Quantity is written unquoted exactly as passed; the callers always pass 0.
        strSQL &= "" & Quantity & ","
        strSQL &= "" & SalePrice.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL &= "" & totalsale.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL &= "" & CommissionRate.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL &= "" & CommissionAmt.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL &= "'" & Replace(BusinessName, "'", "''") & "',"
        strSQL &= "'" & Replace(Logo1, "'", "''") & "'"
        strSQL &= ")"

        Dim dcRunSql As New renveNix.RunSql(ConnectionString)
        dcRunSql.RunQuery(strSQL, Me.Name & System.Reflection.MethodInfo.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Uses Jet DDL (AUTOINCREMENT, money), so it fails if the table already exists; btnGenerate
    ''' drops the table first.
    ''' </summary>
    Public Sub CreateTables()
        Dim strSQL As String = "CREATE TABLE rptEmployeeCommissions ("
        strSQL &= "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL &= "TransactionDate datetime,"
        strSQL &= "CustomerName nvarchar(100),"
        strSQL &= "EmployeeName nvarchar(100),"
        strSQL &= "ItemType nvarchar(50),"
        strSQL &= "ItemName nvarchar(50),"
        strSQL &= "Quantity int,"
        strSQL &= "SalePrice money,"
        strSQL &= "TotalSale money,"
        strSQL &= "CommissionRate int,"
        strSQL &= "CommissionAmt money,"
        strSQL &= "BusinessName nvarchar(50),"
        strSQL &= "Logo1 ntext"
        strSQL &= ")"

        Dim dcRunSql As New renveNix.RunSql(ConnectionString)
        dcRunSql.RunQuery(strSQL, Me.Name & System.Reflection.MethodInfo.GetCurrentMethod().Name)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub PopulateCombos()
        ' Cleared first so that reloading the form does not duplicate employees.
        ComboBox1.Items.Clear()

        Try
            Dim strSQL As String
            'ComboBox1
            strSQL = "select ID, FullName from EmployeesMain order by FullName"
            Dim MyConnection As New OleDb.OleDbConnection(ConnectionString)
            MyConnection.Open()
            Dim cmd As New System.Data.OleDb.OleDbCommand(strSQL, MyConnection)
            Dim dtr As OleDb.OleDbDataReader
            dtr = cmd.ExecuteReader()
            While dtr.Read()
                ' Each item keeps the ID as its value while the combo shows FullName through
                ' VDPair.ToString; a null name displays as an empty string.
                ComboBox1.Items.Add(New VDPair(dtr.Item("ID"), "" & dtr.Item("FullName")))
            End While
            dtr.Close()
            MyConnection.Close()
        Catch ex As Exception
            'set error into errorlogging
            Dim errorLog As New renveNix.ErrorLogging
            Dim strProjectName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            errorLog.LogError(strProjectName, strMethodName, ex.Message)
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' With no selection SelectedItem is Nothing and reading Value throws, so the catch
            ' keeps the previous ID.
            intCombobox1ID = CType(ComboBox1.SelectedItem, VDPair).Value
        Catch ex As Exception
            'do nothing if there is an error
        End Try
    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        'Clear out any existing temp data related to the report.
        Dim dcCommon As New renveNix.DBGetSetCommon(ConnectionString)
        ' Dropping and recreating the table gives each run an empty table, so rows from the
        ' previous report do not remain.
        dcCommon.PublicDropTable("rptEmployeeCommissions")
        CreateTables()
        UpdateData()

        PauseTime(0)

        'After the update we can re-fill matching report table
        rptEmployeeCommissionsTableAdapter.Connection.ConnectionString = ConnectionString
        rptEmployeeCommissionsTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptEmployeeCommissions)

        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
