Imports Xunit

''' <summary>
''' 008 Expenses: the expense list as 005's Expenses button opens it (New frmMain(cs, "se", login)), with its editor.
''' </summary>
Public Class ExpensesTests

    Private Shared Function Rows(ByVal cs As String, ByVal sql As String) As DataRow()
        ' Reads the first table that sql returns and returns its rows as an array for LINQ checks.
        Return New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows.Cast(Of DataRow)().ToArray()
    End Function

    Private Shared Function Listed(ByVal list As Form) As String()
        ' Column 2 holds the expense name, read from each row in grid order.
        Return UI.Ctl(Of DataGridView)(list, "DataGridView1").Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(2).Value)).ToArray()
    End Function

    ''' <summary>A click on a row of the grid, as the user picks an expense.</summary>
    Private Shared Sub PickRow(ByVal list As Form, ByVal row As Integer)
        Dim grid = UI.Ctl(Of DataGridView)(list, "DataGridView1")
        ' OnCellClick is protected, so reflection invokes it to raise CellClick on column 2 of the
        ' given row, as a mouse click on that row would.
        grid.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(2, row)})
    End Sub

    ''' <summary>An expense saved as frmMod saves one, with its transaction.</summary>
    Private Shared Sub NewExpense(ByVal cs As String, ByVal name As String, ByVal category As String, ByVal paid As Date, ByVal amount As Double)
        ' A new ExpensesMain id is taken under login "seed", and WriteData fills that row.
        Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ExpensesMain", "ExpenseName", "seed")
        Call New renveNix.DBGetSetExpenses(cs).WriteData(id, name, category, "", paid, amount, 0, 0, 0)
        ' Type 15 with the expense id as reference matches the transaction the editor writes, so
        ' deletes can find it.
        Call New renveNix.DBGetSetTransactions(cs).ProcessTransaction(paid, id, 15, amount, 0, 0, "seed")
    End Sub

    <Fact>
    Public Sub AddNeedsANameThenSavesTheExpenseAndItsTransaction()
        Dim cs = TestDb.NewDatabase()
        Dim list As New Expenses.frmMain(cs, "se", "admin")
        UI.Open(list)
        UI.Messages.Clear()
        UI.Click(list, "btnAdd", Sub(editor)
                                     ' Saving with an empty name must be refused, leaving the
                                     ' editor visible and showing only "Invalid Expense Name.".
                                     UI.Click(editor, "btnSaveAndClose")
                                     Assert.True(editor.Visible)
                                     UI.SetText(editor, "txtExpenseName", "Rent")
                                     UI.SetText(editor, "cmbCategory", "Building")
                                     UI.SetText(editor, "txtNotes", "March")
                                     UI.Ctl(Of DateTimePicker)(editor, "dtDatePaid").Value = #3/1/2024#
                                     UI.SetText(editor, "txtAmountPaid", "1250.75")
                                     UI.Click(editor, "btnSaveAndClose")
                                 End Sub)
        Assert.Equal({"Invalid Expense Name."}, UI.Messages)
        Dim row = Rows(cs, "select * from ExpensesMain").Single()
        Assert.Equal({"Rent", "Building", "March"}, {row("ExpenseName"), row("Category"), row("Notes")})
        ' Only the date part is compared, so any time stored with it is ignored.
        Assert.Equal(#3/1/2024#, CDate(row("DatePaid")).Date)
        Assert.Equal(1250.75, CDbl(row("AmountPaid")))
        Dim transaction = Rows(cs, "select * from TransactionsMain").Single()
        ' The transaction points back to the expense through ReferenceID and carries type 15.
        Assert.Equal({CInt(row("ID")), 15}, {CInt(transaction("ReferenceID")), CInt(transaction("TransactionType"))})
        Assert.Equal(1250.75, CDbl(transaction("Amount")))
        Assert.Equal({"Rent"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub EditShowsTheExpenseWithItsCentsAndTheCategoriesAndSavesTheChange()
        Dim cs = TestDb.NewDatabase()
        NewExpense(cs, "Rent", "Building", #3/1/2024#, 12.5)
        NewExpense(cs, "Phone", "Utilities", #2/1/2024#, 40)
        Dim list As New Expenses.frmMain(cs, "se", "admin")
        UI.Open(list)
        ' Row 0 holds Rent, as the list checks in these tests show.
        PickRow(list, 0)
        UI.Click(list, "btnEdit", Sub(editor)
                                      Assert.Equal("Rent", UI.Ctl(Of TextBox)(editor, "txtExpenseName").Text)
                                      ' The stored 12.5 is shown with two decimals, "12.50", and
                                      ' saved back unchanged as 12.5.
                                      Assert.Equal("12.50", UI.Ctl(Of TextBox)(editor, "txtAmountPaid").Text)
                                      Assert.Equal(#3/1/2024#, UI.Ctl(Of DateTimePicker)(editor, "dtDatePaid").Value.Date)
                                      ' The category list offers each category already stored,
                                      ' here Building and Utilities.
                                      Assert.Equal({"Building", "Utilities"}, UI.Ctl(Of ComboBox)(editor, "cmbCategory").Items.Cast(Of String)())
                                      UI.SetText(editor, "txtExpenseName", "Shop rent")
                                      UI.Click(editor, "btnSaveAndClose")
                                  End Sub)
        ' Ordering by DatePaid picks the Rent row, the later of the two, whatever its new name.
        Dim row = Rows(cs, "select * from ExpensesMain order by DatePaid desc").First()
        Assert.Equal({"Shop rent", "Building"}, {row("ExpenseName"), row("Category")})
        Assert.Equal(12.5, CDbl(row("AmountPaid")))
        Assert.Equal({"Shop rent", "Phone"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub FindListsOnlyTheMatchingExpenses()
        Dim cs = TestDb.NewDatabase()
        NewExpense(cs, "Rent", "Building", #3/1/2024#, 900)
        NewExpense(cs, "Phone", "Utilities", #2/1/2024#, 40)
        Dim list As New Expenses.frmMain(cs, "se", "admin")
        UI.Open(list)
        Assert.Equal({"Rent", "Phone"}, Listed(list))
        ' Lower-case "pho" still finds "Phone", so the search matches part of the name whatever
        ' its case.
        UI.SetText(list, "txtFind", "pho")
        UI.Click(list, "btnFind")
        Assert.Equal({"Phone"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheChosenExpenseAndItsTransactionAndAnUnsavedAddLeavesNoRow()
        Dim cs = TestDb.NewDatabase()
        NewExpense(cs, "Rent", "Building", #3/1/2024#, 900)
        NewExpense(cs, "Phone", "Utilities", #2/1/2024#, 40)
        Dim list As New Expenses.frmMain(cs, "se", "admin")
        UI.Open(list)
        ' Opening Add and closing without saving must leave the two existing rows unchanged.
        UI.Click(list, "btnAdd", Sub(editor) UI.Click(editor, "btnClose"))
        Assert.Equal({"Rent", "Phone"}, Listed(list))
        PickRow(list, 1)
        ' Row 1 is Phone. Deleting it also removes its 40 transaction, so only the 900 one
        ' remains.
        UI.Click(list, "btnDelete")
        Assert.Equal({"Rent"}, Rows(cs, "select ExpenseName from ExpensesMain").Select(Function(r) CStr(r(0))))
        Assert.Equal({900.0}, Rows(cs, "select Amount from TransactionsMain").Select(Function(r) CDbl(r(0))))
        Assert.Equal({"Rent"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub AddDeleteAndSaveFollowTheLoginsExpensesRight()
        Dim cs = TestDb.NewDatabase()
        NewExpense(cs, "Rent", "Building", #3/1/2024#, 900)
        ' ValidateLogin is stored through Ncrypt, and once set, each login's expense rights are
        ' checked.
        Call New renveNix.DBGetSetCommon(cs).WriteTextSetting("SettingsMain", "ValidateLogin", New renveNix.NcryptDcrypt().Ncrypt("validateloginyes"))
        ' An employee whose login ID is "devlogin" has no rights either.
        For Each login In {"jane", "devlogin"}
            Dim list As New Expenses.frmMain(cs, "se", login)
            UI.Open(list)
            ' Neither login has expense rights in the fresh database, so Add and Delete start
            ' disabled.
            Assert.False(UI.Ctl(Of Button)(list, "btnAdd").Enabled)
            Assert.False(UI.Ctl(Of Button)(list, "btnDelete").Enabled)
            PickRow(list, 0)
            ' Edit still opens the chosen expense, but its save button is disabled, so the row
            ' cannot change.
            UI.Click(list, "btnEdit", Sub(editor)
                                          Assert.False(UI.Ctl(Of Button)(editor, "btnSaveAndClose").Enabled)
                                          UI.Click(editor, "btnClose")
                                      End Sub)
            list.Close()
        Next
    End Sub

End Class
