' Holds the field declarations, constructor and disposal for a Windows form that edits one part
' record. It covers its number, name, cost, counter price, core charge, stock and reorder
' quantities, comments, two tax flags, category, sub-category, brand and supplier pickers, and
' five numbered markup rows. Each instance gets its own formatting helper and database helper,
' while the phone and supplier-ID fields are shared by every instance. The constructor must run
' InitializeComponent before any control field is touched.
Option Explicit On

Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPartsMod
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields stay Nothing until assigned, and any Handles-clause handlers attach only
    ''' at that assignment, so replacing one of these controls rewires its handlers to the new
    ''' object.
    ''' </summary>
    Friend WithEvents lblPartLoc2 As System.Windows.Forms.Label
    Friend WithEvents txtCoreCharge As System.Windows.Forms.TextBox
    Friend WithEvents lblCoreCharge As System.Windows.Forms.Label
    Friend WithEvents btnSuppliers As System.Windows.Forms.Button
    Friend WithEvents btnGetPicture As System.Windows.Forms.Button
    Friend WithEvents grpMarkups As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' The markup rows pair by number: percentage box N sits with price box N and its margin label.
    ''' </summary>
    Friend WithEvents txtMarkup5Percentage As System.Windows.Forms.TextBox
    Friend WithEvents txtMarkup4Percentage As System.Windows.Forms.TextBox
    Friend WithEvents txtMarkup3Percentage As System.Windows.Forms.TextBox
    Friend WithEvents txtMarkup2Percentage As System.Windows.Forms.TextBox
    Friend WithEvents txtMarkup1Percentage As System.Windows.Forms.TextBox
    Friend WithEvents txtMarkup5Price As System.Windows.Forms.TextBox
    Friend WithEvents lblMarkup5PriceMargin As System.Windows.Forms.Label
    Friend WithEvents txtMarkup4Price As System.Windows.Forms.TextBox
    Friend WithEvents lblMarkup4PriceMargin As System.Windows.Forms.Label
    Friend WithEvents txtMarkup3Price As System.Windows.Forms.TextBox
    Friend WithEvents lblMarkup3PriceMargin As System.Windows.Forms.Label
    Friend WithEvents txtMarkup2Price As System.Windows.Forms.TextBox
    Friend WithEvents lblMarkup2PriceMargin As System.Windows.Forms.Label
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents txtMarkup1Price As System.Windows.Forms.TextBox
    Friend WithEvents lblMarkup1PriceMargin As System.Windows.Forms.Label
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents txtReorderQty As System.Windows.Forms.TextBox
    Friend WithEvents lblReorderQty As System.Windows.Forms.Label
    Friend WithEvents txtStockLevel As System.Windows.Forms.TextBox
    Friend WithEvents lblMinQty As System.Windows.Forms.Label
    Friend WithEvents lblSubCategory As System.Windows.Forms.Label
    Friend WithEvents cmbSubCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblBrandManufacturer As System.Windows.Forms.Label
    Friend WithEvents cmbBrand As System.Windows.Forms.ComboBox
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents chkTax2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTax1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrimarySupplier As System.Windows.Forms.Label
    Friend WithEvents cmbSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents lblCost As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblPriceCounterPrice As System.Windows.Forms.Label
    Friend WithEvents txtItemName As System.Windows.Forms.TextBox
    Friend WithEvents lblPartDescription As System.Windows.Forms.Label
    Friend WithEvents txtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents lblPartNumber As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button

    ''' <summary>
    ''' Per-instance helper, so two open copies of this form never share it.
    ''' </summary>
    Private FormattingProcs As New renveNix.FormattingProcs
    ''' <summary>
    ''' Shared fields hold one value for the whole class, readable from other code without a form
    ''' reference; opening a second copy of the form overwrites the value the first one sees.
    ''' </summary>
    Public Shared strContactPhone As String
    Public Shared intSupplierID As Integer
    Dim strSQL As String
    ''' <summary>
    ''' Field initializers run before the constructor body, so PublicVars.PublicConnectionString is
    ''' read as the form is created and must already be set by then.
    ''' </summary>
    Dim DBGetSet As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form releases its resources even if disposing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; components is Nothing if no component was ever registered.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
