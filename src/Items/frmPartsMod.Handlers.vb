Imports System.Data.OleDb


Partial Public Class frmPartsMod
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set by ReadData from the ImageName column and passed back unchanged as the image-name
    ''' argument of WritePartsItem. The image screens opened from this form do not update it, and
    ''' LoadPicture finds its picture by item ID and image kind instead of by this name.
    ''' </summary>
    Private strImageName As String
    ''' <summary>
    ''' Created along with the form and used in WriteData, right after the record has been written.
    ''' </summary>
    Private Utils As New renveNix.Utils

    ''' <summary>
    ''' Load calls this before ReadData. ReadData only ever sets the tax boxes to checked and never
    ''' clears them, so the states forced here are the starting point that stored True values are
    ''' added to.
    ''' </summary>
    Private Sub SetupTaxation()

        ' TaxationType is read only after GetInfo has run on this new settings object.
        Dim Settings As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
        Settings.GetInfo()

        ' Only the exact setting value "multi line" enables the second tax flag, and only when two
        ' tax levels are configured. In that case the current checked states are left as loaded.
        ' Any other taxation type forces the part to be taxed on the first level only.
        If Settings.TaxationType = "multi line" Then
            Dim TaxProcs As New renveNix.TaxProcs(PublicVars.PublicConnectionString)
            chkTax1.Visible = True
            ' The second box's checked state is left alone here. WriteData sends chkTax2.Checked
            ' whether or not the box is visible, so a hidden box still saves whatever value it
            ' holds.
            chkTax2.Visible = TaxProcs.GetTwoLevelsTaxation
        Else
            chkTax1.Visible = True
            chkTax1.Checked = True
            chkTax2.Visible = False
            chkTax2.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' The image screen is opened for the PartPictures kind and the current item ID. In Add mode
    ''' that ID is the row Load has just created, so pictures attach to the new part before it is
    ''' saved.
    ''' </summary>
    Private Sub btnGetPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGetPicture.Click
        Dim ImageForm As New ImageTracking.frmMain(PublicVars.PublicConnectionString, _
                                                        PublicVars.PublicAppInitials, PublicVars.PublicLoginID, _
                                                        frmMain.EnumImages.PartPictures, frmMain.intItemID)
        ImageForm.ShowDialog()
        ' ShowDialog blocks until the image screen closes, so the picture is reloaded only after
        ' any change made there.
        LoadPicture(frmMain.intItemID)
    End Sub
    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter


    End Sub
    ''' <summary>
    ''' ValidateSecurity disables this button for logins without modify rights. The selection in
    ''' cmbSupplier is not changed by anything done on the supplier screen.
    ''' </summary>
    Private Sub btnSuppliers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        Dim Supp As New Suppliers.frmMain(PublicVars.PublicConnectionString, _
                                       PublicVars.PublicAppInitials, PublicVars.PublicLoginID)
        ' The supplier screen is modal. The combo is not repopulated when it closes, so suppliers
        ' added there appear only after a refresh.
        Supp.ShowDialog()

    End Sub
    ''' <summary>
    ''' Load calls this right after SetupTaxation. For software type 10 the combos are already
    ''' disabled by this check, and ExpressDisables then disables them again.
    ''' </summary>
    Private Sub EnableDisableCategoryCombos()
        ' The category combos are usable only when categories are turned on and the software type
        ' is 5. Otherwise both stay disabled, even if they hold values.
        If frmMain.booUseCategories = True And PublicVars.PublicSoftwareType = 5 Then
            cmbCategory.Enabled = True
            cmbSubCategory.Enabled = True
        Else
            cmbCategory.Enabled = False
            cmbSubCategory.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Only the price text is reformatted here. The margin labels are not refreshed;
    ''' GetMarkupProfitPercentages is called from txtCost_LostFocus.
    ''' </summary>
    Private Sub txtMarkup4Price_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMarkup4Price.LostFocus
        txtMarkup4Price.Text = FormattingProcs.FormatNumber2(Val(txtMarkup4Price.Text))
    End Sub
    Private Sub txtMarkup4Price_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txtMarkup5Price_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMarkup5Price.LostFocus
        txtMarkup5Price.Text = FormattingProcs.FormatNumber2(Val(txtMarkup5Price.Text))
    End Sub
    Private Sub txtMarkup5Price_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txtCost_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCost.LostFocus
        ' Only the margin labels are refreshed after a cost change. Markup prices that were
        ' already entered keep their amounts until their percentage boxes lose focus again.
        txtCost.Text = FormattingProcs.FormatNumber2(Val(txtCost.Text))
        ' This runs after the cost box has been rewritten, so the margin labels are computed from
        ' the reformatted cost text and not from the raw input.
        GetMarkupProfitPercentages()

    End Sub
    Private Sub txtCost_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' The plain price feeds none of the margin labels, which use the five markup prices, so
    ''' nothing else is recalculated when it loses focus.
    ''' </summary>
    Private Sub txtPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.LostFocus
        txtPrice.Text = FormattingProcs.FormatNumber2(Val(txtPrice.Text))

    End Sub
    Private Sub txtPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txtLoc2QtyOnHand_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc2QtyOnHand.LostFocus
        ' Val reads only the leading number and always uses '.' as the decimal point, whatever the
        ' culture. So "12abc" becomes 12, "1,234" becomes 1, and blank or non-numeric text becomes
        ' 0. The totals are recomputed from these normalised values.
        txtLoc2QtyOnHand.Text = Val(txtLoc2QtyOnHand.Text)
        ' TotalQuantities adds up all ten on-hand boxes and all ten back-ordered boxes, so a
        ' change in any one location refreshes both totals.
        TotalQuantities()
    End Sub
    Private Sub txtLoc2QtyOnHand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc2QtyOnHand.TextChanged

    End Sub
    ''' <summary>
    ''' Each location box has its own LostFocus handler with the same normalise-then-total step.
    ''' Locations 2 to 10 therefore update the totals only when focus leaves the box, not while
    ''' typing.
    ''' </summary>
    Private Sub txtLoc3QtyOnHand_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc3QtyOnHand.LostFocus
        txtLoc3QtyOnHand.Text = Val(txtLoc3QtyOnHand.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc3QtyOnHand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc3QtyOnHand.TextChanged

    End Sub
    Private Sub txtLoc4QtyOnHand_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc4QtyOnHand.LostFocus
        txtLoc4QtyOnHand.Text = Val(txtLoc4QtyOnHand.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc4QtyOnHand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc4QtyOnHand.TextChanged

    End Sub
    Private Sub txtLoc5QtyOnHand_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc5QtyOnHand.LostFocus
        txtLoc5QtyOnHand.Text = Val(txtLoc5QtyOnHand.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc5QtyOnHand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc5QtyOnHand.TextChanged

    End Sub
    Private Sub txtLoc2QtyBackOrdered_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc2QtyBackOrdered.LostFocus
        txtLoc2QtyBackOrdered.Text = Val(txtLoc2QtyBackOrdered.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc2QtyBackOrdered_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc2QtyBackOrdered.TextChanged

    End Sub
    Private Sub txtLoc3QtyBackOrdered_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc3QtyBackOrdered.LostFocus
        txtLoc3QtyBackOrdered.Text = Val(txtLoc3QtyBackOrdered.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc3QtyBackOrdered_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc3QtyBackOrdered.TextChanged

    End Sub
    Private Sub txtLoc4QtyBackOrdered_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc4QtyBackOrdered.LostFocus
        txtLoc4QtyBackOrdered.Text = Val(txtLoc4QtyBackOrdered.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc4QtyBackOrdered_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc4QtyBackOrdered.TextChanged

    End Sub
    Private Sub txtLoc5QtyBackOrdered_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc5QtyBackOrdered.LostFocus
        txtLoc5QtyBackOrdered.Text = Val(txtLoc5QtyBackOrdered.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc5QtyBackOrdered_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc5QtyBackOrdered.TextChanged

    End Sub
    ''' <summary>
    ''' Locations 6 to 10 have only LostFocus handlers. Their totals behave the same as locations 2
    ''' to 5, whose TextChanged handlers are empty.
    ''' </summary>
    Private Sub txtLoc6QtyOnHand_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc6QtyOnHand.LostFocus
        txtLoc6QtyOnHand.Text = Val(txtLoc6QtyOnHand.Text)
        TotalQuantities()
    End Sub
    Private Sub txtloc7QtyOnHand_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtloc7QtyOnHand.LostFocus
        txtloc7QtyOnHand.Text = Val(txtloc7QtyOnHand.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc8QtyOnHand_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc8QtyOnHand.LostFocus
        txtLoc8QtyOnHand.Text = Val(txtLoc8QtyOnHand.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc9QtyOnHand_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc9QtyOnHand.LostFocus
        txtLoc9QtyOnHand.Text = Val(txtLoc9QtyOnHand.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc10QtyOnHand_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc10QtyOnHand.LostFocus
        txtLoc10QtyOnHand.Text = Val(txtLoc10QtyOnHand.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc6QtyBackOrdered_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc6QtyBackOrdered.LostFocus
        txtLoc6QtyBackOrdered.Text = Val(txtLoc6QtyBackOrdered.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc7QtyBackOrdered_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc7QtyBackOrdered.LostFocus
        txtLoc7QtyBackOrdered.Text = Val(txtLoc7QtyBackOrdered.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc8QtyBackOrdered_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc8QtyBackOrdered.LostFocus
        txtLoc8QtyBackOrdered.Text = Val(txtLoc8QtyBackOrdered.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc9QtyBackOrdered_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc9QtyBackOrdered.LostFocus
        txtLoc9QtyBackOrdered.Text = Val(txtLoc9QtyBackOrdered.Text)
        TotalQuantities()
    End Sub
    Private Sub txtLoc10QtyBackOrdered_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc10QtyBackOrdered.LostFocus
        txtLoc10QtyBackOrdered.Text = Val(txtLoc10QtyBackOrdered.Text)
        TotalQuantities()
    End Sub
    Private Sub txtCoreCharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' This opens the image screen for the PhotoPic kind rather than PartPictures. The
        ' displayed picture is not reloaded afterwards.
        Dim ImageForm As New ImageTracking.frmMain(PublicVars.PublicConnectionString, _
                                            PublicVars.PublicAppInitials, PublicVars.PublicLoginID, _
                                            frmMain.EnumImages.PhotoPic, frmMain.intItemID)
        ImageForm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Disables markups, locations 2 to 10, pictures, categories and the margin display. Location
    ''' 1, cost, price, tax flags and supplier are not touched here and stay editable.
    ''' </summary>
    Private Sub ExpressDisables()
        ' Disabling a group box disables every control inside it, so the markup controls in this
        ' group are blocked without being listed one by one.
        grpMarkups.Enabled = False

        lblPartLoc2.Enabled = False
        lblPartLoc3.Enabled = False
        lblPartLoc4.Enabled = False
        lblPartLoc5.Enabled = False
        lblPartLoc6.Enabled = False
        lblPartLoc7.Enabled = False
        lblPartLoc8.Enabled = False
        lblPartLoc9.Enabled = False
        lblPartLoc10.Enabled = False

        txtLoc2QtyOnHand.Enabled = False
        txtLoc3QtyOnHand.Enabled = False
        txtLoc4QtyOnHand.Enabled = False
        txtLoc5QtyOnHand.Enabled = False
        txtLoc6QtyOnHand.Enabled = False
        txtloc7QtyOnHand.Enabled = False
        txtLoc8QtyOnHand.Enabled = False
        txtLoc9QtyOnHand.Enabled = False
        txtLoc10QtyOnHand.Enabled = False

        txtLoc2QtyBackOrdered.Enabled = False
        txtLoc3QtyBackOrdered.Enabled = False
        txtLoc4QtyBackOrdered.Enabled = False
        txtLoc5QtyBackOrdered.Enabled = False
        txtLoc6QtyBackOrdered.Enabled = False
        txtLoc7QtyBackOrdered.Enabled = False
        txtLoc8QtyBackOrdered.Enabled = False
        txtLoc9QtyBackOrdered.Enabled = False
        txtLoc10QtyBackOrdered.Enabled = False

        ' PictureBox1 is not disabled here, so clicking the picture still opens the image screen
        ' for the PhotoPic kind, even in this mode.
        btnGetPicture.Enabled = False

        cmbCategory.Enabled = False
        cmbSubCategory.Enabled = False

        ' The margin labels are still recalculated when cost loses focus. Disabling their group
        ' only greys them out.
        grpMarkupProfitPercentages.Enabled = False

    End Sub
    Private Sub GetMarkupProfitPercentages()
        Dim Val1, Val2, val3 As Integer
        Val1 = Val(txtMarkup1Price.Text) - Val(txtCost.Text)

        ' The margin is taken on the selling price, not the cost. For example, cost 10.00 and
        ' price 12.50 give (12.50 - 10.00) / 12.50 * 100 = 20%. The result is not rounded, so cost
        ' 10 and price 15 shows 33.3333333333333%. Val returns Double, so a zero or blank price
        ' does not raise an error; the label shows the culture's infinity or NaN text instead.
        lblMarkupProfit1.Text = ((Val(txtMarkup1Price.Text) - Val(txtCost.Text)) / Val(txtMarkup1Price.Text)) * 100 & "%"
        ' All five labels share one cost and use their own markup price. A cost above the price
        ' gives a negative margin: cost 10 and price 8 give (8 - 10) / 8 * 100 = -25%.
        lblMarkupProfit2.Text = ((Val(txtMarkup2Price.Text) - Val(txtCost.Text)) / Val(txtMarkup2Price.Text)) * 100 & "%"
        lblMarkupProfit3.Text = ((Val(txtMarkup3Price.Text) - Val(txtCost.Text)) / Val(txtMarkup3Price.Text)) * 100 & "%"
        lblMarkupProfit4.Text = ((Val(txtMarkup4Price.Text) - Val(txtCost.Text)) / Val(txtMarkup4Price.Text)) * 100 & "%"
        lblMarkupProfit5.Text = ((Val(txtMarkup5Price.Text) - Val(txtCost.Text)) / Val(txtMarkup5Price.Text)) * 100 & "%"
    End Sub
    Private Sub txtMarkup1Percentage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMarkup1Percentage.LostFocus
        ' The markup percentage is applied to cost, so price = cost + cost * pct / 100, rounded to
        ' 2 places. For example, cost 10.00 at 25 gives 12.50. Its margin is 20% because the
        ' margin labels divide by price. A blank or non-numeric percentage reads as 0, so the
        ' price equals the cost.
        txtMarkup1Price.Text = FormattingProcs.FormatNumber2(Math.Round(((Val(txtCost.Text) * ((Val(txtMarkup1Percentage.Text) * 0.01))) + Val(txtCost.Text)), 2))
    End Sub
    Private Sub txtMarkup2Percentage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMarkup2Percentage.LostFocus
        ' A negative percentage prices the item below cost: cost 10.00 at -10 gives 10 * -0.1 + 10
        ' = 9.00. The loaded markup prices are never recomputed from the loaded percentages; a
        ' price changes only when its percentage box loses focus.
        txtMarkup2Price.Text = FormattingProcs.FormatNumber2(Math.Round(((Val(txtCost.Text) * ((Val(txtMarkup2Percentage.Text) * 0.01))) + Val(txtCost.Text)), 2))
    End Sub
    Private Sub txtMarkup3Percentage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMarkup3Percentage.LostFocus
        ' Math.Round with a digit count rounds exact midpoints to the even digit by default. The
        ' percentage handlers rewrite only their own price box and leave the margin labels as they
        ' were.
        txtMarkup3Price.Text = FormattingProcs.FormatNumber2(Math.Round(((Val(txtCost.Text) * ((Val(txtMarkup3Percentage.Text) * 0.01))) + Val(txtCost.Text)), 2))
    End Sub
    Private Sub txtMarkup4Percentage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMarkup4Percentage.LostFocus
        txtMarkup4Price.Text = FormattingProcs.FormatNumber2(Math.Round(((Val(txtCost.Text) * ((Val(txtMarkup4Percentage.Text) * 0.01))) + Val(txtCost.Text)), 2))
    End Sub
    Private Sub txtMarkup5Percentage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMarkup5Percentage.LostFocus
        txtMarkup5Price.Text = FormattingProcs.FormatNumber2(Math.Round(((Val(txtCost.Text) * ((Val(txtMarkup5Percentage.Text) * 0.01))) + Val(txtCost.Text)), 2))
    End Sub
    Private Sub DisableEnableMarkupPercentages(ByVal Enable As Boolean)
        ' The five percentage boxes are always switched together, so either all markups are
        ' derived from percentages or none are.
        If Enable = True Then
            txtMarkup1Percentage.Enabled = True
            txtMarkup2Percentage.Enabled = True
            txtMarkup3Percentage.Enabled = True
            txtMarkup4Percentage.Enabled = True
            txtMarkup5Percentage.Enabled = True

        Else
            txtMarkup1Percentage.Enabled = False
            txtMarkup2Percentage.Enabled = False
            txtMarkup3Percentage.Enabled = False
            txtMarkup4Percentage.Enabled = False
            txtMarkup5Percentage.Enabled = False

        End If

    End Sub
    Private Sub cmbCategory_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub cmbSupplier_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSupplier.SelectedIndexChanged
        Try
            ' intSupplierID is Shared, so every open instance of this form reads and writes the
            ' same value. If SelectedItem is Nothing or is not a VDPair, the exception is
            ' swallowed and the previous supplier ID stays in place.
            intSupplierID = CType(cmbSupplier.SelectedItem, VDPair).Value
        Catch ex As Exception
        End Try
    End Sub


    Private Sub txtMarkup1Percentage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub lblQtyBackOrdered_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblQtyBackOrdered.Click

    End Sub
    Private Sub btnAppliesTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppliesTo.Click
        Dim appliesTo As New frmItemPartsAppliesTo
        ' A new applies-to dialog is created on every click. It gets no arguments here, so it must
        ' find the current item by other means.
        appliesTo.ShowDialog()
    End Sub
    ''' <summary>
    ''' Load calls this last and only for logins other than "admin", so it overrides any enabled
    ''' state set earlier during loading.
    ''' </summary>
    Private Sub ValidateSecurity()
        ' When login validation is off, the buttons keep whatever enabled state they already have.
        ' Nothing is forced on or off.
        If CBool(PublicValidateLogin) = False Then Exit Sub
        Dim oSec As New renveNix.Security(PublicConnectionString)

        ' Only the save, suppliers and applies-to buttons are gated by permission. The input
        ' fields stay editable, but without save rights the changes cannot be stored from this
        ' dialog.
        If oSec.AllowModify(frmMain.GetItemType(PublicItemType), PublicLoginID) Then
            btnSaveAndClose.Enabled = True
            btnSuppliers.Enabled = True
            btnAppliesTo.Enabled = True
        Else
            ' Without modify rights the form can still be closed through btnClose, Esc or the
            ' window's close box. FormClosing then runs its cleanup as usual.
            btnSaveAndClose.Enabled = False
            btnSuppliers.Enabled = False
            btnAppliesTo.Enabled = False
        End If

    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Rebuilding the supplier list can change SelectedIndex, which runs the supplier handler
        ' and may update the shared supplier ID.
        PopulateSupplierCombo()
    End Sub
    Private Sub txtItemName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemName.Leave
        Dim oFormatting As New renveNix.FormattingProcs
        ' Runs when focus leaves the box. The cleaned text replaces what was typed, so the user
        ' sees the stored form before saving.
        txtItemName.Text = oFormatting.RemoveNonAlpha(txtItemName.Text)

    End Sub
    Private Sub txtItemName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txtItemCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemCode.Leave
        Dim oFormatting As New renveNix.FormattingProcs
        txtItemCode.Text = oFormatting.RemoveNonAlpha(txtItemCode.Text)

    End Sub
    Private Sub txtItemCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txtItemCode2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemCode2.Leave
        Dim oFormatting As New renveNix.FormattingProcs
        txtItemCode2.Text = oFormatting.RemoveNonAlpha(txtItemCode2.Text)

    End Sub
    Private Sub txtItemCode2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemCode2.TextChanged

    End Sub

    ''' <summary>
    ''' Edit loads frmMain.intItemID; Add creates the ItemsMain row first, so Save writes to an existing
    ''' ID in both modes, and a row left unsaved is dropped on closing.
    ''' </summary>
    Private Sub frmPartsMod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Setting CancelButton makes Esc click btnClose, which closes the form and triggers
        ' FormClosing.
        CancelButton = btnClose
        SetupTaxation()
        EnableDisableCategoryCombos()
        ' The check is an exact string match. Any other value, including a different
        ' capitalisation, takes the new-record path.
        If frmMain.strButtonClicked = "Edit" Then
            ReadData()
        Else
            ' The supplier ID is shared between form instances, so it is reset here. Otherwise a
            ' supplier from an earlier form could be preselected. An ID of 0 selects no supplier
            ' unless a supplier row has ID 0.
            intSupplierID = 0
            ' From here on frmMain.intItemID holds the new row's ID. LoadPicture, the image
            ' screens and WriteData all read it from this field.
            frmMain.intItemID = DBGetSet.GetMainID("ItemsMain", "ItemName", PublicLoginID)
        End If
        ' The combo is filled after ReadData has set intSupplierID, so the stored supplier can be
        ' selected while the list is built.
        PopulateSupplierCombo()
        LoadPicture(frmMain.intItemID)
        ' During ReadData the location 1 boxes fire TextChanged before locations 2 to 10 are
        ' filled, so those totals are partial. This call recomputes both totals from the fully
        ' loaded boxes.
        TotalQuantities()
        ' ExpressDisables runs after EnableDisableCategoryCombos and SetupTaxation, so its
        ' disabled states are not overridden later in Load, except by ValidateSecurity for the
        ' three buttons it controls.
        If PublicSoftwareType = 10 Then ExpressDisables()
        If PublicLoginID <> "admin" Then ValidateSecurity()
    End Sub
    Private Sub frmPartsMod_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A new frmMain instance is built from the public values just to call DeleteBlankRecords.
        ' The main form that is already open is not used. This runs on every close path, including
        ' after a successful save.
        Dim MainForm As New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID, PublicItemType, PublicSoftwareType)
        MainForm.DeleteBlankRecords()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
    ''' <summary>
    ''' WriteData runs before Close, so the closing cleanup sees the row that has just been written.
    ''' WriteData has no error handler, so if it throws, Close is not reached and the form stays
    ''' open.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        WriteData()
        Close()
    End Sub
    ''' <summary>
    ''' Location 1 totals on every keystroke, and also while ReadData fills the box. Unlike the
    ''' other locations, its text is never normalised through Val.
    ''' </summary>
    Private Sub txtLoc1QtyOnHand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc1QtyOnHand.TextChanged
        TotalQuantities()
    End Sub
    Private Sub txtLoc1QtyBackOrdered_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoc1QtyBackOrdered.TextChanged
        TotalQuantities()
    End Sub
    ''' <summary>
    ''' Each box is read through Val, so blank or non-numeric text counts as 0 and decimals are
    ''' kept. For example, location 1 "3", location 2 "2.5" and the rest blank show a total of 5.5.
    ''' The Double sum is turned into text implicitly.
    ''' </summary>
    Private Sub TotalQuantities()
        txtTotalQtyOnHand.Text = Val(txtLoc1QtyOnHand.Text) + Val(txtLoc2QtyOnHand.Text) + Val(txtLoc3QtyOnHand.Text) + Val(txtLoc4QtyOnHand.Text) + Val(txtLoc5QtyOnHand.Text) + _
            Val(txtLoc6QtyOnHand.Text) + Val(txtloc7QtyOnHand.Text) + Val(txtLoc8QtyOnHand.Text) + Val(txtLoc9QtyOnHand.Text) + Val(txtLoc10QtyOnHand.Text)
        txtTotalQtyBackOrd.Text = Val(txtLoc1QtyBackOrdered.Text) + Val(txtLoc2QtyBackOrdered.Text) + Val(txtLoc3QtyBackOrdered.Text) + Val(txtLoc4QtyBackOrdered.Text) + Val(txtLoc5QtyBackOrdered.Text) + _
            Val(txtLoc6QtyBackOrdered.Text) + Val(txtLoc7QtyBackOrdered.Text) + Val(txtLoc8QtyBackOrdered.Text) + Val(txtLoc9QtyBackOrdered.Text) + Val(txtLoc10QtyBackOrdered.Text)
    End Sub
    ''' <summary>
    ''' The combo is cleared and rebuilt each time. A supplier is selected only when its ID equals
    ''' intSupplierID. Setting SelectedIndex fires the supplier handler, which writes that same ID
    ''' back. If nothing matches, no item is selected.
    ''' </summary>
    Private Sub PopulateSupplierCombo()
        cmbSupplier.Items.Clear()
        strSQL = "SELECT ID, CompanyName from SuppliersMain order by CompanyName"
        Try
            Dim GetData As New renveNix.GetData(PublicConnectionString)
            For Each DR As DataRow In GetData.ReadData(strSQL).Tables(0).Rows
                cmbSupplier.Items.Add(New VDPair(DR("ID"), "" & DR("CompanyName")))
                If DR("ID") = intSupplierID Then cmbSupplier.SelectedIndex = cmbSupplier.Items.Count - 1
            Next
        Catch ex As Exception
            ' A failed query is only logged, with the assembly name, method name and message. No
            ' message is shown to the user, and the combo keeps whatever rows were added before
            ' the error.
            Dim ErrorLogging As New renveNix.ErrorLogging
            ErrorLogging.LogError(Reflection.Assembly.GetExecutingAssembly().GetName().Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Image.FromFile keeps its file locked for as long as the image lives. Disposing the previous
    ''' image releases that lock before a new one is loaded.
    ''' </summary>
    Private Sub LoadPicture(ByVal itemID As Integer)
        Dim Images As New renveNix.DBGetSetImages(PublicConnectionString)
        Dim oldImage As Image = PictureBox1.BackgroundImage
        ' The box is detached from the old image before it is disposed, so it never tries to paint
        ' a disposed image.
        PictureBox1.BackgroundImage = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Try
            PictureBox1.BackgroundImage = Image.FromFile(Images.GetMainImageLocation(itemID, frmMain.EnumImages.PartPictures))
        Catch ex As Exception
            PictureBox1.BackgroundImage = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' The item ID is joined straight into the SQL text. With no matching row nothing is filled; if
    ''' several rows came back, the last one would win. Concatenating with "" turns a DBNull column
    ''' into an empty string, which Val then reads as 0.
    ''' </summary>
    Private Sub ReadData()
        strSQL = "SELECT * FROM ItemsMain where ID=" & frmMain.intItemID
        Try
            Dim GetData As New renveNix.GetData(PublicConnectionString)
            For Each DR As DataRow In GetData.ReadData(strSQL).Tables(0).Rows
                txtItemCode.Text = "" & DR("ItemCode")
                txtItemCode2.Text = "" & DR("ItemCode2")
                txtItemName.Text = "" & DR("ItemName")
                cmbBrand.Text = "" & DR("Brand")
                cmbCategory.Text = "" & DR("Category")
                cmbSubCategory.Text = "" & DR("SubCategory")
                ' Read as a number before PopulateSupplierCombo runs, so the matching supplier is
                ' selected when the list is built.
                intSupplierID = Val("" & DR("SupplierID"))
                txtCost.Text = FormattingProcs.FormatNumber2(Val("" & DR("Cost")))
                txtPrice.Text = FormattingProcs.FormatNumber2(Val("" & DR("Price")))
                txtCoreCharge.Text = FormattingProcs.FormatNumber2(Val("" & DR("CoreCharge")))
                txtStockLevel.Text = Val("" & DR("StockLevel"))
                txtReorderQty.Text = Val("" & DR("ReorderQty"))
                txtComments.Text = "" & DR("Comments")
                strImageName = "" & DR("ImageName")
                ' Only True values are applied. A stored False leaves the box in the state
                ' SetupTaxation gave it.
                If DR("Tax1") = True Then chkTax1.Checked = True
                If DR("Tax2") = True Then chkTax2.Checked = True
                txtMarkup1Price.Text = FormattingProcs.FormatNumber2(Val("" & DR("Markup1Price")))
                txtMarkup2Price.Text = FormattingProcs.FormatNumber2(Val("" & DR("Markup2Price")))
                txtMarkup3Price.Text = FormattingProcs.FormatNumber2(Val("" & DR("Markup3Price")))
                txtMarkup4Price.Text = FormattingProcs.FormatNumber2(Val("" & DR("Markup4Price")))
                txtMarkup5Price.Text = FormattingProcs.FormatNumber2(Val("" & DR("Markup5Price")))
                ' The percentages are loaded as plain numbers beside the stored prices. They do
                ' not recalculate the prices on load.
                txtMarkup1Percentage.Text = Val("" & DR("Markup1Percentage"))
                txtMarkup2Percentage.Text = Val("" & DR("Markup2Percentage"))
                txtMarkup3Percentage.Text = Val("" & DR("Markup3Percentage"))
                txtMarkup4Percentage.Text = Val("" & DR("Markup4Percentage"))
                txtMarkup5Percentage.Text = Val("" & DR("Markup5Percentage"))
                txtLoc1Shelf.Text = "" & DR("Loc1Shelf")
                txtLoc2Shelf.Text = "" & DR("Loc2Shelf")
                txtLoc3Shelf.Text = "" & DR("Loc3Shelf")
                txtLoc4Shelf.Text = "" & DR("Loc4Shelf")
                txtLoc5Shelf.Text = "" & DR("Loc5Shelf")
                txtLoc6Shelf.Text = "" & DR("Loc6Shelf")
                txtLoc7Shelf.Text = "" & DR("Loc7Shelf")
                txtLoc8shelf.Text = "" & DR("Loc8Shelf")
                txtLoc9Shelf.Text = "" & DR("Loc9Shelf")
                txtLoc10Shelf.Text = "" & DR("Loc10Shelf")
                ' Setting this text fires the location 1 TextChanged handler while the other
                ' locations are still unfilled.
                txtLoc1QtyOnHand.Text = Val("" & DR("Loc1QtyOnHand"))
                txtLoc2QtyOnHand.Text = Val("" & DR("Loc2QtyOnHand"))
                txtLoc3QtyOnHand.Text = Val("" & DR("Loc3QtyOnHand"))
                txtLoc4QtyOnHand.Text = Val("" & DR("Loc4QtyOnHand"))
                txtLoc5QtyOnHand.Text = Val("" & DR("Loc5QtyOnHand"))
                txtLoc6QtyOnHand.Text = Val("" & DR("Loc6QtyOnHand"))
                txtloc7QtyOnHand.Text = Val("" & DR("Loc7QtyOnHand"))
                txtLoc8QtyOnHand.Text = Val("" & DR("Loc8QtyOnHand"))
                txtLoc9QtyOnHand.Text = Val("" & DR("Loc9QtyOnHand"))
                txtLoc10QtyOnHand.Text = Val("" & DR("Loc10QtyOnHand"))
                txtLoc1QtyBackOrdered.Text = Val("" & DR("Loc1QtyBackOrdered"))
                txtLoc2QtyBackOrdered.Text = Val("" & DR("Loc2QtyBackOrdered"))
                txtLoc3QtyBackOrdered.Text = Val("" & DR("Loc3QtyBackOrdered"))
                txtLoc4QtyBackOrdered.Text = Val("" & DR("Loc4QtyBackOrdered"))
                txtLoc5QtyBackOrdered.Text = Val("" & DR("Loc5QtyBackOrdered"))
                txtLoc6QtyBackOrdered.Text = Val("" & DR("Loc6QtyBackOrdered"))
                txtLoc7QtyBackOrdered.Text = Val("" & DR("Loc7QtyBackOrdered"))
                txtLoc8QtyBackOrdered.Text = Val("" & DR("Loc8QtyBackOrdered"))
                txtLoc9QtyBackOrdered.Text = Val("" & DR("Loc9QtyBackOrdered"))
                txtLoc10QtyBackOrdered.Text = Val("" & DR("Loc10QtyBackOrdered"))
            Next
        Catch ex As Exception
            Dim ErrorLogging As New renveNix.ErrorLogging
            ErrorLogging.LogError(Reflection.Assembly.GetExecutingAssembly().GetName().Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The argument order must match WritePartsItem exactly: the identity fields, then prices and
    ''' flags, the ten shelves, the ten on-hand quantities, strImageName, the ten back-ordered
    ''' quantities, and finally the five percentages. Numbers pass through Val, so blank boxes are
    ''' written as 0.
    ''' </summary>
    Private Sub WriteData()
        Dim GetSet As New renveNix.DBGetSetItems(PublicConnectionString)
        ' The supplier written is the shared intSupplierID, not a value read from the combo at
        ' save time.
        GetSet.WritePartsItem(frmMain.intItemID, txtItemCode.Text, txtItemCode2.Text, txtItemName.Text, cmbBrand.Text, cmbCategory.Text, cmbSubCategory.Text, _
            intSupplierID, Val(txtPrice.Text), Val(txtStockLevel.Text), Val(txtCoreCharge.Text), chkTax1.Checked, chkTax2.Checked, Val(txtReorderQty.Text), _
            txtComments.Text, Val(txtCost.Text), Val(txtMarkup1Price.Text), Val(txtMarkup2Price.Text), Val(txtMarkup3Price.Text), Val(txtMarkup4Price.Text), Val(txtMarkup5Price.Text), _
            txtLoc1Shelf.Text, txtLoc2Shelf.Text, txtLoc3Shelf.Text, txtLoc4Shelf.Text, txtLoc5Shelf.Text, _
            txtLoc6Shelf.Text, txtLoc7Shelf.Text, txtLoc8shelf.Text, txtLoc9Shelf.Text, txtLoc10Shelf.Text, _
            Val(txtLoc1QtyOnHand.Text), Val(txtLoc2QtyOnHand.Text), Val(txtLoc3QtyOnHand.Text), Val(txtLoc4QtyOnHand.Text), Val(txtLoc5QtyOnHand.Text), _
            Val(txtLoc6QtyOnHand.Text), Val(txtloc7QtyOnHand.Text), Val(txtLoc8QtyOnHand.Text), Val(txtLoc9QtyOnHand.Text), Val(txtLoc10QtyOnHand.Text), strImageName, _
            Val(txtLoc1QtyBackOrdered.Text), Val(txtLoc2QtyBackOrdered.Text), Val(txtLoc3QtyBackOrdered.Text), Val(txtLoc4QtyBackOrdered.Text), Val(txtLoc5QtyBackOrdered.Text), _
            Val(txtLoc6QtyBackOrdered.Text), Val(txtLoc7QtyBackOrdered.Text), Val(txtLoc8QtyBackOrdered.Text), Val(txtLoc9QtyBackOrdered.Text), Val(txtLoc10QtyBackOrdered.Text), _
            Val(txtMarkup1Percentage.Text), Val(txtMarkup2Percentage.Text), Val(txtMarkup3Percentage.Text), Val(txtMarkup4Percentage.Text), Val(txtMarkup5Percentage.Text))
        Utils.PauseTime(0)
    End Sub

#Region "Designer Procedures"
#End Region

End Class
