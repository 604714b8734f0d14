Imports Xunit

''' <summary>
''' 022 Items: the item list (frmMain) of each type, opened as 005 and 025 open it, with its editors (frmMod,
''' frmPartsMod, frmLaborPackagesMod and its contents, frmItemPartsAppliesTo, frmAdvancedFind).
''' </summary>
Public Class ItemsTests

    Private Shared Function Rows(ByVal cs As String, ByVal sql As String) As DataRow()
        Return New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows.Cast(Of DataRow)().ToArray()
    End Function

    Private Shared Function AddItem(ByVal cs As String, ByVal type As Integer, ByVal code As String, ByVal name As String) As Integer
        Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ItemsMain", "ItemName", "seed")
        ' The JobPacks tests call WriteLaborItem with hours times 60, a category ID, two tax
        ' flags, price and cost in these same positions. Here the item gets zero minutes, no
        ' category, no tax, price 10 and cost 5.
        Call New renveNix.DBGetSetItems(cs).WriteLaborItem(type, CStr(id), code, "", "", name, 0, 0, False, False, 10, 5, "")
        Return id
    End Function

    Private Shared Function Listed(ByVal list As Form) As String()
        ' Column 1 of the list grid holds the item name. The new-row placeholder is skipped.
        Return UI.Ctl(Of DataGridView)(list, "DataGridView1").Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    Private Shared Sub ClickRow(ByVal owner As Form, ByVal row As Integer)
        Dim grid = UI.Ctl(Of DataGridView)(owner, "DataGridView1")
        UI.ClickCell(grid, 1, row)
    End Sub

    Private Shared Sub LeaveField(ByVal owner As Form, ByVal name As String)
        Dim c = UI.Ctl(Of Control)(owner, name)
        ' OnLostFocus is protected, so it is reached by reflection. This raises the control's
        ' LostFocus handling without a real focus change. The forms do their recalculation and
        ' reloading on leaving a field, so the tests call this after typing.
        c.GetType().GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ListShowsOneTypeAndFindNarrowsItByName()
        Dim cs = TestDb.NewDatabase()
        AddItem(cs, 10, "OIL", "Oil change")
        AddItem(cs, 10, "BRK", "Brake job")
        AddItem(cs, 15, "TOW", "Towing")
        ' A list opened for type 10 is the labor list, as its title asserted below shows.
        Dim list As New Items.frmMain(cs, "se", "admin", 10, 5)
        UI.Open(list)
        Assert.StartsWith("Labor ver. ", list.Text)
        ' With "se" the advanced find button is hidden. The "sa" test further down uses it.
        Assert.False(UI.Ctl(Of Button)(list, "btnAdvancedFind").Visible)
        ' The type 15 item is not listed, and the two labor items come back sorted by name.
        Assert.Equal({"Brake job", "Oil change"}, Listed(list))
        ' The find text is lower case while the stored name starts with a capital, so the match is
        ' expected to ignore case.
        UI.SetText(list, "cmbFind", "oil")
        UI.Click(list, "btnFind")
        Assert.Equal({"Oil change"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub LaborItemIsAddedWithAUniqueCodeThenEditedAndDeleted()
        Dim cs = TestDb.NewDatabase()
        AddItem(cs, 10, "OIL", "Oil change")
        Dim list As New Items.frmMain(cs, "se", "admin", 10, 5)
        UI.Open(list)
        UI.Messages.Clear()
        UI.Click(list, "btnAdd", Sub(dlg)
                                     ' OIL already exists, so the first save must be refused with
                                     ' the duplicate-code message while the dialog stays open.
                                     UI.SetText(dlg, "txtItemCode", "OIL")
                                     UI.SetText(dlg, "txtItemName", "Oil again")
                                     UI.Click(dlg, "btnSaveAndClose")
                                     UI.SetText(dlg, "txtItemCode", "TIRE")
                                     UI.SetText(dlg, "txtItemName", "Tire rotation")
                                     UI.SetText(dlg, "txtPrice", "40")
                                     ' 1.5 hours entered here is stored as 90, i.e. 1.5 × 60
                                     ' minutes, as the assertion on EstimatedLaborHours shows.
                                     UI.SetText(dlg, "cmbEstimatedLaborHours", "1.5")
                                     UI.Click(dlg, "btnSaveAndClose")
                                 End Sub)
        Assert.Equal({"Duplicate Item Code."}, UI.Messages)
        Dim row = Rows(cs, "select * from ItemsMain where ItemCode='TIRE'").Single()
        Assert.Equal({"10", "Tire rotation", "40", "90"}, {CStr(row("ItemType")), CStr(row("ItemName")), CStr(row("Price")), CStr(row("EstimatedLaborHours"))})
        Assert.Equal({"Oil change", "Tire rotation"}, Listed(list))

        ' Row 1 is Tire rotation, because Oil change sorts before it.
        ClickRow(list, 1)
        UI.Click(list, "btnEdit", Sub(dlg)
                                      ' On reload the stored 90 minutes must show again as 1.5
                                      ' hours.
                                      Assert.Equal({"Tire rotation", "1.5"}, {UI.Ctl(Of TextBox)(dlg, "txtItemName").Text, UI.Ctl(Of ComboBox)(dlg, "cmbEstimatedLaborHours").Text})
                                      UI.SetText(dlg, "txtPrice", "45")
                                      UI.Click(dlg, "btnSaveAndClose")
                                  End Sub)
        ' Only the price changes. The minutes stay 90 because the hours combo was not touched.
        Assert.Equal({"45", "90"}, Rows(cs, "select Price, EstimatedLaborHours from ItemsMain where ItemCode='TIRE'").Single().ItemArray.Select(Function(v) CStr(v)))

        ClickRow(list, 1)
        ' No dialog handler is passed, and the row is expected to be gone afterwards, both in the
        ' table and in the grid.
        UI.Click(list, "btnDelete")
        Assert.Equal({"OIL"}, Rows(cs, "select ItemCode from ItemsMain").Select(Function(r) CStr(r(0))))
        Assert.Equal({"Oil change"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub PartIsSavedWithMarkupsStockAndSupplierAndReloadsForEdit()
        Dim cs = TestDb.NewDatabase()
        ' The supplier is seeded first so that it is the only entry, at index 0, of the part
        ' editor's supplier combo.
        Dim supplierID As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("SuppliersMain", "CompanyName", "seed")
        Call New renveNix.DBGetSetSuppliers(cs).WriteData(supplierID, "Acme Parts", "", "", "", "", "", "", "", "", "", "", "", "")
        ' Type 5 opens the parts list, whose add button opens the part editor.
        Dim list As New Items.frmMain(cs, "se", "admin", 5, 5)
        UI.Open(list)
        UI.Messages.Clear()
        ' Closing a new part without saving must leave ItemsMain empty.
        UI.Click(list, "btnAdd", Sub(part) UI.Click(part, "btnClose"))
        Assert.Empty(Rows(cs, "select * from ItemsMain"))

        UI.Click(list, "btnAdd", Sub(part)
                                     UI.SetText(part, "txtItemCode", "AF-1")
                                     UI.SetText(part, "txtItemName", "Air filter")
                                     UI.SetText(part, "txtCost", "10")
                                     UI.SetText(part, "txtMarkup1Percentage", "25")
                                     ' The markup price is only recalculated when the percentage
                                     ' field is left: cost 10 plus 25% gives 12.50.
                                     LeaveField(part, "txtMarkup1Percentage")
                                     Assert.Equal("12.50", UI.Ctl(Of TextBox)(part, "txtMarkup1Price").Text)
                                     UI.SetText(part, "txtLoc1QtyOnHand", "4")
                                     UI.SetText(part, "txtLoc2QtyOnHand", "3")
                                     LeaveField(part, "txtLoc2QtyOnHand")
                                     UI.SetText(part, "txtLoc1QtyBackOrdered", "2")
                                     Dim box = UI.Ctl(Of TextBox)(part, "txtLoc6QtyBackOrdered")
                                     ' This box is filled by replacing its selected text instead
                                     ' of calling SetText before the field is left.
                                     box.SelectAll() : box.SelectedText = "" : box.SelectedText = "3"
                                     LeaveField(part, "txtLoc6QtyBackOrdered")
                                     UI.SetText(part, "txtLoc3QtyOnHand", "5")
                                     LeaveField(part, "txtLoc3QtyOnHand")
                                     ' The totals add the per-location fields: on hand is 4 + 3 +
                                     ' 5 = 12, and back ordered is 2 (location 1) + 3 (location 6)
                                     ' = 5.
                                     Assert.Equal({"12", "5"}, {UI.Ctl(Of TextBox)(part, "txtTotalQtyOnHand").Text, UI.Ctl(Of TextBox)(part, "txtTotalQtyBackOrd").Text})
                                     UI.Ctl(Of ComboBox)(part, "cmbSupplier").SelectedIndex = 0
                                     UI.Click(part, "btnSaveAndClose")
                                 End Sub)
        Dim row = Rows(cs, "select * from ItemsMain").Single()
        ' The database holds 12.5 for the markup price while the editor displays 12.50. The
        ' columns are read by name in the order of the expected values.
        Assert.Equal({"5", "AF-1", "Air filter", CStr(supplierID), "10", "12.5", "25", "4", "3", "5", "2", "3"},
                     {"ItemType", "ItemCode", "ItemName", "SupplierID", "Cost", "Markup1Price", "Markup1Percentage", "Loc1QtyOnHand", "Loc2QtyOnHand", "Loc3QtyOnHand", "Loc1QtyBackOrdered", "Loc6QtyBackOrdered"}.Select(Function(c) CStr(row(c))))
        Assert.Equal({"Air filter"}, Listed(list))

        ClickRow(list, 0)
        UI.Click(list, "btnEdit", Sub(part)
                                      ' Reopening for edit must show the supplier's name rather
                                      ' than its ID, the two-decimal price and the recomputed
                                      ' on-hand total.
                                      Assert.Equal({"Acme Parts", "12.50", "12"}, {UI.Ctl(Of ComboBox)(part, "cmbSupplier").Text, UI.Ctl(Of TextBox)(part, "txtMarkup1Price").Text, UI.Ctl(Of TextBox)(part, "txtTotalQtyOnHand").Text})
                                      UI.Click(part, "btnClose")
                                  End Sub)
        ' The whole add and edit run must raise no message at all.
        Assert.Empty(UI.Messages)
        list.Close()
    End Sub

    <Fact>
    Public Sub PartAppliesToAMakeAndModelAndShowsItsPicture()
        Dim cs = TestDb.NewDatabase()
        Dim partID = AddItem(cs, 5, "AF-1", "Air filter")
        Dim picture As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        Using b As New Drawing.Bitmap(40, 30)
            b.Save(picture, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim imageID As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ImagesMain", "ImageTitle", "seed")
        ' The picture is owned by the part (owner type Item, reference partID) and flagged as
        ' main, which is what the part editor is expected to show.
        Call New renveNix.DBGetSetImages(cs).WriteData(imageID, CStr(renveNix.Enums.ImageOwnerTypes.Item), partID, picture, "Front", "", True)
        Dim list As New Items.frmMain(cs, "se", "admin", 5, 5)
        UI.Open(list)
        ClickRow(list, 0)
        UI.Click(list, "btnEdit", Sub(part)
                                      ' The main picture appears as the picture box's background
                                      ' image, not its Image.
                                      Assert.NotNull(UI.Ctl(Of PictureBox)(part, "PictureBox1").BackgroundImage)
                                      ' The picture button opens the picture list for this part,
                                      ' which shows the one seeded title.
                                      UI.Click(part, "btnGetPicture", Sub(images)
                                                                          Assert.Equal({"Front"}, Listed(images))
                                                                          images.Close()
                                                                      End Sub)
                                      UI.Click(part, "btnAppliesTo", Sub(dlg)
                                                                         UI.SetText(dlg, "cmbMake", "Ford")
                                                                         UI.SetText(dlg, "cmbModel", "F150")
                                                                         ' Adding a make and model in the applies-to dialog
                                                                         ' lists the make in its grid immediately.
                                                                         UI.Click(dlg, "btnAdd")
                                                                         Assert.Equal({"Ford"}, Listed(dlg))
                                                                         dlg.Close()
                                                                     End Sub)
                                      UI.Click(part, "btnClose")
                                  End Sub)
        ' The applies-to row is written under the part's ID even though the part editor is closed
        ' without saving.
        Assert.Equal({CStr(partID), "Ford", "F150"}, Rows(cs, "select PartID, Make, Model from PartsAppliesTo").Single().ItemArray.Select(Function(v) CStr(v)))
        ' The same make and model are also recorded once in EquipmentMakesModels.
        Assert.Equal({"Ford", "F150"}, Rows(cs, "select Make, Model from EquipmentMakesModels").Single().ItemArray.Select(Function(v) CStr(v)))
        list.Close()
    End Sub

    <Fact>
    Public Sub ServicePackageIsSavedAndItsServicesAddedAndRemoved()
        ' The database and the list both use "ss", and type 45 gives the packages list, as its
        ' title shows.
        Dim cs = TestDb.NewDatabase("ss")
        Dim serviceID = AddItem(cs, 10, "HC", "Haircut")
        Dim list As New Items.frmMain(cs, "ss", "admin", 45, 5)
        UI.Open(list)
        Assert.StartsWith("Packages ver. ", list.Text)
        UI.Messages.Clear()
        UI.Click(list, "btnAdd", Sub(package)
                                     UI.SetText(package, "txtItemCode", "PK1")
                                     UI.SetText(package, "txtItemName", "Spa day")
                                     UI.SetText(package, "txtPrice", "80")
                                     ' The package is saved while its editor stays open, so that
                                     ' its ID exists before contents are linked to it. The ID is
                                     ' then read back by type and name.
                                     UI.Click(package, "btnSave")
                                     Dim packageID = CInt(Rows(cs, "select ID from ItemsMain where ItemType=45 and ItemName='Spa day'").Single()(0))
                                     UI.Click(package, "btnAddEditItems", Sub(contents)
                                                                              ' The category field is left before the service
                                                                              ' combo is used, after which index 0 of that combo
                                                                              ' is the one seeded service, Haircut.
                                                                              LeaveField(contents, "cmbCategory")
                                                                              UI.Ctl(Of ComboBox)(contents, "cmbService").SelectedIndex = 0
                                                                              UI.Click(contents, "btnAdd")
                                                                              Assert.Equal({"Haircut"}, UI.Ctl(Of ListBox)(contents, "ListBox1").Items.Cast(Of Object).Select(Function(i) i.ToString()))
                                                                              ' Adding a service writes the contents row at once,
                                                                              ' linking the package ID to the service ID.
                                                                              Assert.Equal({CStr(packageID), CStr(serviceID)}, Rows(cs, "select ServicePackageID, ServiceID from ServicePackagesContents").Single().ItemArray.Select(Function(v) CStr(v)))
                                                                              UI.Ctl(Of ListBox)(contents, "ListBox1").SelectedIndex = 0
                                                                              UI.Click(contents, "btnDelete")
                                                                              Assert.Empty(UI.Ctl(Of ListBox)(contents, "ListBox1").Items)
                                                                              UI.Click(contents, "btnClose")
                                                                          End Sub)
                                     UI.Click(package, "btnClose")
                                 End Sub)
        ' Only the save confirmation and the delete prompt are recorded. The prompt ends with a
        ' line break.
        Assert.Equal({"Service Package information saved.", "Delete Item Haircut?" & vbCrLf}, UI.Messages)
        Assert.Empty(Rows(cs, "select * from ServicePackagesContents"))
        Assert.Equal({"Spa day"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub AdvancedFindPicksAnItemAndRefreshesTheOpenList()
        Dim cs = TestDb.NewDatabase("sa")
        AddItem(cs, 10, "OIL", "Oil change")
        ' The ID of the brake item is kept so it can be compared with the item the advanced find
        ' picks.
        Dim brakeID = AddItem(cs, 10, "BRK", "Brake job")
        Dim list As New Items.frmMain(cs, "sa", "admin", 10, 5)
        UI.Open(list)
        UI.SetText(list, "cmbFind", "oil")
        UI.Click(list, "btnFind")
        Assert.Equal({"Oil change"}, Listed(list))
        UI.Click(list, "btnAdvancedFind", Sub(find)
                                              UI.SetText(find, "txtSearch", "BR")
                                              ' Searching "BR" lists the brake item by code in the
                                              ' find form's column 1.
                                              UI.Click(find, "btnFind")
                                              Assert.Equal({"BRK"}, Listed(find))
                                              ClickRow(find, 0)
                                          End Sub)
        ' Clicking the found row stores its ID in the shared field intItemID. The open list is
        ' then refreshed without the earlier "oil" filter, so both items show again.
        Assert.Equal(brakeID, Items.frmMain.intItemID)
        Assert.Equal({"Brake job", "Oil change"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub ServiceCategoriesAndSuppliersOpenFromTheirListsUnlessExpress()
        Dim cs = TestDb.NewDatabase()
        Dim labor As New Items.frmMain(cs, "se", "admin", 10, 5)
        UI.Open(labor)
        ' The categories button of the labor list opens the ServiceCategories list.
        UI.Click(labor, "btnServiceCategories", Sub(f)
                                                    Assert.IsType(Of ServiceCategories.frmMain)(f)
                                                    f.Close()
                                                End Sub)
        labor.Close()
        Dim parts As New Items.frmMain(cs, "se", "admin", 5, 5)
        UI.Open(parts)
        ' The parts list has a suppliers button, which opens the Suppliers list.
        UI.Click(parts, "btnSuppliers", Sub(f)
                                            Assert.IsType(Of Suppliers.frmMain)(f)
                                            f.Close()
                                        End Sub)
        parts.Close()
        ' With 10 instead of 5 as the last constructor argument, the categories button is
        ' disabled.
        Dim express As New Items.frmMain(cs, "se", "admin", 10, 10)
        UI.Open(express)
        Assert.False(UI.Ctl(Of Button)(express, "btnServiceCategories").Enabled)
        express.Close()
    End Sub

    <Fact>
    Public Sub AddAndDeleteFollowTheLoginsPartsRight()
        Dim cs = TestDb.NewDatabase()
        ' Jane has no SecuritySettings row yet, so both add and delete start disabled on the parts
        ' list.
        Dim list As New Items.frmMain(cs, "se", "jane", 5, 5)
        UI.Open(list)
        Assert.False(UI.Ctl(Of Button)(list, "btnAdd").Enabled)
        Assert.False(UI.Ctl(Of Button)(list, "btnDelete").Enabled)
        list.Close()
        Dim common As New renveNix.DBGetSetCommon(cs)
        ' GetMainID makes a SecuritySettings row for jane, and the two writes set its LoginID and
        ' the parts right. A newly opened list then enables add.
        common.GetMainID("SecuritySettings", "LoginID", "jane")
        common.WriteTextSetting("SecuritySettings", "LoginID", "jane")
        common.WriteTextSetting("SecuritySettings", "PartsModify", "1")
        list = New Items.frmMain(cs, "se", "jane", 5, 5)
        UI.Open(list)
        Assert.True(UI.Ctl(Of Button)(list, "btnAdd").Enabled)
        list.Close()
    End Sub

    <Fact>
    Public Sub LaborListFollowsTheLoginsLaborRight()
        Dim cs = TestDb.NewDatabase()
        Dim common As New renveNix.DBGetSetCommon(cs)
        common.GetMainID("SecuritySettings", "LoginID", "jane")
        common.WriteTextSetting("SecuritySettings", "LoginID", "jane")
        ' Here only the labor right is set, so add is enabled on the type 10 list but not on the
        ' type 5 list opened next.
        common.WriteTextSetting("SecuritySettings", "LaborModify", "1")
        Dim list As New Items.frmMain(cs, "se", "jane", 10, 5)
        UI.Open(list)
        Assert.True(UI.Ctl(Of Button)(list, "btnAdd").Enabled)
        list.Close()
        list = New Items.frmMain(cs, "se", "jane", 5, 5)
        UI.Open(list)
        Assert.False(UI.Ctl(Of Button)(list, "btnAdd").Enabled)
        list.Close()
    End Sub

End Class
