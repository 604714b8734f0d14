Imports Xunit

''' <summary>
''' 014 JobPacks: the job pack list (frmMain), opened as 005's JobPacks button opens it, its editor (frmMod)
''' and the pack's contents (frmContents).
''' </summary>
Public Class JobPacksTests

    Private Shared Function Rows(ByVal cs As String, ByVal sql As String) As DataRow()
        Return New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows.Cast(Of DataRow)().ToArray()
    End Function

    Private Shared Function AddJobPack(ByVal cs As String, ByVal name As String) As Integer
        Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("JobPacksMain", "JobPackName", "seed")
        ' The name is pasted into the SQL text, so names used here contain no quotes. The code is
        ' the name's first three characters, so a name shorter than three characters would make
        ' Substring throw.
        Call New renveNix.RunSql(cs).RunQuery("update JobPacksMain set JobPackName='" & name & "', JobPackCode='" & name.Substring(0, 3) & "' where ID=" & id, "test")
        Return id
    End Function

    Private Shared Function AddItem(ByVal cs As String, ByVal type As Integer, ByVal name As String, ByVal category As String, ByVal categoryID As Integer, ByVal hours As Double, ByVal tax1 As Boolean, ByVal price As Double, ByVal cost As Double) As Integer
        Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ItemsMain", "ItemName", "seed")
        ' The name is used as both code and name. The hours are passed as minutes (hours × 60),
        ' under the sub-category "Sub". Exactly one of the two tax flags is set: tax1 when given,
        ' tax2 otherwise.
        Call New renveNix.DBGetSetItems(cs).WriteLaborItem(type, CStr(id), name, category, "Sub", name, hours * 60, categoryID, tax1, Not tax1, price, cost, "")
        Return id
    End Function

    Private Shared Function Listed(ByVal list As Form) As String()
        Return UI.Ctl(Of DataGridView)(list, "DataGridView1").Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    Private Shared Sub ClickRow(ByVal list As Form, ByVal row As Integer)
        Dim grid = UI.Ctl(Of DataGridView)(list, "DataGridView1")
        UI.ClickCell(grid, 1, row)
    End Sub

    Private Shared Sub LeaveField(ByVal owner As Form, ByVal name As String)
        Dim c = UI.Ctl(Of Control)(owner, name)
        c.GetType().GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Sub AddContent(ByVal contents As Form, ByVal type As String, ByVal item As String, Optional ByVal qty As String = Nothing)
        ' The radio button is checked first so the item combo holds that type's items.
        ' FindStringExact returns -1 when the name is missing, which leaves nothing selected.
        UI.Ctl(Of RadioButton)(contents, type).Checked = True
        Dim items = UI.Ctl(Of ComboBox)(contents, "cmbItemName")
        items.SelectedIndex = items.FindStringExact(item)
        ' When no quantity is given, the quantity field is left as it is. For the labor item added
        ' this way, the contents row is expected to hold quantity 1.
        If qty IsNot Nothing Then UI.SetText(contents, "txtQty", qty)
        UI.Click(contents, "btnAdd")
    End Sub

    Private Shared Function ContentsListed(ByVal contents As Form) As String()
        Return UI.Ctl(Of ListBox)(contents, "ListBox1").Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub ListDropsThisLoginsBlankRowsAndFindNarrowsByName()
        Dim cs = TestDb.NewDatabase()
        AddJobPack(cs, "Oil Change")
        AddJobPack(cs, "Brake Job")
        ' GetMainID with the login "admin" creates a row that is never named. The list opened as
        ' admin must not show it.
        Call New renveNix.DBGetSetCommon(cs).GetMainID("JobPacksMain", "JobPackName", "admin")
        Dim list As New JobPacks.frmMain(cs, "se", "admin")
        UI.Open(list)
        ' Only the two named packs are listed, sorted by name.
        Assert.Equal({"Brake Job", "Oil Change"}, Listed(list))
        UI.SetText(list, "cmbFind", "oil")
        UI.Click(list, "btnFind")
        Assert.Equal({"Oil Change"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub AddNeedsANameThenSavesNameCodeAndNotesAndCloseWithoutSaveLeavesNoRow()
        Dim cs = TestDb.NewDatabase()
        Dim list As New JobPacks.frmMain(cs, "se", "admin")
        UI.Open(list)
        ' Closing a new pack without saving must leave the list empty.
        UI.Click(list, "btnAdd", Sub(editor) UI.Click(editor, "btnClose"))
        Assert.Empty(Listed(list))
        UI.Messages.Clear()
        UI.Click(list, "btnAdd", Sub(editor)
                                     ' Saving with no name must keep the editor open and record
                                     ' the name message, after which the filled-in save goes
                                     ' through.
                                     UI.Click(editor, "btnSave")
                                     Assert.True(editor.Visible)
                                     UI.SetText(editor, "txtJobPackName", "Tune Up")
                                     UI.SetText(editor, "txtJobPackCode", "TU1")
                                     UI.SetText(editor, "txtNotes", "Plugs and filters")
                                     UI.Click(editor, "btnSave")
                                 End Sub)
        Assert.Equal({"Invalid Job Pack Name."}, UI.Messages)
        Assert.Equal({"Tune Up", "TU1", "Plugs and filters"}, Rows(cs, "select JobPackName, JobPackCode, Notes from JobPacksMain").Select(Function(r) {r(0), r(1), r(2)}).Single())
        Assert.Equal({"Tune Up"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub EditRenamesThePackAndItsContentsAreAddedRemovedAndTotalled()
        Dim cs = TestDb.NewDatabase()
        Dim packID = AddJobPack(cs, "Brake Job")
        ' Labor: 2 hours, price 80, cost 30, taxed under tax2. Pad: price 20, cost 8, taxed under
        ' tax1. Rotor: price 50, cost 25, tax1.
        Dim laborID = AddItem(cs, 10, "Replace pads", "", 0, 2, False, 80, 30)
        Dim partID = AddItem(cs, 5, "Brake pad", "", 0, 0, True, 20, 8)
        AddItem(cs, 5, "Rotor", "", 0, 0, True, 50, 25)
        Dim list As New JobPacks.frmMain(cs, "se", "admin")
        UI.Open(list)
        ClickRow(list, 0)
        UI.Click(list, "btnEdit", Sub(editor)
                                      Assert.Equal("Brake Job", UI.Ctl(Of TextBox)(editor, "txtJobPackName").Text)
                                      UI.Click(editor, "btnContents", Sub(contents)
                                                                          AddContent(contents, "radLabor", "Replace pads")
                                                                          AddContent(contents, "radParts", "Brake pad", "4")
                                                                          AddContent(contents, "radParts", "Rotor", "2")
                                                                          ' The contents list is sorted by name, so index 2 is
                                                                          ' the rotor that is removed next.
                                                                          Assert.Equal({"Brake pad", "Replace pads", "Rotor"}, ContentsListed(contents))
                                                                          UI.Ctl(Of ListBox)(contents, "ListBox1").SelectedIndex = 2
                                                                          UI.Click(contents, "btnDelete")
                                                                          Assert.Equal({"Brake pad", "Replace pads"}, ContentsListed(contents))
                                                                          UI.Click(contents, "btnClose")
                                                                      End Sub)
                                      UI.SetText(editor, "txtJobPackName", "Front Brakes")
                                      UI.Click(editor, "btnSave")
                                  End Sub)
        ' Ordering by type descending puts the labor row (type 10, quantity 1) before the pad row
        ' (type 5, quantity 4). The rotor row is gone.
        Assert.Equal({"10 " & laborID & " 1", "5 " & partID & " 4"}, Rows(cs, "select ItemType, ItemID, Quantity from JobPacksContents where JobPackMainID=" & packID & " order by ItemType desc").Select(Function(r) r(0) & " " & r(1) & " " & r(2)))
        Dim pack = Rows(cs, "select * from JobPacksMain").Single()
        ' The totals count only what was left. Labor hours are 120 minutes / 60 = 2. Price is 80 +
        ' 4 × 20 = 160. Tax1 covers the pads (80) and tax2 the labor (80). Labor cost is 30, and
        ' parts cost is 4 × 8 = 32.
        Assert.Equal({"Front Brakes", "2", "160", "80", "80", "30", "32"}, {"LaborHours", "Price", "Tax1TaxableAmount", "Tax2TaxableAmount", "CostOfLabor", "CostOfParts"}.Select(Function(c) CStr(pack(c))).Prepend(CStr(pack("JobPackName"))))
        Assert.Equal({"Front Brakes"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub LaborHoursAreTheItemsMinutesInHours()
        Dim cs = TestDb.NewDatabase()
        AddJobPack(cs, "Brake Job")
        ' 1.5 hours is stored as 90 minutes, and the pack must turn it back into 1.5 hours.
        AddItem(cs, 10, "Brake Job", "", 0, 1.5, False, 80, 30)
        Dim list As New JobPacks.frmMain(cs, "se", "admin")
        UI.Open(list)
        ClickRow(list, 0)
        UI.Click(list, "btnEdit", Sub(editor)
                                      UI.Click(editor, "btnContents", Sub(contents)
                                                                          AddContent(contents, "radLabor", "Brake Job")
                                                                          UI.Click(contents, "btnClose")
                                                                      End Sub)
                                      UI.Click(editor, "btnSave")
                                  End Sub)
        Assert.Equal(1.5, CDbl(Rows(cs, "select LaborHours from JobPacksMain").Single()(0)))
        list.Close()
    End Sub

    <Fact>
    Public Sub WithCategoriesOnItemsComeByCategoryAndSubCategory()
        Dim cs = TestDb.NewDatabase()
        ' Setting UseCategories makes the contents form filter items by category and sub-category.
        Call New renveNix.RunSql(cs).RunQuery("update SettingsMain set UseCategories=True", "test")
        Dim categoryID As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ServiceCategoriesMain", "CategoryName", "seed")
        Call New renveNix.DBGetSetServiceCategories(cs).WriteData(categoryID, "Brakes", 0, cs)
        AddJobPack(cs, "Brake Job")
        Dim laborID = AddItem(cs, 10, "Replace pads", "Brakes", categoryID, 1, False, 80, 30)
        ' Align carries the category "Steering" with ID 0, which is not in ServiceCategoriesMain,
        ' so it must not appear under Brakes.
        AddItem(cs, 10, "Align", "Steering", 0, 1, False, 60, 20)
        Dim list As New JobPacks.frmMain(cs, "se", "admin")
        UI.Open(list)
        ClickRow(list, 0)
        UI.Click(list, "btnEdit", Sub(editor)
                                      UI.Click(editor, "btnContents", Sub(contents)
                                                                          Dim category = UI.Ctl(Of ComboBox)(contents, "cmbCategory")
                                                                          Assert.True(category.Enabled)
                                                                          category.SelectedIndex = category.FindStringExact("Brakes")
                                                                          LeaveField(contents, "cmbCategory")
                                                                          ' Index 0 of the sub-category combo is "Sub", the
                                                                          ' only sub-category AddItem writes.
                                                                          UI.Ctl(Of ComboBox)(contents, "cmbSubCategory").SelectedIndex = 0
                                                                          LeaveField(contents, "cmbSubCategory")
                                                                          Assert.Equal({"Replace pads"}, UI.Ctl(Of ComboBox)(contents, "cmbItemName").Items.Cast(Of Object).Select(Function(i) i.ToString()))
                                                                          AddContent(contents, "radLabor", "Replace pads")
                                                                          UI.Click(contents, "btnClose")
                                                                      End Sub)
                                      ' The editor is closed without saving, yet the contents row
                                      ' exists, so it is written by the contents form on add.
                                      UI.Click(editor, "btnClose")
                                  End Sub)
        Assert.Equal(laborID, CInt(Rows(cs, "select ItemID from JobPacksContents").Single()(0)))
        list.Close()
    End Sub

    <Fact>
    Public Sub WithCategoriesAnotherTypeListsEachCategoryOnceAndNotTheLastTypesItems()
        Dim cs = TestDb.NewDatabase()
        Call New renveNix.RunSql(cs).RunQuery("update SettingsMain set UseCategories=True", "test")
        Dim categoryID As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ServiceCategoriesMain", "CategoryName", "seed")
        Call New renveNix.DBGetSetServiceCategories(cs).WriteData(categoryID, "Brakes", 0, cs)
        AddJobPack(cs, "Brake Job")
        AddItem(cs, 10, "Replace pads", "Brakes", categoryID, 1, False, 80, 30)
        ' The parts also carry the text category "Brakes", but with ID 0.
        AddItem(cs, 5, "Brake pad", "Brakes", 0, 0, True, 20, 8)
        AddItem(cs, 5, "Rotor", "Brakes", 0, 0, True, 50, 25)
        Dim list As New JobPacks.frmMain(cs, "se", "admin")
        UI.Open(list)
        ClickRow(list, 0)
        UI.Click(list, "btnEdit", Sub(editor)
                                      UI.Click(editor, "btnContents", Sub(contents)
                                                                          Dim category = UI.Ctl(Of ComboBox)(contents, "cmbCategory")
                                                                          category.SelectedIndex = category.FindStringExact("Brakes")
                                                                          LeaveField(contents, "cmbCategory")
                                                                          UI.Ctl(Of ComboBox)(contents, "cmbSubCategory").SelectedIndex = 0
                                                                          LeaveField(contents, "cmbSubCategory")
                                                                          ' Switching to parts after picking Brakes for labor
                                                                          ' must keep "Brakes" only once in the category
                                                                          ' combo. The labor item chosen earlier must not stay
                                                                          ' in the item combo.
                                                                          UI.Ctl(Of RadioButton)(contents, "radParts").Checked = True
                                                                          Assert.Equal({"Brakes"}, category.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                                                                          Assert.Empty(UI.Ctl(Of ComboBox)(contents, "cmbItemName").Items)
                                                                          UI.Click(contents, "btnClose")
                                                                      End Sub)
                                      UI.Click(editor, "btnClose")
                                  End Sub)
        list.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheClickedPackOnlyAfterARowClickAndYes()
        Dim cs = TestDb.NewDatabase()
        AddJobPack(cs, "Brake Job")
        AddJobPack(cs, "Oil Change")
        Dim list As New JobPacks.frmMain(cs, "se", "admin")
        UI.Open(list)
        ' Without a row click, delete must remove nothing.
        UI.Click(list, "btnDelete")
        Assert.Equal({"Brake Job", "Oil Change"}, Listed(list))
        ClickRow(list, 1)
        ' Row 1 is Oil Change, because the names sort alphabetically.
        UI.Click(list, "btnDelete")
        Assert.Equal({"Brake Job"}, Listed(list))
        Assert.Equal({"Brake Job"}, Rows(cs, "select JobPackName from JobPacksMain").Select(Function(r) CStr(r(0))))
        list.Close()
    End Sub

    <Fact>
    Public Sub DeleteAfterAnEditNeedsARowClickAgain()
        Dim cs = TestDb.NewDatabase()
        AddJobPack(cs, "Brake Job")
        AddJobPack(cs, "Oil Change")
        Dim list As New JobPacks.frmMain(cs, "se", "admin")
        UI.Open(list)
        Dim grid = UI.Ctl(Of DataGridView)(list, "DataGridView1")
        ClickRow(list, 1)
        ' Row 1 was clicked before this edit. After the editor closes, the following delete must
        ' not act on that row.
        UI.Click(list, "btnEdit", Sub(editor) UI.Click(editor, "btnClose"))
        UI.Click(list, "btnDelete")
        ClickRow(list, 0)
        ' A double click on row 0 also opens the editor. After it closes, delete again does
        ' nothing, so both packs remain.
        UI.Run(Sub() GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(1, 0)}), {Sub(editor) UI.Click(editor, "btnClose")})
        UI.Click(list, "btnDelete")
        Assert.Equal({"Brake Job", "Oil Change"}, Listed(list))
        list.Close()
    End Sub

End Class
