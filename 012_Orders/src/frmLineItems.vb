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

End Class
