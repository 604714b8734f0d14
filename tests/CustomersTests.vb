Imports Xunit

''' <summary>
''' 020 Customers, as 005 opens it (New frmMain(cs, "se", login, 10, type)) and as Customers.exe builds it
''' for 024's salon edition ("ss"): the list, find, add/edit (frmMod, frmModSalon), delete, find by tag,
''' billing, history with its invoice and move, notes (Tools.frmNotes) and the customer's equipment (018).
''' </summary>
Public Class CustomersTests

    ''' <summary>
    ''' Each statement gets its own RunSql object and runs in the order given. Later inserts can
    ''' therefore rely on rows and AutoNumber IDs that earlier ones created.
    ''' </summary>
    Private Shared Sub Sql(ByVal cs As String, ByVal ParamArray statements() As String)
        For Each statement In statements
            Call New renveNix.RunSql(cs).RunQuery(statement, "")
        Next
    End Sub

    ''' <summary>
    ''' Turns the first table of the result into one string per row, with the column values joined
    ''' by "|". A whole row can then be compared to a literal such as "Ann Lee|Lee
    ''' Ann|555-0100|Springfield". The order of the columns in the select sets the order within each
    ''' string.
    ''' </summary>
    Private Shared Function Rows(ByVal cs As String, ByVal sql As String) As String()
        Return New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    ''' <summary>Customers 1 Ann Lee and 2 Bob Ray.</summary>
    Private Shared Function TwoCustomers(Optional ByVal initials As String = "se") As String
        ' The database gets the same initials that the form will be opened with, so a salon test
        ' can pass "ss" to both.
        Dim cs As String = TestDb.NewDatabase(initials)
        ' The rows go in this order, so the first customer gets ID 1 and the second gets ID 2.
        ' Later tests rely on that when they write "where ID=2" or seed CustomerID 1 and 2.
        Sql(cs, "insert into CustomersMain (FirstName, LastName, FullName, SortName, ContactPhone) values ('Ann', 'Lee', 'Ann Lee', 'Lee Ann', '555-0100')",
            "insert into CustomersMain (FirstName, LastName, FullName, SortName, ContactPhone) values ('Bob', 'Ray', 'Bob Ray', 'Ray Bob', '555-0200')")
        Return cs
    End Function

    Private Shared Function OpenMain(ByVal cs As String, Optional ByVal initials As String = "se", Optional ByVal login As String = "admin") As Form
        ' Only the login varies between tests; the last two arguments are always 10 and 5. The
        ' login decides which rights apply, as the "clerk" test shows.
        Dim frm As New Customers.frmMain(cs, initials, login, 10, 5)
        ' Tests read the grid right after this call, so the list must be filled by the time Open
        ' returns.
        UI.Open(frm)
        Return frm
    End Function

    Private Shared Function Listed(ByVal frm As Form) As String()
        ' Skips the blank new-row line of the DataGridView, so an empty list gives an empty array.
        ' Names come from the FullName cell, not from a column position.
        Return UI.Ctl(Of DataGridView)(frm, "DataGridView1").Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("FullName").Value)).ToArray()
    End Function

    ''' <summary>Clicks the row of the grid, as a user picks a customer.</summary>
    Private Shared Sub Pick(ByVal frm As Form, ByVal row As Integer)
        Dim grid = UI.Ctl(Of DataGridView)(frm, "DataGridView1")
        ' The click goes through UI.ClickCell on column 1, so the form's own cell-click handling
        ' runs as it would for a user.
        UI.ClickCell(grid, 1, row)
    End Sub

    ''' <summary>Opens customer row's editor (frmMod) and does what is given there.</summary>
    Private Shared Sub Edit(ByVal frm As Form, ByVal row As Integer, ByVal onEditor As Action(Of Form))
        Pick(frm, row)
        ' The editor acts on the customer just picked, so the pick must come first.
        UI.Click(frm, "btnEdit", Sub(dlg)
                                     onEditor(dlg)
                                     ' Save-and-close already hides the editor. An action that
                                     ' leaves it open, such as one that only visits a sub-dialog,
                                     ' still ends with it closed, so Edit returns.
                                     If dlg.Visible Then dlg.Close()
                                 End Sub)
    End Sub

    <Fact>
    Public Sub ListsCustomersBySortNameAndFindsByName()
        Dim cs = TwoCustomers()
        ' This customer is inserted last and has no first or last name, yet it is expected first.
        ' The grid follows SortName ("Adams…" before "Lee…" before "Ray…"), not ID or insertion
        ' order.
        Sql(cs, "insert into CustomersMain (FullName, SortName) values ('Cy Adams', 'Adams Cy')")
        Dim frm = OpenMain(cs)
        Assert.Equal({"Cy Adams", "Ann Lee", "Bob Ray"}, Listed(frm))
        ' The "se" edition labels the tag button this way; the salon test expects the same button
        ' hidden.
        Assert.Equal("Find by Tag/EIN", UI.Ctl(Of Button)(frm, "btnFindByLicOrVIN").Text)
        ' The search text is lower case, yet it still finds the customer whose FullName starts
        ' with a capital.
        UI.SetText(frm, "cmbFindByName", "ann")
        UI.Click(frm, "btnFind")
        Assert.Equal({"Ann Lee"}, Listed(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub AddedAndEditedCustomerIsSavedAndListed()
        Dim cs = TestDb.NewDatabase()
        Dim frm = OpenMain(cs)
        ' The editor needs a first name. The radio button picks which phone becomes ContactPhone,
        ' and here it is the home phone.
        UI.Click(frm, "btnAdd", Sub(dlg)
                                    UI.SetText(dlg, "txtFirstName", "Ann")
                                    UI.SetText(dlg, "txtLastName", "Lee")
                                    UI.SetText(dlg, "txtHomePhone", "555-0100")
                                    UI.Ctl(Of RadioButton)(dlg, "radContactHomePhone").Checked = True
                                    UI.Click(dlg, "btnSaveAndClose")
                                End Sub)
        Assert.Equal({"Ann Lee"}, Listed(frm))
        ' Row 0 is the only customer, the one just added.
        Edit(frm, 0, Sub(dlg)
                         Assert.Equal("Lee", UI.Ctl(Of TextBox)(dlg, "txtLastName").Text)
                         UI.SetText(dlg, "txtCity", "Springfield")
                         UI.Click(dlg, "btnSaveAndClose")
                     End Sub)
        ' A single row proves the edit updated the customer instead of adding one. SortName is
        ' last-first and FullName is first-last, both built from the typed names. ContactPhone is
        ' the home phone the radio chose, and the city comes from the edit.
        Assert.Equal({"Ann Lee|Lee Ann|555-0100|Springfield"}, Rows(cs, "select FullName, SortName, ContactPhone, City from CustomersMain"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub AnUnnamedCustomerIsRefusedAndItsPlaceholderRemoved()
        Dim cs = TestDb.NewDatabase()
        Dim frm = OpenMain(cs)
        UI.Messages.Clear()
        UI.Click(frm, "btnAdd", Sub(dlg)
                                    UI.SetText(dlg, "txtLastName", "Lee")
                                    ' Save with no first name must leave the editor open, so the
                                    ' test closes it itself.
                                    UI.Click(dlg, "btnSaveAndClose")
                                    Assert.True(dlg.Visible)
                                    dlg.Close()
                                End Sub)
        ' The missing first name must produce exactly this one message.
        Assert.Equal({"Invalid First Name"}, UI.Messages)
        ' No row remains, so the placeholder row that Add made is removed when the editor closes
        ' without a valid save.
        Assert.Empty(Rows(cs, "select ID from CustomersMain"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub SalonCustomerIsAddedAndEditedInTheSalonEditor()
        Dim cs = TestDb.NewDatabase("ss")
        ' One employee gives cmbPreferredTechnician an item at index 0. As the first employee row
        ' it gets ID 1, which appears later as PreferredEmployeeID.
        Sql(cs, "insert into EmployeesMain (FirstName, LastName, FullName) values ('Cy', 'Diaz', 'Cy Diaz')")
        Dim frm = OpenMain(cs, "ss")
        ' The salon edition hides the tag search that the "se" edition shows.
        Assert.False(UI.Ctl(Of Button)(frm, "btnFindByLicOrVIN").Visible)
        UI.Click(frm, "btnAdd", Sub(dlg)
                                    ' In the salon edition, Add opens frmModSalon rather than
                                    ' frmMod.
                                    Assert.Equal("frmModSalon", dlg.Name)
                                    UI.SetText(dlg, "txtFirstName", "Ann")
                                    UI.SetText(dlg, "txtLastName", "Lee")
                                    UI.SetText(dlg, "txtCellPhone", "555-0300")
                                    UI.Ctl(Of RadioButton)(dlg, "radContactCellPhone").Checked = True
                                    UI.Ctl(Of ComboBox)(dlg, "cmbPreferredTechnician").SelectedIndex = 0
                                    UI.SetText(dlg, "cmbGender", "Female")
                                    ' The birthday is typed as text. Both checks compare it as a
                                    ' Date, so the result does not depend on how the box formats
                                    ' it.
                                    UI.SetText(dlg, "txtBirthday", "3/4/1990")
                                    UI.SetText(dlg, "txtSkinType", "Oily")
                                    UI.Click(dlg, "btnSaveAndClose")
                                End Sub)
        Assert.Equal({"Ann Lee"}, Listed(frm))
        Edit(frm, 0, Sub(dlg)
                         Assert.Equal("Cy Diaz", UI.Ctl(Of ComboBox)(dlg, "cmbPreferredTechnician").Text)
                         Assert.Equal(CDate("3/4/1990"), CDate(UI.Ctl(Of TextBox)(dlg, "txtBirthday").Text))
                         ' A date never entered must come back empty, not as some default date.
                         Assert.Equal("", UI.Ctl(Of TextBox)(dlg, "txtAnniversary").Text)
                         UI.SetText(dlg, "txtAgeGroup", "30-40")
                         UI.Click(dlg, "btnSaveAndClose")
                     End Sub)
        ' PreferredEmployeeID is 1 because index 0 was the only employee, and ContactPhone is the
        ' cell phone picked by the radio button.
        Assert.Equal({"Ann Lee|555-0300|1|Female|Oily|30-40"}, Rows(cs, "select FullName, ContactPhone, PreferredEmployeeID, Gender, SkinType, AgeGroup from CustomersMain"))
        ' The raw value is compared as a Date, so Birthday must be stored as a date, not as text.
        Assert.Equal(CDate("3/4/1990"), New renveNix.GetData(cs).ReadData("select Birthday from CustomersMain").Tables(0).Rows(0)(0))
        frm.Close()
    End Sub

    <Fact>
    Public Sub SalonEditorKeepsBothAppointmentMessages()
        Dim cs = TestDb.NewDatabase("ss")
        ' Both message columns are set directly. The salon editor must load and write back each
        ' one unchanged even when the user touches neither.
        Sql(cs, "insert into CustomersMain (FirstName, LastName, FullName, SortName, ApptMessage, CustomerApptMessage) values ('Ann', 'Lee', 'Ann Lee', 'Lee Ann', 'Bring the card', 'See you soon')")
        Dim frm = OpenMain(cs, "ss")
        ' Opens the editor and saves with no change.
        Edit(frm, 0, Sub(dlg) UI.Click(dlg, "btnSaveAndClose"))
        Assert.Equal({"Bring the card|See you soon"}, Rows(cs, "select ApptMessage, CustomerApptMessage from CustomersMain"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesThePickedCustomerWithItsEquipmentAndMaintenance()
        Dim cs = TwoCustomers()
        ' Each customer owns one piece of equipment, and each piece has one maintenance row.
        ' Equipment 1 belongs to customer 1, equipment 2 to customer 2.
        Sql(cs, "insert into EquipmentMain (CustomerID, EquipmentName) values (1, 'Tractor')", "insert into EquipmentMain (CustomerID, EquipmentName) values (2, 'Mower')",
            "insert into EquipmentMaintenance (EquipmentID, ServiceID) values (1, 9)", "insert into EquipmentMaintenance (EquipmentID, ServiceID) values (2, 9)")
        Dim frm = OpenMain(cs)
        ' With nothing picked yet, Delete must remove no one.
        UI.Click(frm, "btnDelete")
        Assert.Equal(2, Listed(frm).Length)
        Pick(frm, 0)
        ' "No" declines the confirmation. Clearing it afterwards lets the next Delete get UI's
        ' usual answer, which goes ahead.
        UI.Answer = "No"
        UI.Click(frm, "btnDelete")
        UI.Answer = ""
        Assert.Equal(2, Listed(frm).Length)
        Pick(frm, 0)
        UI.Click(frm, "btnDelete")
        Assert.Equal({"Bob Ray"}, Listed(frm))
        ' Only customer 1's equipment goes, and with it the maintenance row of equipment 1.
        ' Customer 2's equipment and its maintenance stay.
        Assert.Equal({"Mower"}, Rows(cs, "select EquipmentName from EquipmentMain"))
        Assert.Equal({"2"}, Rows(cs, "select EquipmentID from EquipmentMaintenance"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub FindByTagShowsTheOwnerOnTheOpenList()
        Dim cs = TwoCustomers()
        ' The tag belongs to equipment owned by customer 2.
        Sql(cs, "insert into EquipmentMain (CustomerID, EquipmentName, TagNumber, EIN) values (2, 'Mower', 'ABC123', 'E9')")
        Dim frm = OpenMain(cs)
        UI.Messages.Clear()
        ' Both tries happen in one dialog. An unknown tag must leave it open for a second entry.
        UI.Click(frm, "btnFindByLicOrVIN", Sub(dlg)
                                               UI.SetText(dlg, "cmbFind", "XYZ")
                                               UI.Click(dlg, "btnSelectCustomer")
                                               UI.SetText(dlg, "cmbFind", "ABC123")
                                               UI.Click(dlg, "btnSelectCustomer")
                                           End Sub)
        ' Exactly one message, from the unknown tag; the matching tag adds none.
        Assert.Equal({"Invalid Vehicle."}, UI.Messages)
        ' The main list is narrowed to the owner of the tag.
        Assert.Equal({"Bob Ray"}, Listed(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub AddAndDeleteFollowTheCustomersModifyRight()
        Dim cs = TwoCustomers()
        ' "clerk" has no SecuritySettings row yet, so Add and Delete start disabled.
        Dim frm = OpenMain(cs, login:="clerk")
        Assert.False(UI.Ctl(Of Button)(frm, "btnAdd").Enabled)
        Assert.False(UI.Ctl(Of Button)(frm, "btnDelete").Enabled)
        frm.Close()
        ' The form reads the right when it opens, so the test closes and reopens it after granting
        ' CustomersModify.
        Sql(cs, "insert into SecuritySettings (LoginID, CustomersModify) values ('clerk', True)")
        frm = OpenMain(cs, login:="clerk")
        Assert.True(UI.Ctl(Of Button)(frm, "btnAdd").Enabled)
        frm.Close()
    End Sub

    <Fact>
    Public Sub BillingInfoIsSavedForTheCustomer()
        Dim cs = TwoCustomers()
        Dim frm = OpenMain(cs)
        ' Row 1 is customer ID 2, because "Ray Bob" sorts after "Lee Ann". Billing is reached from
        ' inside the editor.
        Edit(frm, 1, Sub(dlg) UI.Click(dlg, "btnBillingInfo", Sub(billing)
                                                                  UI.SetText(billing, "txtBillName", "Ray Farms")
                                                                  UI.SetText(billing, "txtTerms", "Net 30")
                                                                  UI.SetText(billing, "txtPartsDiscount", "10")
                                                                  UI.Click(billing, "btnSaveAndClose")
                                                              End Sub))
        Assert.Equal({"Ray Farms|Net 30|10"}, Rows(cs, "select BillName, Terms, PartsDiscount from CustomersMain where ID=2"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub APartsDiscountTypedIntoTheClearedBoxIsSavedAsTyped()
        Dim cs = TwoCustomers()
        Dim frm = OpenMain(cs)
        ' Row 1 is again customer ID 2.
        Edit(frm, 1, Sub(dlg) UI.Click(dlg, "btnBillingInfo", Sub(billing)
                                                                  UI.SetText(billing, "txtBillName", "Ray Farms")
                                                                  Dim discount = UI.Ctl(Of TextBox)(billing, "txtPartsDiscount")
                                                                  ' The box is cleared and filled through
                                                                  ' SelectedText, as typing would do. The stored value
                                                                  ' must be "5" alone, not joined to whatever the box
                                                                  ' held before.
                                                                  discount.SelectAll()
                                                                  discount.SelectedText = ""
                                                                  discount.SelectedText = "5"
                                                                  UI.Click(billing, "btnSaveAndClose")
                                                              End Sub))
        Assert.Equal({"5"}, Rows(cs, "select PartsDiscount from CustomersMain where ID=2"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub HistoryListsClosedOrdersAndPrintsTheInvoice()
        Dim cs = TwoCustomers()
        ' Customer 1 has two orders, but only 1001 is closed and has a ClosedDateTime. An
        ' OpenInvoicesMain row is seeded for order 1.
        Sql(cs, "insert into OrdersMain (CustomerID, OrderNumber, Closed, ClosedDateTime) values (1, 1001, True, #3/4/2024#)",
            "insert into OrdersMain (CustomerID, OrderNumber, Closed) values (1, 1002, False)",
            "insert into OpenInvoicesMain (OrderID, CustomerID) values (1, 1)")
        Dim frm = OpenMain(cs)
        Dim report As String = ""
        Edit(frm, 0, Sub(dlg) UI.Click(dlg, "btnViewHistory", Sub(history)
                                                                  Dim list = UI.Ctl(Of ListBox)(history, "ListBox1")
                                                                  ' History lists only the closed order, as its short
                                                                  ' date in the current culture followed by the order
                                                                  ' number.
                                                                  Assert.Equal({FormatDateTime(CDate("3/4/2024"), DateFormat.ShortDate) & " 1001"}, list.Items.Cast(Of Object)().Select(Function(o) o.ToString()))
                                                                  list.SelectedIndex = 0
                                                                  ' Viewing the invoice for the selected entry must
                                                                  ' open a form whose type is EstimateInvoice; only
                                                                  ' its type name is kept.
                                                                  UI.Click(history, "btnViewInvoice", Sub(shown)
                                                                                                          report = shown.GetType().Name
                                                                                                          shown.Close()
                                                                                                      End Sub)
                                                                  history.Close()
                                                              End Sub))
        Assert.Equal("EstimateInvoice", report)
        ' The seeded OpenInvoicesMain row must be gone once the invoice has been shown.
        Assert.Empty(Rows(cs, "select ID from OpenInvoicesMain"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub HistoryShowsTheClosedDateOnADayFirstMachine()
        Dim cs = TwoCustomers()
        Sql(cs, "insert into OrdersMain (CustomerID, OrderNumber, Closed, ClosedDateTime) values (1, 1001, True, #3/4/2024#)")
        Dim frm = OpenMain(cs)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' The culture changes after the main form opens but before history is built, so only the
        ' history's date formatting is tested.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Edit(frm, 0, Sub(dlg) UI.Click(dlg, "btnViewHistory", Sub(history)
                                                                      ' The same stored date must now show day before
                                                                      ' month, proving the text follows the culture
                                                                      ' instead of a fixed pattern.
                                                                      Assert.Equal({"04/03/2024 1001"}, UI.Ctl(Of ListBox)(history, "ListBox1").Items.Cast(Of Object)().Select(Function(o) o.ToString()))
                                                                      history.Close()
                                                                  End Sub))
        Finally
            ' Restores the culture so later tests on this thread see the original one.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        frm.Close()
    End Sub

    <Fact>
    Public Sub MovedHistoryGoesToTheOtherCustomer()
        Dim cs = TwoCustomers()
        ' Order 1 belongs to customer 1 and equipment 1, with one item and one estimate. The item
        ' row gets no CustomerID here.
        Sql(cs, "insert into EquipmentMain (CustomerID, EquipmentName) values (1, 'Tractor')",
            "insert into OrdersMain (CustomerID, EquipmentID, OrderNumber, Closed, ClosedDateTime) values (1, 1, 1001, True, #3/4/2024#)",
            "insert into OrdersItems (OrderID, ItemName) values (1, 'Oil')", "insert into EstimatesMain (OrderID, CustomerID) values (1, 1)")
        Dim frm = OpenMain(cs)
        UI.Messages.Clear()
        Edit(frm, 0, Sub(dlg) UI.Click(dlg, "btnViewHistory", Sub(history)
                                                                  UI.Click(history, "btnMoveHistory", Sub(move)
                                                                                                          ' Index 0 is the only equipment. Index 1 of the
                                                                                                          ' customer combo is expected to be customer 2, as
                                                                                                          ' the final check shows.
                                                                                                          UI.Ctl(Of ComboBox)(move, "cmbVehicle").SelectedIndex = 0
                                                                                                          UI.Ctl(Of ComboBox)(move, "cmbCustomer").SelectedIndex = 1
                                                                                                          UI.Click(move, "btnMoveHistory")
                                                                                                          move.Close()
                                                                                                      End Sub)
                                                                  history.Close()
                                                              End Sub))
        Assert.Empty(UI.Messages)
        ' The three tables hold one row each, so the cross join gives one row. All three
        ' CustomerIDs must become 2, meaning the move rewrites the items and estimates, not only
        ' the order.
        Assert.Equal({"2|2|2"}, Rows(cs, "select OrdersMain.CustomerID, OrdersItems.CustomerID, EstimatesMain.CustomerID from OrdersMain, OrdersItems, EstimatesMain"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub InvoiceChooserListsTheCustomersOutstandingAndAllInvoices()
        Dim cs = TwoCustomers()
        ' Customer 1 has two closed orders and one open order; customer 2 has one closed order, ID
        ' 4.
        Sql(cs, "insert into OrdersMain (CustomerID, OrderNumber, Closed, CreationDateTime) values (1, 1001, True, #3/4/2024#)",
            "insert into OrdersMain (CustomerID, OrderNumber, Closed, CreationDateTime) values (1, 1002, True, #3/5/2024#)",
            "insert into OrdersMain (CustomerID, OrderNumber, Closed, CreationDateTime) values (1, 1003, False, #3/6/2024#)",
            "insert into OrdersMain (CustomerID, OrderNumber, Closed, CreationDateTime) values (2, 1004, True, #3/7/2024#)")
        ' RefID is the order ID. Order 1 has 150 debit and 60 credit, so 90 is still owed. Order 2
        ' has 80 debit and 80 credit, so 0 is owed. Order 4 belongs to customer 2.
        For Each entry In {(1, 150, 0), (1, 0, 60), (2, 80, 0), (2, 0, 80), (4, 90, 0)}
            Sql(cs, "insert into ReceivablesMain (RefID, DebitAmount, CreditAmount) values (" & entry.Item1 & ", " & entry.Item2 & ", " & entry.Item3 & ")")
        Next
        Dim frm = OpenMain(cs)
        Dim chooser As New Customers.frmInvoiceStatementChooseInvoice
        UI.Open(chooser)
        ' Index 0 is expected to be the customer with orders 1001 to 1003, judging by the results.
        UI.Ctl(Of ComboBox)(chooser, "cmbFind").SelectedIndex = 0
        ' Each call clicks Get Info again, so the grid always reflects the current radio choice
        ' before InvoiceNo is read.
        Dim invoices = Function()
                           UI.Click(chooser, "btnGetInfo")
                           Return UI.Ctl(Of DataGridView)(chooser, "DataGridView1").Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CInt(r.Cells("InvoiceNo").Value)).ToArray()
                       End Function
        ' By default only 1001 appears, since it alone owes a balance (150 − 60 = 90). 1002 is
        ' settled at 0.
        Assert.Equal({1001}, invoices())
        UI.Ctl(Of RadioButton)(chooser, "radAllInvoices").Checked = True
        ' All Invoices adds the settled 1002. The open 1003 and the other customer's 1004 never
        ' appear.
        Assert.Equal({1001, 1002}, invoices())
        chooser.Close()
        frm.Close()
    End Sub

    <Fact>
    Public Sub NotesAreWrittenAndChangedForTheCustomer()
        Dim cs = TwoCustomers()
        Dim frm = OpenMain(cs)
        ' Row 1 is customer ID 2, so the note's RefID should be 2.
        Edit(frm, 1, Sub(dlg) UI.Click(dlg, "btnNotes", Sub(notes)
                                                            UI.SetText(notes, "txtSubject", "Gate code")
                                                            UI.SetText(notes, "txtDetails", "1234")
                                                            UI.Click(notes, "btnSave")
                                                            ' Saving again after selecting the saved note must
                                                            ' change that note, not add a second one.
                                                            UI.Ctl(Of ListBox)(notes, "ListBox1").SelectedIndex = 0
                                                            UI.SetText(notes, "txtDetails", "4321")
                                                            UI.Click(notes, "btnSave")
                                                            notes.Close()
                                                        End Sub))
        ' One row with the new details. RefID is the customer's ID, and NoteType is stored as 10.
        Assert.Equal({"Gate code|4321|10|2"}, Rows(cs, "select Subject, Details, NoteType, RefID from NotesMain"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub EquipmentAddedForTheCustomerIsListedInTheEquipmentEdition()
        Dim cs = TwoCustomers()
        Dim frm = OpenMain(cs)
        Dim listed As String() = Nothing
        Edit(frm, 0, Sub(dlg) UI.Click(dlg, "btnEquipment", Sub(equipment)
                                                                UI.Click(equipment, "btnAddEditVehicleEquipment", Sub(add)
                                                                                                                      ' Zip pairs each control name with its value, so the
                                                                                                                      ' loop fills all six fields.
                                                                                                                      For Each field In {"txtTagNumber", "txtEquipmentYear", "cmbMake", "cmbModel", "txtEIN", "txtEquipmentName"}.Zip({"T1", "2001", "Kubota", "L200", "E1", "Tractor"}, Function(f, v) {f, v})
                                                                                                                          UI.SetText(add, field(0), field(1))
                                                                                                                      Next
                                                                                                                      UI.Click(add, "btnAdd")
                                                                                                                      add.Close()
                                                                                                                  End Sub)
                                                                ' Read after the add dialog closes, so the equipment
                                                                ' combo must refresh itself to include the new item.
                                                                listed = UI.Ctl(Of ComboBox)(equipment, "cmbVehicle").Items.Cast(Of Object)().Select(Function(o) o.ToString()).ToArray()
                                                                equipment.Close()
                                                            End Sub))
        Assert.Equal({"Tractor"}, listed)
        ' CustomerID 1 is the picked customer. EquipType 10 matches the fourth argument that
        ' OpenMain passes to frmMain.
        Assert.Equal({"1|10"}, Rows(cs, "select CustomerID, EquipType from EquipmentMain"))
        frm.Close()
    End Sub

End Class
