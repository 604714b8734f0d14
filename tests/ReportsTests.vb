Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The reports of 003 Reports, opened as Reports.exe and the other parts open them, on data entered first:
''' each computes its rows into its scratch table and hands them to the viewer, which shows them.
''' </summary>
Public Class ReportsTests

    ''' <summary>
    ''' Each test instance gets its own database, and "ss" is the second argument passed to every
    ''' report.
    ''' </summary>
    Private ReadOnly cs As String = TestDb.NewDatabase("ss")

    ''' <summary>An Access date literal, days from today.</summary>
    Private Shared Function Day(ByVal offset As Integer) As String
        ' The date is written invariant month-first inside #, so Access reads it the same under
        ' any culture. An offset of -1 gives yesterday.
        Return "#" & Date.Today.AddDays(offset).ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture) & "#"
    End Function

    Private Sub Sql(ByVal ParamArray statements() As String)
        For Each statement As String In statements
            Call New renveNix.RunSql(cs).RunQuery(statement, "ReportsTests")
        Next
    End Sub

    ''' <summary>The rows that the viewer on the form shows for its data source of that table.</summary>
    Private Shared Function Shown(ByVal report As Form, ByVal table As String) As DataTable
        Dim value As Object = UI.Ctl(Of DataGridView)(report, "SYSAFENAppsDataSet_" & table).DataSource
        ' The grid may be bound through a BindingSource over a DataView or straight to a
        ' DataTable. Both are turned into a DataTable.
        If TypeOf value Is BindingSource Then Return CType(CType(value, BindingSource).List, DataView).ToTable()
        Return CType(value, DataTable)
    End Function

    ''' <summary>Opens the report, sets it up and clicks its button as a user does, and gives what it shows.</summary>
    Private Shared Function Run(ByVal report As Form, ByVal table As String, Optional ByVal button As String = Nothing,
                                Optional ByVal setUp As Action = Nothing) As DataTable
        ' With no button, the rows read are the ones the report built on opening alone. The form
        ' is closed in Finally even if setUp or the click throws.
        UI.Open(report)
        Try
            If setUp IsNot Nothing Then setUp()
            If button IsNot Nothing Then UI.Click(report, button)
            Return Shown(report, table)
        Finally
            report.Close()
        End Try
    End Function

    Private Shared Function Column(ByVal rows As DataTable, ByVal name As String) As String
        Return String.Join(",", rows.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(name))))
    End Function

    Private Shared Sub Choose(ByVal report As Form, ByVal combo As String, ByVal text As String)
        Dim box As ComboBox = UI.Ctl(Of ComboBox)(report, combo)
        ' FindStringExact returns -1 when no item matches. That clears the selection instead of
        ' throwing, so a misspelt choice shows up only as wrong rows.
        box.SelectedIndex = box.FindStringExact(text)
    End Sub

    Private Shared Sub Dates(ByVal report As Form, ByVal start As Integer, ByVal [end] As Integer)
        ' The pickers are set relative to today, so the tests hold on whatever day they run.
        UI.Ctl(Of DateTimePicker)(report, "dtStartDate").Value = Date.Today.AddDays(start)
        UI.Ctl(Of DateTimePicker)(report, "dtEndDate").Value = Date.Today.AddDays([end])
    End Sub

    Private Sub Customers()
        ' One customer last visited today and the other 400 days ago, which is what the last-visit
        ' range test separates.
        Sql("insert into CustomersMain (FullName, LastName, SortName, Street, City, State, PostalCode, HomePhone, ContactPhone, Email, LastVisit) values ('Ann Lee', 'Lee', 'Lee Ann', '1 Main St', 'Springfield', 'IL', '62701', '555-0100', '555-0100', 'ann@example.com', " & Day(0) & ")",
            "insert into CustomersMain (FullName, LastName, SortName, Street, City, State, PostalCode, HomePhone, ContactPhone, Email, LastVisit) values ('Bo Ng', 'Ng', 'Ng Bo', '2 Elm St', 'Shelbyville', 'IL', '62565', '555-0200', '555-0200', '', " & Day(-400) & ")",
            "insert into EmployeesMain (FirstName, LastName, FullName, HomePhone, CellPhone, Email) values ('Cy', 'Diaz', 'Cy Diaz', '555-0300', '555-0301', 'cy@example.com')")
    End Sub

    ''' <summary>Cy Diaz's book: Ann's no-show today, Bo's visit yesterday, Bo's deleted one today, Ann's next week.</summary>
    Private Sub Appointments()
        Customers()
        ' Each tuple gives date, time, customer ID, name, service, arrived, in service and
        ' deleted. The first is today and never arrived, the second is yesterday and arrived, the
        ' third is today but deleted, and the fourth is a week ahead.
        For Each a In {Day(0) & ", #8:00:00 AM#, 1, 'Ann Lee', 'Perm', False, False, False",
                       Day(-1) & ", #11:30:00 AM#, 2, 'Bo Ng', 'Color', True, True, False",
                       Day(0) & ", #9:00:00 AM#, 2, 'Bo Ng', 'Trim', False, False, True",
                       Day(7) & ", #2:00:00 PM#, 1, 'Ann Lee', 'Style', False, False, False"}
            ' Every appointment shares employee 1, so the employee reports see all four.
            Sql("insert into AppointmentsMain (StartDate, StartTime, CustomerID, CustomerName, Service1Name, CustomerArrived, CustomerInService, Deleted, EmployeeID, EmployeeName, Phone, Length, ServiceDescription) values (" &
                a & ", 1, 'Cy Diaz', '555', 30, 'svc')")
        Next
    End Sub

    ''' <summary>Today's ticket for Ann by Cy: a shampoo (part) and a haircut (service).</summary>
    Private Sub Sales()
        Customers()
        ' The part has 2 on hand at location 1 and 1 at location 2, which makes 3 below its stock
        ' level of 5; the reorder quantity is 10.
        Sql("insert into ItemsMain (ItemCode, ItemName, ItemType, Cost, Price, Brand, Loc1QtyOnHand, Loc2QtyOnHand, StockLevel, ReorderQty, SupplierID, CategoryID) values ('P1', 'Shampoo', 5, 4, 9.5, 'Acme', 2, 1, 5, 10, 0, 0)",
            "insert into ItemsMain (ItemCode, ItemName, ItemType, Cost, Price, Brand, CategoryID) values ('S1', 'Haircut', 10, 0, 25, '', 0)",
            "insert into SalesMain (DateOfSale, CustomerID, OrderID, EmployeeID1, EmployeeID2, PaymentType, TotalTax1, TotalTax2, TotalAmount, TotalAmountWithTax, CashAmount, CheckAmount, CreditCardAmount, GrossProfit, NetProfit, TransactionType) values (" &
                Day(0) & ", 1, 0, 1, 0, 'Cash', 0.5, 0.25, 34.5, 35.25, 35.25, 0, 0, 30.5, 30.5, 10)",
            "insert into SalesItems (SalesID, ItemType, ItemCode, ItemName, Qty, SingleCost, SinglePrice, TotalCost, TotalPrice, Tax1, Tax2) values (1, 5, 'P1', 'Shampoo', 1, 4, 9.5, 4, 9.5, 0.5, 0)",
            "insert into SalesItems (SalesID, ItemType, ItemCode, ItemName, Qty, SingleCost, SinglePrice, TotalCost, TotalPrice, Tax1, Tax2) values (1, 10, 'S1', 'Haircut', 1, 0, 25, 0, 25, 0, 0.25)")
    End Sub

    <Fact>
    Public Sub CustomerListListsEveryCustomer()
        Customers()
        Assert.Equal("Ann Lee,Bo Ng", Column(Run(New Reports.CustomerList(cs, "ss"), "rptCustomerList"), "FullName"))
    End Sub

    <Fact>
    Public Sub EmployeeListListsEveryEmployee()
        Customers()
        Assert.Equal("Cy Diaz", Column(Run(New Reports.EmployeeList(cs, "ss"), "rptTechnicianList"), "FullName"))
    End Sub

    <Fact>
    Public Sub NoShowsListsAppointmentsNotKeptInTheRange()
        Appointments()
        Dim report As New Reports.NoShows(cs, "ss")
        ' Over yesterday to today, only today's unarrived, undeleted appointment is a no-show.
        ' Yesterday's arrived and today's deleted ones are left out.
        Assert.Equal("Ann Lee", Column(Run(report, "rptNoShows", "btnRunReport", Sub() Dates(report, -1, 0)), "FullName"))
    End Sub

    <Fact>
    Public Sub NoShowsRunAgainListsOnlyTheNewRange()
        Appointments()
        Dim report As New Reports.NoShows(cs, "ss")
        ' The first run covers yesterday only and finds nothing. The range then moves to today and
        ' Run clicks again, so rows left from the first run must not remain in the result.
        Dim rows As DataTable = Run(report, "rptNoShows", "btnRunReport",
                                    Sub()
                                        Dates(report, -1, -1)
                                        UI.Click(report, "btnRunReport")
                                        Dates(report, 0, 0)
                                    End Sub)
        Assert.Equal("Ann Lee", Column(rows, "FullName"))
    End Sub

    <Fact>
    Public Sub LastVisitListsCustomersLastSeenInTheRange()
        Customers()
        Dim report As New Reports.LastVisit(cs, "ss")
        ' A 30-day range takes in the customer seen today but not the one last seen 400 days ago.
        Assert.Equal("Ann Lee", Column(Run(report, "rptCustomerLastVisit", "btnRunReport", Sub() Dates(report, -30, 0)), "FullName"))
    End Sub

    <Fact>
    Public Sub VisitsListsTheArrivedAppointments()
        Appointments()
        Dim report As New Reports.Visits(cs, "ss")
        Dim rows As DataTable = Run(report, "rptCustomerVisits", "btnRunReport", Sub() Choose(report, "cmbCustomerName", "All Customers"))
        ' Only the first row is checked: the appointment where the customer arrived.
        Assert.Equal("Bo Ng:Color", rows.Rows(0)("FullName") & ":" & rows.Rows(0)("Service"))
    End Sub

    <Fact>
    Public Sub DeletedAppointmentsListsTheDeletedOnes()
        Appointments()
        Dim report As New Reports.DeletedAppointments(cs, "ss")
        Assert.Equal("Trim", Column(Run(report, "rptDeletedAppointments", "btnGenerate", Sub() Dates(report, 0, 0)), "Service1Name"))
    End Sub

    <Fact>
    Public Sub EmployeeScheduleListsTheEmployeesAppointmentsInTheRange()
        Appointments()
        Dim report As New Reports.ApptEmployeeSchedule(cs, "ss")
        ' Over yesterday to today, the expected order is yesterday's visit, then today's 8:00 and
        ' 9:00 appointments. The deleted 9:00 one is listed too, and next week's is not.
        Dim rows As DataTable = Run(report, "rptApptSingleEmployeeSchedule", "btnGenerate",
                                    Sub()
                                        Choose(report, "ComboBox1", "Cy Diaz")
                                        Dates(report, -1, 0)
                                    End Sub)
        Assert.Equal("Bo Ng,Ann Lee,Bo Ng", Column(rows, "CustomerName"))
    End Sub

    <Fact>
    Public Sub EmployeeScheduleLeavesOutTheDayAfterTheRange()
        Appointments()
        Dim report As New Reports.ApptEmployeeSchedule(cs, "ss")
        Dim rows As DataTable = Run(report, "rptApptSingleEmployeeSchedule", "btnGenerate",
                                    Sub()
                                        Choose(report, "ComboBox1", "Cy Diaz")
                                        ' Ending the range yesterday must drop today's
                                        ' appointments, even though their times fall later in the
                                        ' day than the range's start.
                                        Dates(report, -1, -1)
                                    End Sub)
        Assert.Equal("Bo Ng", Column(rows, "CustomerName"))
    End Sub

    <Fact>
    Public Sub OpenAppointmentsListsTheEmployeesComingAppointments()
        Appointments()
        Dim report As New Reports.OpenAppointments(cs, "ss")
        Dim rows As DataTable = Run(report, "rptEmployeeOpenAppointments", "btnGenerate", Sub() Choose(report, "ComboBox1", "Cy Diaz"))
        ' The two expected appointments are today's undeleted 8:00 one and next week's.
        ' Yesterday's visit and the deleted one are absent.
        Assert.Equal("Perm,Style", Column(rows, "Services"))
    End Sub

    <Fact>
    Public Sub ItemsListListsTheItemsOfTheKindAskedFor()
        Sales()
        Dim rows As DataTable = Run(New Reports.ItemsList(cs, "ss", renveNix.Enums.ItemTypes.Labor), "rptItemsList")
        Assert.Equal("Haircut", Column(rows, "ItemName"))
        rows = Run(New Reports.ItemsList(cs, "ss", renveNix.Enums.ItemTypes.Parts), "rptItemsList")
        ' The part's AmountInStock is expected as 3, the sum of its two locations (2 + 1).
        Assert.Equal("Shampoo:3", rows.Rows(0)("ItemName") & ":" & rows.Rows(0)("AmountInStock"))
    End Sub

    <Fact>
    Public Sub PartsReorderListsPartsBelowTheirStockLevel()
        Sales()
        Dim rows As DataTable = Run(New Reports.PartsReorder(cs, "ss"), "rptPartsReorder")
        ' The part's quantity is 3, below its stock level of 5, and the line must carry the
        ' reorder quantity of 10.
        Assert.Equal("Shampoo:3:10", rows.Rows(0)("ItemName") & ":" & rows.Rows(0)("Quantity") & ":" & rows.Rows(0)("ReorderQty"))
    End Sub

    <Fact>
    Public Sub SalesListsTheItemsSoldOfTheKindAskedFor()
        Sales()
        Dim report As New Reports.Sales(cs, "ss", renveNix.Enums.ReportNames.AllSales, Date.Today, Date.Today)
        Assert.Equal("Shampoo,Haircut", Column(Run(report, "rptSales", "btnRunReport"), "Product"))
        ' No dates are passed to the services report, yet today's labor line must appear, so the
        ' range it starts with has to include today.
        report = New Reports.Sales(cs, "ss", renveNix.Enums.ReportNames.ServicesSales)
        Assert.Equal("Haircut", Column(Run(report, "rptSales", "btnRunReport"), "Product"))
    End Sub

    <Fact>
    Public Sub TotalSalesTotalsEachSaleInTheRange()
        Sales()
        ' No dates are set, so the range the report starts with must take in today's sale and its
        ' 35.25 total with tax.
        Dim rows As DataTable = Run(New Reports.TotalSales(cs, "ss"), "rptTotalSales", "btnGenerate")
        Assert.Equal("Cash:35.25", rows.Rows(0)("PaymentType") & ":" & rows.Rows(0)("TotalWithTax"))
    End Sub

    <Fact>
    Public Sub CostListsTheItemsOfTheKindSoldInTheRange()
        Sales()
        Dim report As New Reports.Cost(cs, "ss", renveNix.Enums.ItemTypes.Parts)
        Dim rows As DataTable = Run(report, "rptCost", "btnRunReport", Sub() Choose(report, "cmbItem", "All Items"))
        Assert.Equal("Shampoo:4:9.5", rows.Rows(0)("ItemName") & ":" & rows.Rows(0)("TTLCost") & ":" & rows.Rows(0)("TTLPrice"))
    End Sub

    <Fact>
    Public Sub CommissionsListEachSaleTheEmployeeShares()
        Sales()
        ' In the first sale the employee is first, with commission 3. In the new sale the employee
        ' is second, with commission 2, while employee 5 holds the first slot. Each sale must show
        ' the commission of the slot the employee holds.
        Sql("update SalesMain set Employee1Commission=3",
            "insert into SalesMain (DateOfSale, CustomerID, EmployeeID1, EmployeeID2, Employee1Commission, Employee2Commission) values (" & Day(0) & ", 2, 5, 1, 7, 2)")
        Dim report As New Reports.Commissions(cs, "ss")
        Dim rows As DataTable = Run(report, "rptEmployeeCommissions", "btnGenerate", Sub() Choose(report, "ComboBox1", "Cy Diaz"))
        Assert.Equal("Ann Lee:3,Bo Ng:2", String.Join(",", rows.Rows.Cast(Of DataRow)().Select(Function(r) r("CustomerName") & ":" & r("CommissionAmt"))))
    End Sub

    <Fact>
    Public Sub SalesAndCommissionsKeepFractionalAmountsUnderADecimalComma()
        Sales()
        Sql("update SalesMain set Employee1Commission=2.5")
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' GetCultureInfo returns a read-only culture, so it is cloned before its separators are
        ' swapped to a decimal comma and a grouping period.
        Dim comma = CType(Globalization.CultureInfo.GetCultureInfo("en-US").Clone(), Globalization.CultureInfo)
        comma.NumberFormat.NumberDecimalSeparator = ","
        comma.NumberFormat.NumberGroupSeparator = "."
        Dim sold, commissions As DataTable
        Threading.Thread.CurrentThread.CurrentCulture = comma
        Try
            sold = Run(New Reports.Sales(cs, "ss", renveNix.Enums.ReportNames.AllSales, Date.Today, Date.Today), "rptSales", "btnRunReport")
            Dim report As New Reports.Commissions(cs, "ss")
            commissions = Run(report, "rptEmployeeCommissions", "btnGenerate", Sub() Choose(report, "ComboBox1", "Cy Diaz"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal("Shampoo,Haircut", Column(sold, "Product"))
        ' The per-item price 9.5, the second line's tax 2 of 0.25 and the gross profit 30.5 must
        ' keep their fractions while the thread formats numbers with a comma.
        Assert.Equal("9.5:0.25:30.5", sold.Rows(0)("PerItem") & ":" & sold.Rows(1)("Tax2") & ":" & sold.Rows(0)("GrossProfit"))
        Assert.Equal("Ann Lee:2.5", String.Join(",", commissions.Rows.Cast(Of DataRow)().Select(Function(r) r("CustomerName") & ":" & r("CommissionAmt"))))
    End Sub

    <Fact>
    Public Sub SalesByCategoryListsTheSalesOfTheCategory()
        Sales()
        ' Only the part gets the Retail category, so the service must be left out of the report.
        Sql("update ItemsMain set Category='Retail' where ItemCode='P1'")
        Dim report As New Reports.SalesByCategory(cs, "ss")
        ' SetText types the category into the combo instead of picking a list item.
        Dim rows As DataTable = Run(report, "rptSalesByCategory", "btnGenerate", Sub() UI.SetText(report, "cmbCategory", "Retail"))
        Assert.Equal("Shampoo", rows.Rows(0)("ItemName"))
    End Sub

    <Fact>
    Public Sub SalesByCategoryListsEachItemSoldWithItsOwnAmount()
        Sales()
        ' Every item is now Retail, and a comb that never sold is added. The expected rows are the
        ' two sold lines, each with its own amount paid (9.5 and 25), and no comb.
        Sql("update ItemsMain set Category='Retail'",
            "insert into ItemsMain (ItemCode, ItemName, ItemType, Category) values ('P2', 'Comb', 5, 'Retail')")
        Dim report As New Reports.SalesByCategory(cs, "ss")
        Dim rows As DataTable = Run(report, "rptSalesByCategory", "btnGenerate", Sub() UI.SetText(report, "cmbCategory", "Retail"))
        Assert.Equal("Shampoo:9.5,Haircut:25", String.Join(",", rows.Rows.Cast(Of DataRow)().Select(Function(r) r("ItemName") & ":" & r("AmtPaid"))))
    End Sub

    <Fact>
    Public Sub SalesTicketsContainingListsTheTicketsWithTheItem()
        Sales()
        Dim report As New Reports.SalesTicketsContaining(cs, "ss", renveNix.Enums.ReportNames.SalesTicketsContainingSpecificProduct)
        Dim rows As DataTable = Run(report, "rptSalesTicketsContaining", "btnGenerate", Sub() Choose(report, "ComboBox1", "Shampoo"))
        Assert.Equal("Ann Lee:Shampoo", rows.Rows(0)("Customer") & ":" & rows.Rows(0)("ItemName"))
    End Sub

    <Fact>
    Public Sub TotalTaxShowsTheTaxesTheReportAsksFor()
        Sales()
        ' The three codes must give both taxes, then only tax 1 with tax 2 at 0, then only tax 2
        ' with tax 1 at 0.
        For Each pair In {({195, "0.5:0.25"}), ({200, "0.5:0"}), ({205, "0:0.25"})}
            Dim rows As DataTable = Run(New Reports.TotalTax(cs, "ss", CInt(pair(0))), "rptTotalTax", "btnGenerate")
            Assert.Equal(pair(1), rows.Rows(0)("TotalTax1") & ":" & rows.Rows(0)("TotalTax2"))
        Next
    End Sub

    <Fact>
    Public Sub TotalTaxLeavesOutSalesOfTheDayAfterTheEndDate()
        Sales()
        ' Tomorrow's sale carries taxes of 9 and 9. A range of today only must leave it out, so
        ' exactly one row of 0.5 and 0.25 remains.
        Sql("insert into SalesMain (DateOfSale, CustomerID, TotalTax1, TotalTax2) values (" & Day(1) & ", 2, 9, 9)")
        Dim report As New Reports.TotalTax(cs, "ss", 195)
        Dim rows As DataTable = Run(report, "rptTotalTax", "btnGenerate", Sub() Dates(report, 0, 0))
        Assert.Equal("0.5:0.25", String.Join(",", rows.Rows.Cast(Of DataRow)().Select(Function(r) r("TotalTax1") & ":" & r("TotalTax2"))))
    End Sub

    <Fact>
    Public Sub EndOfDayTotalsTodaysPayments()
        Sales()
        Dim report As New Reports.EndOfDay(cs, "ss")
        Dim rows As DataTable = Run(report, "rptTotalsEndOfDay", "btnGenerate")
        Assert.Equal("35.25", CStr(rows.Rows(0)("Cash")))
    End Sub

    <Fact>
    Public Sub EndOfDayTotalsTwoSalesOnceWithTheTips()
        Sales()
        ' A second cash sale of 10 and a tip of 5 are added for today. The expected single row
        ' holds 35.25 + 10 = 45.25 with tips of 5, for all employees and for the one employee
        ' alike, so the tip is counted once and not once per sale.
        Sql("insert into SalesMain (DateOfSale, CustomerID, EmployeeID1, EmployeeID2, CashAmount, CheckAmount, CreditCardAmount) values (" & Day(0) & ", 2, 1, 0, 10, 0, 0)",
            "insert into TipsMain (DatePurchased, EmployeeID, Amount) values (" & Day(0) & ", 1, 5)")
        For Each employee In {"All Employees", "Cy Diaz"}
            Dim report As New Reports.EndOfDay(cs, "ss")
            Dim rows As DataTable = Run(report, "rptTotalsEndOfDay", "btnGenerate", Sub() Choose(report, "cmbEmployee", employee))
            Assert.Equal("45.25:5", String.Join(",", rows.Rows.Cast(Of DataRow)().Select(Function(r) r("Cash") & ":" & r("Tips"))))
        Next
    End Sub

    ''' <summary>Ann's closed order 1001 (invoice): a shampoo, a haircut, one symptom, and $10 paid on it.</summary>
    Private Sub Order()
        Sales()
        ' Receivables hold the invoice debit of 35.25 yesterday and a payment credit of 10 today,
        ' which leaves 25.25 owing.
        Sql("insert into OrdersMain (CustomerID, OrderNumber, CreationDateTime, Closed, ClosedDateTime, PrintNotes, TotalTotal) values (1, 1001, " & Day(-1) & ", True, " & Day(0) & ", False, 35.25)",
            "insert into InvoicesMain (OrderID, OrderNumber, PrintDate, Tax1Name, Tax2Name, CustomerName, CustomerStreet, CustomerCityStatePostalCode, CustomerEmail, CustomerPhone, EmployeeName, EquipmentName, TTLParts, TTLLabor, TTLTax1, TTLTax2, TTLTotal, Notes) values (1, 1001, " &
                Day(0) & ", 'State', 'City', 'Ann Lee', '1 Main St', 'Springfield, IL 62701', 'ann@example.com', '555-0100', 'Cy Diaz', '', 9.5, 25, 0.5, 0.25, 35.25, '')",
            "insert into EstimatesInvoicesMain (OrderID, OrderNumber, Tax1Name, Tax2Name, CustomerName, CustomerStreet, CustomerCityStatePostalCode, CustomerEmail, TTLParts, TTLLabor, TTLTax1, TTLTax2, TTLTotal) values (1, 1001, 'State', 'City', 'Ann Lee', '1 Main St', 'Springfield, IL 62701', 'ann@example.com', 9.5, 25, 0.5, 0.25, 35.25)",
            "insert into OrdersItems (OrderID, ItemType, ItemCode, ItemName, ExtendedDescription, Qty, SinglePrice, TotalPrice, LaborHours, Loc1PartQty, Loc2PartQty, Loc3PartQty, Loc4PartQty, Loc5PartQty, Loc6PartQty, Loc7PartQty, Loc8PartQty, Loc9PartQty, Loc10PartQty) values (1, 5, 'P1', 'Shampoo', '', 1, 9.5, 9.5, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0)",
            "insert into OrdersItems (OrderID, ItemType, ItemCode, ItemName, ExtendedDescription, Qty, SinglePrice, TotalPrice, LaborHours) values (1, 10, 'S1', 'Haircut', '', 1, 25, 25, 1)",
            "insert into OrdersSymptoms (OrderID, Symptom) values (1, 'Split ends')",
            "insert into ReceivablesMain (DateTimeStamp, TransactionType, RefID, DebitAmount, CreditAmount, Description) values (" & Day(-1) & ", 25, 1, 35.25, 0, 'Invoice')",
            "insert into ReceivablesMain (DateTimeStamp, TransactionType, RefID, DebitAmount, CreditAmount, Description) values (" & Day(0) & ", 5, 1, 0, 10, 'Payment')")
    End Sub

    ''' <summary>Opens the invoice of order 1 as 012 and 020 do, and gives the form's viewer to look at.</summary>
    Private Sub Invoice(ByVal look As Action(Of Form))
        UI.Run(Sub()
                   ' The form the constructor shows is caught by the handler passed to UI.Run.
                   ' Closing it there lets the run return.
                   Dim printing As New Reports.LoadEstimateInvoice(60, 1, False, cs, "ss")
               End Sub,
               {Sub(f As Form)
                    look(f)
                    f.Close()
                End Sub})
    End Sub

    <Fact>
    Public Sub InvoiceShowsTheOrderItsLinesAndMarksItPrinted()
        Order()
        Dim main As DataTable = Nothing, parts As DataTable = Nothing, labor As DataTable = Nothing
        Invoice(Sub(f)
                    main = Shown(f, "rptInvoiceAllMain")
                    parts = Shown(f, "rptInvoiceAllParts")
                    labor = Shown(f, "rptInvoiceAllLabor")
                End Sub)
        ' The header row must carry the order number, the customer, the order type and the paid
        ' text.
        Assert.Equal("1001:Ann Lee:Invoice:Paid", main.Rows(0)("OrderNumber") & ":" & main.Rows(0)("CustomerName") & ":" & main.Rows(0)("OrderType") & ":" & main.Rows(0)("PaidText"))
        ' Item names are built as code, a dash, the name and a trailing space.
        Assert.Equal("P1-Shampoo ", Column(parts, "ItemName"))
        Assert.Equal("S1-Haircut ", Column(labor, "ItemName"))
        ' Showing the invoice must also stamp today's date as printed on the invoice row.
        Dim printed As DataSet = New renveNix.GetData(cs).ReadData("select DatePrinted from InvoicesMain where OrderID=1")
        Assert.Equal(Date.Today, CDate(printed.Tables(0).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub InvoiceOfAnOrderNotClosedShowsItsCustomerAndEveryLine()
        Order()
        ' With the order reopened and the part's code cleared, the header must still find the
        ' customer. The part line must still appear, its empty code leaving the name to start with
        ' a dash.
        Sql("update OrdersMain set Closed=False, ClosedDateTime=Null", "update OrdersItems set ItemCode=Null where ItemType=5")
        Dim main As DataTable = Nothing, parts As DataTable = Nothing
        Invoice(Sub(f)
                    main = Shown(f, "rptInvoiceAllMain")
                    parts = Shown(f, "rptInvoiceAllParts")
                End Sub)
        Assert.Equal("1001:Ann Lee", main.Rows(0)("OrderNumber") & ":" & main.Rows(0)("CustomerName"))
        Assert.Equal("-Shampoo ", Column(parts, "ItemName"))
    End Sub

    <Fact>
    Public Sub InvoiceLayoutFollowsTheInvoiceTypeSetting()
        Order()
        ' Invoice types 20 and 30 must each pick their own layout file, which the form shows in
        ' its ReportName label.
        For Each pair In {({20, "Reports.EstimateInvoiceWide1Main.rdlc"}), ({30, "Reports.EstimateInvoiceCaliforniaMain.rdlc"})}
            Sql("update SettingsMain set InvoiceType=" & CInt(pair(0)))
            Dim layout As String = Nothing
            Invoice(Sub(f) layout = UI.Ctl(Of Label)(f, "ReportName").Text)
            Assert.Equal(pair(1), layout)
        Next
    End Sub

    <Fact>
    Public Sub PaymentReceiptListsTheTicketsItems()
        Order()
        Dim rows As DataTable = Run(New Reports.PaymentReceipt(cs, "ss", 1), "rptPaymentReceipt")
        Assert.Equal("Shampoo,Haircut", Column(rows, "ItemName"))
        Assert.Equal("Ann Lee:1001", rows.Rows(0)("CustomerName") & ":" & rows.Rows(0)("OrderNumber"))
    End Sub

    <Fact>
    Public Sub PaymentReceiptShowsTheOrdersTotalsOnEachLine()
        Order()
        Dim rows As DataTable = Run(New Reports.PaymentReceipt(cs, "ss", 1), "rptPaymentReceipt")
        ' The order's totals repeat on every line: 25 for services and 35.25 overall.
        Assert.Equal("25:35.25,25:35.25", String.Join(",", rows.Rows.Cast(Of DataRow)().Select(Function(r) r("TTLServices") & ":" & r("TTLTTL"))))
    End Sub

    <Fact>
    Public Sub VehicleHistoryShowsEachOrdersCustomerAndItemQuantities()
        Order()
        ' The second order belongs to the other customer and holds 3 of the part, split 2 and 1
        ' over two locations.
        Sql("insert into EquipmentMain (EquipmentName, TagNumber) values ('Van', 'TAG1')",
            "update OrdersMain set EquipmentID=1, Employee1ID=1",
            "insert into OrdersMain (CustomerID, OrderNumber, CreationDateTime, Closed, ClosedDateTime, EquipmentID, Employee1ID, TotalTotal) values (2, 1002, " & Day(0) & ", True, " & Day(0) & ", 1, 1, 28.5)",
            "insert into OrdersItems (OrderID, ItemType, ItemCode, ItemName, Qty, SinglePrice, TotalPrice, Loc1PartQty, Loc2PartQty) values (2, 5, 'P1', 'Shampoo', 3, 9.5, 28.5, 2, 1)")
        Dim report As New Reports.VehicleHistory(cs, "ss")
        Dim rows As DataTable = Run(report, "rptVehicleHistory", "btnRunReport",
                                    Sub()
                                        UI.SetText(report, "cmbEINOrTagNumber", "TAG1")
                                        Dates(report, -1, 0)
                                    End Sub)
        ' The expected quantities match the location counts: 1 for the first order's part, 0 for
        ' the haircut with no location counts, and 2 + 1 = 3 for the second order.
        Assert.Equal("Ann Lee:Shampoo:1,Ann Lee:Haircut:0,Bo Ng:Shampoo:3", String.Join(",", rows.Rows.Cast(Of DataRow)().Select(Function(r) r("CustomerName") & ":" & r("ItemName") & ":" & r("Qty"))))
    End Sub

    <Fact>
    Public Sub PartialPaymentReceiptShowsThePaymentAndWhatRemains()
        Order()
        ' Argument 2 matches the second receivables row, the payment. That gives a payment of 10
        ' and 35.25 - 10 = 25.25 remaining.
        Dim rows As DataTable = Run(New Reports.PartialPaymentReceipt(cs, "ss", 2), "rptPartialPaymentReceipt")
        Assert.Equal("Ann Lee:1001:10:25.25", rows.Rows(0)("CustomerName") & ":" & rows.Rows(0)("InvoiceNumber") & ":" & rows.Rows(0)("TTLPaymentAmount") & ":" & rows.Rows(0)("TTLAmountRemaining"))
    End Sub

    <Fact>
    Public Sub CustomerStatementListsTheCustomersTransactions()
        Order()
        For Each allTransactions In {True, False}
            Dim report As New Reports.CustomerStatement(cs, "ss", allTransactions)
            Dim rows As DataTable = Run(report, "rptCustomerStatement", "btnRunReport",
                                        Sub()
                                            Choose(report, "cmbCustomer", "Ann Lee")
                                            ' Only the specific-transactions statement shows the
                                            ' reference combo, so the order number is chosen just
                                            ' in that mode.
                                            If Not allTransactions Then Choose(report, "cmbReferenceID", "1001")
                                            Dates(report, -1, 0)
                                        End Sub)
            Assert.Equal("Invoice,Payment", Column(rows, "Description"))
            ' Both modes must list the invoice and the payment, with the first row's balance
            ' expected as 25.25.
            Assert.Equal("25.25", CStr(rows.Rows(0)("Balance")))
        Next
    End Sub

    <Fact>
    Public Sub ReportsExeOpensTheReportTheLauncherAsksFor()
        Sales()
        ' As 024 does: the report's number and kind go to the login's ModuleArguments row, then Reports.exe starts.
        Dim arguments As New renveNix.ModuleArguments(cs, "admin", 15)
        arguments.WriteSingleStringItem("ReportName", "20")
        arguments.WriteSingleStringItem("ReportType", "Labor")
        Dim rows As DataTable = Nothing
        ' The Reports assembly runs as a separate process. Spaces in the connection string are
        ' replaced with "~" so it passes as one argument.
        Using program As Process = Process.Start("mono", """" & New Uri(GetType(Reports.Form1).Assembly.CodeBase).LocalPath & """ " & cs.Replace(" ", "~") & " admin")
            Try
                ' The list's scratch table is polled every 500 ms up to 60 times, about 30
                ' seconds. Read errors are ignored and retried, and the loop stops at the first
                ' row.
                For wait As Integer = 1 To 60
                    Threading.Thread.Sleep(500)
                    Try
                        rows = New renveNix.GetData(cs).ReadData("select ItemName from rptItemsList").Tables(0)
                        If rows.Rows.Count > 0 Then Exit For
                    Catch ex As Exception
                    End Try
                Next
            Finally
                ' The process is killed if it is still running, so it does not outlive the test or
                ' hold the database.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
        Assert.Equal("Haircut", Column(rows, "ItemName"))
    End Sub

    <Fact>
    Public Sub ViewHoursEmployeeWritesTheTotalHoursOnEachRow()
        For Each hoursMinutes In {"1, 45", "1, 30"}
            ' The two clock-ins of 1 h 45 and 1 h 30 make 105 + 90 = 195 minutes, or 3 h 15, so
            ' the minutes must carry into the hours.
            Sql("insert into TimeTransactions (TransactionDate, EmployeeID, TimeIn, TimeOut, Hours, Minutes) values (" & Day(0) & ", 0, #8:00:00 AM#, #9:45:00 AM#, " & hoursMinutes & ")")
        Next
        Dim report As New Reports.ViewHoursEmployee(cs, "ss")
        UI.Open(report)
        UI.Click(report, "btnRunReport")
        report.Close()
        ' The scratch table is read directly, since the form was closed right after its run.
        Dim row As DataRow = New renveNix.GetData(cs).ReadData("select * from rptViewHoursEmployee").Tables(0).Rows(0)
        Assert.Equal("3:15", row("TTLTimeHours") & ":" & row("TTLTimeMinutes"))
    End Sub

    <Fact>
    Public Sub TranslateDatesKeepTheAfternoonAndReadAMonthFirstDate()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "M/d/yyyy")
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Dim dates As New Reports.TranslateDates
            ' A lowercase "p.m." with periods must be read as afternoon and written back as PM. A
            ' year-first 24-hour input comes back unchanged, and a date with no time gains none.
            Assert.Equal("12/14/2026 1:05:00 PM", dates.MakeUSDateLongDate("12/14/2026 1:05:00 p.m."))
            Assert.Equal("2026-12-14 13:05", dates.MakeUSDateLongDate("2026-12-14 13:05"))
            Assert.Equal("12/14/2026", dates.MakeUSDateLongDate("12/14/2026"))
            Assert.Equal("14/Mar/2027 00:00:00", dates.MakeNonUSDate("3/14/2027"))
            ' A single-digit day is zero-padded in the day-first output: day 4 becomes 04.
            Assert.Equal("04/Mar/2027 00:00:00", dates.MakeNonUSDate("3/4/2027"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub MakeNonUSDatesReadMonthAndYearFirstDatesAndKeepTheTime()
        Dim dates As New Reports.TranslateDates
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "M/d/yyyy")
            ' Under the month-first pattern, the output is day-first and keeps the 12-hour time.
            Assert.Equal("14/3/2027 1:05:00 PM", dates.MakeNonUSDateLongDate("3/14/2027 1:05:00 PM"))
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "yyyy/MM/dd")
            ' Under the year-first pattern, the input is read year-first and its 24-hour time is
            ' kept.
            Assert.Equal("14/3/2027 13:05:00", dates.MakeNonUSDateLongDate("2027/03/14 13:05:00"))
            ' A year-first culture, as such a pattern comes with, reads the rebuilt date year-first.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ja-JP")
            ' The expected value is formatted under the same Japanese culture, so the month
            ' abbreviation matches whatever that culture writes.
            Assert.Equal(New Date(2027, 3, 4).ToString("dd/MMM/yyyy HH:mm:ss"), dates.MakeNonUSDate("2027/03/04"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            ' The month-first pattern is restored in Finally, since other tests set and expect it.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "M/d/yyyy")
        End Try
    End Sub

End Class
