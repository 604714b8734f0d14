Imports Xunit

''' <summary>
''' 018 Equipment: a customer's items as 020's customer editor opens them (frmCustomersEquipment, with
''' EquipType 10 for the equipment edition), their add/edit list (frmAddEditEquipment), pictures (021) and
''' maintenance (013's frmAddMaintenance, renveNix.MaintenanceScheduling, Tools.frmMaintenanceRequired).
''' </summary>
Public Class EquipmentTests

    ''' <summary>
    ''' Reads the first table that sql returns and hands its rows back as an array, so the tests can
    ''' use Single, Select and Length on stored data directly.
    ''' </summary>
    Private Shared Function Rows(ByVal cs As String, ByVal sql As String) As DataRow()
        Return New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows.Cast(Of DataRow)().ToArray()
    End Function

    ''' <summary>The screen of customer Ann Lee's equipment.</summary>
    Private Shared Function Open(ByVal cs As String, Optional ByVal softwareType As Integer = 5) As Form
        ' GetMainID on CustomersMain gives the customer row. The next statement renames that row,
        ' so the due-maintenance text can later be compared word for word.
        Dim customerID As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("CustomersMain", "FullName", "admin")
        Call New renveNix.RunSql(cs).RunQuery("update CustomersMain set FullName='Ann Lee' where ID=" & customerID, "")
        ' The 10 after customerID matches the EquipType that saved rows carry and the ImageType of
        ' their pictures. softwareType defaults to 5, and the free-edition test passes 15 to get
        ' the one-item limit.
        Dim frm As New Equipment.frmCustomersEquipment(cs, "se", "admin", 0, customerID, 10, softwareType)
        UI.Open(frm)
        Return frm
    End Function

    Private Shared Sub Fill(ByVal dlg As Form, ByVal name As String)
        ' Zip pairs each control name with the value at the same position. For "Tractor",
        ' txtTagNumber gets "T-Tractor", txtEIN gets "E-Tractor", txtEquipmentName gets the bare
        ' name, and the run time is always "1200". Both arrays must keep the same length, or Zip
        ' silently drops the extra names.
        For Each field In {"txtTagNumber", "txtEquipmentYear", "cmbMake", "cmbModel", "txtEIN", "txtEquipmentName", "txtRunTimeCurrent"}.Zip({"T-" & name, "2001", "Kubota", "L200", "E-" & name, name, "1200"}, Function(f, v) {f, v})
            UI.SetText(dlg, field(0), field(1))
        Next
    End Sub

    ''' <summary>Adds the items through Add/Edit, then does what is given on that screen.</summary>
    Private Shared Sub AddItems(ByVal frm As Form, ByVal names() As String, Optional ByVal andThen As Action(Of Form) = Nothing)
        ' Every name is filled and added in one Add/Edit session, and the list there keeps the
        ' order of the adds.
        UI.Click(frm, "btnAddEditVehicleEquipment", Sub(dlg)
                                                         For Each name In names
                                                             Fill(dlg, name)
                                                             UI.Click(dlg, "btnAdd")
                                                         Next
                                                         ' andThen runs after all the adds, so it sees every
                                                         ' item in the list. The close click is then skipped
                                                         ' if the dialog is no longer visible.
                                                         If andThen IsNot Nothing Then andThen(dlg)
                                                         If dlg.Visible Then UI.Click(dlg, "btnClose")
                                                     End Sub)
    End Sub

    Private Shared Function Listed(ByVal items As IEnumerable) As String()
        ' Cast(Of Object) lets a non-generic collection, such as ListBox.Items or ComboBox.Items,
        ' be turned into strings for Assert.Equal.
        Return items.Cast(Of Object)().Select(Function(o) o.ToString()).ToArray()
    End Function

    Private Shared Function Schedule(ByVal frm As Form) As String()
        ' The new-row placeholder is skipped because it has no ItemName. Only scheduled services
        ' are returned, in grid order.
        Return UI.Ctl(Of DataGridView)(frm, "dgMaintenanceScheduling").Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("ItemName").Value)).ToArray()
    End Function

    <Fact>
    Public Sub AddedItemsAreSavedWithANewMakeAndModelAndListed()
        Dim cs = TestDb.NewDatabase()
        Dim frm = Open(cs)
        AddItems(frm, {"Tractor", "Mower"}, Sub(dlg) Assert.Equal({"Tractor", "Mower"}, Listed(UI.Ctl(Of ListBox)(dlg, "ListBox1").Items)))
        Dim saved = Rows(cs, "select EquipmentName, EquipType, Make, Model, EIN, RunTimeCurrent from EquipmentMain order by ID")
        ' Rows come back in ID order, which is the order of the adds. Each row carries EquipType
        ' 10 and the make, model, EIN and run time typed by Fill.
        Assert.Equal({"Tractor|10|Kubota|L200|E-Tractor|1200", "Mower|10|Kubota|L200|E-Mower|1200"}, saved.Select(Function(r) String.Join("|", r.ItemArray)))
        ' Single proves that the Kubota/L200 pair is stored once, although two items used it.
        Assert.Single(Rows(cs, "select ID from EquipmentMakesModels where Make='Kubota' and Model='L200'"))
        ' The customer screen's combo sorts by name (Mower before Tractor), unlike the insertion
        ' order in the Add/Edit list.
        Assert.Equal({"Mower", "Tractor"}, Listed(UI.Ctl(Of ComboBox)(frm, "cmbVehicle").Items))
        frm.Close()
    End Sub

    <Fact>
    Public Sub PickedItemIsUpdatedClearedAndAnotherDeleted()
        Dim cs = TestDb.NewDatabase()
        Dim frm = Open(cs)
        ' Earlier messages are cleared, so only the update and delete prompts of this flow are
        ' compared at the end.
        UI.Messages.Clear()
        AddItems(frm, {"Tractor", "Mower"}, Sub(dlg)
                                                Dim list = UI.Ctl(Of ListBox)(dlg, "ListBox1")
                                                ' Picking the first entry loads Tractor into the
                                                ' fields, which its EIN confirms before the model
                                                ' and notes are changed.
                                                list.SelectedIndex = 0
                                                Assert.Equal("E-Tractor", UI.Ctl(Of TextBox)(dlg, "txtEIN").Text)
                                                UI.SetText(dlg, "cmbModel", "L300")
                                                UI.SetText(dlg, "txtNotes", "front loader")
                                                UI.Click(dlg, "btnUpdate")
                                                ' Clear empties the fields without touching the
                                                ' saved row, which the later query confirms.
                                                UI.Click(dlg, "btnClear")
                                                Assert.Equal("", UI.Ctl(Of TextBox)(dlg, "txtEIN").Text)
                                                list.SelectedIndex = 1
                                                ' After the clear, the Mower entry at index 1 is
                                                ' deleted. A "Delete?" prompt is expected, and the
                                                ' list must hold only Tractor afterwards.
                                                UI.Click(dlg, "btnDelete")
                                                Assert.Equal({"Tractor"}, Listed(list.Items))
                                            End Sub)
        Assert.Equal({"Item Updated.", "Delete?"}, UI.Messages)
        ' Only one row remains, so Mower is gone from the table as well. Tractor keeps the new
        ' model L300 and the notes.
        Assert.Equal("Tractor|L300|front loader", String.Join("|", Rows(cs, "select EquipmentName, Model, Notes from EquipmentMain").Single().ItemArray))
        ' The changed model is stored as a new make/model pair of its own.
        Assert.Single(Rows(cs, "select ID from EquipmentMakesModels where Make='Kubota' and Model='L300'"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub CreateGenericTakesTheNextNumbers()
        Dim cs = TestDb.NewDatabase()
        Dim frm = Open(cs)
        UI.Click(frm, "btnAddEditVehicleEquipment", Sub(dlg)
                                                         UI.Click(dlg, "btnCreateGenericVehicleEquipment")
                                                         ' The first generic fill uses counter 0. It builds
                                                         ' the name from the generic tag, the current year,
                                                         ' and the generic make and model.
                                                         Assert.Equal("GenericTagNumber0 " & Now.Year & " Generic Make Generic Model", UI.Ctl(Of TextBox)(dlg, "txtEquipmentName").Text)
                                                         UI.Click(dlg, "btnAdd")
                                                         UI.Click(dlg, "btnCreateGenericVehicleEquipment")
                                                         ' After that item is added, the next generic fill
                                                         ' takes 1 for both the EIN and the tag number.
                                                         Assert.Equal({"GenericEIN1", "GenericTagNumber1"}, {UI.Ctl(Of TextBox)(dlg, "txtEIN").Text, UI.Ctl(Of TextBox)(dlg, "txtTagNumber").Text})
                                                         UI.Click(dlg, "btnClose")
                                                     End Sub)
        ' The second generic fill was never added, so only the 0 item is saved.
        Assert.Equal("GenericEIN0|GenericTagNumber0", String.Join("|", Rows(cs, "select EIN, TagNumber from EquipmentMain").Single().ItemArray))
        ' Each generic fill advances both counters, whether or not the item is saved. Trace: fill
        ' (0), add, fill (1), close, which leaves 2 and 2 in SettingsMain.
        Assert.Equal("2|2", String.Join("|", Rows(cs, "select GenericEquipmentEINNumber, GenericEquipmentTagNumber from SettingsMain").Single().ItemArray))
        frm.Close()
    End Sub

    <Fact>
    Public Sub PickedItemShowsItsDetailsAndTheMainPictureAddedThroughImageTracking()
        Dim cs = TestDb.NewDatabase()
        ' A GUID file name keeps parallel or repeated runs from sharing the picture. The bitmap is
        ' a blank 40×30 PNG.
        Dim picture As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        Using b As New Drawing.Bitmap(40, 30)
            b.Save(picture, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim frm = Open(cs)
        AddItems(frm, {"Tractor"}, Sub(dlg)
                                       UI.Ctl(Of ListBox)(dlg, "ListBox1").SelectedIndex = 0
                                       UI.Click(dlg, "btnFindPicture", Sub(pictures)
                                                                           UI.Click(pictures, "btnAdd", Sub(editor)
                                                                                                            UI.SetText(editor, "txtImageTitle", "Front")
                                                                                                            UI.SetText(editor, "txtLocation", picture)
                                                                                                            ' Only an image marked as main is expected in the
                                                                                                            ' customer screen's PictureBox2.
                                                                                                            UI.Ctl(Of CheckBox)(editor, "chkMainImage").Checked = True
                                                                                                            UI.Click(editor, "btnSaveAndClose")
                                                                                                        End Sub)
                                                                           pictures.Close()
                                                                       End Sub)
                                   End Sub)
        Dim equipmentID = CInt(Rows(cs, "select ID from EquipmentMain").Single()(0))
        ' The image row points at the item through RefID and carries ImageType 10, the same number
        ' as the item's EquipType.
        Assert.Equal("10|" & equipmentID, String.Join("|", Rows(cs, "select ImageType, RefID from ImagesMain").Single().ItemArray))
        UI.Ctl(Of ComboBox)(frm, "cmbVehicle").SelectedIndex = 0
        Dim info = UI.Ctl(Of TextBox)(frm, "txtVehicleInfo").Text
        ' The info text starts with the item name, followed by a License line built from the tag
        ' number.
        Assert.StartsWith("Tractor" & vbCrLf & "License: T-Tractor" & vbCrLf, info)
        ' The run-time and EIN lines are expected next to each other, in that order.
        Assert.Contains("RunTime: 1200" & vbCrLf & "EIN: E-Tractor", info)
        Assert.NotNull(UI.Ctl(Of PictureBox)(frm, "PictureBox2").Image)
        ' The item has no maintenance records, so nothing is due and the button stays disabled.
        Assert.False(UI.Ctl(Of Button)(frm, "btnMaintenanceRequired").Enabled)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ItemsOfTheSameNameShowTheirOwnDetails()
        Dim cs = TestDb.NewDatabase()
        Dim frm = Open(cs)
        AddItems(frm, {"Tractor", "Mower"})
        ' Both rows are renamed Tractor, then PopulateVehicles reloads the combo. Each entry must
        ' still lead to its own row, which the License lines tell apart.
        Call New renveNix.RunSql(cs).RunQuery("update EquipmentMain set EquipmentName='Tractor'", "")
        CType(frm, Equipment.frmCustomersEquipment).PopulateVehicles()
        Dim shown As New List(Of String)
        For i = 0 To 1
            UI.Ctl(Of ComboBox)(frm, "cmbVehicle").SelectedIndex = i
            ' Splitting on LF and trimming removes the trailing CR. Element 1 is the line after
            ' the name, the License line.
            shown.Add(UI.Ctl(Of TextBox)(frm, "txtVehicleInfo").Text.Split(CChar(vbLf))(1).Trim())
        Next
        ' The entries are sorted before comparing, since both carry the same text and their order
        ' is not the point.
        Assert.Equal({"License: T-Mower", "License: T-Tractor"}, shown.OrderBy(Function(l) l))
        frm.Close()
    End Sub

    ''' <summary>
    ''' Two services with a default interval (Oil change every 1000 of run time, Inspection every 12 months) and
    ''' a third, Tyres; one item, picked, given the default schedule.
    ''' </summary>
    Private Shared Function ItemWithDefaultSchedule(ByVal cs As String) As Form
        Dim items As New renveNix.DBGetSetItems(cs)
        ' Each entry is "name|RunTimeInterval|MonthsInterval|MaintType". Tyres has no intervals,
        ' so it gets an item row but no default-schedule row.
        For Each service In {"Oil change|1000|0|10", "Inspection|0|12|5", "Tyres"}
            Dim parts = service.Split("|"c)
            ' A fresh ItemsMain id is taken for each service, and WriteLaborItem then writes that
            ' service under it.
            Dim serviceID As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ItemsMain", "ItemName", "admin")
            items.WriteLaborItem(10, serviceID, "", "", "", parts(0), 0, 0, False, False, 0, 0, "")
            ' Skip(1) joins the three numbers as SQL values, for example "1000, 0, 10" for Oil
            ' change.
            If parts.Length > 1 Then Call New renveNix.RunSql(cs).RunQuery("insert into SettingsEquipmentMaintSched (ServiceID, ServiceName, RunTimeInterval, MonthsInterval, MaintType) values (" & serviceID & ", '" & parts(0) & "', " & String.Join(", ", parts.Skip(1)) & ")", "")
        Next
        Dim frm = Open(cs)
        AddItems(frm, {"Tractor"})
        UI.Ctl(Of ComboBox)(frm, "cmbVehicle").SelectedIndex = 0
        ' The item must be picked first, because the default schedule is added to the selected
        ' item.
        UI.Click(frm, "btnAddDefaultMaint")
        Return frm
    End Function

    <Fact>
    Public Sub DefaultScheduleIsShownByRunTimeOrByMonths()
        Dim cs = TestDb.NewDatabase()
        Dim frm = ItemWithDefaultSchedule(cs)
        ' The default run-time view lists only Oil change, the service with a run-time interval.
        ' The months view lists only Inspection.
        Assert.Equal({"Oil change"}, Schedule(frm))
        UI.Ctl(Of RadioButton)(frm, "radMonthsMaintenance").Checked = True
        Assert.Equal({"Inspection"}, Schedule(frm))
        ' Tyres got no default record, so exactly two maintenance rows exist.
        Assert.Equal(2, Rows(cs, "select ID from EquipmentMaintenance").Length)
        frm.Close()
    End Sub

    <Fact>
    Public Sub MaintenanceRecordAddedThroughRemindersIsShownAndTheClickedOneDeleted()
        Dim cs = TestDb.NewDatabase()
        Dim frm = ItemWithDefaultSchedule(cs)
        UI.Ctl(Of RadioButton)(frm, "radMonthsMaintenance").Checked = True
        UI.Click(frm, "btnAddMaintRecord", Sub(dlg)
                                               ' A by-months record is added for the first service
                                               ' in the dialog's list, with a 6-month interval. The
                                               ' schedule afterwards shows Tyres, so that service
                                               ' is Tyres.
                                               UI.Ctl(Of RadioButton)(dlg, "optMonthsMaintenance").Checked = True
                                               UI.Ctl(Of ComboBox)(dlg, "cmbService").SelectedIndex = 0
                                               UI.SetText(dlg, "cmbMonthsInterval", "6")
                                               UI.Click(dlg, "btnSaveAndClose")
                                           End Sub)
        Assert.Equal({"Inspection", "Tyres"}, Schedule(frm))

        Dim grid = UI.Ctl(Of DataGridView)(frm, "dgMaintenanceScheduling")
        ' The cell in row 1 (Tyres) is clicked, so the delete removes only that record. The table
        ' keeps Oil change and Inspection in ID order.
        UI.ClickCell(grid, 1, 1)
        UI.Click(frm, "btnDelMaintRecord")
        Assert.Equal({"Inspection"}, Schedule(frm))
        Assert.Equal({"Oil change", "Inspection"}, Rows(cs, "select ItemName from EquipmentMaintenance inner join ItemsMain on ItemsMain.ID = ServiceID order by EquipmentMaintenance.ID").Select(Function(r) CStr(r(0))))
        frm.Close()
    End Sub

    <Fact>
    Public Sub DeleteOnceTheScheduleIsShownAgainDeletesNoUnseenRecord()
        Dim cs = TestDb.NewDatabase()
        Dim frm = ItemWithDefaultSchedule(cs)
        ' A row-0 cell of the run-time view (Oil change) is picked, then the view switches to
        ' months. The delete must not remove the no-longer-shown Oil change record, so both
        ' records remain.
        UI.ClickCell(UI.Ctl(Of DataGridView)(frm, "dgMaintenanceScheduling"), 1, 0)
        UI.Ctl(Of RadioButton)(frm, "radMonthsMaintenance").Checked = True
        UI.Click(frm, "btnDelMaintRecord")
        Assert.Equal({"Inspection"}, Schedule(frm))
        Assert.Equal(2, Rows(cs, "select ID from EquipmentMaintenance").Length)
        frm.Close()
    End Sub

    <Fact>
    Public Sub DueMaintenanceIsShownForTheCustomersItem()
        Dim cs = TestDb.NewDatabase()
        Dim frm = ItemWithDefaultSchedule(cs)
        ' Moving the index to -1 and back to 0 makes the same item's selection change happen
        ' again, after the schedule was added.
        UI.Ctl(Of ComboBox)(frm, "cmbVehicle").SelectedIndex = -1
        UI.Ctl(Of ComboBox)(frm, "cmbVehicle").SelectedIndex = 0
        Assert.True(UI.Ctl(Of Label)(frm, "lblRequiresMaintenance").Visible)
        Dim shown As String = Nothing
        UI.Click(frm, "btnMaintenanceRequired", Sub(dlg)
                                                    shown = UI.Ctl(Of TextBox)(dlg, "txtMaintenanceRequired").Text
                                                    UI.Click(dlg, "btnClose")
                                                End Sub)
        ' Both default services count as due right after being added. The text lists the customer,
        ' the vehicle, a blank line, then one line per due service.
        Assert.Equal("Customer: Ann Lee" & vbCrLf & "Vehicle: Tractor" & vbCrLf & vbCrLf & "Oil change" & vbNewLine & "Inspection" & vbNewLine, shown)
        frm.Close()
    End Sub

    <Fact>
    Public Sub DueServicesAfterADueByMonthsOneAreShownToo()
        Dim cs = TestDb.NewDatabase()
        Dim frm = ItemWithDefaultSchedule(cs)
        ' As 025's maintenance settings add a service to every item: a by-months record with no dates yet.
        Dim tyresID As Integer = CInt(Rows(cs, "select ID from ItemsMain where ItemName='Tyres'")(0)(0))
        ' The record is written straight to every item, bypassing the customer screen.
        Call New renveNix.MaintenanceScheduling(cs).AddDefaultMaintenanceRecordsToEachEquipment(tyresID, "Tyres", 6, 0, 5)
        ' The item is selected again so the due check sees the new Tyres record.
        UI.Ctl(Of ComboBox)(frm, "cmbVehicle").SelectedIndex = -1
        UI.Ctl(Of ComboBox)(frm, "cmbVehicle").SelectedIndex = 0
        Dim shown As String = Nothing
        UI.Click(frm, "btnMaintenanceRequired", Sub(dlg)
                                                    shown = UI.Ctl(Of TextBox)(dlg, "txtMaintenanceRequired").Text
                                                    UI.Click(dlg, "btnClose")
                                                End Sub)
        ' Only the ending is compared, because the header is the same as in the previous test.
        ' Tyres must follow the due by-months Inspection.
        Assert.EndsWith(vbCrLf & "Oil change" & vbNewLine & "Inspection" & vbNewLine & "Tyres" & vbNewLine, shown)
        ' The schedule by months lists that record too, with no error.
        UI.Messages.Clear()
        UI.Run(Sub() UI.Ctl(Of RadioButton)(frm, "radMonthsMaintenance").Checked = True, {})
        Assert.Equal({"Inspection", "Tyres"}, Schedule(frm))
        ' An empty message list means switching to the months view raised no error for the undated
        ' record.
        Assert.Empty(UI.Messages)
        frm.Close()
    End Sub

    <Fact>
    Public Sub IncompleteItemAndASecondItemInTheFreeEditionAreRefused()
        Dim cs = TestDb.NewDatabase()
        ' softwareType 15 is the edition that allows only one item per customer.
        Dim frm = Open(cs, 15)
        UI.Messages.Clear()
        AddItems(frm, {"Tractor", "Mower"}, Sub(dlg)
                                                ' A single space in the EIN counts as missing. The
                                                ' upgrade message comes from the refused Mower add,
                                                ' and the required-information message comes from
                                                ' this add.
                                                UI.SetText(dlg, "txtEIN", " ")
                                                UI.Click(dlg, "btnAdd")
                                            End Sub)
        Assert.Equal({"Upgrade to the Express or Pro version to save unlimited items per customer.", "Please enter the required information (in red)"}, UI.Messages)
        Assert.Equal({"Tractor"}, Rows(cs, "select EquipmentName from EquipmentMain").Select(Function(r) CStr(r(0))))
        UI.Ctl(Of ComboBox)(frm, "cmbVehicle").SelectedIndex = 0
        ' In this edition the maintenance controls stay disabled even with an item picked.
        Assert.False(UI.Ctl(Of RadioButton)(frm, "radMonthsMaintenance").Enabled)
        Assert.False(UI.Ctl(Of Button)(frm, "btnAddMaintRecord").Enabled)
        frm.Close()
    End Sub

End Class
