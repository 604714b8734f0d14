' Acts as a menu of financial reports: each button builds one report form from the Reports
' library, shows it modally and disposes it once it closes. The connection string and application
' initials given to the constructor are kept for the form's lifetime and passed unchanged into
' every report form it opens. The sales-period buttons first ask SalesReportProcs for a start date
' keyed by that period's report name, then derive an end date by adding the period length, and
' always open Sales under the AllSales report name. The tax, commission, category, service,
' inventory, ticket-search and end-of-day buttons pass no dates.
Imports Reports
Imports renveNix

Public Class frmFinancial

    ''' <summary>
    ''' Only handed on to the report forms; this form opens no connection itself.
    ''' </summary>
    Private Property ConnectionString As String
    ''' <summary>
    ''' Also names the icon file, which is loaded by a relative path as the initials plus ".ico".
    ''' </summary>
    Private Property AppInitials As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        InitializeComponent()
        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials
    End Sub

    Private Sub frmFinancial_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetFormProperties()
        ' Pressing Esc now raises btnClose's click, which closes this form.
        Me.CancelButton = Me.btnClose
    End Sub

    Private Sub SetFormProperties()
        ' One catch covers every step, so if a step throws, the steps after it are skipped
        ' silently. The icon load is last, so a missing icon file leaves the default icon while
        ' the other settings stay applied.
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnDaily_Click(sender As Object, e As EventArgs) Handles btnDaily.Click
        Dim rptSales As Sales
        Dim salesProcs As New SalesReportProcs()
        Dim startDate As DateTime = salesProcs.GetSalesReportStartDate(Enums.ReportNames.TotalSalesDailySales)
        ' Start and end are the same value here, so the range passed is a single instant; any
        ' widening to a whole day is left to the Sales form.
        rptSales = New Sales(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.AllSales, startDate, startDate)
        ' ShowDialog blocks until the report closes. A form shown modally is not disposed on
        ' close, so the explicit Dispose that follows frees it.
        rptSales.ShowDialog()
        rptSales.Dispose()
    End Sub

    Private Sub btnYearly_Click(sender As Object, e As EventArgs) Handles btnYearly.Click
        Dim rptSales As Sales
        Dim salesProcs As New SalesReportProcs()
        Dim startDate As DateTime = salesProcs.GetSalesReportStartDate(Enums.ReportNames.TotalSalesYearlySales)
        ' The end is one year after the start, so a start on the first of a month ends on the
        ' first of that month a year later.
        rptSales = New Sales(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.AllSales, startDate, startDate.AddYears(1))
        rptSales.ShowDialog()
        rptSales.Dispose()
    End Sub

    Private Sub btnWeekly_Click(sender As Object, e As EventArgs) Handles btnWeekly.Click
        Dim rptSales As Sales
        Dim salesProcs As New SalesReportProcs()
        Dim startDate As DateTime = salesProcs.GetSalesReportStartDate(Enums.ReportNames.TotalSalesWeeklySales)
        ' The end is seven days after the start.
        rptSales = New Sales(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.AllSales, startDate, startDate.AddDays(7))
        rptSales.ShowDialog()
        rptSales.Dispose()
    End Sub

    Private Sub btnLastCalMonth_Click(sender As Object, e As EventArgs) Handles btnLastCalMonth.Click
        Dim rptSales As Sales
        Dim salesProcs As New SalesReportProcs()
        Dim startDate As DateTime = salesProcs.GetSalesReportStartDate(Enums.ReportNames.TotalSalesLastCalendarMonth)
        ' AddMonths clamps to the last day of the target month, so a start on day 31 ends on day
        ' 30, 29 or 28 of the next month.
        rptSales = New Sales(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.AllSales, startDate, startDate.AddMonths(1))
        rptSales.ShowDialog()
        rptSales.Dispose()
    End Sub

    Private Sub btnLastCalYear_Click(sender As Object, e As EventArgs) Handles btnLastCalYear.Click
        Dim rptSales As Sales
        Dim salesProcs As New SalesReportProcs()
        Dim startDate As DateTime = salesProcs.GetSalesReportStartDate(Enums.ReportNames.TotalSalesLastCalendarYear)
        ' This is the same one-year span as the yearly button; only the report name used to look
        ' up the start date differs.
        rptSales = New Sales(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.AllSales, startDate, startDate.AddYears(1))
        rptSales.ShowDialog()
        rptSales.Dispose()
    End Sub

    Private Sub btnMonthly_Click(sender As Object, e As EventArgs) Handles btnMonthly.Click
        Dim rptSales As Sales
        Dim salesProcs As New SalesReportProcs()
        Dim startDate As DateTime = salesProcs.GetSalesReportStartDate(Enums.ReportNames.TotalSalesMonthlySales)
        rptSales = New Sales(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.AllSales, startDate, startDate.AddMonths(1))
        rptSales.ShowDialog()
        rptSales.Dispose()
    End Sub

    Private Sub btnQuarterly_Click(sender As Object, e As EventArgs) Handles btnQuarterly.Click
        Dim rptSales As Sales
        Dim salesProcs As New SalesReportProcs()
        Dim startDate As DateTime = salesProcs.GetSalesReportStartDate(Enums.ReportNames.TotalSalesQuarterlySales)
        ' The end is three months after the start, with the same end-of-month clamping as
        ' AddMonths(1).
        rptSales = New Sales(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.AllSales, startDate, startDate.AddMonths(3))
        rptSales.ShowDialog()
        rptSales.Dispose()
    End Sub

    Private Sub btnSalesTax2_Click(sender As Object, e As EventArgs) Handles btnSalesTax2.Click
        ' The three tax buttons share TotalTax and differ only in the report name they pass.
        Dim rptSalesTax As TotalTax = New TotalTax(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.Tax2)
        rptSalesTax.ShowDialog()
        rptSalesTax.Dispose()
    End Sub

    Private Sub btnSalesTax1_Click(sender As Object, e As EventArgs) Handles btnSalesTax1.Click
        Dim rptSalesTax As TotalTax = New TotalTax(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.Tax1)
        rptSalesTax.ShowDialog()
        rptSalesTax.Dispose()
    End Sub

    Private Sub btnSalesTaxAll_Click(sender As Object, e As EventArgs) Handles btnSalesTaxAll.Click
        Dim rptSalesTax As TotalTax = New TotalTax(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.TaxAll)
        rptSalesTax.ShowDialog()
        rptSalesTax.Dispose()
    End Sub

    Private Sub btnCommissions_Click(sender As Object, e As EventArgs) Handles btnCommissions.Click
        Dim rptComm As Commissions = New Commissions(Me.ConnectionString, Me.AppInitials)
        rptComm.ShowDialog()
        rptComm.Dispose()
    End Sub

    Private Sub btnSalesByCategory_Click(sender As Object, e As EventArgs) Handles btnSalesByCategory.Click
        Dim rptCat As SalesByCategory = New SalesByCategory(Me.ConnectionString, Me.AppInitials)
        rptCat.ShowDialog()
        rptCat.Dispose()
    End Sub

    Private Sub btnServiceSales_Click(sender As Object, e As EventArgs) Handles btnServiceSales.Click
        ' Uses the Sales constructor without dates, unlike the period buttons, and passes
        ' ServicesSales instead of AllSales.
        Dim rptServiceSales As New Sales(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.ServicesSales)
        rptServiceSales.ShowDialog()
        rptServiceSales.Dispose()
    End Sub

    Private Sub btnSalesTixContainingSpecificService_Click(sender As Object, e As EventArgs) Handles btnSalesTixContainingSpecificService.Click
        ' Both ticket-search buttons share this form and differ only in the report name, naming a
        ' specific service or a specific product.
        Dim rptSales As SalesTicketsContaining = New SalesTicketsContaining(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.SalesTicketsContainingSpecificService)
        rptSales.ShowDialog()
        rptSales.Dispose()
    End Sub

    Private Sub btnSalesTixContainingSpecificInventory_Click(sender As Object, e As EventArgs) Handles btnSalesTixContainingSpecificInventory.Click
        Dim rptSales As SalesTicketsContaining = New SalesTicketsContaining(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.SalesTicketsContainingSpecificProduct)
        rptSales.ShowDialog()
        rptSales.Dispose()
    End Sub

    Private Sub btnInventory_Click(sender As Object, e As EventArgs) Handles btnInventory.Click
        ' Uses the same dateless Sales constructor, here with the PartsSales report name.
        Dim rptSales As New Sales(Me.ConnectionString, Me.AppInitials, Enums.ReportNames.PartsSales)
        rptSales.ShowDialog()
        rptSales.Dispose()
    End Sub

    Private Sub btnEndOfDay_Click(sender As Object, e As EventArgs) Handles btnEndOfDay.Click
        Dim rptEOD As EndOfDay = New EndOfDay(Me.ConnectionString, Me.AppInitials)
        rptEOD.ShowDialog()
        rptEOD.Dispose()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        'close form
        Me.Close()
    End Sub

End Class
