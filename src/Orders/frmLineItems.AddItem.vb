' Adds, shows and checks the line items of one order in the OrdersItems table, keyed by
' frmMain.intOrderID and split by the item type in frmMain.ItemType, and subtracts part quantities
' from the per-location stock columns of ItemsMain. A new line is written through a data adapter
' whose command builder turns the type-specific select into an insert; the grid is rebound to that
' type's rows, and totals are recomputed through GetTotals after each add or reload. The
' per-location part quantities, the non-inventoried flag, cost, labor rate, tech comments, the
' new-row variable drow and the running intLineItemRecordCount are form-level state that these
' routines read and write. Every database routine here logs its errors through ErrorLogging and
' carries on instead of rethrowing.
Partial Public Class frmLineItems
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Subtracts the current part line's quantities from the ItemsMain stock for the code in
    ''' txtItemCode. Each location's current quantity is read through GetLocationPartQty and written
    ''' back minus the amount used, so the result depends on the stock read just before the update.
    ''' Nothing here stops the result from going below zero.
    ''' </summary>
    Private Sub RemoveLineItemFromInventory()
        Dim MyInventoryProcs As New renveNix.InventoryProcs(PublicVars.PublicConnectionString)

        Dim strSql As String = String.Empty
        ' Single quotes in the code are doubled, so a code like O'Ring stays one SQL literal.
        strSql = "select ID, ItemCode from ItemsMain where ItemCode='" & Replace(txtItemCode.Text, "'", "''") & "'"

        Try
            Dim MyGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = MyGetData.ReadData(strSql)
            Dim dr As DataRow
            Dim strUpdateSql As String

            ' One pass per ItemsMain row with this item code, but only the first pass runs the
            ' UPDATE; it matches by the item code, so every matching OEM part row gets the same new values.
            For Each dr In ds.Tables(0).Rows
                ' The count grows by one for every matching ItemsMain row, including the rows
                ' skipped on the next line, and adds to whatever value the field already held.
                intLineItemRecordCount = intLineItemRecordCount + 1
                If ds.Tables(0).Rows.IndexOf(dr) > 0 Then Continue For

                ' Under BoatBusinesTools only location 1 changes, and the amount comes from txtQty
                ' rather than from the per-location fields. Val of an empty box gives 0, which
                ' leaves the stock unchanged.
                If PublicVars.PublicSoftwareType = renveNix.Enums.SoftwareType.BoatBusinesTools Then

                    strUpdateSql = "Update ItemsMain SET "
                    ' In VB arithmetic binds tighter than &, so the subtraction happens before
                    ' concatenation. With 7 on hand and txtQty "2", the text becomes
                    ' "Loc1QtyOnHand=5 ".
                    strUpdateSql = strUpdateSql & "Loc1QtyOnHand=" & MyInventoryProcs.GetLocationPartQty(txtItemCode.Text, 1) - Val(txtQty.Text) & " "
                    strUpdateSql = strUpdateSql & "where ItemType=" & renveNix.Enums.ItemTypes.Parts & " and ItemCode='" & Replace(txtItemCode.Text, "'", "''") & "'"
                    Dim MyRunSql As New renveNix.RunSql(PublicVars.PublicConnectionString)
                    MyRunSql.RunQuery(strUpdateSql, System.Reflection.MethodInfo.GetCurrentMethod.Name)
                Else
                    ' Other software types subtract each of the ten intLocNPartQty fields from its
                    ' own column. With 4 at location 3 and intLoc3PartQty 1, this gives
                    ' Loc3QtyOnHand=3, while locations with a zero part quantity are rewritten
                    ' with their current value.
                    strUpdateSql = "Update ItemsMain SET "
                    strUpdateSql = strUpdateSql & "Loc1QtyOnHand=" & MyInventoryProcs.GetLocationPartQty(dr("ItemCode"), 1) - intLoc1PartQty & ", "
                    strUpdateSql = strUpdateSql & "Loc2QtyOnHand=" & MyInventoryProcs.GetLocationPartQty(dr("ItemCode"), 2) - intLoc2PartQty & ", "
                    strUpdateSql = strUpdateSql & "Loc3QtyOnHand=" & MyInventoryProcs.GetLocationPartQty(dr("ItemCode"), 3) - intLoc3PartQty & ", "
                    strUpdateSql = strUpdateSql & "Loc4QtyOnHand=" & MyInventoryProcs.GetLocationPartQty(dr("ItemCode"), 4) - intLoc4PartQty & ", "
                    strUpdateSql = strUpdateSql & "Loc5QtyOnHand=" & MyInventoryProcs.GetLocationPartQty(dr("ItemCode"), 5) - intLoc5PartQty & ", "
                    strUpdateSql = strUpdateSql & "Loc6QtyOnHand=" & MyInventoryProcs.GetLocationPartQty(dr("ItemCode"), 6) - intLoc6PartQty & ", "
                    strUpdateSql = strUpdateSql & "Loc7QtyOnHand=" & MyInventoryProcs.GetLocationPartQty(dr("ItemCode"), 7) - intLoc7PartQty & ", "
                    strUpdateSql = strUpdateSql & "Loc8QtyOnHand=" & MyInventoryProcs.GetLocationPartQty(dr("ItemCode"), 8) - intLoc8PartQty & ", "
                    strUpdateSql = strUpdateSql & "Loc9QtyOnHand=" & MyInventoryProcs.GetLocationPartQty(dr("ItemCode"), 9) - intLoc9PartQty & ", "
                    strUpdateSql = strUpdateSql & "Loc10QtyOnHand=" & MyInventoryProcs.GetLocationPartQty(dr("ItemCode"), 10) - intLoc10PartQty & " "
                    ' Only rows of ItemType Parts are updated, so an ItemsMain row with this code
                    ' but another type keeps its stock.
                    strUpdateSql = strUpdateSql & "where ItemType=" & renveNix.Enums.ItemTypes.Parts & " and ItemCode='" & Replace(txtItemCode.Text, "'", "''") & "'"
                    Dim MyRunSql As New renveNix.RunSql(PublicVars.PublicConnectionString)
                    MyRunSql.RunQuery(strUpdateSql, System.Reflection.MethodInfo.GetCurrentMethod.Name)
                End If
            Next

        Catch ex As Exception

            Dim MyErrorLogging As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strModuleName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            MyErrorLogging.LogError(strAssemblyName, strModuleName, ex.Message)
        End Try
    End Sub

     ''' <summary>
     ''' Returns True when any ItemsMain row for ItemCode has total stock below 1 across its ten
     ''' locations. With no matching rows the result is False; after a query error is logged, the
     ''' flag found so far is returned.
     ''' </summary>
     Private Function ThisItemHas0Inventory(ByVal ItemCode As String) As Boolean
        Dim blnHasNoInventory As Boolean = False
        Dim intCurrentCount As Integer = 0
        Dim strSql As String = String.Empty
        strSql = "select ID, Loc1QtyOnHand,Loc2QtyOnHand,Loc3QtyOnHand,Loc4QtyOnHand,Loc5QtyOnHand,Loc6QtyOnHand,Loc7QtyOnHand,Loc8QtyOnHand,Loc9QtyOnHand,Loc10QtyOnHand from ItemsMain where ItemCode='" & Replace(ItemCode, "'", "''") & "'"

        Try
            Dim MyGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = MyGetData.ReadData(strSql)

            For Each dr As DataRow In ds.Tables(0).Rows
                ' Sums all ten locations. For example, quantities of 0, 0 and 2 give 2, which
                ' counts as stock, while -1 at one location and 1 at another give 0, which counts
                ' as none.
                intCurrentCount = Val(dr("Loc1QtyOnHand")) + Val(dr("Loc2QtyOnHand")) + _
                Val(dr("Loc3QtyOnHand")) + Val(dr("Loc4QtyOnHand")) + Val(dr("Loc5QtyOnHand")) + _
                Val(dr("Loc6QtyOnHand")) + Val(dr("Loc7QtyOnHand")) + Val(dr("Loc8QtyOnHand")) + _
                Val(dr("Loc9QtyOnHand")) + Val(dr("Loc10QtyOnHand"))
                ' Once any row sets the flag, nothing resets it for the rows that follow.
                If intCurrentCount < 1 Then
                    blnHasNoInventory = True
                End If
            Next

        Catch ex As Exception
            Dim MyErrorLogging As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strModuleName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            MyErrorLogging.LogError(strAssemblyName, strModuleName, ex.Message)
        End Try
        Return blnHasNoInventory
    End Function

    ''' <summary>
    ''' Builds and saves one new OrdersItems row for the current item type from the form's inputs,
    ''' then refreshes the totals. The select chosen here fixes both the columns that are written
    ''' and the ordinal positions used by drow(n) below.
    ''' </summary>
    Private Sub AddItemToGrid()
        ' The condition stays empty when the type isn't Parts or when no condition radio button is
        ' checked.
        Dim strCondition As String = ""
        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then
            If radNewNonOEM.Checked = True Then
                strCondition = "New Non OEM"
            ElseIf radNewOEM.Checked = True Then
                strCondition = "New OEM"
            ElseIf radUsed.Checked = True Then
                strCondition = "Used"
            ElseIf radReconditioned.Checked = True Then
                strCondition = "Reconditioned"
            End If
        End If

        Dim cn As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
        Try
            Dim dblPrice As Double = Val(txtPrice.Text)
            Dim MyDBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
            Dim strSql As String = String.Empty
            If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then
                ' For parts the select is narrowed to this item code on the current order, so the
                ' count taken below covers existing lines of the same part. Every other type
                ' counts all lines of that type on the order.
                strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, SinglePrice, TotalPrice, " & _
                         "PartCondition, Tax1, Tax2, NonInventoriedPart, Loc1PartQty, " & _
                         "Loc2PartQty, Loc3PartQty, Loc4PartQty, Loc5PartQty, Loc6PartQty, Loc7PartQty, " & _
                         "Loc8PartQty, Loc9PartQty, Loc10PartQty, OrderClosed, DateClosed, Cost, ExtendedDescription " & _
                         "from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.Parts & " and ItemCode='" & Replace(txtItemCode.Text, "'", "''") & "' and OrderID=" & frmMain.intOrderID
            Else
                If frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
                    strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, LaborHours, SinglePrice, " & _
                             "TotalPrice, Comments, Tax1, Tax2, Cost, ExtendedDescription " & _
                             "from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.Labor & " and OrderID=" & frmMain.intOrderID
                ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.JobPacks Then
                    strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, SinglePrice, TotalPrice, Tax1, Tax2, Cost, ExtendedDescription from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.JobPacks & " and OrderID=" & frmMain.intOrderID
                ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems Then
                    strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, Qty, SinglePrice, TotalPrice, Tax1, Tax2, Cost, ExtendedDescription from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.MiscItems & " and OrderID=" & frmMain.intOrderID
                ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Sublets Then
                    strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, Qty, SinglePrice, TotalPrice, Tax1, Tax2, Cost, ExtendedDescription from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.Sublets & " and OrderID=" & frmMain.intOrderID
                ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.FuelOil Then
                    strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, Qty, SinglePrice, TotalPrice, Tax1, Tax2, Cost, ExtendedDescription from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.FuelOil & " and OrderID=" & frmMain.intOrderID
                End If


            End If

            ' Stored in the shared field before the new row is added, so it excludes that row.
            intLineItemRecordCount = MyDBGetSetCommon.GetRecordCount(strSql)


            ' The command builder derives the INSERT from this select, so the new row writes
            ' exactly the selected columns. ID, at position 0, is never set here.
            Dim da As New OleDb.OleDbDataAdapter(strSql, cn)
            Dim cb As New OleDb.OleDbCommandBuilder(da)
            Dim ds As New DataSet
            ' Fill opens and closes a closed connection by itself. The Open on the next line then
            ' leaves the connection open until cn.Close after the Try.
            da.Fill(ds, "test1")
            cn.Open()
            DataGridView1.DataSource = ds.Tables(0)

            ' Only Parts, MiscItems and Sublets take their quantity from txtQty; labor, job packs
            ' and fuel/oil are taxed as a single unit.
            Dim intQty As Integer = 1
            If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts _
            Or frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems _
            Or frmMain.ItemType = renveNix.Enums.ItemTypes.Sublets Then
                intQty = Val(txtQty.Text)
            Else
                intQty = 1
            End If

            Dim dblTax1 As Double
            Dim dblTax2 As Double
            ' Each tax is based on price times quantity and stays 0 when its box is unchecked. For
            ' example, a price of 12.50 and a quantity of 4 call GetTax1(50).
            If chkTax1.Checked = True Then
                dblTax1 = TaxProcs.GetTax1(dblPrice * intQty)
            End If
            If chkTax2.Checked = True Then
                dblTax2 = TaxProcs.GetTax2(dblPrice * intQty)
            End If

            ' For FuelOil the price-based taxes are replaced by amounts taken from
            ' dblJobPackTax1Amt and dblJobPackTax2Amt after GetJobPackTaxAmt runs for the item
            ' code. Both amounts are zeroed before the call, and both taxes are set when either
            ' box is checked.
            If frmMain.ItemType = renveNix.Enums.ItemTypes.FuelOil Then
                dblJobPackTax1Amt = 0
                dblJobPackTax2Amt = 0
                If chkTax1.Checked = True Or chkTax2.Checked = True Then
                    GetJobPackTaxAmt(txtItemCode.Text)
                    dblTax1 = TaxProcs.GetTax1(dblJobPackTax1Amt)
                    dblTax2 = TaxProcs.GetTax2(dblJobPackTax2Amt)
                End If
            End If


            Dim MyUtils = New renveNix.Utils

            If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then
                ' A non-inventoried part puts its whole quantity at location 1. An inventoried
                ' part with no location quantities set defaults location 1 to 1, so the line never
                ' carries all zeros.
                If booNonInventoriedPart = True Then
                    intLoc1PartQty = Val(txtQty.Text)
                Else
                    If intLoc1PartQty = 0 And intLoc2PartQty = 0 _
                    And intLoc3PartQty = 0 And intLoc4PartQty = 0 _
                    And intLoc5PartQty = 0 And intLoc6PartQty = 0 _
                    And intLoc7PartQty = 0 And intLoc8PartQty = 0 _
                    And intLoc9PartQty = 0 And intLoc10PartQty = 0 Then
                        intLoc1PartQty = 1
                    End If
                End If

                ' The indexes follow the Parts select's column order: 1 is ItemType, 11 through 20
                ' are the ten location quantities, and 24 is ExtendedDescription. Reordering the
                ' select would shift the values into the wrong columns.
                drow = ds.Tables(0).NewRow()
                drow(1) = renveNix.Enums.ItemTypes.Parts
                drow(2) = frmMain.intOrderID
                drow(3) = txtItemCode.Text
                drow(4) = cmbDescription.Text
                drow(5) = dblPrice
                ' TotalPrice is the unit price times txtQty, for example 12.50 × 3 = 37.50.
                drow(6) = dblPrice * Val(txtQty.Text)
                drow(7) = strCondition
                drow(8) = dblTax1
                drow(9) = dblTax2
                drow(10) = booNonInventoriedPart
                drow(11) = intLoc1PartQty
                drow(12) = intLoc2PartQty
                drow(13) = intLoc3PartQty
                drow(14) = intLoc4PartQty
                drow(15) = intLoc5PartQty
                drow(16) = intLoc6PartQty
                drow(17) = intLoc7PartQty
                drow(18) = intLoc8PartQty
                drow(19) = intLoc9PartQty
                drow(20) = intLoc10PartQty
                ' The line is inserted as not closed, and DateClosed is stamped with today's date.
                drow(21) = False
                drow(22) = Now.Date
                drow(23) = dblCost
                drow(24) = txtExtendedDescription.Text

                ds.Tables(0).Rows.Add(drow)
                ' Sends the added row through the generated INSERT.
                da.Update(ds, "test1")
            Else
                ' Labor layout: 5 is LaborHours, 6 is SinglePrice taken from the form's labor
                ' rate, 7 is TotalPrice taken from txtPrice as entered, and 8 is Comments from
                ' strTechComments.
                If frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
                    strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, LaborHours, SinglePrice, " & _
                             "TotalPrice, Comments, Tax1, Tax2, Cost, ExtendedDescription from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.Labor & " and OrderID=3"
                    drow = ds.Tables(0).NewRow()
                    drow(1) = renveNix.Enums.ItemTypes.Labor
                    drow(2) = frmMain.intOrderID
                    drow(3) = txtItemCode.Text
                    drow(4) = cmbDescription.Text
                    drow(5) = Val(cmbLaborHrs.Text)
                    drow(6) = dblLaborRate
                    drow(7) = Val(txtPrice.Text)
                    drow(8) = strTechComments
                    drow(9) = dblTax1
                    drow(10) = dblTax2
                    drow(11) = dblCost
                    drow(12) = txtExtendedDescription.Text
                    ds.Tables(0).Rows.Add(drow)
                    da.Update(ds, "test1")
                ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.JobPacks Then
                    ' Job packs have no quantity column, so both the unit price and the total
                    ' price take txtPrice.
                    drow = ds.Tables(0).NewRow()
                    drow(1) = renveNix.Enums.ItemTypes.JobPacks
                    drow(2) = frmMain.intOrderID
                    drow(3) = txtItemCode.Text
                    drow(4) = cmbDescription.Text
                    drow(5) = Val(txtPrice.Text)
                    drow(6) = Val(txtPrice.Text)
                    drow(7) = dblTax1
                    drow(8) = dblTax2
                    drow(9) = dblCost
                    drow(10) = txtExtendedDescription.Text
                    ds.Tables(0).Rows.Add(drow)
                    da.Update(ds, "test1")
                ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Sublets Then
                    ' Sublets write 5 Qty, 6 unit price and 7 price times quantity, for example 20
                    ' × 2 = 40.
                    drow = ds.Tables(0).NewRow()
                    drow(1) = renveNix.Enums.ItemTypes.Sublets
                    drow(2) = frmMain.intOrderID
                    drow(3) = txtItemCode.Text
                    drow(4) = cmbDescription.Text
                    drow(5) = Val(txtQty.Text)
                    drow(6) = Val(txtPrice.Text)
                    drow(7) = Val(txtPrice.Text) * Val(txtQty.Text)
                    drow(8) = dblTax1
                    drow(9) = dblTax2
                    drow(10) = dblCost
                    drow(11) = txtExtendedDescription.Text
                    ds.Tables(0).Rows.Add(drow)
                    da.Update(ds, "test1")
                ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems Then
                    drow = ds.Tables(0).NewRow()
                    drow(1) = renveNix.Enums.ItemTypes.MiscItems
                    drow(2) = frmMain.intOrderID
                    drow(3) = txtItemCode.Text
                    drow(4) = cmbDescription.Text
                    ' Unlike sublets, Qty here receives txtQty's text rather than Val of it, so
                    ' the conversion is left to the DataRow column's type.
                    drow(5) = txtQty.Text
                    drow(6) = Val(txtPrice.Text)
                    drow(7) = Val(txtPrice.Text) * Val(txtQty.Text)
                    drow(8) = dblTax1
                    drow(9) = dblTax2
                    drow(10) = dblCost
                    drow(11) = txtExtendedDescription.Text
                    ds.Tables(0).Rows.Add(drow)
                    da.Update(ds, "test1")
                ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.FuelOil Then
                    ' Fuel/oil is always written with a quantity of 1 and a total equal to the
                    ' price.
                    drow = ds.Tables(0).NewRow()
                    drow(1) = renveNix.Enums.ItemTypes.FuelOil
                    drow(2) = frmMain.intOrderID
                    drow(3) = txtItemCode.Text
                    drow(4) = cmbDescription.Text
                    drow(5) = 1
                    drow(6) = Val(txtPrice.Text)
                    drow(7) = Val(txtPrice.Text)
                    drow(8) = dblTax1
                    drow(9) = dblTax2
                    drow(10) = dblCost
                    drow(11) = txtExtendedDescription.Text
                    ds.Tables(0).Rows.Add(drow)
                    da.Update(ds, "test1")
                End If
            End If
            da.Update(ds, "test1")
            MyUtils.PauseTime(1)
        Catch ex As Exception
            ' Any failure in building or saving the row is logged and shown to the user; the add
            ' is not retried.
            Dim MyErrorLogging As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strModuleName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            MyErrorLogging.LogError(strAssemblyName, strModuleName, ex.Message)
            MsgBox("The line item could not be added." & vbCrLf & ex.Message)
        End Try
        ' Runs whether or not the Try succeeded.
        cn.Close()
        'Re-start the items qty field in case of mult adds
        txtQty.Text = 1
        ' Totals are recomputed even when the add failed.
        GetTotals()
    End Sub

    ''' <summary>
    ''' Fields outside this list keep their values, including txtQty, the tax boxes, cmbPartMarkup
    ''' and the condition radio buttons, so the next part starts with the same quantity and tax
    ''' settings.
    ''' </summary>
    Private Sub ClearFieldsForNewPart()
        'This routine clears most fields for a new part being added.
        txtItemCode.Text = ""
        cmbDescription.Text = ""
        txtPrice.Text = "0.00"
        cmbCategory.Text = ""
        cmbSubCategory.Text = ""
        cmbDescription.Items.Clear()
        cmbCategory.Items.Clear()
        cmbSubCategory.Items.Clear()
        lblCost.Visible = False
        txtCost.Visible = False
        ' The cost box is hidden as well as reset to a formatted zero.
        txtCost.Text = FormattingProcs.FormatNumber2(0)
        txtExtendedDescription.Text = ""
    End Sub

    Private Sub ClearFields()
        'This routine is used to clear fields when switching
        'between each of the item types.
        'It merely clears the text and combo boxes of data.
        Call SetupUpdate(False)
        booEditLineItem = False
        chkPriceOverride.Checked = False
        chkPriceOverride.Visible = False
        txtItemCode.Text = ""
        cmbCategory.Text = ""
        cmbSubCategory.Text = ""
        cmbDescription.Text = ""
        cmbPartMarkup.Text = ""
        txtQty.Text = 1
        chkTax1.Checked = False
        chkTax2.Checked = False
        txtPrice.Text = FormattingProcs.FormatNumber2(0)
        strTechComments = ""
        cmbLaborHrs.Text = ""
        txtSubTotal.Text = FormattingProcs.FormatNumber2(0)
        txtTotalTax1.Text = FormattingProcs.FormatNumber2(0)
        txtTotalTax2.Text = FormattingProcs.FormatNumber2(0)
        txtGrandTotal.Text = FormattingProcs.FormatNumber2(0)
        cmbCategory.Text = ""
        cmbSubCategory.Text = ""
        cmbDescription.Items.Clear()
        cmbCategory.Items.Clear()
        cmbSubCategory.Items.Clear()
        txtExtendedDescription.Text = ""
    End Sub

    Private Sub ClearRadioButtons()
        ' Only the item-type radio buttons are unchecked; the part condition radio buttons keep
        ' their state.
        radParts.Checked = False
        radLabor.Checked = False
        radJobPacks.Checked = False
        radSubletLabor.Checked = False
        radMiscItems.Checked = False
    End Sub

    ''' <summary>
    ''' Rebinds the grid to every line of the current item type on the current order, then formats
    ''' the grid, refreshes the totals and disables Delete.
    ''' </summary>
    Private Sub FillDataGrid()
        Dim strSql As String
        Dim MyUtils As New renveNix.Utils
        strSql = String.Empty

        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then
            strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, SinglePrice, TotalPrice, " & _
                     "PartCondition, Tax1, Tax2, NoninventoriedPart, Loc1PartQty, " & _
                     "Loc2PartQty, Loc3PartQty, Loc4PartQty, Loc5PartQty, Loc6PartQty, Loc7PartQty, " & _
                     "Loc8PartQty, Loc9PartQty, Loc10PartQty, OrderClosed, DateClosed, Cost, " & _
                     "Qty, PartCondition, ExtendedDescription " & _
                     "from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.Parts & " and OrderID=" & frmMain.intOrderID
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
            strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, LaborHours, SinglePrice, TotalPrice, Comments, " & _
                     "Tax1, Tax2, Cost,ExtendedDescription from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.Labor & " and OrderID=" & frmMain.intOrderID
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.JobPacks Then
            strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, SinglePrice, TotalPrice, Tax1, Tax2, Cost, ExtendedDescription from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.JobPacks & " and OrderID=" & frmMain.intOrderID
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems Then
            strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, Qty, SinglePrice, TotalPrice, Tax1, Tax2, Cost, ExtendedDescription from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.MiscItems & " and OrderID=" & frmMain.intOrderID
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Sublets Then
            strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, Qty, SinglePrice, TotalPrice, Tax1, Tax2, Cost, ExtendedDescription from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.Sublets & " and OrderID=" & frmMain.intOrderID
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.FuelOil Then
            strSql = "select ID, ItemType, OrderID, ItemCode, ItemName, Qty, SinglePrice, TotalPrice, Tax1, Tax2, Cost, ExtendedDescription from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.FuelOil & " and OrderID=" & frmMain.intOrderID
        End If

        Try
            Dim MyGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = MyGetData.ReadData(strSql)
            DataGridView1.DataSource = ds.Tables(0)
        Catch ex As Exception
            Dim MyErrorLogging As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strModuleName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            MyErrorLogging.LogError(strAssemblyName, strModuleName, ex.Message)
        End Try

       ' SetupGrid runs even when the read failed, against whatever data source the grid already
       ' had.
       Call SetupGrid()
        MyUtils.PauseTime(0)

        GetTotals()
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' Checks the description, then the item code, then the quantity for Parts, Sublets and
    ''' MiscItems. The ElseIf chain stops at the first failure, so each call shows at most one
    ''' message.
    ''' </summary>
    Private Function PassValidations() As Boolean
        Dim blnPassValidations As Boolean = True

        If cmbDescription.Text = "" Then
            blnPassValidations = False
            MsgBox("Invalid description")
        ElseIf txtItemCode.Text = "" Then
            blnPassValidations = False
            MsgBox("Invalid Item Code.")
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Parts _
        Or frmMain.ItemType = renveNix.Enums.ItemTypes.Sublets _
        Or frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems Then
            ' Val reads the leading number, so "2.5" passes, "3 pcs" reads as 3, and "0" or "abc"
            ' fail.
            If Val(txtQty.Text) < 1 Then
                blnPassValidations = False
                MsgBox("Invalid Qty.")
            End If
        End If

        Return blnPassValidations
    End Function
End Class
