Imports Xunit

''' <summary>
''' The supplier list and editor, opened as 022's Suppliers button opens them.
''' </summary>
Public Class SuppliersTests

    ''' <summary>
    ''' Reads every SuppliersMain row as an array, so a test can count rows with Single and read
    ''' columns by name.
    ''' </summary>
    Private Shared Function Rows(ByVal cs As String) As DataRow()
        Return New renveNix.GetData(cs).ReadData("select * from SuppliersMain").Tables(0).Rows.Cast(Of DataRow)().ToArray()
    End Function

    ''' <summary>
    ''' Returns the text of each ListBox1 item in list order, for comparison with the expected
    ''' company names.
    ''' </summary>
    Private Shared Function Listed(ByVal list As Form) As String()
        Return UI.Ctl(Of ListBox)(list, "ListBox1").Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray()
    End Function

    ''' <summary>
    ''' Seeds one supplier through the data classes without opening a form. WriteData fills the ID
    ''' that GetMainID returns with the given company name and city, plus fixed contact, address and
    ''' web fields.
    ''' </summary>
    Private Shared Sub AddSupplier(ByVal cs As String, ByVal companyName As String, ByVal city As String)
        Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("SuppliersMain", "CompanyName", "seed")
        Call New renveNix.DBGetSetSuppliers(cs).WriteData(id, companyName, "Ann", "Lee", "1 Main St", city, "IL", "62701", "555-0101", "", "ann@acme.test", "", "", "acme.test")
    End Sub

    <Fact>
    Public Sub AddNeedsACompanyNameThenSavesTheSupplierAndListsIt()
        Dim cs = TestDb.NewDatabase("ss")
        Dim list As New Suppliers.frmMain(cs, "ss", "admin")
        UI.Open(list)
        ' Clearing here means only messages raised by the add flow below are counted.
        UI.Messages.Clear()
        ' Inside the callback, the first save has every field blank and must be refused, leaving
        ' the editor visible. The second save has a company name filled in, so it saves and
        ' closes.
        UI.Click(list, "btnAdd", Sub(editor)
                                     UI.Click(editor, "btnSaveAndClose")
                                     Assert.True(editor.Visible)
                                     UI.SetText(editor, "txtCompanyName", "Acme Parts")
                                     UI.SetText(editor, "txtStreet", "12 Main St")
                                     UI.SetText(editor, "txtFirstName", "Ann")
                                     UI.SetText(editor, "txtPhone1", "555-0101")
                                     UI.SetText(editor, "txtEmail", "ann@acme.test")
                                     UI.SetText(editor, "txtWebsite", "acme.test")
                                     UI.Click(editor, "btnSaveAndClose")
                                 End Sub)
        ' Exactly one message is expected: the refusal of the blank save. The successful save adds
        ' none.
        Assert.Equal({"Invalid Company Name."}, UI.Messages)
        Dim row = Rows(cs).Single()
        ' The editor fields map onto columns with other names, for example txtStreet is stored as
        ' Address and txtFirstName as ContactFirstName. Single shows the refused save wrote no
        ' row.
        Assert.Equal({"Acme Parts", "12 Main St", "Ann", "555-0101", "ann@acme.test", "acme.test"},
                     {row("CompanyName"), row("Address"), row("ContactFirstName"), row("Phone1"), row("ContactEmail"), row("Website")})
        Assert.Equal({"Acme Parts"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub EditShowsTheSupplierAndSavesTheChange()
        Dim cs = TestDb.NewDatabase("ss")
        AddSupplier(cs, "Acme Parts", "Springfield")
        Dim list As New Suppliers.frmMain(cs, "ss", "admin")
        UI.Open(list)
        UI.Messages.Clear()
        ' The Edit button needs a selection first, and index 0 is the only seeded supplier.
        UI.Ctl(Of ListBox)(list, "ListBox1").SelectedIndex = 0
        UI.Click(list, "btnEdit", Sub(editor)
                                      ' The editor must open with the stored city and e-mail
                                      ' already loaded.
                                      Assert.Equal("Springfield", UI.Ctl(Of TextBox)(editor, "txtCity").Text)
                                      Assert.Equal("ann@acme.test", UI.Ctl(Of TextBox)(editor, "txtEmail").Text)
                                      UI.SetText(editor, "txtCity", "Peoria")
                                      UI.Click(editor, "btnSaveAndClose")
                                  End Sub)
        Assert.Empty(UI.Messages)
        ' Single shows the edit updated the existing row instead of adding one, and only the city
        ' changed.
        Assert.Equal({"Acme Parts", "Peoria", "Ann"}, Rows(cs).Select(Function(r) {r("CompanyName"), r("City"), r("ContactFirstName")}).Single())
        list.Close()
    End Sub

    <Fact>
    Public Sub FindListsOnlyTheMatchingSuppliers()
        Dim cs = TestDb.NewDatabase("ss")
        AddSupplier(cs, "Acme Parts", "Springfield")
        AddSupplier(cs, "Bolt Supply", "Dayton")
        Dim list As New Suppliers.frmMain(cs, "ss", "admin")
        UI.Open(list)
        ' Lower-case search text still finds the capitalised name, so the match ignores case, and
        ' the other supplier is left out.
        UI.SetText(list, "cmbFind", "bolt")
        UI.Click(list, "btnFind")
        Assert.Equal({"Bolt Supply"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheChosenSupplierAndTheListDropsBlankRows()
        Dim cs = TestDb.NewDatabase("ss")
        AddSupplier(cs, "Acme Parts", "Springfield")
        AddSupplier(cs, "Bolt Supply", "Dayton")
        ' This GetMainID call has no WriteData after it. The list must still show only the two
        ' named suppliers.
        Call New renveNix.DBGetSetCommon(cs).GetMainID("SuppliersMain", "CompanyName", "admin")
        Dim list As New Suppliers.frmMain(cs, "ss", "admin")
        UI.Open(list)
        Assert.Equal({"Acme Parts", "Bolt Supply"}, Listed(list))
        ' Index 1 is the second supplier in list order. After the delete, the table and the
        ' still-open list both hold only the first.
        UI.Ctl(Of ListBox)(list, "ListBox1").SelectedIndex = 1
        UI.Click(list, "btnDelete")
        Assert.Equal({"Acme Parts"}, Rows(cs).Select(Function(r) CStr(r("CompanyName"))))
        Assert.Equal({"Acme Parts"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub AddAndDeleteFollowTheLoginsSuppliersRight()
        Dim cs = TestDb.NewDatabase("ss")
        AddSupplier(cs, "Acme Parts", "Springfield")
        ' Storing the encrypted ValidateLogin value turns login checks on, so the rights shown now
        ' depend on the login passed to the form.
        Call New renveNix.DBGetSetCommon(cs).WriteTextSetting("SettingsMain", "ValidateLogin", New renveNix.NcryptDcrypt().Ncrypt("validateloginyes"))
        ' Employees whose login IDs are "sysdev" or "devuser" have no rights either.
        Dim list As Form
        ' None of these logins has been granted rights yet. Each must see Add and Delete disabled,
        ' and Save and Close disabled in the editor opened by Edit.
        For Each login In {"jane", "sysdev", "devuser"}
            list = New Suppliers.frmMain(cs, "ss", login)
            UI.Open(list)
            Assert.False(UI.Ctl(Of Button)(list, "btnAdd").Enabled)
            Assert.False(UI.Ctl(Of Button)(list, "btnDelete").Enabled)
            UI.Ctl(Of ListBox)(list, "ListBox1").SelectedIndex = 0
            UI.Click(list, "btnEdit", Sub(editor)
                                          Assert.False(UI.Ctl(Of Button)(editor, "btnSaveAndClose").Enabled)
                                          ' Closes the editor without saving so the loop can close
                                          ' the list and go on to the next login.
                                          UI.Click(editor, "btnClose")
                                      End Sub)
            list.Close()
        Next

        Dim common As New renveNix.DBGetSetCommon(cs)
        ' Gives this login a SecuritySettings row with SuppliersModify set to 1. That is enough to
        ' enable both Add and Delete the next time the list opens.
        common.GetMainID("SecuritySettings", "LoginID", "jane")
        common.WriteTextSetting("SecuritySettings", "LoginID", "jane")
        common.WriteTextSetting("SecuritySettings", "SuppliersModify", "1")
        list = New Suppliers.frmMain(cs, "ss", "jane")
        UI.Open(list)
        Assert.True(UI.Ctl(Of Button)(list, "btnAdd").Enabled)
        Assert.True(UI.Ctl(Of Button)(list, "btnDelete").Enabled)
        list.Close()
    End Sub

End Class
