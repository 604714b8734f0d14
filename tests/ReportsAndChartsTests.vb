Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The Reports and Charts menu of 006, opened as 005's Reports button opens it: each sub-menu's buttons open
''' their 003 report with the arguments that report needs.
''' </summary>
Public Class ReportsAndChartsTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own database. The same "se"
    ''' value is passed as the second argument of every form opened here.
    ''' </summary>
    Private ReadOnly cs As String = TestDb.NewDatabase("se")

    Private Sub Sql(ByVal ParamArray statements() As String)
        For Each statement As String In statements
            Call New renveNix.RunSql(cs).RunQuery(statement, "ReportsAndChartsTests")
        Next
    End Sub

    ''' <summary>Clicks the button and gives what look reads from the form it opens, modal or not, then closes that form.</summary>
    Private Shared Function Opened(ByVal owner As Form, ByVal button As String, ByVal look As Func(Of Form, String), ByVal modal As Boolean) As String
        ' For a modal form, the look runs inside the click's callback while the dialog is up. The
        ' form has to be closed there, or the modal loop would not return and Click would not come
        ' back.
        Dim seen As String = Nothing
        If modal Then
            UI.Click(owner, button, Sub(f)
                                        seen = look(f)
                                        f.Close()
                                    End Sub)
            Return seen
        End If
        ' A non-modal form is already open when Click returns. It is taken as the last entry of
        ' Application.OpenForms, so no other form may open after it.
        UI.Click(owner, button)
        Dim report As Form = Application.OpenForms(Application.OpenForms.Count - 1)
        seen = look(report)
        report.Close()
        Return seen
    End Function

    ''' <summary>
    ''' Opens the menu as 005 does, then the sub-menu of that button, clicks each report button there and gives
    ''' what look reads from each report (shown modally unless told); with no buttons, what look reads from the form the menu button opens.
    ''' </summary>
    Private Function Open(ByVal menuButton As String, ByVal look As Func(Of Form, String), ByVal buttons() As String, Optional ByVal modal As Boolean = True) As String()
        ' The menu is built with the same connection string and "se" argument that the menu in 005
        ' passes.
        Dim menu As New ReportsAndCharts.frmMainMenuEquip(cs, "se")
        UI.Open(menu)
        Try
            ' With buttons given, the sub-menu is itself opened modally. Its look clicks each
            ' report button in turn and joins the results with "|", and the outer Split turns them
            ' back into one entry per button. With no buttons, the menu button's own form is read,
            ' giving an array of one.
            Return Opened(menu, menuButton, If(buttons.Length = 0, look, Function(subMenu) String.Join("|", buttons.Select(Function(b) Opened(subMenu, b, look, modal)))), True).Split("|"c)
        Finally
            ' The menu is closed in Finally, so a failed lookup does not leave it open for the
            ' next test.
            menu.Close()
        End Try
    End Function

    Private Shared Function Name(ByVal report As Form) As String
        Return report.GetType().FullName
    End Function

    ''' <summary>The rows the report's viewer shows for its data source of that table, one column joined.</summary>
    Private Shared Function Shown(ByVal report As Form, ByVal table As String, ByVal column As String) As String
        ' A report's grid may be bound to a BindingSource over a DataView or straight to a
        ' DataTable. Both cases are turned into a DataTable, so callers read rows the same way.
        Dim value As Object = UI.Ctl(Of DataGridView)(report, "SYSAFENAppsDataSet_" & table).DataSource
        Dim rows As DataTable = If(TypeOf value Is BindingSource, CType(CType(value, BindingSource).List, DataView).ToTable(), CType(value, DataTable))
        Return String.Join(",", rows.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(column))))
    End Function

    ''' <summary>Today's ticket for Ann: an oil filter (part, tax 1) and a tune-up (labor, tax 2).</summary>
    Private Sub Sale()
        ' The sale is dated today, formatted invariant month-first inside # so Access reads it the
        ' same in any culture. Its header totals are 0.5 and 0.25. The part line carries only tax
        ' 1 (0.5) and the labor line only tax 2 (0.25), so the tax reports can tell the two apart.
        Sql("insert into CustomersMain (FullName, LastName, SortName) values ('Ann Lee', 'Lee', 'Lee Ann')",
            "insert into ItemsMain (ItemCode, ItemName, ItemType) values ('P1', 'Oil Filter', 5)",
            "insert into ItemsMain (ItemCode, ItemName, ItemType) values ('L1', 'Tune-up', 10)",
            "insert into SalesMain (DateOfSale, CustomerID, OrderID, TotalTax1, TotalTax2, TransactionType) values (#" &
                Date.Today.ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture) & "#, 1, 0, 0.5, 0.25, 10)",
            "insert into SalesItems (SalesID, ItemType, ItemCode, ItemName, Qty, SinglePrice, TotalPrice, Tax1, Tax2) values (1, 5, 'P1', 'Oil Filter', 1, 9, 9, 0.5, 0)",
            "insert into SalesItems (SalesID, ItemType, ItemCode, ItemName, Qty, SinglePrice, TotalPrice, Tax1, Tax2) values (1, 10, 'L1', 'Tune-up', 1, 25, 25, 0, 0.25)")
    End Sub

    <Fact>
    Public Sub SchedulingOpensEachAppointmentReport()
        ' These reports open non-modally, so modal is False and Opened picks each one from
        ' OpenForms. The expected type names follow the button order.
        Assert.Equal({"Reports.NoShows", "Reports.LastVisit", "Reports.DeletedAppointments", "Reports.Visits", "Reports.ApptEmployeeSchedule"},
                     Open("btnScheduling", AddressOf Name, {"btnNoShows", "btnLastVisit", "btnDeleteAppts", "btnVisits", "btnEmployeeSchedule"}, False))
    End Sub

    <Fact>
    Public Sub CustomersOpensTheListAndTheVisitReports()
        Sale()
        Assert.Equal({"Ann Lee", "Reports.NoShows", "Reports.LastVisit", "Reports.Visits"},
                     Open("btnCustomers", Function(f) If(TypeOf f Is Reports.CustomerList, Shown(f, "rptCustomerList", "FullName"), Name(f)),
                          {"btnCustomerList", "btnNoShows", "btnLastVisit", "btnVisits"}))
    End Sub

    <Fact>
    Public Sub FinancialPeriodsOpenSalesOverTheirDates()
        ' Both ends are cut to yyyy-MM-dd, so times of day on the pickers do not affect the
        ' comparison.
        Dim span As Func(Of Date, Date, String) = Function(a, b) a.ToString("yyyy-MM-dd") & "/" & b.ToString("yyyy-MM-dd")
        ' DayOfWeek counts Sunday as 0. Subtracting it lands on this week's Sunday: a Wednesday
        ' (3) goes back three days.
        Dim today As Date = Date.Today, sunday As Date = today.AddDays(-today.DayOfWeek)
        ' The quarter's first month is ((month - 1) \ 3) * 3 + 1. For month 8 that is (7 \ 3) * 3
        ' + 1 = 7.
        Dim quarter As New Date(today.Year, ((today.Month - 1) \ 3) * 3 + 1, 1), month As New Date(today.Year, today.Month, 1), year As New Date(today.Year, 1, 1)
        Dim seen As String() = Open("btnFinancial", Function(f) span(UI.Ctl(Of DateTimePicker)(f, "dtStartDate").Value.Date, UI.Ctl(Of DateTimePicker)(f, "dtEndDate").Value.Date),
                                    {"btnDaily", "btnWeekly", "btnMonthly", "btnQuarterly", "btnYearly", "btnLastCalMonth", "btnLastCalYear"})
        ' The monthly and yearly ends are computed as one step back then one step forward, not as
        ' today. Counted from a 31st, a month back lands on a shorter month's last day, and adding
        ' a month does not return to the 31st. The last-calendar periods run from the first of the
        ' previous month or year to the first of the current one.
        Assert.Equal({span(today, today), span(sunday, sunday.AddDays(7)), span(today.AddMonths(-1), today.AddMonths(-1).AddMonths(1)),
                      span(quarter, quarter.AddMonths(3)), span(today.AddYears(-1), today.AddYears(-1).AddYears(1)),
                      span(month.AddMonths(-1), month), span(year.AddYears(-1), year)}, seen)
    End Sub

    <Fact>
    Public Sub FinancialTotalsOpenTheirReports()
        Sale()
        Dim look As Func(Of Form, String) =
            Function(f)
                ' The tax report fills its grid only after btnGenerate, and the sales report only
                ' after btnRunReport. The tickets-containing report is read from the items offered
                ' in its combo instead.
                If TypeOf f Is Reports.TotalTax Then
                    UI.Click(f, "btnGenerate")
                    Return Shown(f, "rptTotalTax", "TotalTax1") & ":" & Shown(f, "rptTotalTax", "TotalTax2")
                ElseIf TypeOf f Is Reports.Sales Then
                    UI.Click(f, "btnRunReport")
                    Return Shown(f, "rptSales", "Product")
                ElseIf TypeOf f Is Reports.SalesTicketsContaining Then
                    Return String.Join(",", UI.Ctl(Of ComboBox)(f, "ComboBox1").Items.Cast(Of Object)())
                End If
                Return Name(f)
            End Function
        ' The three tax buttons give both taxes, tax 1 only and tax 2 only. Service sales and the
        ' service ticket search show the labor line, while inventory and the inventory ticket
        ' search show the part.
        Assert.Equal({"0.5:0.25", "0.5:0", "0:0.25", "Reports.Commissions", "Reports.SalesByCategory", "Tune-up", "Oil Filter", "Tune-up", "Oil Filter", "Reports.EndOfDay"},
                     Open("btnFinancial", look, {"btnSalesTaxAll", "btnSalesTax1", "btnSalesTax2", "btnCommissions", "btnSalesByCategory", "btnServiceSales",
                          "btnInventory", "btnSalesTixContainingSpecificService", "btnSalesTixContainingSpecificInventory", "btnEndOfDay"}))
    End Sub

    <Fact>
    Public Sub ItemsSalesOpensTheSalesOfTheChosenKind()
        Sale()
        For Each item As String In {"15, 'S1', 'Towing'", "30, 'F1', 'Motor Oil'", "25, 'M1', 'Shop Rags'"}
            ' Three lines of kinds 15, 30 and 25 are added to sale 1, each with quantity 1 and
            ' price 5, so every kind button has exactly one line to find.
            Sql("insert into SalesItems (SalesID, ItemType, ItemCode, ItemName, Qty, SinglePrice, TotalPrice, Tax1, Tax2) values (1, " & item & ", 1, 5, 5, 0, 0)")
        Next
        Dim menu As New ReportsAndCharts.frmItemsSales(cs, "se")
        UI.Open(menu)
        Try
            ' Each button opens the sales report modally, and its look runs the report. "All" must
            ' list the five lines in insertion order; each other button must list only its own
            ' kind.
            Dim seen As String() = {"btnAll", "btnParts", "btnLabor", "btnSublets", "btnFuelOil", "btnMiscItems"}.Select(
                Function(b) Opened(menu, b, Function(f)
                                                UI.Click(f, "btnRunReport")
                                                Return Shown(f, "rptSales", "Product")
                                            End Function, True)).ToArray()
            Assert.Equal({"Oil Filter,Tune-up,Towing,Motor Oil,Shop Rags", "Oil Filter", "Tune-up", "Towing", "Motor Oil", "Shop Rags"}, seen)
        Finally
            menu.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ItemsListTheItemsOfEachKind()
        ' One item of each kind is inserted in the same order as the buttons below, so the
        ' expected names line up with the buttons.
        For Each item As String In {"5, 'Oil Filter'", "10, 'Tune-up'", "15, 'Towing'", "30, 'Motor Oil'", "25, 'Shop Rags'"}
            Sql("insert into ItemsMain (ItemType, ItemName) values (" & item & ")")
        Next
        Assert.Equal({"Oil Filter", "Tune-up", "Towing", "Motor Oil", "Shop Rags"},
                     Open("btnItems", Function(f) Shown(f, "rptItemsList", "ItemName"), {"btnParts", "btnLabor", "btnSublets", "btnFuelOil", "btnMiscItems"}))
    End Sub

    <Fact>
    Public Sub ReceivablesOpensTheStatementForAllOrSpecificTransactions()
        ' The reference-ID combo must be hidden for the all-transactions statement and shown for
        ' the specific one.
        Assert.Equal({"False", "True"}, Open("btnReceivables", Function(f) CStr(UI.Ctl(Of ComboBox)(f, "cmbReferenceID").Visible),
                                             {"btnAllTransactions", "btnSpecificTransactions"}))
    End Sub

    <Fact>
    Public Sub EquipmentVehiclesOpensTheVehicleHistory()
        Sql("insert into EquipmentMain (TagNumber, EIN) values ('ABC123', '1FT')")
        ' With an empty button list, the look reads the form the menu button itself opens. The
        ' combo is expected to offer the tag number, not the EIN.
        Assert.Equal({"ABC123"}, Open("btnEquipmentVehicles", Function(f) String.Join(",", UI.Ctl(Of ComboBox)(f, "cmbEINOrTagNumber").Items.Cast(Of Object)()), {}))
    End Sub

End Class
