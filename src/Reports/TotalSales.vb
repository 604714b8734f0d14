''' <summary>
''' Builds a total-sales report for a chosen date range and shows it in a ReportViewer. On load, the
''' start and end pickers are preset according to PublicReportName. Clicking Generate drops and
''' recreates the rptTotalSales table, copies each SalesMain row whose DateOfSale falls in the range
''' into it with one INSERT per row, then fills the table adapter from that table and refreshes the
''' viewer. The ConnectionString passed to the constructor is used by every query, the adapter
''' included, and the staging table only ever holds the last generated range.
''' </summary>
Public Class TotalSales
    Inherits Windows.Forms.Form

#Region " Vars and Properties"

    ''' <summary>
    ''' Set once in the constructor; btnGenerate_Click also copies it onto the table adapter's
    ''' connection before Fill.
    ''' </summary>
    Private ConnectionString As String

#End Region

#Region " Methods "

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist before the load handler touches
    ''' them; the two arguments are only stored here.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        AppInitials = classAppInitials


    End Sub

    Private Sub TotalSales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Escape then acts like clicking the Close button.
        Me.CancelButton = btnClose

        ReportViewer1.Clear()

        ' Dates are preset before the first refresh, so clicking Generate straight away uses the
        ' range matching the report; a report name not listed in SetupDateCombos leaves the
        ' pickers at their defaults.
        SetupDateCombos()

        GetIcon()
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub GetIcon()
        Try
            ' Loads an icon file named after AppInitials by relative path; any failure, such as a
            ' missing file, is swallowed and the default icon stays.
            Me.Icon = New System.Drawing.Icon(AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rolling cases end at the current time and reach back a fixed span, e.g. weekly on the 10th
    ''' starts on the 3rd; the last two cases use whole calendar periods instead.
    ''' </summary>
    Private Sub SetupDateCombos()
        Dim bbtenums As New renveNix.Enums
        Dim rptprocs As New ReportProcs
        Select Case PublicReportName
            Case renveNix.Enums.ReportNames.TotalSalesDailySales
                dtStartDate.Value = DateTime.Now
                dtEndDate.Value = DateTime.Now
            Case renveNix.Enums.ReportNames.TotalSalesWeeklySales
                dtStartDate.Value = DateTime.Now.AddDays(-7)
                dtEndDate.Value = DateTime.Now
            Case renveNix.Enums.ReportNames.TotalSalesMonthlySales
                dtStartDate.Value = DateTime.Now.AddMonths(-1)
                dtEndDate.Value = DateTime.Now
            Case renveNix.Enums.ReportNames.TotalSalesYearlySales
                dtStartDate.Value = DateTime.Now.AddYears(-1)
                dtEndDate.Value = DateTime.Now
            Case renveNix.Enums.ReportNames.TotalSalesLastCalendarMonth
                GetLastCalendarMonth()
            Case renveNix.Enums.ReportNames.TotalSalesLastCalendarYear
                GetLastCalendarYear()
        End Select
    End Sub

    Private Sub GetLastCalendarMonth()
        ' Month and year both come from the same date shifted back one month, so in January both
        ' belong to December of the prior year.
        Dim PreviousMonth As Integer = DatePart("m", Now.AddMonths(-1), vbSunday, vbFirstJan1)
        Dim PreviousYear As Integer = DatePart(DateInterval.Year, Now.AddMonths(-1), vbSunday, vbFirstJan1)
        dtStartDate.Value = New Date(PreviousYear, PreviousMonth, 1)
        ' The end is the first of the next month minus one day, so it lands on the month's last
        ' day whatever its length, e.g. 1 Feb, then 1 Mar, then 28 or 29 Feb.
        dtEndDate.Value = dtStartDate.Value.AddMonths(1)
        dtEndDate.Value = dtEndDate.Value.AddDays(-1)
    End Sub

    Private Sub GetLastCalendarYear()
        Dim CurrentYear As Integer = DatePart(DateInterval.Year, Now, vbSunday, vbFirstJan1)
        ' Day and month are both 1, so the culture's day/month order cannot change what CDate
        ' parses; the result is 1 January of the previous year.
        dtStartDate.Value = CDate("1/1/" & CurrentYear - 1)
        dtEndDate.Value = dtStartDate.Value.AddYears(1)
        dtEndDate.Value = dtEndDate.Value.AddDays(-1)
    End Sub

    ''' <summary>
    ''' Recreates the empty staging table that the report reads from. The create fails at the
    ''' database if the table still exists, which is why btnGenerate_Click drops it first.
    ''' </summary>
    Public Sub CreateTables()
        Dim Sql As renveNix.RunSql
        Dim strSQL As String
        strSQL = "CREATE TABLE rptTotalSales ("
        strSQL = strSQL & "ID INTEGER IDENTITY(1,1) NOT NULL, "
        strSQL = strSQL & "DateOfSale datetime,"
        strSQL = strSQL & "PaymentType nvarchar(30),"
        strSQL = strSQL & "SubTotal money,"
        strSQL = strSQL & "TotalWithTax money,"
        strSQL = strSQL & "GrossProfit money,"
        strSQL = strSQL & "NetProfit money,"
        strSQL = strSQL & "BusinessName nvarchar(50),"
        strSQL = strSQL & "Logo1 ntext"
        strSQL = strSQL & ")"

        Sql = New renveNix.RunSql(ConnectionString)
        Sql.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod().Name)
    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        Dim sql As New renveNix.DBGetSetCommon(ConnectionString)
        ' Drop, create, fill and read must run in this order on each click, with PauseTime(1)
        ' called between the database steps.
        sql.PublicDropTable("rptTotalSales")
        CreateTables()
        PauseTime(1)
        UpdateData()
        PauseTime(1)
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' Pointing the adapter at the runtime connection string makes Fill read the table that was
        ' just rebuilt.
        rptTotalSalesTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptTotalSalesTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptTotalSales)
        ReportViewer1.RefreshReport()

        ' The count is checked after the refresh, so the empty report is already showing when the
        ' message appears.
        If sql.GetRecordCount("select ID from rptTotalSales") < 1 Then
            MsgBox("No records found." & vbCrLf & "Please select different dates.")
        End If
    End Sub

    Private Sub lblEndDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEndDate.Click

    End Sub

    Private Sub dtStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStartDate.ValueChanged

    End Sub

    Private Sub lblStartDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStartDate.Click

    End Sub

    Private Sub dtEndDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtEndDate.ValueChanged

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub UpdateData()
        Dim settings As New renveNix.DBGetSetSettings(ConnectionString)
        Dim BusinessName As String = settings.BusinessName
        Dim strSQL As String
        Dim conv As New renveNix.TranslateDates
        ' The end bound adds one day and uses <, so sales at any time on the end date are
        ' included: a range ending on the 5th selects up to, but not including, the 6th.
        strSQL = "select * from SalesMain where DateOfSale >= #" & conv.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# AND DateOfSale < #" & conv.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & "#"
        Dim dbConnection As OleDb.OleDbConnection = Nothing
        Dim reader As OleDb.OleDbDataReader = Nothing
        Try
            Dim dbCommand As OleDb.OleDbCommand
            dbConnection = New OleDb.OleDbConnection(ConnectionString)
            dbConnection.Open()
            dbCommand = New OleDb.OleDbCommand(strSQL, dbConnection)
            reader = dbCommand.ExecuteReader()
            Dim DateOfSale As DateTime
            Dim PaymentType As String
            Dim SubTotal As Double
            Dim TotalWithTax As Double
            Dim GrossProfit As Double
            Dim NetProfit As Double

            While reader.Read()
                ' Concatenating with an empty string turns a DBNull into empty text before the
                ' conversion to DateTime.
                DateOfSale = "" & reader("DateOfSale")
                PaymentType = "" & reader("PaymentType")
                ' Rendering with the invariant culture lets Val, which only accepts a period as
                ' the decimal separator, read the whole amount; 12,5 in a comma-decimal culture
                ' becomes 12.5 rather than 12. A null value becomes empty text, and Val returns 0.
                SubTotal = Val(Convert.ToString(reader("TotalAmount"), System.Globalization.CultureInfo.InvariantCulture))
                TotalWithTax = Val(Convert.ToString(reader("TotalAmountWithTax"), System.Globalization.CultureInfo.InvariantCulture))
                GrossProfit = Val(Convert.ToString(reader("GrossProfit"), System.Globalization.CultureInfo.InvariantCulture))
                NetProfit = Val(Convert.ToString(reader("NetProfit"), System.Globalization.CultureInfo.InvariantCulture))
                'Call routine here
                WriteReportInfo(DateOfSale, PaymentType, SubTotal, TotalWithTax, GrossProfit, NetProfit, settings.BusinessName, "")
            End While
            reader.Close()
            dbConnection.Close()
        Catch ex As Exception
            ' Any failure ends the loop; rows inserted before it stay in rptTotalSales, and the
            ' error is logged with the assembly and method name rather than shown to the user.
            Dim errlogging As New renveNix.ErrorLogging
            Dim ModuleName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim RoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            errlogging.LogError(ModuleName, RoutineName, ex.Message)
        Finally
            ' Runs on both paths; after a successful loop these are second Close calls on objects
            ' already closed.
            If reader IsNot Nothing Then reader.Close()
            If dbConnection IsNot Nothing Then dbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one staging row per sale. Text values have single quotes doubled, so a value such as
    ''' it's becomes it''s inside the literal.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal DateOfSale As Date, ByVal PaymentType As String, ByVal SubTotal As Double, ByVal TotalWithTax As Double, ByVal GrossProfit As Double, ByVal NetProfit As Double, ByVal BusinessName As String, ByVal Logo1 As String)
        Dim sql As renveNix.RunSql
        Dim strSQL As String
        Dim conv As New renveNix.TranslateDates
        strSQL = "Insert into rptTotalSales ("
        strSQL = strSQL & "DateOfSale, "
        strSQL = strSQL & "PaymentType, "
        strSQL = strSQL & "SubTotal, "
        strSQL = strSQL & "TotalWithTax, "
        strSQL = strSQL & "GrossProfit, "
        strSQL = strSQL & "NetProfit, "
        strSQL = strSQL & "BusinessName,"
        strSQL = strSQL & "Logo1"
        strSQL = strSQL & ") Values ( "

        ' Only the date part of the sale time is stored, formatted by MakeUSDate and quoted as a
        ' string literal.
        strSQL = strSQL & "'" & conv.MakeUSDate(DateOfSale.ToShortDateString) & "',"
        strSQL = strSQL & "'" & Replace(PaymentType, "'", "''") & "',"
        ' The invariant culture keeps the decimal point a period, e.g. 12.5, so a comma decimal
        ' separator cannot be read as a separator between values in the VALUES list.
        strSQL = strSQL & "" & SubTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & TotalWithTax.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & GrossProfit.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & NetProfit.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "'" & Replace(BusinessName, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(Logo1, "'", "''") & "'"
        strSQL = strSQL & ")"

        sql = New renveNix.RunSql(ConnectionString)
        sql.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod().Name)
    End Sub

#End Region


End Class
