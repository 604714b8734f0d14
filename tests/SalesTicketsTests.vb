Imports Xunit

''' <summary>
''' 011 SalesTickets: the list of sales tickets (frmMain, as 005's Counter Sales button opens it), a ticket
''' started for a found or new customer (frmFindCustomer), its items (frmMod), check-out (frmCheckOut) and the
''' payment receipt printed through 003.
''' </summary>
Public Class SalesTicketsTests

    ''' <summary>A shop with a taxed product (10 in stock at location 1) and an untaxed service; tax 1 is 7%.</summary>
    Private Shared Function NewShop() As String
        ' Each call returns the connection string of a fresh database from TestDb.NewDatabase, so
        ' no test sees another test's tickets, customers or stock.
        Dim cs As String = TestDb.NewDatabase()
        Dim sql As New renveNix.RunSql(cs)
        ' Shampoo has price 20, cost 8, Tax1 only and 10 on hand at location 1. Two sold give
        ' parts 40, tax 40 × 0.07 = 2.80 and cost 2 × 8 = 16.
        sql.RunQuery("insert into ItemsMain (ItemCode, ItemName, ItemType, Price, Cost, Tax1, Tax2, Loc1QtyOnHand) values ('SH1', 'Shampoo', 5, 20, 8, True, False, 10)", "test")
        ' Haircut has price 45, cost 0, no tax and no stock, so selling it adds 45 to the total
        ' and nothing to tax, cost or stock.
        sql.RunQuery("insert into ItemsMain (ItemCode, ItemName, ItemType, Price, Cost, Tax1, Tax2, Loc1QtyOnHand) values ('CUT', 'Haircut', 10, 45, 0, False, False, 0)", "test")
        ' Only Tax1Rate is set, on every SettingsMain row, since the update has no where clause.
        sql.RunQuery("update SettingsMain set Tax1Rate=0.07", "test")
        Return cs
    End Function

    ''' <summary>Each row the select returns, its values joined by spaces.</summary>
    Private Shared Function Lines(ByVal cs As String, ByVal sql As String) As String()
        ' Reads the first table of the select and turns each row into one string of its values in
        ' column order, each in its default string form. For example, the OrdersMain totals come
        ' out as "15 False 45 40 2.8 87.8 16". An empty result gives an empty array, which
        ' Assert.Empty accepts.
        Return New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)).ToArray()
    End Function

    Private Shared Function Stock(ByVal cs As String) As String
        ' Reads the first row only, so SH1 must exist. The 10 on hand drops to 8 once two are
        ' sold.
        Return Lines(cs, "select Loc1QtyOnHand from ItemsMain where ItemCode='SH1'")(0)
    End Function

    Private Shared Function Listed(ByVal frm As Form) As String()
        ' Skips the grid's new-row placeholder and writes each ticket as "OrderNumber FullName",
        ' such as "1 Ann Lee", in the grid's row order.
        Return UI.Ctl(Of DataGridView)(frm, "DataGridView1").Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).
            Select(Function(r) String.Format("{0} {1}", r.Cells("OrderNumber").Value, r.Cells("FullName").Value)).ToArray()
    End Function

    Private Shared Sub ClickRow(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As String)
        ' UI.ClickCell takes a column index, so the column name is looked up first.
        UI.ClickCell(grid, grid.Columns(column).Index, row)
    End Sub

    ''' <summary>
    ''' Add on the list: the customer is picked from Find Customer's list, or typed and, when new, added at
    ''' the prompt that leaving the box brings; then the editor opens on the new ticket.
    ''' </summary>
    Private Shared Sub StartTicket(ByVal frm As Form, ByVal customer As String, ByVal inEditor As Action(Of Form))
        ' The two handlers receive, in turn, the forms that btnAdd opens: Find Customer first,
        ' then the ticket editor. The editor is closed once inEditor has added its items.
        UI.Click(frm, "btnAdd",
                 Sub(find)
                     Dim cmb = UI.Ctl(Of ComboBox)(find, "cmbFind")
                     ' FindStringExact returns -1 unless an entry matches the whole name, so a
                     ' known customer is selected and an unknown one is typed.
                     If cmb.FindStringExact(customer) >= 0 Then
                         cmb.SelectedIndex = cmb.FindStringExact(customer)
                         UI.Click(find, "btnSelectCustomer")
                     Else
                         ' The combo gets focus first so that moving focus to the button
                         ' afterwards makes the combo lose it, which is what brings the
                         ' add-customer prompt.
                         cmb.Focus()
                         cmb.Text = customer
                         ' Run through UI.Run so the prompt raised by the focus change is answered
                         ' there. Its text lands in UI.Messages, where the add test checks it.
                         UI.Run(Sub() UI.Ctl(Of Button)(find, "btnSelectCustomer").Focus(), {})
                     End If
                 End Sub,
                 Sub(editor)
                     inEditor(editor)
                     UI.Click(editor, "btnClose")
                 End Sub)
    End Sub

    Private Shared Sub Sell(ByVal editor As Form, ByVal item As String, ByVal qty As Integer)
        Dim cmb = UI.Ctl(Of ComboBox)(editor, "cmbItems")
        ' FindStringExact gives -1 for a name that is not listed, which leaves no item selected,
        ' so the item must already be in ItemsMain.
        cmb.SelectedIndex = cmb.FindStringExact(item)
        UI.SetText(editor, "txtQty", CStr(qty))
        UI.Click(editor, "btnAddItem")
    End Sub

    ''' <summary>Two shampoos (40.00 + 2.80 tax) and a haircut (45.00): 87.80.</summary>
    Private Shared Sub ShampooAndHaircut(ByVal editor As Form)
        Sell(editor, "Shampoo", 2)
        Sell(editor, "Haircut", 1)
    End Sub

    ''' <summary>Check Out on the first listed ticket, paid in cash (typed in cents); the receipt is closed.</summary>
    Private Shared Sub CheckOut(ByVal frm As Form, ByVal cents As String)
        ' Selects row 0 first, since the list's buttons act on the selected ticket (see the print
        ' test's message when none is selected).
        ClickRow(UI.Ctl(Of DataGridView)(frm, "DataGridView1"), 0, "FullName")
        UI.Click(frm, "btnCheckOut", Sub(checkOut)
                                         ' The amount is typed in cents, so "10000" means 100.00.
                                         ' An amount below the ticket's total is refused with a
                                         ' message, as the check-out test shows.
                                         UI.SetText(checkOut, "txtCash", cents)
                                         ' Processing the payment opens the receipt, which is
                                         ' closed at once so control returns to the test.
                                         UI.Click(checkOut, "btnProcessPayment", Sub(receipt) receipt.Close())
                                     End Sub)
    End Sub

    <Fact>
    Public Sub ListShowsOpenOrClosedSalesTicketsOnly()
        Dim cs As String = NewShop()
        Dim sql As New renveNix.RunSql(cs)
        ' This customer gets ID 1, which every order row below points to.
        sql.RunQuery("insert into CustomersMain (FullName) values ('Ann Lee')", "test")
        ' Four orders. 7 is type 15 and open, 8 is closed, 9 is removed, and 10 is open but of
        ' type 5. Type 15 is the type a new ticket gets in the add test, so only 7 belongs on the
        ' open list and only 8 on the closed one.
        For Each t In {"7, 15, False, False", "8, 15, True, False", "9, 15, False, True", "10, 5, False, False"}
            sql.RunQuery("insert into OrdersMain (OrderNumber, OrderType, Closed, Removed, CustomerID) values (" & t & ", 1)", "test")
        Next
        ' Takes an OrdersMain ID through GetMainID. The check after the list opens expects no row
        ' with this ID to remain.
        Dim placeholder As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("OrdersMain", "RepairStatus", "admin")

        Dim frm As New SalesTickets.frmMain(cs, "se", "admin")
        UI.Open(frm)
        Assert.Equal({"7 Ann Lee"}, Listed(frm))
        Assert.Empty(Lines(cs, "select ID from OrdersMain where ID=" & placeholder))
        ' Switches the list to closed tickets. Of the four orders, only 8 is of type 15, closed
        ' and not removed.
        UI.Ctl(Of RadioButton)(frm, "radClosedInvoices").Checked = True
        Assert.Equal({"8 Ann Lee"}, Listed(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub AddStartsATicketForANewCustomerAndTakesItsProductsFromStock()
        Dim cs As String = NewShop()
        Dim frm As New SalesTickets.frmMain(cs, "se", "admin")
        UI.Open(frm)
        ' Cleared after opening, so UI.Messages holds only what starting the ticket shows.
        UI.Messages.Clear()
        StartTicket(frm, "Ann Lee", AddressOf ShampooAndHaircut)

        Assert.Equal({"Ann Lee does not exist.  Add as a new customer?"}, UI.Messages)
        Assert.Equal({"1 Ann Lee"}, Listed(frm))
        ' The haircut goes to labor (45) and the two shampoos to parts (2 × 20 = 40). Tax1 is 7%
        ' of 40 = 2.8, the total is 45 + 40 + 2.8 = 87.8, and the cost is 2 × 8 + 0 = 16.
        Assert.Equal({"15 False 45 40 2.8 87.8 16"}, Lines(cs, "select OrderType, Closed, TotalLabor, TotalParts, TotalTax1, TotalTotal, TotalCost from OrdersMain"))
        Assert.Equal({"SH1 2", "CUT 1"}, Lines(cs, "select ItemCode, Qty from OrdersItems order by ID"))
        ' Stock falls from 10 to 8 with the two shampoos sold. The haircut takes nothing from
        ' stock.
        Assert.Equal("8", Stock(cs))

        ' The same customer again is picked from the list, not added twice.
        StartTicket(frm, "Ann Lee", Sub(editor) Sell(editor, "Haircut", 1))
        Assert.Equal({"1 Ann Lee", "2 Ann Lee"}, Listed(frm))
        ' Exactly one customer row proves that the second ticket picked Ann Lee rather than adding
        ' her again.
        Assert.Single(Lines(cs, "select ID from CustomersMain"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub AServiceSavedWithTax2OnlyIsTaxedAtTheTax2Rate()
        Dim cs As String = NewShop()
        ' With Tax1 at 8% and Tax2 at 5%, a Tax2-only item at 40 gives 40 × 0.05 = 2 in TotalTax2
        ' and 0 in TotalTax1.
        Call New renveNix.RunSql(cs).RunQuery("update SettingsMain set Tax1Rate=0.08, Tax2Rate=0.05", "test")
        Dim services As New Items.frmMain(cs, "ss", "admin", 10, 5)
        UI.Open(services)
        UI.Click(services, "btnAdd", Sub(dlg)
                                         ' A new service starts with Tax1 off and Tax2 on, and
                                         ' saving keeps that, as the query after the form closes
                                         ' checks.
                                         Assert.Equal({False, True}, {UI.Ctl(Of CheckBox)(dlg, "chkTax1").Checked, UI.Ctl(Of CheckBox)(dlg, "chkTax2").Checked})
                                         UI.SetText(dlg, "txtItemCode", "STY")
                                         UI.SetText(dlg, "txtItemName", "Styling")
                                         UI.SetText(dlg, "txtPrice", "40")
                                         UI.Click(dlg, "btnSaveAndClose")
                                     End Sub)
        services.Close()
        Assert.Equal({"False True"}, Lines(cs, "select Tax1, Tax2 from ItemsMain where ItemCode='STY'"))

        Dim frm As New SalesTickets.frmMain(cs, "se", "admin")
        UI.Open(frm)
        ' Ann Lee is new in this database, so this ticket also goes through the add-customer
        ' prompt.
        StartTicket(frm, "Ann Lee", Sub(editor) Sell(editor, "Styling", 1))
        Assert.Equal({"0 2"}, Lines(cs, "select TotalTax1, TotalTax2 from OrdersMain"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub EditRemovesAnItemAndReturnsItsStock()
        Dim cs As String = NewShop()
        Dim frm As New SalesTickets.frmMain(cs, "se", "admin")
        UI.Open(frm)
        StartTicket(frm, "Ann Lee", AddressOf ShampooAndHaircut)

        ClickRow(UI.Ctl(Of DataGridView)(frm, "DataGridView1"), 0, "FullName")
        Dim total As String = Nothing
        UI.Click(frm, "btnEdit", Sub(editor)
                                     ' Row 0 of the editor's grid is the shampoo line, the first
                                     ' item sold, so removing it leaves only the haircut.
                                     ClickRow(UI.Ctl(Of DataGridView)(editor, "DataGridView1"), 0, "ItemName")
                                     UI.Click(editor, "btnRemoveItem")
                                     total = UI.Ctl(Of TextBox)(editor, "txtTotal").Text
                                     UI.Click(editor, "btnClose")
                                 End Sub)
        ' 45.00 is the haircut alone: the removed 40 and its 2.80 tax are gone from the total.
        Assert.Equal("45.00", total)
        Assert.Equal({"CUT"}, Lines(cs, "select ItemCode from OrdersItems"))
        Assert.Equal({"45"}, Lines(cs, "select TotalTotal from OrdersMain"))
        ' The two removed shampoos go back to stock: 8 + 2 = 10.
        Assert.Equal("10", Stock(cs))
        frm.Close()
    End Sub

    <Fact>
    Public Sub CheckOutWritesTheSaleClosesTheTicketAndPrintsTheReceipt()
        Dim cs As String = NewShop()
        Dim frm As New SalesTickets.frmMain(cs, "se", "admin")
        UI.Open(frm)
        StartTicket(frm, "Ann Lee", AddressOf ShampooAndHaircut)

        ClickRow(UI.Ctl(Of DataGridView)(frm, "DataGridView1"), 0, "FullName")
        Dim change As String = Nothing
        ' Cleared so the only message left is the refusal of the short payment.
        UI.Messages.Clear()
        UI.Click(frm, "btnCheckOut", Sub(checkOut)
                                         ' 5000 cents is 50.00, short of the 87.80 due, so the
                                         ' payment is refused and the check-out form stays open.
                                         UI.SetText(checkOut, "txtCash", "5000")
                                         UI.Click(checkOut, "btnProcessPayment")
                                         ' 10000 cents is 100.00, so the change due read next is
                                         ' 100.00 − 87.80 = 12.20.
                                         UI.SetText(checkOut, "txtCash", "10000")
                                         change = UI.Ctl(Of TextBox)(checkOut, "txtDispChangeDue").Text
                                         UI.Click(checkOut, "btnProcessPayment", Sub(receipt) receipt.Close())
                                     End Sub)

        Assert.Equal({"Amount tendered must be greater than or equal to Amt Due."}, UI.Messages)
        Assert.Equal("12.20", change)
        ' One sale is written. TotalAmount 85 is 40 + 45 before tax, TotalAmountWithTax and
        ' CashAmount are both 87.8 (the amount due, not the 100.00 handed over), and the cost is
        ' 16.
        Assert.Equal({"1 1 10 85 87.8 87.8 16"}, Lines(cs, "select ID, OrderID, TransactionType, TotalAmount, TotalAmountWithTax, CashAmount, TotalCost from SalesMain"))
        Assert.Equal({"1 SH1 2 40", "1 CUT 1 45"}, Lines(cs, "select SalesID, ItemCode, Qty, TotalPrice from SalesItems order by ID"))
        Assert.Equal({"1 15 Ann Lee 87.8"}, Lines(cs, "select OrderID, OrderType, CustomerName, TTLTotal from EstimatesInvoicesMain"))
        ' The 85 and the 2.8 of tax are written as two TransactionsMain rows of different
        ' transaction types.
        Assert.Equal({"10 85", "20 2.8"}, Lines(cs, "select TransactionType, Amount from TransactionsMain order by TransactionType"))
        Assert.Equal({"2"}, Lines(cs, "select CurrentSalesTicketNumber from SettingsMain"))
        Assert.Equal({"True"}, Lines(cs, "select Closed from OrdersMain"))
        Assert.Equal({"Ann Lee Shampoo", "Ann Lee Haircut"}, Lines(cs, "select CustomerName, ItemName from rptPaymentReceipt order by ID"))
        ' The checked-out ticket is closed, so the open list is empty.
        Assert.Empty(Listed(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub CheckOutRecordsTheTip()
        Dim cs As String = NewShop()
        Dim frm As New SalesTickets.frmMain(cs, "se", "admin")
        UI.Open(frm)
        StartTicket(frm, "Ann Lee", AddressOf ShampooAndHaircut)
        ClickRow(UI.Ctl(Of DataGridView)(frm, "DataGridView1"), 0, "FullName")
        UI.Click(frm, "btnCheckOut", Sub(checkOut)
                                         ' 500 cents is a 5.00 tip, recorded against ticket 1 and
                                         ' customer 1.
                                         UI.SetText(checkOut, "txtTipAmt", "500")
                                         UI.SetText(checkOut, "txtCash", "10000")
                                         UI.Click(checkOut, "btnProcessPayment", Sub(receipt) receipt.Close())
                                     End Sub)
        Assert.Equal({"1 1 5"}, Lines(cs, "select TicketsMainID, CustomerID, Amount from TipsMain"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub PrintReprintsAClosedTicketsReceipt()
        Dim cs As String = NewShop()
        Dim frm As New SalesTickets.frmMain(cs, "se", "admin")
        UI.Open(frm)
        StartTicket(frm, "Ann Lee", AddressOf ShampooAndHaircut)
        ' 8780 cents pays exactly 87.80, which is accepted because the amount tendered may equal
        ' the amount due.
        CheckOut(frm, "8780")
        frm.Close()
        ' Emptied so the reprint below must fill the receipt table again by itself.
        Call New renveNix.RunSql(cs).RunQuery("delete from rptPaymentReceipt", "test")

        frm = New SalesTickets.frmMain(cs, "se", "admin")
        UI.Open(frm)
        UI.Messages.Clear()
        UI.Run(Sub() UI.Ctl(Of RadioButton)(frm, "radClosedInvoices").Checked = True, {})
        ' No row is selected yet, so printing only shows the message.
        UI.Click(frm, "btnPrint")
        Assert.Equal({"Please select a Sales Ticket."}, UI.Messages)
        ClickRow(UI.Ctl(Of DataGridView)(frm, "DataGridView1"), 0, "FullName")
        Dim shown As Form = Nothing
        UI.Click(frm, "btnPrint", Sub(receipt)
                                      shown = receipt
                                      receipt.Close()
                                  End Sub)
        ' The form shown is a Reports.PaymentReceipt, and the ticket's items are written back into
        ' rptPaymentReceipt.
        Assert.IsType(Of Reports.PaymentReceipt)(shown)
        Assert.Equal({"Shampoo", "Haircut"}, Lines(cs, "select ItemName from rptPaymentReceipt order by ID"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheTicketAndReturnsItsStock()
        Dim cs As String = NewShop()
        Dim frm As New SalesTickets.frmMain(cs, "se", "admin")
        UI.Open(frm)
        ' Three shampoos sold leave 10 − 3 = 7 in stock.
        StartTicket(frm, "Ann Lee", Sub(editor) Sell(editor, "Shampoo", 3))
        Assert.Equal("7", Stock(cs))

        ClickRow(UI.Ctl(Of DataGridView)(frm, "DataGridView1"), 0, "FullName")
        ' Deleting removes the ticket and its items and returns the 3 to stock, back to 10.
        UI.Click(frm, "btnDelete")
        Assert.Empty(Listed(frm))
        Assert.Empty(Lines(cs, "select ID from OrdersMain"))
        Assert.Empty(Lines(cs, "select ID from OrdersItems"))
        Assert.Equal("10", Stock(cs))
        frm.Close()
    End Sub

End Class
