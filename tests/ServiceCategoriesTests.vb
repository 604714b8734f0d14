Imports Xunit

''' <summary>
''' The service category list and editor, opened as 022's Service Categories button opens it.
''' </summary>
Public Class ServiceCategoriesTests

    ''' <summary>
    ''' Runs the query through a new GetData for the connection string and returns the rows of its
    ''' first table as an array, so a test can call Single() to demand exactly one row.
    ''' </summary>
    Private Shared Function Rows(ByVal cs As String, ByVal sql As String) As DataRow()
        Return New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows.Cast(Of DataRow)().ToArray()
    End Function

    ''' <summary>
    ''' Returns the ToString text of each ListBox1 item in list order, which the tests compare with
    ''' the expected category names.
    ''' </summary>
    Private Shared Function Listed(ByVal list As Form) As String()
        Return UI.Ctl(Of ListBox)(list, "ListBox1").Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray()
    End Function

    ''' <summary>Clicks Choose New Color and picks the colour in the colour dialog.</summary>
    Private Shared Sub PickColour(ByVal editor As Form, ByVal colour As Color)
        ' ColorDialog1 is not public on the editor, so it is read through reflection; this is the
        ' same instance that Choose New Color shows, which lets the callback set its Color before
        ' closing it.
        Dim dialog = CType(editor.GetType().GetProperty("ColorDialog1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(editor), ColorDialog)
        ' The callback gets the dialog that the click opens. Setting Color and then pressing OK is
        ' what makes the editor take that colour, so Color.Red comes back as its ToArgb value.
        UI.Click(editor, "btnChooseNewColor", Sub(d)
                                                   dialog.Color = colour
                                                   d.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                               End Sub)
    End Sub

    <Fact>
    Public Sub AddSavesNameAndColourAndListsIt()
        ' Each test builds its own new database, so row counts such as Single() only see what the
        ' test itself writes.
        Dim cs = TestDb.NewDatabase("ss")
        Dim list As New ServiceCategories.frmMain(cs, "ss", "admin")
        UI.Open(list)
        UI.Click(list, "btnAdd", Sub(editor)
                                     UI.SetText(editor, "txtCategoryName", "Hair")
                                     PickColour(editor, Color.Red)
                                     UI.Click(editor, "btnSaveAndCLose")
                                 End Sub)
        ' Single() also shows that the add left no extra or blank row beside the saved one.
        Dim row = Rows(cs, "select CategoryName, Color from ServiceCategoriesMain").Single()
        Assert.Equal("Hair", row("CategoryName"))
        ' The colour is stored as an ARGB integer, so it is compared with Color.Red.ToArgb() and
        ' not with a Color.
        Assert.Equal(Color.Red.ToArgb(), CInt(row("Color")))
        Assert.Equal({"Hair"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub EditRenamesKeepsTheColourAndGivesItToItsServices()
        Dim cs = TestDb.NewDatabase("ss")
        ' GetMainID makes a category row and returns its ID. WriteData then writes the name and
        ' colour under that ID, and the later single-row checks show that it overwrites the seeded
        ' row.
        Dim categoryID As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ServiceCategoriesMain", "CategoryName", "seed")
        Call New renveNix.DBGetSetServiceCategories(cs).WriteData(categoryID, "Nails", Color.Red.ToArgb(), cs)
        Dim serviceID As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ItemsMain", "ItemName", "seed")
        ' Passing categoryID links this service to the category, so the edit can be checked for
        ' handing the category colour on to ItemsMain.
        Call New renveNix.DBGetSetItems(cs).WriteLaborItem(10, serviceID, "", "", "", "Manicure", 0, categoryID, False, False, 0, 0, "")

        Dim list As New ServiceCategories.frmMain(cs, "ss", "admin")
        UI.Open(list)
        ' Edit works on the selected entry, so the only category is selected before btnEdit is
        ' clicked.
        UI.Ctl(Of ListBox)(list, "ListBox1").SelectedIndex = 0
        UI.Click(list, "btnEdit", Sub(editor)
                                      Assert.Equal("Nails", UI.Ctl(Of TextBox)(editor, "txtCategoryName").Text)
                                      UI.SetText(editor, "txtCategoryName", "Nails and Feet")
                                      UI.Click(editor, "btnSaveAndCLose")
                                  End Sub)
        Dim row = Rows(cs, "select CategoryName, Color from ServiceCategoriesMain").Single()
        Assert.Equal("Nails and Feet", row("CategoryName"))
        Assert.Equal(Color.Red.ToArgb(), CInt(row("Color")))
        ' Renaming alone still sets the linked service's AppointmentsColor to the category colour,
        ' here red.
        Assert.Equal(Color.Red.ToArgb(), CInt(Rows(cs, "select AppointmentsColor from ItemsMain").Single()(0)))
        Assert.Equal({"Nails and Feet"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub DuplicateNameOnAddIsRefusedAndLeavesNoBlankRow()
        Dim cs = TestDb.NewDatabase("ss")
        Dim categoryID As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ServiceCategoriesMain", "CategoryName", "seed")
        Call New renveNix.DBGetSetServiceCategories(cs).WriteData(categoryID, "Hair", 0, cs)

        Dim list As New ServiceCategories.frmMain(cs, "ss", "admin")
        UI.Open(list)
        ' Earlier messages are cleared so the assertion below sees only what the duplicate save
        ' raised.
        UI.Messages.Clear()
        UI.Click(list, "btnAdd", Sub(editor)
                                     UI.SetText(editor, "txtCategoryName", "Hair")
                                     UI.Click(editor, "btnSaveAndCLose")
                                     ' A refused save leaves the editor open. btnClose then
                                     ' dismisses it without saving, so the table keeps the single
                                     ' seeded row.
                                     Assert.True(editor.Visible)
                                     UI.Click(editor, "btnClose")
                                 End Sub)
        Assert.Equal({"Invalid Category"}, UI.Messages)
        Assert.Equal({"Hair"}, Rows(cs, "select CategoryName from ServiceCategoriesMain").Select(Function(r) CStr(r(0))))
        Assert.Equal({"Hair"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub CancelInTheColourDialogKeepsTheCategorysColour()
        Dim cs = TestDb.NewDatabase("ss")
        Dim categoryID As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ServiceCategoriesMain", "CategoryName", "seed")
        Call New renveNix.DBGetSetServiceCategories(cs).WriteData(categoryID, "Nails", Color.Red.ToArgb(), cs)

        Dim list As New ServiceCategories.frmMain(cs, "ss", "admin")
        UI.Open(list)
        UI.Ctl(Of ListBox)(list, "ListBox1").SelectedIndex = 0
        UI.Click(list, "btnEdit", Sub(editor)
                                      ' Pressing Cancel in the colour dialog must leave the
                                      ' category's stored colour red when the editor is then
                                      ' saved.
                                      UI.Click(editor, "btnChooseNewColor", Sub(d) d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick())
                                      UI.Click(editor, "btnSaveAndCLose")
                                  End Sub)
        list.Close()
        Assert.Equal(Color.Red.ToArgb(), CInt(Rows(cs, "select Color from ServiceCategoriesMain").Single()("Color")))
    End Sub

End Class
