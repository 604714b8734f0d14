' Computes and displays the current order's subtotal, two tax totals and grand total for the item
' type chosen on frmMain, by summing its stored line items in the database, and rebuilds the
' line-item form when the user switches item type. The radio button handlers clear the fields and,
' when their button becomes checked, store the new type in frmMain.ItemType, optionally repopulate
' categories, then run SetupForm and FillDataGrid (Parts fills the grid first). SetupForm shows
' and labels the controls for that type, loads its lookup lists and finishes with SetupTaxation.
' SetupGrid hides and formats grid columns by position for the same type. frmMain.ItemType and
' frmMain.intOrderID are shared state read by the queries and layout code, so ItemType must be set
' before any of them run.
Option Explicit On

Imports renveNix.VBFixesAndExtras
Imports System.Data.SqlClient
Imports renveNix.Shops
Imports renveNix.FormattingProcs
Imports System.Reflection
Imports renveNix.DBTransactions
Imports renveNix.Jobs
Imports System.Data.SqlClient.SqlException


Partial Public Class frmLineItems
    Inherits Form


    ''' <summary>
    ''' Fills the form-level total fields and their text boxes. The totals are zeroed first, so a
    ''' failed query leaves zero rather than a value from an earlier type. The query helpers already
    ''' return 0 when nothing matches or an error is logged, so the grand total is always a number.
    ''' </summary>
    Private Sub GetTotals()
        dblSubTotal = 0
        dblTTLTax1 = 0
        dblTTLTax2 = 0
        dblGrandTotal = 0
        ' The subtotal, tax1 and tax2 are each fetched by a separate query against the current
        ' order and item type.
        dblSubTotal = GetTotals2()
        dblTTLTax1 = GetTotalsTax1()
        dblTTLTax2 = GetTotalsTax2()
        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then
            dblSubTotal = GetTotals2()
            dblTTLTax1 = GetTotalsTax1()
            dblTTLTax2 = GetTotalsTax2()
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
            dblSubTotal = GetTotals2()
            dblTTLTax1 = GetTotalsTax1()
            dblTTLTax2 = GetTotalsTax2()
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Sublets Then
            dblSubTotal = GetTotals2()
            dblTTLTax1 = GetTotalsTax1()
            dblTTLTax2 = GetTotalsTax2()
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.FuelOil Then
            dblSubTotal = GetTotals2()
            dblTTLTax1 = GetTotalsTax1()
            dblTTLTax2 = GetTotalsTax2()
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems Then
            dblSubTotal = GetTotals2()
            dblTTLTax1 = GetTotalsTax1()
            dblTTLTax2 = GetTotalsTax2()
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.JobPacks Then
            dblSubTotal = GetTotals2()
            dblTTLTax1 = GetTotalsTax1()
            dblTTLTax2 = GetTotalsTax2()
        Else
            ' For an item type outside the six listed, the subtotal keeps the value fetched above,
            ' but both taxes are read from frmMod's text boxes. Val parses the leading number and
            ' gives 0 for blank or non-numeric text, so "12.50abc" gives 12.5 and "" gives 0.
            dblTTLTax1 = Val(frmMod.txtTax1.Text)
            dblTTLTax2 = Val(frmMod.txtTax2.Text)
        End If


        ' The grand total is the subtotal plus both taxes. For example, a subtotal of 200 with
        ' taxes of 10 and 6 gives 216. Each value is then written to its own text box through
        ' FormatNumber2.
        dblGrandTotal = dblSubTotal + (dblTTLTax1 + dblTTLTax2)
        txtSubTotal.Text = FormattingProcs.FormatNumber2(dblSubTotal)
        txtTotalTax1.Text = FormattingProcs.FormatNumber2(dblTTLTax1)
        txtTotalTax2.Text = FormattingProcs.FormatNumber2(dblTTLTax2)
        txtGrandTotal.Text = FormattingProcs.FormatNumber2(dblGrandTotal)
    End Sub

    ''' <summary>
    ''' Returns the summed TotalPrice of the current order's items of the current type, as an Object
    ''' holding a Double from Val, or the initial 0. An aggregate query returns one row. When no
    ''' items match, SUM yields NULL, and the conversion below turns that into 0. Any exception is
    ''' logged with the assembly and method name and swallowed, so callers see 0 instead of an
    ''' error.
    ''' </summary>
    Private Function GetTotals2() As Object
        Dim dblTotal As Object = 0
        Dim strSQL As String = String.Empty
        ' frmMain.ItemType is an enum, so concatenation inserts its numeric value, and the query
        ' filters on both that type number and the order ID.
        strSQL = "select SUM(TotalPrice) as TTLPrice from OrdersItems where ItemType=" & frmMain.ItemType & " AND OrderID = " & frmMain.intOrderID
        Try
            Dim objData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim tblRecords As New DataSet
            tblRecords = objData.ReadData(strSQL)
            ' The aggregate produces a single row, so this loop body runs once. If more rows
            ' arrived, the last one would win.
            For Each objrow As DataRow In tblRecords.Tables(0).Rows
                ' Prefixing "" turns a DBNull SUM into an empty string, which Val reads as 0. A
                ' value of 45.5 stays 45.5.
                dblTotal = Val("" & objrow.Item("TTLPrice"))
            Next

        Catch ex As Exception
            ' Logging records the executing assembly's name, this method's name and the exception
            ' message only. Execution then falls through to return the default 0.
            Dim objErrorLog As New renveNix.ErrorLogging
            Dim strAssembly As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLog.LogError(strAssembly, strMethod, ex.Message)
        End Try


        Return (dblTotal)
    End Function

    ''' <summary>
    ''' Same query pattern as GetTotals2, but it sums the Tax1 column under the alias TTLTax1. The
    ''' three total helpers differ only in column and alias, so a change to the filter in one
    ''' usually belongs in all three.
    ''' </summary>
    Private Function GetTotalsTax1() As Object
        Dim dblTotal As Object
        Dim strSQL As String = String.Empty
        dblTotal = 0
        strSQL = "select SUM(Tax1) as TTLTax1 from OrdersItems where ItemType=" & frmMain.ItemType & " AND OrderID = " & frmMain.intOrderID
        Try

            Dim objData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim tblRecords As New DataSet
            tblRecords = objData.ReadData(strSQL)
            For Each objrow As DataRow In tblRecords.Tables(0).Rows
                ' The alias read here must match the one in the SELECT above, or Item throws and
                ' the catch returns 0.
                dblTotal = Val("" & objrow.Item("TTLTax1"))
            Next

        Catch ex As Exception
            Dim objErrorLog As New renveNix.ErrorLogging
            Dim strAssembly As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLog.LogError(strAssembly, strMethod, ex.Message)
        End Try


        Return (dblTotal)
    End Function

    ''' <summary>
    ''' Same pattern again for the Tax2 column, aliased TTLTax2. GetTotals uses it as the second tax
    ''' amount.
    ''' </summary>
    Private Function GetTotalsTax2() As Object
        Dim dblTotal As Object
        Dim strSQL As String = String.Empty
        dblTotal = 0
        strSQL = "select SUM(Tax2) as TTLTax2 from OrdersItems where ItemType=" & frmMain.ItemType & " AND OrderID = " & frmMain.intOrderID
        Try

            Dim objData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim tblRecords As New DataSet
            tblRecords = objData.ReadData(strSQL)
            For Each objrow As DataRow In tblRecords.Tables(0).Rows
                ' DBNull from an empty match becomes 0 through the same "" concatenation and Val
                ' conversion.
                dblTotal = Val("" & objrow.Item("TTLTax2"))
            Next

        Catch ex As Exception
            Dim objErrorLog As New renveNix.ErrorLogging
            Dim strAssembly As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLog.LogError(strAssembly, strMethod, ex.Message)
        End Try


        Return (dblTotal)
    End Function

    ''' <summary>
    ''' Reads the settings from the database on every call. Only when TaxationType equals
    ''' "parts/labor" does it split the taxes: parts show and tick only chkTax1, and labor shows and
    ''' ticks only chkTax2. Other taxation types, and the other item types, keep whatever checkbox
    ''' state SetupForm gave them. It tests the radio buttons rather than frmMain.ItemType, and it
    ''' runs last in SetupForm so its choice overrides the visibility set there.
    ''' </summary>
    Private Sub SetupTaxation()
        Dim objSett As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
        objSett.GetInfo()
        If objSett.TaxationType = "parts/labor" Then
            If radParts.Checked = True Then
                chkTax1.Visible = True
                chkTax2.Visible = False
                chkTax1.Checked = True
                chkTax2.Checked = False
            ElseIf radLabor.Checked = True Then
                chkTax1.Visible = False
                chkTax2.Visible = True
                chkTax1.Checked = False
                chkTax2.Checked = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both on the button that loses its check and on the one that gains it.
    ''' ClearFields runs in both cases, but the setup only runs for the newly checked button. Parts
    ''' alone loads the part markup names, fills the grid before SetupForm and shows PictureBox1.
    ''' </summary>
    Private Sub radParts_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radParts.CheckedChanged
        ClearFields()
        If radParts.Checked = True Then
            ' The type is stored before anything else because category population, the grid fill,
            ' SetupForm and the totals queries all read frmMain.ItemType.
            frmMain.ItemType = renveNix.Enums.ItemTypes.Parts
            If booPopulateCategories = True Then
                PopulateCategoriesAndSubCategories()
            End If
            GetPartMarkupNames()
            FillDataGrid()
            SetupForm()
            PictureBox1.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Besides switching type, this handler ties btnImportLaborGuide to the Labor selection. When
    ''' Labor loses its check, the button is disabled and the handler returns early, leaving the
    ''' rest of the setup to the newly checked type's handler.
    ''' </summary>
    Private Sub radLabor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radLabor.CheckedChanged
        ClearFields()
        If radLabor.Checked Then
            frmMain.ItemType = renveNix.Enums.ItemTypes.Labor
            btnImportLaborGuide.Enabled = True
        Else
            btnImportLaborGuide.Enabled = False
            Exit Sub
        End If
        ' Categories are reloaded only when booPopulateCategories is set. Otherwise the combos
        ' keep their current contents.
        If booPopulateCategories = True Then
            PopulateCategoriesAndSubCategories()
        End If
        SetupForm()
        FillDataGrid()
        PictureBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Same sequence as the other non-part types: clear the fields, record Sublets, optionally
    ''' reload categories, lay out the form, fill the grid and hide the picture.
    ''' </summary>
    Private Sub radSublets_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSubletLabor.CheckedChanged
        ClearFields()
        If radSubletLabor.Checked = True Then
            frmMain.ItemType = renveNix.Enums.ItemTypes.Sublets
            If booPopulateCategories = True Then
                PopulateCategoriesAndSubCategories()
            End If
            SetupForm()
            FillDataGrid()
            PictureBox1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The fuel and oil type follows the common non-part sequence. SetupForm then makes its
    ''' quantity editable and starts it at 0.
    ''' </summary>
    Private Sub radFuelAndOil_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radFuelAndOil.CheckedChanged
        ClearFields()
        If radFuelAndOil.Checked = True Then
            frmMain.ItemType = renveNix.Enums.ItemTypes.FuelOil
            If booPopulateCategories = True Then
                PopulateCategoriesAndSubCategories()
            End If
            SetupForm()
            FillDataGrid()
            PictureBox1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The miscellaneous type follows the common non-part sequence, with its quantity editable like
    ''' fuel and oil.
    ''' </summary>
    Private Sub radMiscItems_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radMiscItems.CheckedChanged
        ClearFields()
        If radMiscItems.Checked = True Then
            frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems
            If booPopulateCategories = True Then
                PopulateCategoriesAndSubCategories()
            End If
            SetupForm()
            FillDataGrid()
            PictureBox1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The job pack type follows the common non-part sequence. SetupForm hides quantity, markup and
    ''' labor hours for it.
    ''' </summary>
    Private Sub radJobPacks_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radJobPacks.CheckedChanged
        ClearFields()
        If radJobPacks.Checked = True Then
            frmMain.ItemType = renveNix.Enums.ItemTypes.JobPacks
            If booPopulateCategories = True Then
                PopulateCategoriesAndSubCategories()
            End If
            SetupForm()
            FillDataGrid()
            PictureBox1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' When PublicSoftwareType is 10 or 15, the quantity is typed directly: txtQty is editable and
    ''' btnGetQty is disabled. Categories, discount and the sublet, job pack, fuel/oil and
    ''' miscellaneous type buttons are also disabled. Otherwise the quantity is entered through
    ''' btnGetQty, txtQty is read-only, and the category combos follow booPopulateCategories.
    ''' Taxation controls are adjusted afterwards in either case.
    ''' </summary>
    Private Sub EnableDisableControls()
        If PublicVars.PublicSoftwareType = 10 Or PublicVars.PublicSoftwareType = 15 Then
            btnGetQty.Enabled = False
            txtQty.ReadOnly = False
            cmbCategory.Enabled = False
            cmbSubCategory.Enabled = False
            chkApplyDiscount.Enabled = False
            radSubletLabor.Enabled = False
            radJobPacks.Enabled = False
            radFuelAndOil.Enabled = False
            radMiscItems.Enabled = False
        Else
            btnGetQty.Enabled = True
            txtQty.ReadOnly = True
            If booPopulateCategories = True Then
                cmbCategory.Enabled = True
                cmbSubCategory.Enabled = True
            Else
                cmbCategory.Enabled = False
                cmbSubCategory.Enabled = False
            End If
        End If
        EnableDisableTaxation()
    End Sub

    ''' <summary>
    ''' Hides the item-entry controls, the grid and the price fields so the form shows no
    ''' type-specific layout. chkTax2 is the one exception: it is made visible when
    ''' boo2LevelsTaxation is set and left as it was otherwise.
    ''' </summary>
    Private Sub MakeControlsInvisible()
        txtExtendedDescription.Visible = False
        lblExtendedDescription.Visible = False
        cmbPartMarkup.Visible = False
        lblPartMarkup.Visible = False
        lblQty.Visible = False
        txtQty.Visible = False
        cmbLaborHrs.Visible = False
        lblLaborHrs.Visible = False
        cmbLaborHrs.Visible = False
        lblCategory.Visible = False
        lblSubCategory.Visible = False
        lblDescription.Visible = False
        txtItemCode.Visible = False
        cmbCategory.Visible = False
        cmbSubCategory.Visible = False
        cmbDescription.Visible = False
        btnGetQty.Visible = False
        chkTax1.Visible = False
        If boo2LevelsTaxation Then
            chkTax2.Visible = True
        End If
        chkApplyDiscount.Visible = False
        grpPartCondition.Visible = False
        btnAddItem.Visible = False
        btnUpdateItem.Visible = False
        btnDelete.Visible = False
        DataGridView1.Visible = False
        lblPrice.Visible = False
        txtPrice.Visible = False
    End Sub


    ''' <summary>
    ''' Lays out the form for frmMain.ItemType. It first resets the price override and hides cost,
    ''' then shows the controls and loads the lookups for the active type, and finally applies
    ''' SetupTaxation. When PublicSoftwareType is 5 and frmMain.booUseCategories is set, every
    ''' branch loads categories first; otherwise it loads descriptions directly. If no branch
    ''' matches, only the initial resets and SetupTaxation take effect.
    ''' </summary>
    Private Sub SetupForm()
        chkPriceOverride.Visible = False
        chkPriceOverride.Checked = False
        txtPrice.Enabled = True
        lblCost.Visible = False
        txtCost.Visible = False
        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then
            lblItemCode.Text = "Item Code"
            lblPartMarkup.Text = "Part Markup"
            lblQty.Text = "Qty"
            ' Parts start with a quantity of 1. Fuel/oil and miscellaneous items start at 0
            ' further down.
            txtQty.Text = "1"
            If PublicVars.PublicSoftwareType = 5 Then
                If frmMain.booUseCategories = False Then
                    PopulateDescription()
                Else
                    PopulateCategory()
                End If
            Else
                PopulateDescription()
            End If
            ' The markup list is loaded before SetTextForPartsMarkup, which works on the loaded
            ' list.
            PopulatePartsMarkup()
            SetTextForPartsMarkup()
            ' With software type 10, the part condition group and its four options are all
            ' disabled. Otherwise the group's enabled state follows the PrintPartCondition
            ' setting.
            If PublicVars.PublicSoftwareType = 10 Then
                grpPartCondition.Enabled = False
                radNewNonOEM.Enabled = False
                radNewOEM.Enabled = False
                radUsed.Enabled = False
                radReconditioned.Enabled = False
            Else
                Dim objSett As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
                objSett.GetInfo()
                ' The group is enabled when PrintPartCondition is False and disabled when it is
                ' True. The four option buttons are enabled in both cases, so only the group's own
                ' state changes.
                If objSett.PrintPartCondition = False Then
                    grpPartCondition.Enabled = True
                Else
                    grpPartCondition.Enabled = False
                End If
                radNewNonOEM.Enabled = True
                radNewOEM.Enabled = True
                radUsed.Enabled = True
                radReconditioned.Enabled = True
            End If


            lblLaborHrs.Visible = False
            lblQty.Visible = True
            lblCategory.Visible = True
            lblSubCategory.Visible = True
            lblDescription.Visible = True
            txtItemCode.Visible = True
            cmbCategory.Visible = True
            cmbSubCategory.Visible = True
            cmbDescription.Visible = True
            cmbPartMarkup.Visible = True
            lblPartMarkup.Visible = True
            txtQty.Visible = True
            btnGetQty.Visible = True
            chkTax1.Visible = True
            If boo2LevelsTaxation Then
                chkTax2.Visible = True
            End If
            chkApplyDiscount.Visible = False
            btnAddItem.Visible = True
            btnUpdateItem.Visible = True
            btnDelete.Visible = True
            lblPrice.Visible = True
            DataGridView1.Visible = True
            txtPrice.Visible = True
            cmbLaborHrs.Visible = False
            txtExtendedDescription.Visible = True
            ' For parts, the extended description box is shown while its label stays hidden. The
            ' other types show both.
            lblExtendedDescription.Visible = False
            ' chkTax1 is ticked only when parts/labor taxation applies and parts are taxed. It is
            ' never unticked here, so an earlier tick persists.
            If booPartsLaborTaxation Then
                If booPartsTaxed Then
                    chkTax1.Checked = True
                End If
            End If
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
            ' The labor price is not typed directly. txtPrice is disabled, and chkPriceOverride is
            ' offered instead and starts unchecked from the reset above.
            txtPrice.Enabled = False
            chkPriceOverride.Visible = True
            lblItemCode.Text = "Item Code"
            txtQty.Visible = False
            If frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
                lblQty.Visible = False
                lblPrice.Visible = True
                ' The markup combo is reused as the labor rate selector by relabeling it.
                ' PopulatePartsMarkup and PopulateLaborHours below fill it and the hours combo.
                lblPartMarkup.Text = "Labor Rate"
                cmbPartMarkup.Visible = True
                lblPartMarkup.Visible = True
                cmbLaborHrs.Visible = True
                lblLaborHrs.Visible = True
            Else
                lblQty.Visible = False
                lblPrice.Text = "Price"
            End If
            txtPrice.Visible = True
            grpPartCondition.Visible = False
            btnGetQty.Visible = False
            lblCategory.Visible = True
            lblSubCategory.Visible = True
            lblDescription.Visible = True
            txtItemCode.Visible = True
            cmbCategory.Visible = True
            cmbSubCategory.Visible = True
            cmbDescription.Visible = True
            chkTax1.Visible = True
            If boo2LevelsTaxation Then
                chkTax2.Visible = True
            End If
            btnAddItem.Visible = True
            btnUpdateItem.Visible = True
            btnDelete.Visible = True
            DataGridView1.Visible = True
            txtExtendedDescription.Visible = True
            lblExtendedDescription.Visible = True

            If PublicVars.PublicSoftwareType = 5 Then
                If frmMain.booUseCategories = False Then
                    PopulateDescription()
                Else
                    PopulateCategory()
                End If

            Else
                PopulateDescription()
            End If
            PopulatePartsMarkup()
            PopulateLaborHours()
            ' For labor, chkTax2 is ticked only when booPartsLaborTaxation is False and
            ' booLaborTaxed is True. As with parts, nothing is unticked.
            If booPartsLaborTaxation = False Then
                If booLaborTaxed = True Then
                    chkTax2.Checked = True
                End If
            End If
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.JobPacks Then
            ' Job packs show a price but no quantity, markup or labor hours. Their category or
            ' description list is loaded the same way as the other types.
            lblLaborHrs.Visible = False
            lblPrice.Visible = True
            lblItemCode.Text = "Item Code"
            txtQty.Visible = False
            lblPartMarkup.Visible = False
            lblQty.Visible = False
            lblPrice.Text = "Price"
            cmbPartMarkup.Visible = False
            lblLaborHrs.Visible = False
            cmbLaborHrs.Visible = False
            txtPrice.Visible = True
            grpPartCondition.Visible = False
            btnGetQty.Visible = False
            lblCategory.Visible = True
            lblSubCategory.Visible = True
            lblDescription.Visible = True
            txtItemCode.Visible = True
            cmbCategory.Visible = True
            cmbSubCategory.Visible = True
            cmbDescription.Visible = True
            chkTax1.Visible = True
            If boo2LevelsTaxation Then
                chkTax2.Visible = True
            End If
            btnAddItem.Visible = True
            btnUpdateItem.Visible = True
            btnDelete.Visible = True
            DataGridView1.Visible = True
            txtExtendedDescription.Visible = True
            lblExtendedDescription.Visible = True
            If PublicVars.PublicSoftwareType = 5 Then
                If frmMain.booUseCategories = False Then
                    PopulateDescription()
                Else
                    PopulateCategory()
                End If
            Else
                PopulateDescription()
            End If
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Sublets Then
            ' Sublets hide quantity, markup and labor hours, and show the grid, price and category
            ' or description lookups.
            btnGetQty.Visible = False
            txtQty.Visible = False
            lblItemCode.Text = "Item Code"

            cmbPartMarkup.Visible = False
            lblPartMarkup.Visible = False
            lblQty.Visible = False
            txtQty.Visible = False
            cmbLaborHrs.Visible = False
            lblLaborHrs.Visible = False
            DataGridView1.Visible = True
            grpPartCondition.Visible = False
            If PublicVars.PublicSoftwareType = 5 Then
                If frmMain.booUseCategories = False Then
                    PopulateDescription()
                Else
                    PopulateCategory()
                End If
            Else
                PopulateDescription()
            End If
            lblCategory.Visible = True
            lblSubCategory.Visible = True
            lblDescription.Visible = True
            txtItemCode.Visible = True
            cmbCategory.Visible = True
            cmbSubCategory.Visible = True
            cmbDescription.Visible = True
            chkTax1.Visible = True
            txtExtendedDescription.Visible = True
            lblExtendedDescription.Visible = True
            If boo2LevelsTaxation Then
                chkTax2.Visible = True
            End If
            txtPrice.Visible = True
            btnAddItem.Visible = True
            btnUpdateItem.Visible = True
            btnDelete.Visible = True
            lblPrice.Visible = True
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.FuelOil Then
            btnGetQty.Visible = False
            lblItemCode.Text = "Item Code"
            cmbPartMarkup.Visible = False
            lblPartMarkup.Visible = False
            cmbLaborHrs.Visible = False
            lblLaborHrs.Visible = False
            ' Assigning the integer 0 to Text stores "0". Fuel and oil quantity starts empty of
            ' value and can be typed, unlike parts, whose quantity comes through btnGetQty.
            txtQty.Text = 0
            txtQty.ReadOnly = False
            grpPartCondition.Visible = False
            lblQty.Text = "Qty"
            If PublicVars.PublicSoftwareType = 5 Then
                If frmMain.booUseCategories = False Then
                    PopulateDescription()
                Else
                    PopulateCategory()
                End If
            Else
                PopulateDescription()
            End If
            lblCategory.Visible = True
            lblSubCategory.Visible = True
            lblDescription.Visible = True
            txtItemCode.Visible = True
            cmbCategory.Visible = True
            cmbSubCategory.Visible = True
            cmbDescription.Visible = True
            DataGridView1.Visible = True
            chkTax1.Visible = True
            txtExtendedDescription.Visible = True
            lblExtendedDescription.Visible = True

            If boo2LevelsTaxation Then
                chkTax2.Visible = True
            End If
            txtPrice.Visible = True
            btnAddItem.Visible = True
            btnUpdateItem.Visible = True
            btnDelete.Visible = True
            lblPrice.Visible = True
            lblQty.Visible = True
            txtQty.Visible = True
            txtQty.Enabled = True
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems Then
            ' Miscellaneous items mirror fuel and oil. lblQty is hidden first and then shown again
            ' further down, so the final state shows the editable quantity.
            btnGetQty.Visible = False
            lblItemCode.Text = "Item Code"
            cmbPartMarkup.Visible = False
            lblPartMarkup.Visible = False
            lblQty.Visible = False
            cmbLaborHrs.Visible = False
            lblLaborHrs.Visible = False
            txtQty.Text = 0
            txtQty.ReadOnly = False
            grpPartCondition.Visible = False
            lblQty.Text = "Qty"
            If PublicVars.PublicSoftwareType = 5 Then
                If frmMain.booUseCategories = False Then
                    PopulateDescription()
                Else
                    PopulateCategory()
                End If
            Else
                PopulateDescription()
            End If
            lblCategory.Visible = True
            lblSubCategory.Visible = True
            lblDescription.Visible = True
            txtItemCode.Visible = True
            cmbCategory.Visible = True
            cmbSubCategory.Visible = True
            cmbDescription.Visible = True
            DataGridView1.Visible = True
            chkTax1.Visible = True
            If boo2LevelsTaxation Then
                chkTax2.Visible = True
            End If
            txtPrice.Visible = True
            btnAddItem.Visible = True
            btnUpdateItem.Visible = True
            btnDelete.Visible = True
            lblPrice.Visible = True
            lblQty.Visible = True
            txtQty.Visible = True
            txtQty.Enabled = True
            txtExtendedDescription.Visible = True
            lblExtendedDescription.Visible = True
        End If
        ' SetupTaxation runs last so its parts/labor rule can override the tax checkbox visibility
        ' and ticks set above.
        SetupTaxation()
    End Sub

    ''' <summary>
    ''' Column indexes are positional, so they must match the column order of the data FillDataGrid
    ''' loads for the same type. An index past the grid's column count throws
    ''' ArgumentOutOfRangeException. Parts use columns up to 25, labor up to 12, job packs up to 10
    ''' and the others up to 11.
    ''' </summary>
    Private Sub SetupGrid()
        ' All six types hide columns 0 to 3 and show column 4. An item type outside the six leaves
        ' the columns unchanged, but the selection settings at the end still apply.
        With DataGridView1
            If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = True
                .Columns(4).Width = 350

                .Columns(5).Visible = False
                .Columns(6).Visible = True
                .Columns(6).Width = 75
                ' "C2" formats with the current culture's currency symbol and two decimals, so
                ' 12.5 displays as $12.50 under a US culture.
                .Columns(6).DefaultCellStyle.Format = "C2"
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(7).Visible = False
                .Columns(8).Visible = False
                .Columns(9).Visible = False
                .Columns(10).Visible = False

                ' Parts show columns 11 to 20 and hide 21 to 25. The grid's data for parts must
                ' therefore have at least 26 columns.
                .Columns(11).Visible = True
                .Columns(12).Visible = True
                .Columns(13).Visible = True
                .Columns(14).Visible = True
                .Columns(15).Visible = True
                .Columns(16).Visible = True
                .Columns(17).Visible = True
                .Columns(18).Visible = True
                .Columns(19).Visible = True
                .Columns(20).Visible = True
                .Columns(21).Visible = False
                .Columns(22).Visible = False
                .Columns(23).Visible = False
                .Columns(24).Visible = False
                .Columns(25).Visible = False
            ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = True
                .Columns(4).Width = 350
                .Columns(5).Visible = True
                .Columns(5).Width = 50
                ' Labor column 5 uses "n2", a plain number with two decimals and group separators,
                ' so 1.5 shows as 1.50. Column 7 gets the currency format.
                .Columns(5).DefaultCellStyle.Format = "n2"
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(6).Visible = False
                .Columns(7).Visible = True

                .Columns(7).Width = 50
                .Columns(7).DefaultCellStyle.Format = "C2"
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(8).Visible = False
                .Columns(9).Visible = False
                .Columns(10).Visible = False
                .Columns(11).Visible = False
                .Columns(12).Visible = False
            ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Sublets Then
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = True
                .Columns(5).Visible = False

                ' Sublets show only columns 4 and 6 among their columns, with column 6 as
                ' currency.
                .Columns(6).Visible = True
                .Columns(6).DefaultCellStyle.Format = "C2"
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(7).Visible = False
                .Columns(8).Visible = False
                .Columns(9).Visible = False
                .Columns(10).Visible = False
            ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.FuelOil Then
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = True
                .Columns(5).Visible = True
                ' Fuel and oil show columns 4 to 7, with 6 and 7 formatted as currency. The last
                ' index touched is 11.
                .Columns(6).Visible = True
                .Columns(6).DefaultCellStyle.Format = "C2"
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(7).Visible = True
                .Columns(7).DefaultCellStyle.Format = "C2"
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(8).Visible = False
                .Columns(9).Visible = False
                .Columns(10).Visible = False
                .Columns(11).Visible = False
            ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems Then
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = True
                .Columns(5).Visible = True
                ' Miscellaneous column 6 is hidden but still formatted, so the currency format
                ' takes effect if it is made visible later.
                .Columns(6).Visible = False
                .Columns(6).DefaultCellStyle.Format = "C2"
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(7).Visible = True
                .Columns(7).DefaultCellStyle.Format = "C2"
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(8).Visible = False
                .Columns(9).Visible = False
                .Columns(10).Visible = False
                .Columns(11).Visible = False
            ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.JobPacks Then
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = True
                .Columns(5).Visible = True
                ' Job packs show columns 4 to 7 with currency on 6 and 7. They touch indexes only
                ' up to 10, fewer than the other non-part types.
                .Columns(6).Visible = True
                .Columns(6).DefaultCellStyle.Format = "C2"
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(7).Visible = True
                .Columns(7).DefaultCellStyle.Format = "C2"
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(8).Visible = False
                .Columns(9).Visible = False
                .Columns(10).Visible = False
            End If
            ' Clicking any cell selects its whole row, at most one row can be selected at a time,
            ' and cells cannot be edited in place in the grid.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            .ReadOnly = True
        End With
    End Sub


End Class
