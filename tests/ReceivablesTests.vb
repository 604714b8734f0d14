Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Payments on outstanding orders, through Receivables.frmMain as 005's Receivables button opens it.
''' </summary>
Public Class ReceivablesTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so each test gets its own fresh "se"
    ''' database, and the constructor below seeds it again.
    ''' </summary>
    Private ReadOnly cs As String = TestDb.NewDatabase("se")

    ''' <summary>Ann's order 1001: 150.00 owed, 40.00 paid on it already, so 110.00 outstanding.</summary>
    Public Sub New()
        For Each statement As String In {
            "insert into CustomersMain (FullName, LastName, SortName, Street, City, State, PostalCode) values ('Ann Lee', 'Lee', 'Lee Ann', '1 Main St', 'Springfield', 'IL', '62701')",
            "insert into OrdersMain (CustomerID, OrderNumber, CreationDateTime, Closed, TotalTotal) values (1, 1001, #1/5/2024#, True, 150)",
            "insert into ReceivablesMain (DateTimeStamp, TransactionType, RefID, DebitAmount, CreditAmount, Description) values (#1/5/2024#, 25, 1, 150, 0, 'Invoice Total Owed')",
            "insert into ReceivablesMain (DateTimeStamp, TransactionType, RefID, DebitAmount, CreditAmount, Description) values (#1/5/2024#, 5, 1, 0, 40, 'Invoice Initial Payment')"}
            ' The seed rows point at CustomerID 1 and RefID 1, so they depend on Ann and order
            ' 1001 taking the first IDs in the new database. The invoice row debits 150 and the
            ' initial payment credits 40, which leaves 110.
            Call New renveNix.RunSql(cs).RunQuery(statement, "ReceivablesTests")
        Next
    End Sub

    Private Function Rows(ByVal sql As String) As DataRow()
        ' Only the first table of the result is read. The rows go into an array so tests can call
        ' Single or Length on them.
        Return New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows.Cast(Of DataRow)().ToArray()
    End Function

    ''' <summary>Chooses Ann, gets her outstanding orders and clicks the first one, as a user does.</summary>
    Private Shared Function ChooseOrder(ByVal pay As Form) As DataGridView
        Dim customers As ComboBox = UI.Ctl(Of ComboBox)(pay, "cmbFind")
        customers.SelectedIndex = customers.FindStringExact("Ann Lee")
        UI.Click(pay, "btnGetInfo")
        Dim grid As DataGridView = UI.Ctl(Of DataGridView)(pay, "DataGridView1")
        ' Clicks column 2 of row 0, the first outstanding order, so that a payment has an order to
        ' apply to.
        UI.ClickCell(grid, 2, 0)
        Return grid
    End Function

    <Fact>
    Public Sub EnterPaymentCreditsTheOrderAndPrintsItsReceipt()
        Dim main As New Receivables.frmMain(cs, "se", "admin")
        UI.Open(main)
        UI.Messages.Clear()
        UI.Click(main, "btnEnterPayment",
                 Sub(pay)
                     Dim grid As DataGridView = ChooseOrder(pay)
                     ' Column 3 holds the amount still owed: 150 debit minus 40 credit gives 110.
                     Assert.Equal(110.0, CDbl(grid(3, 0).Value))
                     UI.SetText(pay, "txtPaymentAmount", "60")
                     UI.Ctl(Of CheckBox)(pay, "chkPrintReceipt").Checked = True
                     UI.Click(pay, "btnMakePayment", Sub(receipt) receipt.Close())
                     ' The grid shows the new balance after the payment: 110 minus 60 leaves 50.
                     Assert.Equal(50.0, CDbl(grid(3, 0).Value))
                     pay.Close()
                 End Sub)
        main.Close()
        ' The messages come in order: the confirmation question first, then the success notice.
        Assert.Equal({"Apply Payment?", "Payment applied."}, UI.Messages)
        Dim payment As DataRow = Rows("select * from ReceivablesMain where CreditAmount=60").Single()
        ' Only one row has a CreditAmount of 60, so Single finds the new payment row. The test
        ' checks its type, its order reference, its zero debit and its description.
        Assert.Equal({"15", "1", "0", "Thank you for your payment!"}, {CStr(payment("TransactionType")), CStr(payment("RefID")), CStr(payment("DebitAmount")), CStr(payment("Description"))})
        Dim receiptRow As DataRow = Rows("select * from rptPartialPaymentReceipt").Single()
        ' Joining the four receipt fields into one string checks the name, the invoice number, the
        ' 60 paid and the 50 left in one assertion.
        Assert.Equal("Ann Lee:1001:60:50", receiptRow("CustomerName") & ":" & receiptRow("InvoiceNumber") & ":" & receiptRow("TTLPaymentAmount") & ":" & receiptRow("TTLAmountRemaining"))
        ' The payment and its receipt each take the next partial payment number.
        Assert.Equal(2, New renveNix.DBGetSetSettings(cs).CurrentPartialPaymentNumber)
    End Sub

    <Fact>
    Public Sub EnterPaymentRefusesMoreThanTheBalanceAndAPaymentWithNoOrderChosen()
        Dim main As New Receivables.frmMain(cs, "se", "admin")
        UI.Open(main)
        UI.Messages.Clear()
        UI.Click(main, "btnEnterPayment",
                 Sub(pay)
                     UI.SetText(pay, "txtPaymentAmount", "10")
                     UI.Click(pay, "btnMakePayment")
                     ChooseOrder(pay)
                     ' 110.01 is one cent more than the 110 outstanding.
                     UI.SetText(pay, "txtPaymentAmount", "110.01")
                     UI.Click(pay, "btnMakePayment")
                     pay.Close()
                 End Sub)
        main.Close()
        ' The empty-grid refusal comes with no confirmation. For the overpayment, "Apply Payment?"
        ' is asked before the amount is rejected.
        Assert.Equal({"Please choose an item to make payment by clicking the grid.", "Apply Payment?", "Invalid payment amount."}, UI.Messages)
        ' Both attempts were refused, so only the two seeded rows remain.
        Assert.Equal(2, Rows("select * from ReceivablesMain").Length)
    End Sub

    <Fact>
    Public Sub EnterPaymentWantsAFreshClickAfterAnotherCustomerIsChosen()
        For Each statement As String In {
            "insert into CustomersMain (FullName, LastName, SortName) values ('Bo Kim', 'Kim', 'Kim Bo')",
            "insert into OrdersMain (CustomerID, OrderNumber, CreationDateTime, Closed, TotalTotal) values (2, 1002, #1/6/2024#, True, 50)",
            "insert into ReceivablesMain (DateTimeStamp, TransactionType, RefID, DebitAmount, CreditAmount, Description) values (#1/6/2024#, 25, 2, 50, 0, 'Invoice Total Owed')"}
            ' Bo's order is seeded with CustomerID 2 and RefID 2, the IDs that follow Ann's.
            Call New renveNix.RunSql(cs).RunQuery(statement, "ReceivablesTests")
        Next
        Dim main As New Receivables.frmMain(cs, "se", "admin")
        UI.Open(main)
        UI.Messages.Clear()
        UI.Click(main, "btnEnterPayment",
                 Sub(pay)
                     ChooseOrder(pay)
                     Dim customers As ComboBox = UI.Ctl(Of ComboBox)(pay, "cmbFind")
                     customers.SelectedIndex = customers.FindStringExact("Bo Kim")
                     UI.Click(pay, "btnGetInfo")
                     UI.SetText(pay, "txtPaymentAmount", "10")
                     ' Loading Bo's orders clears the row clicked for Ann, so the payment is
                     ' refused instead of going to her order.
                     UI.Click(pay, "btnMakePayment")
                     pay.Close()
                 End Sub)
        main.Close()
        Assert.Equal({"Please choose an item to make payment by clicking the grid."}, UI.Messages)
        ' Three rows means Ann's two seeded rows plus Bo's invoice, with no payment written.
        Assert.Equal(3, Rows("select * from ReceivablesMain").Length)
    End Sub

    <Fact>
    Public Sub ViewPaymentsListsTheCustomersPayments()
        Dim main As New Receivables.frmMain(cs, "se", "admin")
        UI.Open(main)
        UI.Click(main, "btnViewPayments",
                 Sub(view)
                     Dim customers As ComboBox = UI.Ctl(Of ComboBox)(view, "cmbFind")
                     customers.SelectedIndex = customers.FindStringExact("Ann Lee")
                     UI.Click(view, "btnGetInfo")
                     Dim grid As DataGridView = UI.Ctl(Of DataGridView)(view, "DataGridView1")
                     ' Only the 40 credit is listed, not the 150 invoice debit. Cells 2 and 3 hold
                     ' the amount and the description, and the grid's blank new row is skipped.
                     Assert.Equal({"40:Invoice Initial Payment"}, grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CDbl(r.Cells(2).Value) & ":" & CStr(r.Cells(3).Value)).ToArray())
                     view.Close()
                 End Sub)
        main.Close()
    End Sub

End Class
