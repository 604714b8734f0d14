<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLineItems
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Handles clauses attach through these WithEvents fields, so assigning another control to a
    ''' field moves its handlers to that control.
    ''' </summary>
    Friend WithEvents btnImportLaborGuide As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCalculator As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblTax1 As System.Windows.Forms.Label
    Friend WithEvents txtTotalTax1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtGrandTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblTax2 As System.Windows.Forms.Label
    Friend WithEvents txtTotalTax2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSubTotal As System.Windows.Forms.Label
    Friend WithEvents txtSubTotal As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtExtendedDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblExtendedDescription As System.Windows.Forms.Label
    Friend WithEvents btnUpdateItem As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents lblCost As System.Windows.Forms.Label
    Friend WithEvents chkPriceOverride As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnGetQty As System.Windows.Forms.Button
    Friend WithEvents btnAddItem As System.Windows.Forms.Button
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents grpPartCondition As System.Windows.Forms.GroupBox
    Friend WithEvents radNewNonOEM As System.Windows.Forms.RadioButton
    Friend WithEvents radReconditioned As System.Windows.Forms.RadioButton
    Friend WithEvents radNewOEM As System.Windows.Forms.RadioButton
    Friend WithEvents radUsed As System.Windows.Forms.RadioButton
    Friend WithEvents lblLaborHrs As System.Windows.Forms.Label
    Friend WithEvents chkApplyDiscount As System.Windows.Forms.CheckBox
    Friend WithEvents cmbLaborHrs As System.Windows.Forms.ComboBox
    Friend WithEvents chkTax2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTax1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents lblPartMarkup As System.Windows.Forms.Label
    Friend WithEvents cmbPartMarkup As System.Windows.Forms.ComboBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents cmbDescription As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubCategory As System.Windows.Forms.Label
    Friend WithEvents cmbSubCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents txtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents lblItemCode As System.Windows.Forms.Label
    Friend WithEvents radMiscItems As System.Windows.Forms.RadioButton
    Friend WithEvents radFuelAndOil As System.Windows.Forms.RadioButton
    Friend WithEvents radSubletLabor As System.Windows.Forms.RadioButton
    Friend WithEvents radJobPacks As System.Windows.Forms.RadioButton
    Friend WithEvents radParts As System.Windows.Forms.RadioButton
    Friend WithEvents radLabor As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' These initializers run inside New before InitializeComponent. PublicConnectionString must
    ''' already hold the connection string when the form is created, and a later change to it does
    ''' not reach these objects.
    ''' </summary>
    Dim FormattingProcs As New renveNix.FormattingProcs
    Dim OrderProcs As New renveNix.OrderProcs(PublicConnectionString)
    Dim TaxProcs As New renveNix.TaxProcs(PublicConnectionString)

    Private strImageName As String
    Private intOrdersMainID As Integer
    Private booTaxExempt As Boolean
    Private booNonInventoriedPart As Boolean
    Private boo2LevelsTaxation As Boolean
    Private strPartsMarkup As String 'This variable will contain the Parts Markup % set in ComboBox cmbPartMarkup
    Private strLaborRate As String
    Private dblPartsDiscount As Double
    Private dblLaborDiscount As Double
    Private dblMarkup1Price As Double
    Private dblMarkup2Price As Double
    Private dblMarkup3Price As Double
    Private dblMarkup4Price As Double
    Private dblMarkup5Price As Double
    Private dblCost As Double
    Private dblLookupPrice As Double
    Private dblLookupCost As Double
    ''' <summary>
    ''' Totals are Double, so a sum such as 0.1 + 0.2 gives 0.30000000000000004. Round before
    ''' showing or comparing them.
    ''' </summary>
    Private dblSubTotal As Double
    Private dblTTLTax1 As Double
    Private dblTTLTax2 As Double
    Private dblGrandTotal As Double

    ''' <summary>
    ''' Shared fields belong to the class, not to one form: every open frmLineItems and any other
    ''' code see the same values. They keep their last values after the form closes, so reset them
    ''' before the form is reused.
    ''' </summary>
    Public Shared intLoc1PartQty As Integer
    Public Shared intLoc2PartQty As Integer
    Public Shared intLoc3PartQty As Integer
    Public Shared intLoc4PartQty As Integer
    Public Shared intLoc5PartQty As Integer
    Public Shared intCurrentRowIndex As Integer
    Public Shared intLoc6PartQty As Integer
    Public Shared intLoc7PartQty As Integer
    Public Shared intLoc8PartQty As Integer
    Public Shared intLoc9PartQty As Integer
    Public Shared intLoc10PartQty As Integer
    Public Shared intLoc1PartQtyPrevious As Integer
    Public Shared intLoc2PartQtyPrevious As Integer
    Public Shared intLoc3PartQtyPrevious As Integer
    Public Shared intLoc4PartQtyPrevious As Integer
    Public Shared intLoc5PartQtyPrevious As Integer
    Public Shared intLoc6PartQtyPrevious As Integer
    Public Shared intLoc7PartQtyPrevious As Integer
    Public Shared intLoc8PartQtyPrevious As Integer
    Public Shared intLoc9PartQtyPrevious As Integer
    Public Shared intLoc10PartQtyPrevious As Integer
    Public Shared strTechComments As String

    Private strPartMarkupName1 As String
    Private strPartMarkupName2 As String
    Private strPartMarkupName3 As String
    Private strPartMarkupName4 As String
    Private strPartMarkupName5 As String
    Private intLineItemRecordCount As Integer 'We will use this variable to specify how high we should count or to keep track of how many line items there are for the abovementioned orderID
    Private strSelectedItemID As String 'We will use this variable to store the actual database ID associated with the item line the user selects
    Private strLookupItemCodeName As String 'We will use this variable if the user wants to search for a "Part" by it's Item Code or by it's Item Name
    Private dblLaborRate As Double

    Private dblAutoMarkupNonInventoriedPartsMarkupPercentage As Double
    Private booPopulateCategories As Boolean
    Private booAutoMarkupNonInventoriedParts As Boolean
    Private booDoNotPrePopulatePartsLists As Boolean
    Private dblJobPackTax1Amt As Double
    Private dblJobPackTax2Amt As Double

    Private intGetItem1PartQty As Integer
    Private intGetItem2PartQty As Integer
    Private intGetItem3PartQty As Integer
    Private intGetItem4PartQty As Integer
    Private intGetItem5PartQty As Integer
    Private intGetItem6PartQty As Integer
    Private intGetItem7PartQty As Integer
    Private intGetItem8PartQty As Integer
    Private intGetItem9PartQty As Integer
    Private intGetItem10PartQty As Integer
    ''' <summary>
    ''' Shared like the location quantities, so the stored line item ID outlives the form and is
    ''' common to all instances.
    ''' </summary>
    Public Shared intLineItemDBID As Integer

    Private drow As DataRow
    Private booAutoAddNonInventoriedItems As Boolean
    Private booPartsTaxed As Boolean
    Private booLaborTaxed As Boolean
    ''' <summary>
    ''' The Edit quantities are shared like the location quantities above, so code reading them
    ''' cannot assume this form set them.
    ''' </summary>
    Public Shared intEditLoc1PartQty As Integer
    Public Shared intEditLoc2PartQty As Integer
    Public Shared intEditLoc3PartQty As Integer
    Public Shared intEditLoc4PartQty As Integer
    Public Shared intEditLoc5PartQty As Integer
    Public Shared intEditLoc6PartQty As Integer
    Public Shared intEditLoc7PartQty
    Public Shared intEditLoc8PartQty
    Public Shared intEditLoc9PartQty
    Public Shared intEditLoc10PartQty
    Private dblEditLaborHours As Double
    Private intEditNonInventoriedPart As Integer
    Private intEditPreviousQty As Integer
    ''' <summary>
    ''' Because this flag is shared, an edit state set by one form is seen by every other instance.
    ''' </summary>
    Public Shared booEditLineItem As Boolean
    Private strItemCodeClicked As String
    Private booPartsLaborTaxation As Boolean
    Private booDeleteButtonClicked As Boolean = False 'We will set this variable to true if the line item is deleted so that we can reset the line item so the next item will be the next line item

    Dim DBGetSet As New renveNix.DBGetSetCommon(PublicConnectionString)
    ''' <summary>
    ''' A new frmMain is built every time this form is constructed, using the Public values current
    ''' at that moment. It is a separate instance from any main window already open.
    ''' </summary>
    Dim frmMain As New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID, PublicOrderType, PublicSoftwareType)
    Dim frmMod As New frmMod

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent runs, so no control may be touched
    ''' before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' components stays Nothing when the designer created no components, hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region "Settings, customer and security"
    ''' <summary>
    ''' The shop settings the line items rest on: categories, taxation and the automatic markup of
    ''' parts not in inventory.
    ''' </summary>
    Private Sub GetSettings()
        Dim objSettings As New renveNix.DBGetSetSettings(PublicConnectionString)
        booPopulateCategories = objSettings.UseCategories
        boo2LevelsTaxation = objSettings.TwoLevelsTaxation
        booAutoMarkupNonInventoriedParts = objSettings.AutoMarkupNonInventoriedParts
        ' Stored as a fraction: 0.25 marks a cost of 10.00 up to 12.50.
        dblAutoMarkupNonInventoriedPartsMarkupPercentage = Val("" & objSettings.AutoMarkupNonInventoriedPartsMarkupPercentage)
    End Sub

    ''' <summary>
    ''' The order's customer gives the markup and labor rate names that prices start from.
    ''' </summary>
    Private Sub GetCustomerInfo()
        Dim objCustomer As New renveNix.DBGetSetCustomers(PublicConnectionString)
        objCustomer.GetInfo(frmMain.CustomerID)
        strPartsMarkup = objCustomer.PartsMarkup
        strLaborRate = objCustomer.LaborRate
    End Sub

    ''' <summary>
    ''' Without the modify right on Estimates or Invoices, line items cannot be added, updated or
    ''' deleted.
    ''' </summary>
    Private Sub ValidateSecurity()
        Dim objSecurity As New renveNix.Security(PublicConnectionString)
        btnAddItem.Enabled = objSecurity.AllowModify(frmMain.GetOrderType(PublicOrderType) & "s", PublicLoginID)
        SetupUpdate(False)
    End Sub

    ''' <summary>
    ''' Importing a labor guide belongs to the Pro version.
    ''' </summary>
    Private Sub NonProVersionDisables()
        If PublicSoftwareType <> renveNix.Enums.SoftwareType.Pro Then btnImportLaborGuide.Visible = False
    End Sub

    ''' <summary>
    ''' The second tax is offered only where the shop uses two levels of taxation.
    ''' </summary>
    Private Sub EnableDisableTaxation()
        chkTax2.Visible = boo2LevelsTaxation
    End Sub

    ''' <summary>
    ''' Update and Delete act on the line clicked in the grid, and only for users who may add.
    ''' </summary>
    Private Sub SetupUpdate(ByVal booUpdate As Boolean)
        btnUpdateItem.Enabled = booUpdate And btnAddItem.Enabled
        btnDelete.Enabled = btnUpdateItem.Enabled
    End Sub
#End Region

#Region "Lookups and prices"
    Private Sub PopulateCategory()
        PopulateCategoriesAndSubCategories()
    End Sub

    Private Sub GetPartMarkupNames()
        Dim objSettings As New renveNix.DBGetSetSettings(PublicConnectionString)
        strPartMarkupName1 = objSettings.Markup1Name
        strPartMarkupName2 = objSettings.Markup2Name
        strPartMarkupName3 = objSettings.Markup3Name
        strPartMarkupName4 = objSettings.Markup4Name
        strPartMarkupName5 = objSettings.Markup5Name
    End Sub

    ''' <summary>
    ''' Parts start at the customer's markup, or at the first markup where the customer has none.
    ''' </summary>
    Private Sub SetTextForPartsMarkup()
        cmbPartMarkup.Text = If(strPartsMarkup = "", strPartMarkupName1, strPartsMarkup)
    End Sub

    ''' <summary>
    ''' A part's price is its price at the chosen markup (the first when none matches). A part not in
    ''' inventory is priced from its cost where the shop marks such parts up automatically.
    ''' </summary>
    Private Sub GetPartPrice()
        Dim dblPrice As Double = dblMarkup1Price
        Select Case cmbPartMarkup.Text
            Case strPartMarkupName2
                dblPrice = dblMarkup2Price
            Case strPartMarkupName3
                dblPrice = dblMarkup3Price
            Case strPartMarkupName4
                dblPrice = dblMarkup4Price
            Case strPartMarkupName5
                dblPrice = dblMarkup5Price
        End Select
        If booNonInventoriedPart And booAutoMarkupNonInventoriedParts Then
            dblPrice = dblCost * (1 + dblAutoMarkupNonInventoriedPartsMarkupPercentage)
        End If
        txtPrice.Text = FormattingProcs.FormatNumber2(dblPrice)
    End Sub

    ''' <summary>
    ''' Fills the line from the item of the current type whose column fieldName holds value.
    ''' </summary>
    Private Sub GetItemDescriptionAndPrice(ByVal fieldName As String, ByVal value As String)
        chkTax1.Checked = False
        chkTax2.Checked = False
        For Each dr As DataRow In frmMod.OrderData("select ItemCode, ItemName, Price, Cost, Tax1, Tax2 from ItemsMain where ItemType=? and " & fieldName & "=?", frmMain.ItemType, value).Rows
            If Val("" & dr("Tax1")) <> 0 Then chkTax1.Checked = True
            If Val("" & dr("Tax2")) <> 0 Then chkTax2.Checked = True
            txtItemCode.Text = "" & dr("ItemCode")
            cmbDescription.Text = "" & dr("ItemName")
            txtPrice.Text = FormattingProcs.FormatNumber2(Val("" & dr("Price")))
            dblCost = Val("" & dr("Cost"))
        Next
    End Sub

    Private Sub ItemCodePullItemsInfo()
        GetItemDescriptionAndPrice("ItemCode", txtItemCode.Text)
    End Sub

    ''' <summary>
    ''' Parts not in inventory take their quantity as typed; inventoried ones from their locations.
    ''' </summary>
    Private Sub SetQtyControls(ByVal booInventoried As Boolean)
        btnGetQty.Enabled = booInventoried And PublicSoftwareType <> 10 And PublicSoftwareType <> 15
        txtQty.ReadOnly = btnGetQty.Enabled
    End Sub

    ''' <summary>
    ''' The taxable amounts of the job pack with this code.
    ''' </summary>
    Private Sub GetJobPackTaxAmt(ByVal ItemCode As String)
        For Each dr As DataRow In frmMod.OrderData("select Tax1TaxableAmount, Tax2TaxableAmount from JobPacksMain where JobPackCode=?", ItemCode).Rows
            dblJobPackTax1Amt = Val("" & dr("Tax1TaxableAmount"))
            dblJobPackTax2Amt = Val("" & dr("Tax2TaxableAmount"))
        Next
    End Sub

    Private Sub LoadPicture()
        Dim oldImage As Image = PictureBox1.Image
        PictureBox1.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Try
            PictureBox1.Image = Image.FromFile(strImageName)
        Catch ex As Exception
            PictureBox1.Image = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Resets the quantities taken from each location, for the next line item.
    ''' </summary>
    Public Sub ClearEditLocPartQtyValues()
        intLoc1PartQty = 0
        intLoc2PartQty = 0
        intLoc3PartQty = 0
        intLoc4PartQty = 0
        intLoc5PartQty = 0
        intLoc6PartQty = 0
        intLoc7PartQty = 0
        intLoc8PartQty = 0
        intLoc9PartQty = 0
        intLoc10PartQty = 0
    End Sub
#End Region

#Region "Grid and buttons"
    ''' <summary>
    ''' Loads the clicked line into the fields for Update or Delete.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick, DataGridView1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        Dim row As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
        intCurrentRowIndex = e.RowIndex
        intLineItemDBID = row.Cells("ID").Value
        strItemCodeClicked = "" & row.Cells("ItemCode").Value
        ' The description goes first, since choosing it from the list looks the item up again.
        cmbDescription.Text = "" & row.Cells("ItemName").Value
        txtItemCode.Text = strItemCodeClicked
        ClearEditLocPartQtyValues()
        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then
            booNonInventoriedPart = Val("" & row.Cells("NoninventoriedPart").Value) <> 0
            intLoc1PartQty = Val("" & row.Cells("Loc1PartQty").Value)
            intLoc2PartQty = Val("" & row.Cells("Loc2PartQty").Value)
            intLoc3PartQty = Val("" & row.Cells("Loc3PartQty").Value)
            intLoc4PartQty = Val("" & row.Cells("Loc4PartQty").Value)
            intLoc5PartQty = Val("" & row.Cells("Loc5PartQty").Value)
            intLoc6PartQty = Val("" & row.Cells("Loc6PartQty").Value)
            intLoc7PartQty = Val("" & row.Cells("Loc7PartQty").Value)
            intLoc8PartQty = Val("" & row.Cells("Loc8PartQty").Value)
            intLoc9PartQty = Val("" & row.Cells("Loc9PartQty").Value)
            intLoc10PartQty = Val("" & row.Cells("Loc10PartQty").Value)
            intLoc1PartQtyPrevious = intLoc1PartQty
            intLoc2PartQtyPrevious = intLoc2PartQty
            intLoc3PartQtyPrevious = intLoc3PartQty
            intLoc4PartQtyPrevious = intLoc4PartQty
            intLoc5PartQtyPrevious = intLoc5PartQty
            intLoc6PartQtyPrevious = intLoc6PartQty
            intLoc7PartQtyPrevious = intLoc7PartQty
            intLoc8PartQtyPrevious = intLoc8PartQty
            intLoc9PartQtyPrevious = intLoc9PartQty
            intLoc10PartQtyPrevious = intLoc10PartQty
            txtQty.Text = intLoc1PartQty + intLoc2PartQty + intLoc3PartQty + intLoc4PartQty + intLoc5PartQty +
                          intLoc6PartQty + intLoc7PartQty + intLoc8PartQty + intLoc9PartQty + intLoc10PartQty
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
            dblLaborRate = Val("" & row.Cells("SinglePrice").Value)
            cmbLaborHrs.Text = Val("" & row.Cells("LaborHours").Value)
            strTechComments = "" & row.Cells("Comments").Value
        ElseIf frmMain.ItemType <> renveNix.Enums.ItemTypes.JobPacks Then
            txtQty.Text = Val("" & row.Cells("Qty").Value)
        End If
        ' Labor keeps its whole price in TotalPrice; the others their unit price in SinglePrice.
        txtPrice.Text = FormattingProcs.FormatNumber2(Val("" & row.Cells(If(frmMain.ItemType = renveNix.Enums.ItemTypes.Labor, "TotalPrice", "SinglePrice")).Value))
        chkTax1.Checked = Val("" & row.Cells("Tax1").Value) <> 0
        chkTax2.Checked = Val("" & row.Cells("Tax2").Value) <> 0
        dblCost = Val("" & row.Cells("Cost").Value)
        txtExtendedDescription.Text = "" & row.Cells("ExtendedDescription").Value
        booEditLineItem = True
        SetupUpdate(True)
    End Sub

    ''' <summary>
    ''' Adds the line; a part is taken out of stock at its locations, a job pack's parts likewise,
    ''' and a labor line first takes the technician's comments.
    ''' </summary>
    Private Sub btnAddItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddItem.Click
        If PassValidations() = False Then Exit Sub
        If frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
            Dim frmComments As New frmTechComments
            frmComments.ShowDialog(Me)
        End If
        AddItemToGrid()
        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts And booNonInventoriedPart = False Then
            RemoveLineItemFromInventory()
            If ThisItemHas0Inventory(txtItemCode.Text) Then MsgBox("This item now has 0 inventory.")
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.JobPacks Then
            Dim objInventory As New renveNix.InventoryProcs(PublicConnectionString)
            objInventory.RemoveLineItemFromInventoryJobPack1(txtItemCode.Text)
        End If
        ClearFieldsForNewPart()
        ClearEditLocPartQtyValues()
        SetupForm()
        FillDataGrid()
    End Sub

    ''' <summary>
    ''' Writes the clicked line back; a part's stock moves by the change at each location.
    ''' </summary>
    Private Sub btnUpdateItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpdateItem.Click
        If booEditLineItem = False OrElse PassValidations() = False Then Exit Sub
        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts And booNonInventoriedPart = False Then
            AddRemoveInventoryOnUpdateJobPacks2(1, True, intLoc1PartQty, intLoc1PartQtyPrevious, txtItemCode.Text)
            AddRemoveInventoryOnUpdateJobPacks2(2, True, intLoc2PartQty, intLoc2PartQtyPrevious, txtItemCode.Text)
            AddRemoveInventoryOnUpdateJobPacks2(3, True, intLoc3PartQty, intLoc3PartQtyPrevious, txtItemCode.Text)
            AddRemoveInventoryOnUpdateJobPacks2(4, True, intLoc4PartQty, intLoc4PartQtyPrevious, txtItemCode.Text)
            AddRemoveInventoryOnUpdateJobPacks2(5, True, intLoc5PartQty, intLoc5PartQtyPrevious, txtItemCode.Text)
            AddRemoveInventoryOnUpdateJobPacks2(6, True, intLoc6PartQty, intLoc6PartQtyPrevious, txtItemCode.Text)
            AddRemoveInventoryOnUpdateJobPacks2(7, True, intLoc7PartQty, intLoc7PartQtyPrevious, txtItemCode.Text)
            AddRemoveInventoryOnUpdateJobPacks2(8, True, intLoc8PartQty, intLoc8PartQtyPrevious, txtItemCode.Text)
            AddRemoveInventoryOnUpdateJobPacks2(9, True, intLoc9PartQty, intLoc9PartQtyPrevious, txtItemCode.Text)
            AddRemoveInventoryOnUpdateJobPacks2(10, True, intLoc10PartQty, intLoc10PartQtyPrevious, txtItemCode.Text)
        End If
        ' As in AddItemToGrid, only parts, sublets and misc items carry a quantity.
        Dim dblQty As Double = If(frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Or frmMain.ItemType = renveNix.Enums.ItemTypes.Sublets Or frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems, Val(txtQty.Text), 1)
        Dim dblTotal As Double = Val(txtPrice.Text) * dblQty
        Dim dblTax1 As Double = If(chkTax1.Checked, TaxProcs.GetTax1(dblTotal), 0)
        Dim dblTax2 As Double = If(chkTax2.Checked, TaxProcs.GetTax2(dblTotal), 0)
        Dim strCondition As String = If(frmMain.ItemType = renveNix.Enums.ItemTypes.Parts, "" & DataGridView1.Rows(intCurrentRowIndex).Cells("PartCondition").Value, "")
        OrderProcs.WriteItem(intLineItemDBID, frmMain.intOrderID, txtItemCode.Text, cmbDescription.Text, frmMain.ItemType, Val(cmbLaborHrs.Text),
                             If(frmMain.ItemType = renveNix.Enums.ItemTypes.Labor, dblLaborRate, Val(txtPrice.Text)), dblTotal, strTechComments, strCondition, dblTax1, dblTax2,
                             If(booNonInventoriedPart, 1, 0), dblQty, intLoc1PartQty, intLoc2PartQty, intLoc3PartQty, intLoc4PartQty, intLoc5PartQty,
                             intLoc6PartQty, intLoc7PartQty, intLoc8PartQty, intLoc9PartQty, intLoc10PartQty, False, dblCost, txtExtendedDescription.Text)
        ClearFields()
        ClearEditLocPartQtyValues()
        SetupForm()
        FillDataGrid()
    End Sub

    ''' <summary>
    ''' Deletes the clicked line; a part goes back to stock at its locations, a job pack's parts too.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Delete Item?", "", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
        Dim objInventory As New renveNix.InventoryProcs(PublicConnectionString)
        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then
            objInventory.AddPartBackToInventory(strItemCodeClicked, intLineItemDBID, "Orders", 5)
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.JobPacks Then
            objInventory.AddPartBackToInventoryJobPacks1(strItemCodeClicked)
        End If
        frmMod.OrderData("delete from OrdersItems where ID=?", intLineItemDBID)
        ClearFields()
        ClearEditLocPartQtyValues()
        SetupForm()
        FillDataGrid()
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        ClearFields()
        SetupForm()
        GetTotals()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnCalculator_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCalculator.Click
        Dim objUtils As New renveNix.Utils
        objUtils.RunExternalProgram("calc.exe")
    End Sub

    ''' <summary>
    ''' The quantity comes from the locations chosen, which frmChooseInventoryLocations hands back.
    ''' </summary>
    Private Sub btnGetQty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetQty.Click
        Dim frmLocations As New frmChooseInventoryLocations
        frmLocations.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Imports the labor guide file named in the settings into this order.
    ''' </summary>
    Private Sub btnImportLaborGuide_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImportLaborGuide.Click
        Dim objDBGetSetCommon As New renveNix.DBGetSetCommon(PublicConnectionString)
        Dim objImportLabor As New ImportLabor
        objImportLabor.ImportLabor("" & objDBGetSetCommon.GetStringSetting("SettingsMain", "ImportLaborFileLocation"), frmMain.intOrderID)
        FillDataGrid()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.Click
        LoadPicture()
    End Sub

    Private Sub chkPriceOverride_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkPriceOverride.CheckedChanged
        txtPrice.Enabled = chkPriceOverride.Checked
    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbCategory.SelectedIndexChanged, cmbSubCategory.SelectedIndexChanged
        PopulateDescription()
    End Sub

    ''' <summary>
    ''' For labor the list holds the labor rates, in the order of the settings; for parts the
    ''' markups.
    ''' </summary>
    Private Sub cmbPartMarkup_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPartMarkup.SelectedIndexChanged
        If cmbPartMarkup.SelectedIndex < 0 Then Exit Sub
        If frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
            Dim objSettings As New renveNix.DBGetSetSettings(PublicConnectionString)
            dblLaborRate = {objSettings.LaborRate1PerHourAmt, objSettings.LaborRate2PerHourAmt, objSettings.LaborRate3PerHourAmt,
                            objSettings.LaborRate4PerHourAmt, objSettings.LaborRate5PerHourAmt}(cmbPartMarkup.SelectedIndex)
            cmbLaborHrs_SelectedIndexChanged(sender, e)
        Else
            GetPartPrice()
        End If
    End Sub

    ''' <summary>
    ''' Labor is priced at its hours times the chosen rate, unless the price is overridden.
    ''' </summary>
    Private Sub cmbLaborHrs_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbLaborHrs.SelectedIndexChanged
        If dblLaborRate > 0 And chkPriceOverride.Checked = False Then
            txtPrice.Text = FormattingProcs.FormatNumber2(Val(cmbLaborHrs.Text) * dblLaborRate)
        End If
    End Sub

    Private Sub txtCost_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCost.LostFocus
        dblCost = Val(txtCost.Text)
        txtCost.Text = FormattingProcs.FormatNumber2(dblCost)
        GetPartPrice()
    End Sub

    Private Sub txtPrice_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtPrice.LostFocus
        txtPrice.Text = FormattingProcs.FormatNumber2(Val(txtPrice.Text))
    End Sub

    ' The price is formatted once it is left (txtPrice_LostFocus), not at each keystroke.
    Private Sub txtPrice_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPrice.TextChanged
    End Sub

    Private Sub txtQty_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtQty.LostFocus
        txtQty.Text = Val(txtQty.Text)
    End Sub
#End Region

End Class
