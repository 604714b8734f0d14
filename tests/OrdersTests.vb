Imports System.Windows.Forms
Imports Xunit
Imports Orders

''' <summary>
''' 012 Orders: estimates and invoices, opened as 005 opens them: New frmMain(cs, "se", login, type, softwareType).
''' </summary>
Public Class OrdersTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh database. That is why the IDs the tests assert on (customer 1,
    ''' equipment 1, order 1) are the first IDs produced by the inserts below and by EditOrder.
    ''' </summary>
    Private ReadOnly cs As String = TestDb.NewDatabase()

    Public Sub New()
        ' UI's recorded messages and answer are reset for each test. Assertions then see only what
        ' this test showed, and no answer is left over from an earlier test.
        UI.Messages.Clear()
        UI.Answer = ""
        ' One customer with one piece of equipment, a part in stock at two locations, a labor rate and a 10% tax.
        Sql("insert into CustomersMain (FirstName, LastName, FullName, SortName, Street, City, State, PostalCode, HomePhone, ContactPhone) values ('Ann', 'Lee', 'Ann Lee', 'Lee Ann', '1 Main', 'Town', 'CA', '90001', '555-0100', '555-0100')")
        ' Equipment 1 belongs to customer 1 and is named Red Mower, the name the equipment tests
        ' pick from the list.
        Sql("insert into EquipmentMain (CustomerID, EquipmentName, TagNumber, EIN, EquipmentYear, Make, Model, RegistrationDate, TransactionDate, InspectionDate, EmissionsDate, InsuranceDate, CustomDate) " &
            "values (1, 'Red Mower', 'T1', 'E1', '2019', 'Toro', 'Z1', #1/1/1900#, #1/1/1900#, #1/1/1900#, #1/1/1900#, #1/1/1900#, #1/1/1900#)")
        ' The part is priced 10 and its Tax1 of -1 makes it taxed at Tax1Rate. It has 5 in stock
        ' at location 1 and 3 at location 2; the stock tests count up and down from these numbers.
        Sql("insert into ItemsMain (ItemType, ItemCode, ItemName, Markup1Price, Markup2Price, Markup3Price, Markup4Price, Markup5Price, Cost, Price, Tax1, Tax2, " &
            "Loc1QtyOnHand, Loc2QtyOnHand, Loc3QtyOnHand, Loc4QtyOnHand, Loc5QtyOnHand, Loc6QtyOnHand, Loc7QtyOnHand, Loc8QtyOnHand, Loc9QtyOnHand, Loc10QtyOnHand) " &
            "values (5, 'P1', 'Oil Filter', 10, 8, 0, 0, 0, 4, 10, -1, 0, 5, 3, 0, 0, 0, 0, 0, 0, 0, 0)")
        ' Tax1Rate 0.1 is the 10% behind every tax figure below. The rate of 80 per hour is what
        ' labor lines are priced at.
        Sql("update SettingsMain set Tax1Rate=0.1, Markup1Name='Retail', Markup2Name='Trade', LaborRate1Name='Shop', LaborRate1PerHourAmt=80")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms changes as forms close, so it is copied to a list first. Closing every form
        ' keeps a dialog left open by a failed test from reaching the next test.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
    End Sub

    Private Sub Sql(ByVal text As String)
        Call New renveNix.RunSql(cs).RunQuery(text, "OrdersTests")
    End Sub

    Private Function Value(ByVal text As String) As Object
        ' Returns the first column of the first row, so the query must return at least one row.
        Return New renveNix.GetData(cs).ReadData(text).Tables(0).Rows(0)(0)
    End Function

    ''' <summary>The rows the query returns, each as its values joined by "|", joined by " ".</summary>
    Private Function Rows(ByVal text As String) As String
        ' Each value uses its default text form. Numbers appear as stored (1.5, 120) and bit
        ' columns appear as True or False.
        Return String.Join(" ", New renveNix.GetData(cs).ReadData(text).Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
    End Function

    Private Function Main(ByVal orderType As Integer) As frmMain
        ' The order type decides what the list shows: 5 lists estimates and 10 lists invoices, as
        ' ListsEstimatesAndOpenOrClosedInvoices checks.
        Dim frm As New frmMain(cs, "se", "admin", orderType, 5)
        UI.Open(frm)
        Return frm
    End Function

    ''' <summary>Clicks a grid's row, as the user does.</summary>
    Private Shared Sub ClickRow(ByVal grid As DataGridView, ByVal row As Integer)
        ' A user can only click a column that is shown, so the first visible column is used rather
        ' than column 0, which may be hidden.
        Dim column As Integer = grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index
        UI.ClickCell(grid, column, row)
    End Sub

    ''' <summary>
    ''' Leaving a box runs its LostFocus handler, as when the user tabs on; what that opens is answered in turn.
    ''' </summary>
    Private Shared Sub Leave(ByVal box As Control)
        ' OnLostFocus is protected, so it is reached through reflection. Running it inside UI.Run
        ' lets any dialog it opens be handled the same way as a click's dialogs.
        UI.Run(Sub() GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty}), {})
    End Sub

    ''' <summary>
    ''' An order (number 7) of Ann Lee's Red Mower, opened from the list with Edit: work gets the order editor,
    ''' which is closed after it.
    ''' </summary>
    Private Sub EditOrder(ByVal orderType As Integer, ByVal work As Action(Of Form))
        ' The order is inserted before the list opens, so it becomes the list's first row. In a
        ' fresh database it gets ID 1, which is the OrderID that other tests use when they insert
        ' line items and deposits directly.
        Sql("insert into OrdersMain (CreationDateTime, OrderNumber, OrderType, CustomerID, EquipmentID, EquipmentRuntimeCurrent, Closed) values (#12/14/2026#, 7, " & orderType & ", 1, 1, 0, 0)")
        Dim list As frmMain = Main(orderType)
        ' A row must be selected before Edit has an order to open.
        ClickRow(UI.Ctl(Of DataGridView)(list, "DataGridView1"), 0)
        UI.Click(list, "btnEdit", Sub(order)
                                      Try
                                          ' Finally closes the editor even when work throws. A
                                          ' failing assertion then ends the modal dialog instead
                                          ' of leaving the test waiting on it.
                                          work(order)
                                      Finally
                                          order.Close()
                                      End Try
                                  End Sub)
    End Sub

    ''' <summary>The line items of the order being edited, with the given kind of item chosen.</summary>
    Private Shared Sub LineItems(ByVal order As Form, ByVal kind As String, ByVal work As Action(Of Form))
        UI.Click(order, "btnLineItems", Sub(items)
                                            Try
                                                ' The radio button picks the kind of line item
                                                ' before work fills in the fields for that kind.
                                                UI.Ctl(Of RadioButton)(items, kind).Checked = True
                                                work(items)
                                            Finally
                                                items.Close()
                                            End Try
                                        End Sub)
    End Sub

    <Fact>
    Public Sub ListsEstimatesAndOpenOrClosedInvoices()
        ' Three orders are set up: estimate 7, open invoice 8 and closed invoice 9. Closed -1
        ' marks the closed one, the same value a paid invoice gets.
        Sql("insert into OrdersMain (OrderNumber, OrderType, CustomerID, EquipmentID, Closed) values (7, 5, 1, 1, 0)")
        Sql("insert into OrdersMain (OrderNumber, OrderType, CustomerID, EquipmentID, Closed) values (8, 10, 1, 1, 0)")
        Sql("insert into OrdersMain (OrderNumber, OrderType, CustomerID, EquipmentID, Closed) values (9, 10, 1, 1, -1)")
        Dim grid As DataGridView = UI.Ctl(Of DataGridView)(Main(5), "DataGridView1")
        ' Column 1 of the grid holds the order number.
        Assert.Equal(7, CInt(grid(1, 0).Value))
        Dim invoices As frmMain = Main(10)
        grid = UI.Ctl(Of DataGridView)(invoices, "DataGridView1")
        Assert.Equal(8, CInt(grid(1, 0).Value))
        ' Switching to closed invoices reloads the same grid object, so its first row becomes
        ' invoice 9.
        UI.Ctl(Of RadioButton)(invoices, "radClosedInvoices").Checked = True
        Assert.Equal(9, CInt(grid(1, 0).Value))
        Assert.Empty(UI.Messages)
    End Sub

    <Fact>
    Public Sub AddsAnEstimateForAFoundCustomer()
        Dim title As String = ""
        UI.Click(Main(5), "btnAdd",
                 Sub(find)
                     ' Index 0 is the only customer in the find list; selecting them goes straight
                     ' to their only equipment.
                     UI.Ctl(Of ComboBox)(find, "cmbFind").SelectedIndex = 0
                     UI.Ctl(Of Button)(find, "btnSelectCustomer").PerformClick()
                 End Sub,
                 Sub(order)
                     title = order.Text
                     order.Close()
                 End Sub)
        ' This is the first order in the database, so the new estimate takes number 1, and the
        ' editor's title shows it.
        Assert.Equal("Estimate 1", title)
        ' The estimate is saved with customer 1, equipment 1 and empty notes.
        Assert.Equal(1, CInt(Value("select count(*) from OrdersMain where CustomerID=1 and EquipmentID=1 and OrderType=5 and OrderNumber=1 and Notes=''")))
        Assert.Empty(UI.Messages)
    End Sub

    <Fact>
    Public Sub FindingACustomerThatIsNotThereIsRefused()
        ' "No" answers the question asked after the failed find, so no customer or order is made.
        UI.Answer = "No"
        UI.Click(Main(5), "btnAdd", Sub(find)
                                        UI.Ctl(Of RadioButton)(find, "radFindByLicensePlate").Checked = True
                                        ' No equipment has this tag number, so finding by license
                                        ' plate fails with "Invalid Vehicle.".
                                        UI.SetText(find, "cmbFind", "NOPE")
                                        UI.Click(find, "btnSelectCustomer")
                                        find.Close()
                                    End Sub)
        Assert.Equal({"Invalid Vehicle."}, UI.Messages)
        Assert.Equal(0, CInt(Value("select count(*) from OrdersMain")))
    End Sub

    <Fact>
    Public Sub AddsAnEstimateForATypedLicensePlate()
        UI.Click(Main(5), "btnAdd",
                 Sub(find)
                     UI.Ctl(Of RadioButton)(find, "radFindByLicensePlate").Checked = True
                     Dim combo As ComboBox = UI.Ctl(Of ComboBox)(find, "cmbFind")
                     ' Typed into the combo's edit box, as a user does, without picking from its list.
                     DirectCast(GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(combo), TextBox).Text = "T1"
                     UI.Ctl(Of Button)(find, "btnSelectCustomer").PerformClick()
                 End Sub,
                 Sub(order) order.Close())
        ' Tag T1 is the only equipment, so the new order gets customer 1 and equipment 1.
        Assert.Equal("1|1", Rows("select CustomerID, EquipmentID from OrdersMain"))
        Assert.Empty(UI.Messages)
    End Sub

    <Fact>
    Public Sub AddsAnInvoiceForANewCustomerWithNewEquipment()
        ' Invoice 7, which has no equipment, was the last order opened.
        Sql("insert into OrdersMain (CreationDateTime, OrderNumber, OrderType, CustomerID, EquipmentID, Closed) values (#12/14/2026#, 7, 10, 1, 0, 0)")
        ' intOrderID is a shared field of frmMain. Setting it to 1 makes invoice 7 count as the
        ' last order opened, and the final assertion checks that the new equipment is not put on
        ' that order.
        frmMain.intOrderID = 1
        UI.Click(Main(10), "btnAdd",
                 Sub(find)
                     UI.SetText(find, "cmbFind", "John Smith")
                     ' Leaving the combo with an unknown name asks whether to add a new customer;
                     ' the quick add form follows.
                     Leave(UI.Ctl(Of ComboBox)(find, "cmbFind"))
                 End Sub,
                 Sub(quickAdd)
                     UI.SetText(quickAdd, "txtTagNumber", "T2")
                     UI.SetText(quickAdd, "txtYear", "2020")
                     UI.SetText(quickAdd, "cmbMake", "Honda")
                     UI.SetText(quickAdd, "cmbModel", "HRX")
                     ' Saving creates customer 2, their equipment and a new invoice for that
                     ' equipment.
                     UI.Ctl(Of Button)(quickAdd, "btnSaveAndClose").PerformClick()
                 End Sub)
        Assert.Equal("John Smith does not exist.  Add as a new customer?", UI.Messages.Single())
        ' The equipment name is built from year, make and model: "2020" + "Honda" + "HRX" gives
        ' 2020 Honda HRX.
        Assert.Equal(2, CInt(Value("select CustomerID from EquipmentMain where TagNumber='T2' and EquipmentName='2020 Honda HRX'")))
        ' The new make and model pair is stored exactly once in the makes and models list.
        Assert.Equal(1, CInt(Value("select count(*) from EquipmentMakesModels where Make='Honda' and Model='HRX'")))
        Assert.Equal(1, CInt(Value("select count(*) from OrdersMain o inner join EquipmentMain e on o.EquipmentID=e.ID where o.CustomerID=2 and e.TagNumber='T2' and o.OrderType=10")))
        ' Order 1, the last order opened, keeps equipment 0.
        Assert.Equal(0, CInt(Value("select EquipmentID from OrdersMain where ID=1")))
    End Sub

    <Fact>
    Public Sub QuickAddWithNoCustomerSaysSoAndStaysOpen()
        ' As Scheduling's frmEdit opens it, with no customer chosen in this part's frmMain.
        Main(10)
        ' CustomerID is shared by frmMain. Zeroing it after the list opens leaves the quick add
        ' form with no customer to attach equipment to.
        frmMain.CustomerID = 0
        Dim stayedOpen As Boolean
        UI.Run(Sub() Call New frmEquipmentQuickAdd().ShowDialog(),
               {Sub(quickAdd)
                    UI.SetText(quickAdd, "txtTagNumber", "T2")
                    UI.SetText(quickAdd, "txtYear", "2020")
                    UI.SetText(quickAdd, "cmbMake", "Honda")
                    UI.SetText(quickAdd, "cmbModel", "HRX")
                    UI.Click(quickAdd, "btnSaveAndClose")
                    ' Visible is read before closing, to show that the refused save left the form
                    ' open.
                    stayedOpen = quickAdd.Visible
                    quickAdd.Close()
                End Sub})
        Assert.Equal({"Invalid Customer."}, UI.Messages)
        Assert.True(stayedOpen)
        ' The refused save wrote no equipment.
        Assert.Equal(0, CInt(Value("select count(*) from EquipmentMain where TagNumber='T2'")))
    End Sub

    <Fact>
    Public Sub EditsAnOrder()
        Dim shown As String = ""
        ' Only the first line of the customer label is kept, which holds the customer's name.
        EditOrder(10, Sub(order) shown = order.Text & "|" & UI.Ctl(Of Label)(order, "lblCustomerInfo").Text.Split(CChar(vbLf))(0).Trim() & "|" & UI.Ctl(Of ComboBox)(order, "cmbEquipment").Text)
        Assert.Equal("Invoice 7|Ann Lee|Red Mower", shown)
        Assert.Empty(UI.Messages)
    End Sub

    <Fact>
    Public Sub EditsTheOrdersCustomer()
        Dim shown As String = ""
        EditOrder(5, Sub(order)
                         UI.Click(order, "btnCustomer", Sub(customer)
                                                            UI.SetText(customer, "txtStreet", "2 Oak")
                                                            UI.Ctl(Of Button)(customer, "btnSaveAndClose").PerformClick()
                                                        End Sub)
                         ' The label is read after the customer dialog closes, to show it was
                         ' refreshed with the saved street.
                         shown = UI.Ctl(Of Label)(order, "lblCustomerInfo").Text
                     End Sub)
        Assert.Equal("2 Oak", Value("select Street from CustomersMain where ID=1"))
        Assert.Contains("2 Oak", shown)
    End Sub

    <Fact>
    Public Sub KeepsAContactPhoneThatIsNoneOfTheCustomersPhones()
        ' 555-0199 matches neither the home phone nor any other phone set at setup.
        Sql("update CustomersMain set ContactPhone='555-0199' where ID=1")
        ' The customer form is saved unchanged, so any rewrite of the contact phone would show up
        ' in the assertion.
        EditOrder(5, Sub(order) UI.Click(order, "btnCustomer", Sub(customer) UI.Ctl(Of Button)(customer, "btnSaveAndClose").PerformClick()))
        Assert.Equal("555-0199", Value("select ContactPhone from CustomersMain where ID=1"))
    End Sub

    <Fact>
    Public Sub AddsEditsAndDeletesTheCustomersEquipment()
        EditOrder(5, Sub(order)
                         UI.Click(order, "btnEquipment", Sub(equipment)
                                                             UI.SetText(equipment, "txtTagNumber", "T9")
                                                             UI.SetText(equipment, "txtEquipmentYear", "2021")
                                                             UI.SetText(equipment, "cmbMake", "Honda")
                                                             UI.SetText(equipment, "cmbModel", "HRX")
                                                             UI.SetText(equipment, "txtEIN", "E9")
                                                             UI.SetText(equipment, "txtEquipmentName", "Blue Mower")
                                                             ' Add creates a second equipment item for customer 1
                                                             ' from these fields, named Blue Mower.
                                                             UI.Click(equipment, "btnAdd")
                                                             Dim list As ListBox = UI.Ctl(Of ListBox)(equipment, "ListBox1")
                                                             ' Selecting an item loads its fields, so the color
                                                             ' set next is saved to Red Mower by Update.
                                                             list.SelectedIndex = list.FindStringExact("Red Mower")
                                                             UI.SetText(equipment, "txtColor", "Red")
                                                             UI.Click(equipment, "btnUpdate")
                                                             list.SelectedIndex = list.FindStringExact("Blue Mower")
                                                             ' Delete asks "Delete?", the only message the test
                                                             ' expects. Blue Mower is on no order, so it is
                                                             ' removed.
                                                             UI.Click(equipment, "btnDelete")
                                                             equipment.Close()
                                                         End Sub)
                     End Sub)
        ' Only Red Mower is left, now with its color set to Red.
        Assert.Equal("Red Mower|Red", Rows("select EquipmentName, Color from EquipmentMain where CustomerID=1"))
        Assert.Equal(1, CInt(Value("select count(*) from EquipmentMain")))
        Assert.Equal({"Delete?"}, UI.Messages)
    End Sub

    <Fact>
    Public Sub KeepsEquipmentThatAnOpenOrderUses()
        EditOrder(5, Sub(order)
                         UI.Click(order, "btnEquipment", Sub(equipment)
                                                             Dim list As ListBox = UI.Ctl(Of ListBox)(equipment, "ListBox1")
                                                             list.SelectedIndex = list.FindStringExact("Red Mower")
                                                             ' Red Mower is the equipment of open order 7, so
                                                             ' this delete is refused.
                                                             UI.Click(equipment, "btnDelete")
                                                             equipment.Close()
                                                         End Sub)
                     End Sub)
        Assert.Equal(1, CInt(Value("select count(*) from EquipmentMain")))
        ' Two messages are expected: the delete question, then the refusal.
        Assert.Equal(2, UI.Messages.Count)
        Assert.StartsWith("Cannot Delete.", UI.Messages(1))
    End Sub

    <Fact>
    Public Sub AddsUpdatesAndDeletesAPartTakenFromStockByLocation()
        Dim added As String = "", updated As String = "", tax As String = ""
        EditOrder(10, Sub(order)
                          LineItems(order, "radParts", Sub(items)
                                                           ' Index 0 is the only part, P1, priced 10.
                                                           UI.Ctl(Of ComboBox)(items, "cmbDescription").SelectedIndex = 0
                                                           UI.Click(items, "btnGetQty", Sub(locations)
                                                                                            ' One from each location gives a quantity of 2.
                                                                                            UI.SetText(locations, "txtPartLoc1QtyAmt", "1")
                                                                                            UI.SetText(locations, "txtPartLoc2QtyAmt", "1")
                                                                                            UI.Click(locations, "btnClose")
                                                                                        End Sub)
                                                           ' Adding 2 at 10 gives a total of 20 and tax of 10%
                                                           ' of 20 = 2. Stock falls from 5|3 to 4|2.
                                                           UI.Click(items, "btnAddItem")
                                                           added = Rows("select ItemCode, TotalPrice, Tax1, Loc1PartQty, Loc2PartQty from OrdersItems") & " " & Rows("select Loc1QtyOnHand, Loc2QtyOnHand from ItemsMain")
                                                           ' Selecting the line loads it for update, so the
                                                           ' location quantities below replace the line's
                                                           ' quantities.
                                                           ClickRow(UI.Ctl(Of DataGridView)(items, "DataGridView1"), 0)
                                                           UI.Click(items, "btnGetQty", Sub(locations)
                                                                                            ' Location 1 becomes 3 while location 2 keeps 1, for
                                                                                            ' a quantity of 4.
                                                                                            UI.SetText(locations, "txtPartLoc1QtyAmt", "3")
                                                                                            UI.Click(locations, "btnClose")
                                                                                        End Sub)
                                                           ' Update gives 4 × 10 = 40 and tax 4. Location 1
                                                           ' gives up 2 more (4 → 2) and location 2 stays at 2,
                                                           ' so only the change in quantity is taken from
                                                           ' stock.
                                                           UI.Click(items, "btnUpdateItem")
                                                           updated = Rows("select TotalPrice, Tax1, Loc1PartQty, Loc2PartQty from OrdersItems") & " " & Rows("select Loc1QtyOnHand, Loc2QtyOnHand from ItemsMain")
                                                       End Sub)
                          ' The tax box is read after the line-items dialog closes and shows the
                          ' 4.00 from the update.
                          tax = UI.Ctl(Of TextBox)(order, "txtTax1").Text
                          LineItems(order, "radParts", Sub(items)
                                                           ClickRow(UI.Ctl(Of DataGridView)(items, "DataGridView1"), 0)
                                                           ' Deleting the line puts its 3 and 1 back in stock,
                                                           ' giving 5|3, and brings the order total to 0.
                                                           UI.Click(items, "btnDelete")
                                                       End Sub)
                      End Sub)
        Assert.Equal("P1|20|2|1|1 4|2", added)
        Assert.Equal("40|4|3|1 2|2", updated)
        Assert.Equal("4.00", tax)
        Assert.Equal(0, CInt(Value("select count(*) from OrdersItems")))
        Assert.Equal("5|3", Rows("select Loc1QtyOnHand, Loc2QtyOnHand from ItemsMain"))
        Assert.Equal(0, CDbl(Value("select TotalTotal from OrdersMain")))
    End Sub

    <Fact>
    Public Sub TakesAPartFromStockOnceWhenALaborItemHasItsCode()
        ' A labor item shares the part's code P1. Adding the part must still take it from stock
        ' only once.
        Sql("insert into ItemsMain (ItemType, ItemCode, ItemName, Price, Cost, Tax1, Tax2) values (10, 'P1', 'Fit filter', 20, 0, 0, 0)")
        EditOrder(10, Sub(order) LineItems(order, "radParts", Sub(items)
                                                                  UI.Ctl(Of ComboBox)(items, "cmbDescription").SelectedIndex = 0
                                                                  UI.Click(items, "btnGetQty", Sub(locations)
                                                                                                   UI.SetText(locations, "txtPartLoc1QtyAmt", "1")
                                                                                                   UI.Click(locations, "btnClose")
                                                                                               End Sub)
                                                                  UI.Click(items, "btnAddItem")
                                                              End Sub))
        ' One is taken from location 1 (5 → 4) and location 2 is untouched, counted only on the
        ' part's row.
        Assert.Equal("4|3", Rows("select Loc1QtyOnHand, Loc2QtyOnHand from ItemsMain where ItemType=5"))
    End Sub

    <Fact>
    Public Sub ClickingALinesContentLoadsItForUpdate()
        ' A line of 2 from location 1 and 1 from location 2 is put on order 1, the order EditOrder
        ' creates.
        Sql("insert into OrdersItems (ItemType, OrderID, ItemCode, ItemName, SinglePrice, TotalPrice, Loc1PartQty, Loc2PartQty) values (5, 1, 'P1', 'Oil Filter', 10, 30, 2, 1)")
        Dim shown As String = ""
        EditOrder(10, Sub(order) LineItems(order, "radParts", Sub(items)
                                                                   Dim grid As DataGridView = UI.Ctl(Of DataGridView)(items, "DataGridView1")
                                                                   ' OnCellContentClick is protected and reached
                                                                   ' through reflection. It raises CellContentClick for
                                                                   ' column 4 of row 0, as a click on that cell's
                                                                   ' content would.
                                                                   GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(4, 0)})
                                                                   shown = UI.Ctl(Of TextBox)(items, "txtItemCode").Text & "|" & UI.Ctl(Of TextBox)(items, "txtQty").Text & "|" & UI.Ctl(Of Button)(items, "btnUpdateItem").Enabled
                                                               End Sub))
        ' The quantity shown is the sum of the location quantities, 2 + 1 = 3, and Update becomes
        ' enabled.
        Assert.Equal("P1|3|True", shown)
    End Sub

    <Fact>
    Public Sub PricesLaborAtItsHoursTimesTheRateAndKeepsTheTechsComments()
        EditOrder(5, Sub(order)
                         LineItems(order, "radLabor", Sub(items)
                                                          UI.SetText(items, "cmbDescription", "Brake job")
                                                          UI.SetText(items, "txtItemCode", "L1")
                                                          UI.Ctl(Of ComboBox)(items, "cmbPartMarkup").SelectedIndex = 0
                                                          ' The hours list holds Single values. A Single
                                                          ' literal is needed because a boxed Double 1.5 does
                                                          ' not equal a boxed Single and would select nothing.
                                                          UI.Ctl(Of ComboBox)(items, "cmbLaborHrs").SelectedItem = 1.5F
                                                          ' Adding a labor line opens a comments dialog, and
                                                          ' its text is saved on the line.
                                                          UI.Click(items, "btnAddItem", Sub(comments)
                                                                                            UI.SetText(comments, "txtComments", "Check pads")
                                                                                            UI.Ctl(Of Button)(comments, "btnSaveAndClose").PerformClick()
                                                                                        End Sub)
                                                      End Sub)
                     End Sub)
        ' 1.5 hours × 80 per hour = 120. The single price stored is the hourly rate.
        Assert.Equal("10|1.5|80|120|Check pads", Rows("select ItemType, LaborHours, SinglePrice, TotalPrice, Comments from OrdersItems"))
        ' The order's labor total is this one line's 120.
        Assert.Equal(120, CDbl(Value("select TotalLabor from OrdersMain")))
    End Sub

    <Fact>
    Public Sub TakesALaborItemsStoredMinutesAsItsHours()
        ' 90: Est Labor Hours 1.5 as 022 stores it, in minutes.
        Sql("insert into ItemsMain (ItemType, ItemCode, ItemName, EstimatedLaborHours, Price, Cost, Tax1, Tax2) values (10, 'L1', 'Brake Job', 90, 0, 0, 0, 0)")
        Dim shown As String = ""
        EditOrder(10, Sub(order) LineItems(order, "radLabor", Sub(items)
                                                                  ' Choosing the labor item fills its hours from the
                                                                  ' stored 90 minutes: 90 / 60 = 1.5.
                                                                  UI.Ctl(Of ComboBox)(items, "cmbDescription").SelectedIndex = 0
                                                                  UI.Ctl(Of ComboBox)(items, "cmbPartMarkup").SelectedIndex = 0
                                                                  ' Read before adding: 1.5 hours at the 80 rate shows
                                                                  ' 120.00.
                                                                  shown = UI.Ctl(Of ComboBox)(items, "cmbLaborHrs").Text & "|" & UI.Ctl(Of TextBox)(items, "txtPrice").Text
                                                                  UI.Click(items, "btnAddItem")
                                                              End Sub))
        Assert.Equal("1.5|120.00", shown)
        Assert.Equal("1.5|120", Rows("select LaborHours, TotalPrice from OrdersItems"))
    End Sub

    <Fact>
    Public Sub AddsSubletsJobPacksMiscItemsAndFuelIntoTheOrdersTotals()
        ' A job pack priced at 99.
        Sql("insert into JobPacksMain (JobPackCode, JobPackName, Price, Tax1TaxableAmount, Tax2TaxableAmount, CostOfLabor, CostOfParts) values ('J1', 'Tune Up', 99, 0, 0, 30, 10)")
        Dim total As String = ""
        EditOrder(10, Sub(order)
                          ' Each array holds, in order: the kind's radio button, the description,
                          ' the code, the price and the quantity.
                          For Each line As String() In {New String() {"radSubletLabor", "Machine shop", "S1", "50", "1"}, New String() {"radMiscItems", "Rags", "M1", "3", "4"},
                                                        New String() {"radFuelAndOil", "Oil", "F1", "7", "2"}}
                              LineItems(order, line(0), Sub(items)
                                                            UI.SetText(items, "cmbDescription", line(1))
                                                            UI.SetText(items, "txtItemCode", line(2))
                                                            UI.SetText(items, "txtPrice", line(3))
                                                            UI.SetText(items, "txtQty", line(4))
                                                            UI.Click(items, "btnAddItem")
                                                        End Sub)
                          Next
                          LineItems(order, "radJobPacks", Sub(items)
                                                              UI.Ctl(Of ComboBox)(items, "cmbDescription").SelectedIndex = 0
                                                              UI.Click(items, "btnAddItem")
                                                          End Sub)
                          total = UI.Ctl(Of TextBox)(order, "txtTotal").Text
                      End Sub)
        ' Type, price and total per line: sublet (15) 50 × 1 = 50, misc (25) 3 × 4 = 12, fuel (30)
        ' a total of 7 equal to its price even with a quantity of 2, and job pack (20) 99.
        Assert.Equal("15|50|50 25|3|12 30|7|7 20|99|99", Rows("select ItemType, SinglePrice, TotalPrice from OrdersItems order by ID"))
        ' The order's totals per kind add to 50 + 99 + 12 + 7 = 168.
        Assert.Equal("50|99|12|7|168", Rows("select TotalSublets, TotalJobPacks, TotalMiscItems, TotalFuelOil, TotalTotal from OrdersMain"))
        Assert.Equal("168.00", total)
    End Sub

    <Fact>
    Public Sub ALineItemWithoutAQuantityIsRefused()
        EditOrder(5, Sub(order)
                         LineItems(order, "radMiscItems", Sub(items)
                                                              UI.SetText(items, "cmbDescription", "Rags")
                                                              UI.SetText(items, "txtItemCode", "M1")
                                                              ' A quantity of zero is refused with "Invalid Qty.".
                                                              UI.SetText(items, "txtQty", "0")
                                                              UI.Click(items, "btnAddItem")
                                                          End Sub)
                     End Sub)
        Assert.Equal({"Invalid Qty."}, UI.Messages)
        Assert.Equal(0, CInt(Value("select count(*) from OrdersItems")))
    End Sub

    <Fact>
    Public Sub ImportsTheLaborGuideNamedInTheSettings()
        ' A random name in the temp folder keeps this file from clashing with other files.
        Dim guide As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        ' One guide line of comma-separated fields, the last field being the code.
        IO.File.WriteAllText(guide, "Replace belt,2,1.5,1,90,75,60,1.5,75,Labor,BELT1" & vbCrLf)
        ' The settings name the guide file and the High choice that decides which of its values
        ' are used.
        Sql("update SettingsMain set ImportLaborFileLocation='" & guide & "', ImportLaborChoice='High'")
        EditOrder(5, Sub(order) LineItems(order, "radLabor", Sub(items) UI.Click(items, "btnImportLaborGuide")))
        ' The imported line is saved as labor with code BELT1, 1.5 hours and a total of 90.
        Assert.Equal("10|BELT1|Replace belt|1.5|90", Rows("select ItemType, ItemCode, ItemName, LaborHours, TotalPrice from OrdersItems"))
    End Sub

    <Fact>
    Public Sub TakesDeposits()
        Dim shown As String = ""
        EditOrder(10, Sub(order)
                          UI.Click(order, "btnDeposits", Sub(deposits)
                                                             UI.SetText(deposits, "txtAmount", "30")
                                                             UI.Ctl(Of Button)(deposits, "btnSaveAndClose").PerformClick()
                                                         End Sub)
                          shown = UI.Ctl(Of Label)(order, "lblDepositAmount").Text
                      End Sub)
        ' The deposit is stored against order 1, the edited order.
        Assert.Equal(30, CDbl(Value("select Amount from OrdersDeposits where OrderID=1")))
        ' The order editor's label shows the deposit with two decimals.
        Assert.Equal("Deposit: 30.00", shown)
    End Sub

    <Fact>
    Public Sub AddsTaxedFeesToTheOrder()
        EditOrder(10, Sub(order)
                          UI.Click(order, "btnFees", Sub(fees)
                                                         UI.SetText(fees, "txtAmount", "10")
                                                         ' Tax1 on a 10 fee is 10 × 10% = 1.
                                                         UI.Ctl(Of CheckBox)(fees, "chkTax1").Checked = True
                                                         UI.Click(fees, "btnAddd")
                                                         fees.Close()
                                                     End Sub)
                      End Sub)
        ' 10 fee + 1 tax = 11, with no other lines on the order.
        Assert.Equal("10|1|11", Rows("select TotalFees, TotalTax1, TotalTotal from OrdersMain"))
    End Sub

    <Fact>
    Public Sub KeepsTheOrdersNotes()
        EditOrder(5, Sub(order)
                         UI.Click(order, "btnNotes", Sub(notes)
                                                         UI.SetText(notes, "txtNotes", "Customer waits")
                                                         UI.Ctl(Of CheckBox)(notes, "chkPrintNotes").Checked = True
                                                         UI.Ctl(Of Button)(notes, "btnSaveAndClose").PerformClick()
                                                     End Sub)
                     End Sub)
        ' PrintNotes is stored as a bit and reads back as True.
        Assert.Equal("Customer waits|True", Rows("select Notes, PrintNotes from OrdersMain"))
    End Sub

    <Fact>
    Public Sub KeepsTheEquipmentInDueAndDoneDates()
        EditOrder(5, Sub(order)
                         UI.Click(order, "btnDates", Sub(dates)
                                                         UI.Ctl(Of DateTimePicker)(dates, "dtDueDate").Value = #12/20/2026 9:30:00 AM#
                                                         UI.Ctl(Of Button)(dates, "btnSaveAndClose").PerformClick()
                                                     End Sub)
                     End Sub)
        ' The due date is saved to the order with its time of day.
        Assert.Equal(#12/20/2026 9:30:00 AM#, CDate(Value("select EquipmentDueDate from OrdersMain")))
    End Sub

    <Fact>
    Public Sub RecordsTheCustomersAuthorizationOfALaborLine()
        ' A labor line with ID 1 on order 1, for the authorization to name.
        Sql("insert into OrdersItems (OrderID, ItemType, ItemCode, ItemName, LaborHours, SinglePrice, TotalPrice, Tax1, Tax2) values (1, 10, 'L1', 'Brake job', 1.5, 80, 120, 0, 0)")
        ' The employee gets ID 1 and is the only choice, index 0, in the employee list below.
        Sql("insert into EmployeesMain (FullName, LastName) values ('Bo Tech', 'Tech')")
        EditOrder(5, Sub(order)
                         UI.Click(order, "btnAuthorizations", Sub(authorizations)
                                                                  UI.Ctl(Of ComboBox)(authorizations, "cmbAuthorizedServiceDescription").SelectedIndex = 0
                                                                  UI.Ctl(Of ComboBox)(authorizations, "cmbApprovalMethod").SelectedIndex = 0
                                                                  UI.Ctl(Of ComboBox)(authorizations, "cmbEmployee").SelectedIndex = 0
                                                                  UI.SetText(authorizations, "txtApprovedBy", "Ann")
                                                                  UI.SetText(authorizations, "txtAuthorizedAmount", "120")
                                                                  UI.Click(authorizations, "btnAdd")
                                                                  authorizations.Close()
                                                              End Sub)
                     End Sub)
        ' Approval method index 0 is Telephone. OrdersItemsID points to the labor line, ID 1, and
        ' EmployeeID to the only employee.
        Assert.Equal("1|1|Brake job|120|Ann|Telephone|1", Rows("select OrderID, OrdersItemsID, AuthorizedServiceDescription, AuthorizedAmount, ApprovedBy, ApprovalMethod, EmployeeID from Authorizations"))
    End Sub

    <Fact>
    Public Sub AddsACommonSymptomToTheOrderAndShowsItsDetail()
        Dim detail As String = ""
        EditOrder(5, Sub(order)
                         UI.Click(order, "btnSymptoms", Sub(symptoms)
                                                            UI.SetText(symptoms, "txtSymptomName", "Noise")
                                                            UI.SetText(symptoms, "txtSymptomDetail", "Squeal when braking")
                                                            ' Add puts the symptom in the common symptoms list
                                                            ' offered on the order editor.
                                                            UI.Click(symptoms, "btnAdd")
                                                            UI.Ctl(Of Button)(symptoms, "btnClose").PerformClick()
                                                        End Sub)
                         ' Choosing it in the combo adds it to the order's symptom list, which is
                         ' then selected for its detail.
                         UI.Ctl(Of ComboBox)(order, "cmbCommonSymptoms").SelectedIndex = 0
                         UI.Ctl(Of ListBox)(order, "ListBox1").SelectedIndex = 0
                         UI.Click(order, "btnSymptomDetail", Sub(view)
                                                                 detail = UI.Ctl(Of TextBox)(view, "txtDetail").Text
                                                                 view.Close()
                                                             End Sub)
                     End Sub)
        Assert.Equal("Noise", Value("select Symptom from OrdersSymptoms where OrderID=1"))
        Assert.Equal("Squeal when braking", detail)
    End Sub

    ''' <summary>An invoice of 120.00 labor and 12.00 tax, less a 30.00 deposit: 102.00 due.</summary>
    Private Sub PayInvoice(ByVal tendered As String)
        ' Labor of 120 with 12 tax and a 30 deposit: 120 + 12 − 30 = 102 due.
        Sql("insert into OrdersItems (OrderID, ItemType, ItemCode, ItemName, LaborHours, SinglePrice, TotalPrice, Tax1, Tax2) values (1, 10, 'L1', 'Brake job', 1.5, 80, 120, 12, 0)")
        Sql("insert into OrdersDeposits (OrderID, Amount) values (1, 30)")
        Dim shown As String = ""
        EditOrder(10, Sub(order)
                          UI.Click(order, "btnPayInvoice", Sub(pay)
                                                               shown = UI.Ctl(Of TextBox)(pay, "txtAmountDue").Text
                                                               UI.SetText(pay, "txtAmountTendered", tendered)
                                                               UI.Click(pay, "btnProcessPayment")
                                                           End Sub)
                          ' After payment the editor shows the order as closed and line items can
                          ' no longer be opened.
                          shown &= "|" & UI.Ctl(Of Label)(order, "lblOrderStatus").Text & "|" & UI.Ctl(Of Button)(order, "btnLineItems").Enabled
                      End Sub)
        Assert.Equal("102.00|Closed Order|False", shown)
        Assert.Equal(-1, CInt(Value("select Closed from OrdersMain")))
        ' The sale row holds 120 + 12 tax = 132.
        Assert.Equal("120|12|132", Rows("select TotalAmount, TotalTax1, TotalAmountWithTax from SalesMain where OrderID=1"))
        ' Two transactions are recorded, in order: type 5 for the 120 amount and type 20 for the
        ' 12 tax.
        Assert.Equal("5|120 20|12", Rows("select TransactionType, Amount from TransactionsMain order by ID"))
    End Sub

    <Fact>
    Public Sub TakesAFullPaymentAndClosesTheInvoice()
        PayInvoice("102")
        ' The invoice is marked Paid, with the full 132 before the deposit.
        Assert.Equal("Paid|Ann Lee|132", Rows("select PaidText, CustomerName, TTLTotal from InvoicesMain where OrderID=1"))
        ' Nothing is left owed, so no receivable is written.
        Assert.Equal(0, CInt(Value("select count(*) from ReceivablesMain")))
        ' The paid invoice is listed under Closed Invoices and prints from there.
        Dim list As frmMain = Main(10)
        Dim grid As DataGridView = UI.Ctl(Of DataGridView)(list, "DataGridView1")
        UI.Ctl(Of RadioButton)(list, "radClosedInvoices").Checked = True
        ClickRow(grid, 0)
        Dim report As String = ""
        UI.Click(list, "btnPrint", Sub(shown)
                                       report = shown.Name
                                       shown.Close()
                                   End Sub)
        ' Invoice 7 is the row printed, and the report form is named EstimateInvoice.
        Assert.Equal("7|EstimateInvoice", grid(1, 0).Value & "|" & report)
        Assert.Equal("Paid|Ann Lee", Rows("select PaidText, CustomerName from rptInvoiceAllMain"))
        Assert.Empty(UI.Messages)
    End Sub

    <Fact>
    Public Sub TakesAPartialPaymentIntoReceivables()
        PayInvoice("50")
        ' Paying 50 of 102 writes a type 25 debit of 102 and a type 5 credit of 50, both with
        ' RefID 1.
        Assert.Equal("25|1|102|0 5|1|0|50", Rows("select TransactionType, RefID, DebitAmount, CreditAmount from ReceivablesMain order by ID"))
        ' A partial payment first asks to allow it, then asks whether to print.
        Assert.Equal({"Allow Partial Payment?" & vbCrLf, "Print Invoice?"}, UI.Messages)
    End Sub

    <Fact>
    Public Sub RecordsTheCashTakenLessTheChange()
        ' Of the 110 tendered, the cash recorded is the 102 due; the other 8 is change.
        PayInvoice("110")
        Assert.Equal("Cash|102|0|0", Rows("select PaymentType, CashAmount, CheckAmount, CreditCardAmount from SalesMain where OrderID=1"))
    End Sub

    <Fact>
    Public Sub NothingTenderedAsAPartialPaymentLeavesTheInvoiceOpen()
        Sql("insert into OrdersItems (OrderID, ItemType, ItemCode, ItemName, LaborHours, SinglePrice, TotalPrice, Tax1, Tax2) values (1, 10, 'L1', 'Brake job', 1.5, 80, 120, 12, 0)")
        EditOrder(10, Sub(order) UI.Click(order, "btnPayInvoice", Sub(pay)
                                                                      ' Nothing tendered counts as a partial payment of 0.
                                                                      UI.SetText(pay, "txtAmountTendered", "0")
                                                                      UI.Click(pay, "btnProcessPayment")
                                                                      pay.Close()
                                                                  End Sub))
        Assert.Equal(0, CInt(Value("select Closed from OrdersMain")))
        ' No sale and no invoice are written for it.
        Assert.Equal(0, CInt(Value("select (select count(*) from SalesMain) + (select count(*) from InvoicesMain)")))
    End Sub

    <Fact>
    Public Sub DeletesAnOrderAndReturnsItsStock()
        ' Estimate 7 without a Closed value.
        Sql("insert into OrdersMain (CreationDateTime, OrderNumber, OrderType, CustomerID, EquipmentID) values (#12/14/2026#, 7, 5, 1, 1)")
        ' The line took 1 from location 1 and 2 from location 2.
        Sql("insert into OrdersItems (OrderID, ItemType, ItemCode, ItemName, SinglePrice, TotalPrice, Loc1PartQty, Loc2PartQty, Loc3PartQty, Loc4PartQty, Loc5PartQty, Loc6PartQty, Loc7PartQty, Loc8PartQty, Loc9PartQty, Loc10PartQty) " &
            "values (1, 5, 'P1', 'Oil Filter', 10, 20, 1, 2, 0, 0, 0, 0, 0, 0, 0, 0)")
        Dim list As frmMain = Main(5)
        ClickRow(UI.Ctl(Of DataGridView)(list, "DataGridView1"), 0)
        UI.Click(list, "btnDelete")
        ' The order and its line are gone, and the stock is back: 5 + 1 = 6 and 3 + 2 = 5.
        Assert.Equal("0|0|6|5", Rows("select (select count(*) from OrdersMain), (select count(*) from OrdersItems), Loc1QtyOnHand, Loc2QtyOnHand from ItemsMain"))
    End Sub

    <Fact>
    Public Sub PrintsAnEstimate()
        Sql("insert into OrdersMain (CreationDateTime, OrderNumber, OrderType, CustomerID, EquipmentID, EquipmentRuntimeCurrent) values (#12/14/2026#, 7, 5, 1, 1, 0)")
        Dim list As frmMain = Main(5)
        ClickRow(UI.Ctl(Of DataGridView)(list, "DataGridView1"), 0)
        Dim report As String = ""
        UI.Click(list, "btnPrint", Sub(shown)
                                       report = shown.Name
                                       shown.Close()
                                   End Sub)
        ' The report form is named EstimateInvoice, the same form used for invoices.
        Assert.Equal("EstimateInvoice", report)
        ' Printing fills EstimatesMain with the customer's name and order number for order 1.
        Assert.Equal("Ann Lee|7", Rows("select CustomerName, OrderNumber from EstimatesMain where OrderID=1"))
        Assert.Empty(UI.Messages)
    End Sub

End Class
