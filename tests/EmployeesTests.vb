Imports Xunit

''' <summary>
''' 019 Employees: the employee list as 005's Techs button opens it (New frmMain(cs, "se", login)), with its
''' editors, departments and service exclusions.
''' </summary>
Public Class EmployeesTests

    Private Shared Function Rows(ByVal cs As String, ByVal sql As String) As DataRow()
        ' Returns the DataRows themselves, so checks can read columns by name or index with their
        ' stored types.
        Return New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows.Cast(Of DataRow)().ToArray()
    End Function

    Private Shared Function Listed(ByVal list As Form) As String()
        ' Reads the name from cell index 1 and skips the grid's blank new-row line.
        Return UI.Ctl(Of DataGridView)(list, "DataGridView1").Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    ''' <summary>A click on the grid's first row, as the user picks an employee.</summary>
    Private Shared Sub PickFirstRow(ByVal list As Form)
        Dim grid = UI.Ctl(Of DataGridView)(list, "DataGridView1")
        ' Column 1 of row 0, through ClickCell, so the list's own click handling records the pick.
        UI.ClickCell(grid, 1, 0)
    End Sub

    ''' <summary>An employee saved as frmMod saves one.</summary>
    Private Shared Function NewEmployee(ByVal cs As String, ByVal first As String, ByVal last As String) As Integer
        ' GetMainID adds a placeholder row and returns its new ID. WriteData then overwrites that
        ' row with real values.
        Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("EmployeesMain", "FullName", "seed")
        ' Commissions 12.5 and 7 are what the edit test expects to see and keep. The login is the
        ' lower-cased first name.
        Call New renveNix.DBGetSetEmployees(cs).WriteData(id, first, last, "", "", "", "", "555-0101", "", "", True, "pw", LCase(first), 12.5, 7)
        Return id
    End Function

    <Fact>
    Public Sub AddedEmployeeIsListedAndItsLoginIsTheOneTheLaunchersCheck()
        Dim cs = TestDb.NewDatabase()
        ' Opened with three arguments, as the Techs button does, unlike the five-argument customer
        ' list.
        Dim list As New Employees.frmMain(cs, "se", "admin")
        UI.Open(list)
        UI.Click(list, "btnAdd", Sub(editor)
                                     UI.SetText(editor, "txtFirstName", "Jane")
                                     UI.SetText(editor, "txtLastName", "Doe")
                                     UI.SetText(editor, "txtServiceCommission", "12.5")
                                     UI.SetText(editor, "txtLoginID", "jdoe")
                                     UI.SetText(editor, "txtPassword", "secret1")
                                     UI.Click(editor, "btnSaveAndClose")
                                 End Sub)
        Assert.Equal({"Jane Doe"}, Listed(list))
        list.Close()
        ' The query of 005's and 024's login screens (frmToolsLogin), and the appointment book's row.
        Dim login = Rows(cs, "select ID, FirstName, LastName, LoginID, TechPassword from EmployeesMain where LoginID='jdoe'").Single()
        ' The password must be stored as typed, because the login screens compare it against this
        ' column.
        Assert.Equal("secret1", login("TechPassword"))
        ' The commission typed as "12.5" must be stored as the number 12.5.
        Assert.Equal(12.5, CDbl(Rows(cs, "select ServiceCommission from EmployeesMain").Single()(0)))
        ' Saving an employee also adds exactly one AppointmentProviders row. It carries the full
        ' name, and its ReferenceID is the employee's ID.
        Dim provider = Rows(cs, "select ProviderName, ReferenceID from AppointmentProviders").Single()
        Assert.Equal("Jane Doe", provider("ProviderName"))
        Assert.Equal(CInt(login("ID")), CInt(provider("ReferenceID")))
    End Sub

    <Fact>
    Public Sub EditShowsTheSavedCommissionsAndKeepsThem()
        Dim cs = TestDb.NewDatabase()
        NewEmployee(cs, "Jane", "Doe")
        Dim list As New Employees.frmMain(cs, "se", "admin")
        UI.Open(list)
        PickFirstRow(list)
        UI.Click(list, "btnEdit", Sub(editor)
                                      ' The editor shows the stored 12.5 as the text "12.5".
                                      Assert.Equal("12.5", UI.Ctl(Of TextBox)(editor, "txtServiceCommission").Text)
                                      UI.SetText(editor, "txtHomePhone", "555-0199")
                                      UI.Click(editor, "btnSaveAndClose")
                                  End Sub)
        list.Close()
        ' Changing only the phone must leave both commissions at their seeded 12.5 and 7.
        Dim row = Rows(cs, "select HomePhone, ServiceCommission, ProductCommission from EmployeesMain").Single()
        Assert.Equal("555-0199", row("HomePhone"))
        Assert.Equal(12.5, CDbl(row("ServiceCommission")))
        Assert.Equal(7.0, CDbl(row("ProductCommission")))
    End Sub

    <Fact>
    Public Sub FindListsTheMatchesAndDeleteRemovesThePickedEmployee()
        Dim cs = TestDb.NewDatabase()
        NewEmployee(cs, "Jane", "Doe")
        NewEmployee(cs, "Bob", "Smith")
        Dim list As New Employees.frmMain(cs, "se", "admin")
        UI.Open(list)
        ' A lower-case part of the surname is enough to match.
        UI.SetText(list, "cmbFind", "smi")
        UI.Click(list, "btnFind")
        Assert.Equal({"Bob Smith"}, Listed(list))
        PickFirstRow(list)
        UI.Click(list, "btnDelete")
        ' After the delete, the list shows the remaining employee, so it reloads in full rather
        ' than keeping the narrowed find.
        Assert.Equal({"Jane Doe"}, Listed(list))
        list.Close()
        Assert.Equal({"Jane Doe"}, Rows(cs, "select FullName from EmployeesMain").Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub AddAndDeleteFollowTheLoginsEmployeesModifyRight()
        Dim cs = TestDb.NewDatabase()
        ' GetMainID only makes a placeholder row. WriteTextSetting then writes "bob" into its
        ' LoginID, so the row belongs to that login.
        Call New renveNix.DBGetSetCommon(cs).GetMainID("SecuritySettings", "LoginID", "bob")
        Call New renveNix.DBGetSetCommon(cs).WriteTextSetting("SecuritySettings", "LoginID", "bob")
        Dim list As New Employees.frmMain(cs, "se", "bob")
        UI.Open(list)
        ' The row has no EmployeesModify right, so Add starts disabled.
        Assert.False(UI.Ctl(Of Button)(list, "btnAdd").Enabled)
        list.Close()
        ' The update sets the right on every SecuritySettings row, which here is only bob's. The
        ' list is then reopened so it reads the right anew.
        Call New renveNix.RunSql(cs).RunQuery("Update SecuritySettings SET EmployeesModify=True", "EmployeesTests")
        list = New Employees.frmMain(cs, "se", "bob")
        UI.Open(list)
        Assert.True(UI.Ctl(Of Button)(list, "btnAdd").Enabled)
        Assert.True(UI.Ctl(Of Button)(list, "btnDelete").Enabled)
        list.Close()
    End Sub

    <Fact>
    Public Sub PunchClockEmployeeIsSavedWithANewDepartment()
        Dim cs = TestDb.NewDatabase()
        ' The "pc" edition's editor has a department box and a PIN.
        Dim list As New Employees.frmMain(cs, "pc", "admin")
        UI.Open(list)
        UI.Click(list, "btnAdd", Sub(editor)
                                     UI.SetText(editor, "txtFirstName", "Ann")
                                     UI.SetText(editor, "txtLastName", "Lee")
                                     ' The department does not exist yet. Saving asks whether to
                                     ' add it, and UI's answer lets it be created.
                                     UI.SetText(editor, "cmbDepartment", "Payroll")
                                     UI.SetText(editor, "txtPIN", "1234")
                                     UI.Click(editor, "btnSaveAndClose")
                                 End Sub)
        list.Close()
        ' Contains rather than Equal, so other messages during the save do not matter.
        Assert.Contains("Add Department 'Payroll'?", UI.Messages)
        Dim row = Rows(cs, "select FullName, Department, PIN from EmployeesMain").Single()
        ' ItemArray follows the select's column order: name, department, PIN.
        Assert.Equal({"Ann Lee", "Payroll", "1234"}, row.ItemArray)
        Assert.Equal({"Payroll"}, Rows(cs, "select DepartmentName from DepartmentsMain").Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub DepartmentsAreAddedEditedFoundAndDeleted()
        Dim cs = TestDb.NewDatabase()
        Dim list As New Employees.frmMain(cs, "se", "admin")
        UI.Open(list)
        UI.Click(list, "btnDepartments", Sub(departments)
                                             Dim names = UI.Ctl(Of ListBox)(departments, "ListBox1")
                                             ' Each name gets its own editor opened from Add.
                                             ' "Stylists" is added first but must sit at index 1,
                                             ' so the list orders by name, not by insertion.
                                             For Each name In {"Stylists", "Front Desk"}
                                                 UI.Click(departments, "btnAdd", Sub(editor)
                                                                                     UI.SetText(editor, "txtDepartmentName", name)
                                                                                     UI.Click(editor, "btnSaveAndClose")
                                                                                 End Sub)
                                             Next
                                             names.SelectedIndex = 1
                                             UI.Click(departments, "btnEdit", Sub(editor)
                                                                                  Assert.Equal("Stylists", UI.Ctl(Of TextBox)(editor, "txtDepartmentName").Text)
                                                                                  UI.SetText(editor, "txtDepartmentName", "Hair Stylists")
                                                                                  UI.Click(editor, "btnSaveAndClose")
                                                                              End Sub)
                                             ' Find narrows the list to the one name containing
                                             ' "desk", regardless of case.
                                             UI.SetText(departments, "cmbFind", "desk")
                                             UI.Click(departments, "btnFind")
                                             Assert.Equal({"Front Desk"}, names.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
                                             ' Index 0 is the only entry left after Find. After
                                             ' the delete the list shows the renamed department,
                                             ' so it reloads in full.
                                             names.SelectedIndex = 0
                                             UI.Click(departments, "btnDelete")
                                             Assert.Equal({"Hair Stylists"}, names.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
                                             UI.Click(departments, "btnClose")
                                         End Sub)
        list.Close()
        Assert.Equal({"Hair Stylists"}, Rows(cs, "select DepartmentName from DepartmentsMain").Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub ServiceExclusionsAreChosenFromTheServicesAndRemoved()
        Dim cs = TestDb.NewDatabase("ss")
        Dim employeeID = NewEmployee(cs, "Jane", "Doe")
        ' Shampoo, written with 5, must not be offered. The other three come in the order asserted
        ' below, which is not alphabetical.
        For Each item In {(10, "Haircut"), (10, "Color"), (45, "Bridal Package"), (5, "Shampoo")}
            Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ItemsMain", "ItemName", "seed")
            Call New renveNix.DBGetSetItems(cs).WriteLaborItem(item.Item1, id, "", "", "", item.Item2, 0, 0, False, False, 0, 0, "")
        Next
        Dim list As New Employees.frmMain(cs, "ss", "admin")
        UI.Open(list)
        PickFirstRow(list)
        UI.Click(list, "btnEdit", Sub(editor) UI.Click(editor, "btnServiceExclusions", Sub(exclusions)
            Dim listed = UI.Ctl(Of ListBox)(exclusions, "ListBox1")
            UI.Click(exclusions, "btnAdd", Sub(chooser)
                                               Dim services = UI.Ctl(Of CheckedListBox)(chooser, "CheckedListBox1")
                                               Assert.Equal({"Color", "Haircut", "Bridal Package"}, services.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
                                               ' Ticks Color (0) and Bridal Package (2) in one
                                               ' chooser visit.
                                               services.SetItemChecked(0, True)
                                               services.SetItemChecked(2, True)
                                               UI.Click(chooser, "btnAdd")
                                           End Sub)
            ' The exclusion list orders by name, so Bridal Package comes first.
            Assert.Equal({"Bridal Package", "Color"}, listed.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
            listed.SelectedIndex = 0
            ' Index 0, Bridal Package, is removed, leaving Color.
            UI.Click(exclusions, "btnDelete")
            Assert.Equal({"Color"}, listed.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
            UI.Click(exclusions, "btnClose")
            UI.Click(editor, "btnClose")
        End Sub))
        list.Close()
        ' Exactly one exclusion remains, for this employee. Its ServiceID must resolve to Color.
        Dim kept = Rows(cs, "select EmployeeID, ServiceID from EmployeesServiceExclusions").Single()
        Assert.Equal(employeeID, CInt(kept("EmployeeID")))
        Assert.Equal("Color", Rows(cs, "select ItemName from ItemsMain where ID=" & CInt(kept("ServiceID"))).Single()(0))
    End Sub

    <Fact>
    Public Sub ServiceExclusionIsTheTickedServiceAndASecondDeleteWantsAPick()
        Dim cs = TestDb.NewDatabase("ss")
        NewEmployee(cs, "Jane", "Doe")
        Dim ids As New List(Of Integer)
        ' Two services share the name Haircut, one written with 10 and one with 5. The IDs are
        ' kept to tell them apart.
        For Each item In {(10, "Color"), (10, "Haircut"), (5, "Haircut")}
            Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ItemsMain", "ItemName", "seed")
            Call New renveNix.DBGetSetItems(cs).WriteLaborItem(item.Item1, id, "", "", "", item.Item2, 0, 0, False, False, 0, 0, "")
            ids.Add(id)
        Next
        Dim added, kept As String()
        Dim list As New Employees.frmMain(cs, "ss", "admin")
        UI.Open(list)
        PickFirstRow(list)
        UI.Click(list, "btnEdit", Sub(editor) UI.Click(editor, "btnServiceExclusions", Sub(exclusions)
            Dim listed = UI.Ctl(Of ListBox)(exclusions, "ListBox1")
            ' Two chooser visits, ticking index 0 and then index 1. The second visit must still
            ' offer Color at index 0, or index 1 would not be the type-10 Haircut.
            For Each index In {0, 1}
                UI.Click(exclusions, "btnAdd", Sub(chooser)
                                                   UI.Ctl(Of CheckedListBox)(chooser, "CheckedListBox1").SetItemChecked(index, True)
                                                   UI.Click(chooser, "btnAdd")
                                               End Sub)
            Next
            added = listed.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray()
            ' The first Delete removes the selected Color. The second comes with nothing picked
            ' and must remove nothing, leaving Haircut.
            listed.SelectedIndex = 0
            UI.Click(exclusions, "btnDelete")
            UI.Click(exclusions, "btnDelete")
            kept = listed.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray()
            UI.Click(exclusions, "btnClose")
            UI.Click(editor, "btnClose")
        End Sub))
        list.Close()
        Assert.Equal({"Color", "Haircut"}, added)
        Assert.Equal({"Haircut"}, kept)
        ' The stored ServiceID must be the ticked item's own ID, the Haircut written with 10, not
        ' the other service with the same name.
        Assert.Equal(ids(1), CInt(Rows(cs, "select ServiceID from EmployeesServiceExclusions").Single()(0)))
    End Sub

End Class
