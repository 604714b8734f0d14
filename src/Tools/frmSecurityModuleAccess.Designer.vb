<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecurityModuleAccess
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkSchedulingModify = New System.Windows.Forms.CheckBox
        Me.chkSchedulingView = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkSalesTicketsModify = New System.Windows.Forms.CheckBox
        Me.chkSalesTicketsView = New System.Windows.Forms.CheckBox
        Me.chkJobPacksModify = New System.Windows.Forms.CheckBox
        Me.chkJobPacksView = New System.Windows.Forms.CheckBox
        Me.lblJobPacks = New System.Windows.Forms.Label
        Me.lblExpenses = New System.Windows.Forms.Label
        Me.chkExpensesModify = New System.Windows.Forms.CheckBox
        Me.chkExpensesView = New System.Windows.Forms.CheckBox
        Me.lblPurchaseOrders = New System.Windows.Forms.Label
        Me.chkPurchaseOrdersModify = New System.Windows.Forms.CheckBox
        Me.chkPurchaseOrdersView = New System.Windows.Forms.CheckBox
        Me.lblBays = New System.Windows.Forms.Label
        Me.chkBaysModify = New System.Windows.Forms.CheckBox
        Me.chkBaysView = New System.Windows.Forms.CheckBox
        Me.chkSelectAll = New System.Windows.Forms.CheckBox
        Me.chkEstimatesModify = New System.Windows.Forms.CheckBox
        Me.chkEstimatesView = New System.Windows.Forms.CheckBox
        Me.lblEstimates = New System.Windows.Forms.Label
        Me.chkSubletsModify = New System.Windows.Forms.CheckBox
        Me.chkSubletsView = New System.Windows.Forms.CheckBox
        Me.lblSublets = New System.Windows.Forms.Label
        Me.chkMiscItemsModify = New System.Windows.Forms.CheckBox
        Me.chkMiscItemsView = New System.Windows.Forms.CheckBox
        Me.lblMiscItems = New System.Windows.Forms.Label
        Me.chkfuelOilModify = New System.Windows.Forms.CheckBox
        Me.chkFuelOilView = New System.Windows.Forms.CheckBox
        Me.lblFuelOil = New System.Windows.Forms.Label
        Me.chkReportsRun = New System.Windows.Forms.CheckBox
        Me.lblReports = New System.Windows.Forms.Label
        Me.chkSuppliersModify = New System.Windows.Forms.CheckBox
        Me.chkSuppliersView = New System.Windows.Forms.CheckBox
        Me.lblSuppliers = New System.Windows.Forms.Label
        Me.chkLaborModify = New System.Windows.Forms.CheckBox
        Me.chkLaborView = New System.Windows.Forms.CheckBox
        Me.lblLabor = New System.Windows.Forms.Label
        Me.chkPartsModify = New System.Windows.Forms.CheckBox
        Me.chkPartsView = New System.Windows.Forms.CheckBox
        Me.lblParts = New System.Windows.Forms.Label
        Me.chkTechniciansModify = New System.Windows.Forms.CheckBox
        Me.chkTechniciansView = New System.Windows.Forms.CheckBox
        Me.lblTechnicians = New System.Windows.Forms.Label
        Me.chkCustomersModify = New System.Windows.Forms.CheckBox
        Me.chkCustomersView = New System.Windows.Forms.CheckBox
        Me.lblCustomers = New System.Windows.Forms.Label
        Me.chkInvoicesModify = New System.Windows.Forms.CheckBox
        Me.chkInvoicesView = New System.Windows.Forms.CheckBox
        Me.lblModify = New System.Windows.Forms.Label
        Me.lblView = New System.Windows.Forms.Label
        Me.lblInvoices = New System.Windows.Forms.Label
        Me.txtLoginName = New System.Windows.Forms.TextBox
        Me.lblLoginID = New System.Windows.Forms.Label
        Me.cmbLoginID = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.ok
        Me.btnSave.Location = New System.Drawing.Point(15, 532)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 41)
        Me.btnSave.TabIndex = 126
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(128, 532)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 125
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.chkSchedulingModify)
        Me.GroupBox1.Controls.Add(Me.chkSchedulingView)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkSalesTicketsModify)
        Me.GroupBox1.Controls.Add(Me.chkSalesTicketsView)
        Me.GroupBox1.Controls.Add(Me.chkJobPacksModify)
        Me.GroupBox1.Controls.Add(Me.chkJobPacksView)
        Me.GroupBox1.Controls.Add(Me.lblJobPacks)
        Me.GroupBox1.Controls.Add(Me.lblExpenses)
        Me.GroupBox1.Controls.Add(Me.chkExpensesModify)
        Me.GroupBox1.Controls.Add(Me.chkExpensesView)
        Me.GroupBox1.Controls.Add(Me.lblPurchaseOrders)
        Me.GroupBox1.Controls.Add(Me.chkPurchaseOrdersModify)
        Me.GroupBox1.Controls.Add(Me.chkPurchaseOrdersView)
        Me.GroupBox1.Controls.Add(Me.lblBays)
        Me.GroupBox1.Controls.Add(Me.chkBaysModify)
        Me.GroupBox1.Controls.Add(Me.chkBaysView)
        Me.GroupBox1.Controls.Add(Me.chkSelectAll)
        Me.GroupBox1.Controls.Add(Me.chkEstimatesModify)
        Me.GroupBox1.Controls.Add(Me.chkEstimatesView)
        Me.GroupBox1.Controls.Add(Me.lblEstimates)
        Me.GroupBox1.Controls.Add(Me.chkSubletsModify)
        Me.GroupBox1.Controls.Add(Me.chkSubletsView)
        Me.GroupBox1.Controls.Add(Me.lblSublets)
        Me.GroupBox1.Controls.Add(Me.chkMiscItemsModify)
        Me.GroupBox1.Controls.Add(Me.chkMiscItemsView)
        Me.GroupBox1.Controls.Add(Me.lblMiscItems)
        Me.GroupBox1.Controls.Add(Me.chkfuelOilModify)
        Me.GroupBox1.Controls.Add(Me.chkFuelOilView)
        Me.GroupBox1.Controls.Add(Me.lblFuelOil)
        Me.GroupBox1.Controls.Add(Me.chkReportsRun)
        Me.GroupBox1.Controls.Add(Me.lblReports)
        Me.GroupBox1.Controls.Add(Me.chkSuppliersModify)
        Me.GroupBox1.Controls.Add(Me.chkSuppliersView)
        Me.GroupBox1.Controls.Add(Me.lblSuppliers)
        Me.GroupBox1.Controls.Add(Me.chkLaborModify)
        Me.GroupBox1.Controls.Add(Me.chkLaborView)
        Me.GroupBox1.Controls.Add(Me.lblLabor)
        Me.GroupBox1.Controls.Add(Me.chkPartsModify)
        Me.GroupBox1.Controls.Add(Me.chkPartsView)
        Me.GroupBox1.Controls.Add(Me.lblParts)
        Me.GroupBox1.Controls.Add(Me.chkTechniciansModify)
        Me.GroupBox1.Controls.Add(Me.chkTechniciansView)
        Me.GroupBox1.Controls.Add(Me.lblTechnicians)
        Me.GroupBox1.Controls.Add(Me.chkCustomersModify)
        Me.GroupBox1.Controls.Add(Me.chkCustomersView)
        Me.GroupBox1.Controls.Add(Me.lblCustomers)
        Me.GroupBox1.Controls.Add(Me.chkInvoicesModify)
        Me.GroupBox1.Controls.Add(Me.chkInvoicesView)
        Me.GroupBox1.Controls.Add(Me.lblModify)
        Me.GroupBox1.Controls.Add(Me.lblView)
        Me.GroupBox1.Controls.Add(Me.lblInvoices)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 79)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(225, 447)
        Me.GroupBox1.TabIndex = 124
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 334)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 153
        Me.Label3.Text = "Scheduling"
        '
        'chkSchedulingModify
        '
        Me.chkSchedulingModify.AutoSize = True
        Me.chkSchedulingModify.Location = New System.Drawing.Point(162, 334)
        Me.chkSchedulingModify.Name = "chkSchedulingModify"
        Me.chkSchedulingModify.Size = New System.Drawing.Size(15, 14)
        Me.chkSchedulingModify.TabIndex = 152
        Me.chkSchedulingModify.UseVisualStyleBackColor = True
        '
        'chkSchedulingView
        '
        Me.chkSchedulingView.AutoSize = True
        Me.chkSchedulingView.Location = New System.Drawing.Point(111, 335)
        Me.chkSchedulingView.Name = "chkSchedulingView"
        Me.chkSchedulingView.Size = New System.Drawing.Size(15, 14)
        Me.chkSchedulingView.TabIndex = 151
        Me.chkSchedulingView.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 354)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 150
        Me.Label2.Text = "Counter Sales"
        '
        'chkSalesTicketsModify
        '
        Me.chkSalesTicketsModify.AutoSize = True
        Me.chkSalesTicketsModify.Location = New System.Drawing.Point(162, 354)
        Me.chkSalesTicketsModify.Name = "chkSalesTicketsModify"
        Me.chkSalesTicketsModify.Size = New System.Drawing.Size(15, 14)
        Me.chkSalesTicketsModify.TabIndex = 149
        Me.chkSalesTicketsModify.UseVisualStyleBackColor = True
        '
        'chkSalesTicketsView
        '
        Me.chkSalesTicketsView.AutoSize = True
        Me.chkSalesTicketsView.Location = New System.Drawing.Point(111, 355)
        Me.chkSalesTicketsView.Name = "chkSalesTicketsView"
        Me.chkSalesTicketsView.Size = New System.Drawing.Size(15, 14)
        Me.chkSalesTicketsView.TabIndex = 148
        Me.chkSalesTicketsView.UseVisualStyleBackColor = True
        '
        'chkJobPacksModify
        '
        Me.chkJobPacksModify.AutoSize = True
        Me.chkJobPacksModify.Location = New System.Drawing.Point(162, 251)
        Me.chkJobPacksModify.Name = "chkJobPacksModify"
        Me.chkJobPacksModify.Size = New System.Drawing.Size(15, 14)
        Me.chkJobPacksModify.TabIndex = 147
        Me.chkJobPacksModify.UseVisualStyleBackColor = True
        '
        'chkJobPacksView
        '
        Me.chkJobPacksView.AutoSize = True
        Me.chkJobPacksView.Location = New System.Drawing.Point(111, 251)
        Me.chkJobPacksView.Name = "chkJobPacksView"
        Me.chkJobPacksView.Size = New System.Drawing.Size(15, 14)
        Me.chkJobPacksView.TabIndex = 146
        Me.chkJobPacksView.UseVisualStyleBackColor = True
        '
        'lblJobPacks
        '
        Me.lblJobPacks.AutoSize = True
        Me.lblJobPacks.Location = New System.Drawing.Point(6, 252)
        Me.lblJobPacks.Name = "lblJobPacks"
        Me.lblJobPacks.Size = New System.Drawing.Size(54, 13)
        Me.lblJobPacks.TabIndex = 145
        Me.lblJobPacks.Text = "JobPacks"
        '
        'lblExpenses
        '
        Me.lblExpenses.AutoSize = True
        Me.lblExpenses.Location = New System.Drawing.Point(6, 314)
        Me.lblExpenses.Name = "lblExpenses"
        Me.lblExpenses.Size = New System.Drawing.Size(53, 13)
        Me.lblExpenses.TabIndex = 144
        Me.lblExpenses.Text = "Expenses"
        '
        'chkExpensesModify
        '
        Me.chkExpensesModify.AutoSize = True
        Me.chkExpensesModify.Location = New System.Drawing.Point(162, 314)
        Me.chkExpensesModify.Name = "chkExpensesModify"
        Me.chkExpensesModify.Size = New System.Drawing.Size(15, 14)
        Me.chkExpensesModify.TabIndex = 143
        Me.chkExpensesModify.UseVisualStyleBackColor = True
        '
        'chkExpensesView
        '
        Me.chkExpensesView.AutoSize = True
        Me.chkExpensesView.Location = New System.Drawing.Point(111, 315)
        Me.chkExpensesView.Name = "chkExpensesView"
        Me.chkExpensesView.Size = New System.Drawing.Size(15, 14)
        Me.chkExpensesView.TabIndex = 142
        Me.chkExpensesView.UseVisualStyleBackColor = True
        '
        'lblPurchaseOrders
        '
        Me.lblPurchaseOrders.AutoSize = True
        Me.lblPurchaseOrders.Location = New System.Drawing.Point(6, 292)
        Me.lblPurchaseOrders.Name = "lblPurchaseOrders"
        Me.lblPurchaseOrders.Size = New System.Drawing.Size(86, 13)
        Me.lblPurchaseOrders.TabIndex = 141
        Me.lblPurchaseOrders.Text = "Purchase Orders"
        '
        'chkPurchaseOrdersModify
        '
        Me.chkPurchaseOrdersModify.AutoSize = True
        Me.chkPurchaseOrdersModify.Location = New System.Drawing.Point(162, 293)
        Me.chkPurchaseOrdersModify.Name = "chkPurchaseOrdersModify"
        Me.chkPurchaseOrdersModify.Size = New System.Drawing.Size(15, 14)
        Me.chkPurchaseOrdersModify.TabIndex = 140
        Me.chkPurchaseOrdersModify.UseVisualStyleBackColor = True
        '
        'chkPurchaseOrdersView
        '
        Me.chkPurchaseOrdersView.AutoSize = True
        Me.chkPurchaseOrdersView.Location = New System.Drawing.Point(111, 293)
        Me.chkPurchaseOrdersView.Name = "chkPurchaseOrdersView"
        Me.chkPurchaseOrdersView.Size = New System.Drawing.Size(15, 14)
        Me.chkPurchaseOrdersView.TabIndex = 139
        Me.chkPurchaseOrdersView.UseVisualStyleBackColor = True
        '
        'lblBays
        '
        Me.lblBays.AutoSize = True
        Me.lblBays.Location = New System.Drawing.Point(6, 270)
        Me.lblBays.Name = "lblBays"
        Me.lblBays.Size = New System.Drawing.Size(30, 13)
        Me.lblBays.TabIndex = 138
        Me.lblBays.Text = "Bays"
        '
        'chkBaysModify
        '
        Me.chkBaysModify.AutoSize = True
        Me.chkBaysModify.Location = New System.Drawing.Point(162, 269)
        Me.chkBaysModify.Name = "chkBaysModify"
        Me.chkBaysModify.Size = New System.Drawing.Size(15, 14)
        Me.chkBaysModify.TabIndex = 137
        Me.chkBaysModify.UseVisualStyleBackColor = True
        '
        'chkBaysView
        '
        Me.chkBaysView.AutoSize = True
        Me.chkBaysView.Location = New System.Drawing.Point(111, 269)
        Me.chkBaysView.Name = "chkBaysView"
        Me.chkBaysView.Size = New System.Drawing.Size(15, 14)
        Me.chkBaysView.TabIndex = 136
        Me.chkBaysView.UseVisualStyleBackColor = True
        '
        'chkSelectAll
        '
        Me.chkSelectAll.AutoSize = True
        Me.chkSelectAll.Location = New System.Drawing.Point(9, 420)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(70, 17)
        Me.chkSelectAll.TabIndex = 135
        Me.chkSelectAll.Text = "Select All"
        Me.chkSelectAll.UseVisualStyleBackColor = True
        '
        'chkEstimatesModify
        '
        Me.chkEstimatesModify.AutoSize = True
        Me.chkEstimatesModify.Location = New System.Drawing.Point(162, 48)
        Me.chkEstimatesModify.Name = "chkEstimatesModify"
        Me.chkEstimatesModify.Size = New System.Drawing.Size(15, 14)
        Me.chkEstimatesModify.TabIndex = 131
        Me.chkEstimatesModify.UseVisualStyleBackColor = True
        '
        'chkEstimatesView
        '
        Me.chkEstimatesView.AutoSize = True
        Me.chkEstimatesView.Location = New System.Drawing.Point(111, 48)
        Me.chkEstimatesView.Name = "chkEstimatesView"
        Me.chkEstimatesView.Size = New System.Drawing.Size(15, 14)
        Me.chkEstimatesView.TabIndex = 130
        Me.chkEstimatesView.UseVisualStyleBackColor = True
        '
        'lblEstimates
        '
        Me.lblEstimates.AutoSize = True
        Me.lblEstimates.Location = New System.Drawing.Point(6, 49)
        Me.lblEstimates.Name = "lblEstimates"
        Me.lblEstimates.Size = New System.Drawing.Size(52, 13)
        Me.lblEstimates.TabIndex = 129
        Me.lblEstimates.Text = "Estimates"
        '
        'chkSubletsModify
        '
        Me.chkSubletsModify.AutoSize = True
        Me.chkSubletsModify.Location = New System.Drawing.Point(162, 191)
        Me.chkSubletsModify.Name = "chkSubletsModify"
        Me.chkSubletsModify.Size = New System.Drawing.Size(15, 14)
        Me.chkSubletsModify.TabIndex = 128
        Me.chkSubletsModify.UseVisualStyleBackColor = True
        '
        'chkSubletsView
        '
        Me.chkSubletsView.AutoSize = True
        Me.chkSubletsView.Location = New System.Drawing.Point(111, 191)
        Me.chkSubletsView.Name = "chkSubletsView"
        Me.chkSubletsView.Size = New System.Drawing.Size(15, 14)
        Me.chkSubletsView.TabIndex = 127
        Me.chkSubletsView.UseVisualStyleBackColor = True
        '
        'lblSublets
        '
        Me.lblSublets.AutoSize = True
        Me.lblSublets.Location = New System.Drawing.Point(6, 192)
        Me.lblSublets.Name = "lblSublets"
        Me.lblSublets.Size = New System.Drawing.Size(42, 13)
        Me.lblSublets.TabIndex = 126
        Me.lblSublets.Text = "Sublets"
        '
        'chkMiscItemsModify
        '
        Me.chkMiscItemsModify.AutoSize = True
        Me.chkMiscItemsModify.Location = New System.Drawing.Point(162, 211)
        Me.chkMiscItemsModify.Name = "chkMiscItemsModify"
        Me.chkMiscItemsModify.Size = New System.Drawing.Size(15, 14)
        Me.chkMiscItemsModify.TabIndex = 125
        Me.chkMiscItemsModify.UseVisualStyleBackColor = True
        '
        'chkMiscItemsView
        '
        Me.chkMiscItemsView.AutoSize = True
        Me.chkMiscItemsView.Location = New System.Drawing.Point(111, 211)
        Me.chkMiscItemsView.Name = "chkMiscItemsView"
        Me.chkMiscItemsView.Size = New System.Drawing.Size(15, 14)
        Me.chkMiscItemsView.TabIndex = 124
        Me.chkMiscItemsView.UseVisualStyleBackColor = True
        '
        'lblMiscItems
        '
        Me.lblMiscItems.AutoSize = True
        Me.lblMiscItems.Location = New System.Drawing.Point(6, 212)
        Me.lblMiscItems.Name = "lblMiscItems"
        Me.lblMiscItems.Size = New System.Drawing.Size(57, 13)
        Me.lblMiscItems.TabIndex = 123
        Me.lblMiscItems.Text = "Misc Items"
        '
        'chkfuelOilModify
        '
        Me.chkfuelOilModify.AutoSize = True
        Me.chkfuelOilModify.Location = New System.Drawing.Point(162, 171)
        Me.chkfuelOilModify.Name = "chkfuelOilModify"
        Me.chkfuelOilModify.Size = New System.Drawing.Size(15, 14)
        Me.chkfuelOilModify.TabIndex = 122
        Me.chkfuelOilModify.UseVisualStyleBackColor = True
        '
        'chkFuelOilView
        '
        Me.chkFuelOilView.AutoSize = True
        Me.chkFuelOilView.Location = New System.Drawing.Point(111, 171)
        Me.chkFuelOilView.Name = "chkFuelOilView"
        Me.chkFuelOilView.Size = New System.Drawing.Size(15, 14)
        Me.chkFuelOilView.TabIndex = 121
        Me.chkFuelOilView.UseVisualStyleBackColor = True
        '
        'lblFuelOil
        '
        Me.lblFuelOil.AutoSize = True
        Me.lblFuelOil.Location = New System.Drawing.Point(6, 172)
        Me.lblFuelOil.Name = "lblFuelOil"
        Me.lblFuelOil.Size = New System.Drawing.Size(42, 13)
        Me.lblFuelOil.TabIndex = 120
        Me.lblFuelOil.Text = "Fuel Oil"
        '
        'chkReportsRun
        '
        Me.chkReportsRun.AutoSize = True
        Me.chkReportsRun.Location = New System.Drawing.Point(111, 375)
        Me.chkReportsRun.Name = "chkReportsRun"
        Me.chkReportsRun.Size = New System.Drawing.Size(15, 14)
        Me.chkReportsRun.TabIndex = 119
        Me.chkReportsRun.UseVisualStyleBackColor = True
        '
        'lblReports
        '
        Me.lblReports.AutoSize = True
        Me.lblReports.Location = New System.Drawing.Point(6, 376)
        Me.lblReports.Name = "lblReports"
        Me.lblReports.Size = New System.Drawing.Size(44, 13)
        Me.lblReports.TabIndex = 118
        Me.lblReports.Text = "Reports"
        '
        'chkSuppliersModify
        '
        Me.chkSuppliersModify.AutoSize = True
        Me.chkSuppliersModify.Location = New System.Drawing.Point(162, 231)
        Me.chkSuppliersModify.Name = "chkSuppliersModify"
        Me.chkSuppliersModify.Size = New System.Drawing.Size(15, 14)
        Me.chkSuppliersModify.TabIndex = 117
        Me.chkSuppliersModify.UseVisualStyleBackColor = True
        '
        'chkSuppliersView
        '
        Me.chkSuppliersView.AutoSize = True
        Me.chkSuppliersView.Location = New System.Drawing.Point(111, 231)
        Me.chkSuppliersView.Name = "chkSuppliersView"
        Me.chkSuppliersView.Size = New System.Drawing.Size(15, 14)
        Me.chkSuppliersView.TabIndex = 116
        Me.chkSuppliersView.UseVisualStyleBackColor = True
        '
        'lblSuppliers
        '
        Me.lblSuppliers.AutoSize = True
        Me.lblSuppliers.Location = New System.Drawing.Point(6, 232)
        Me.lblSuppliers.Name = "lblSuppliers"
        Me.lblSuppliers.Size = New System.Drawing.Size(50, 13)
        Me.lblSuppliers.TabIndex = 115
        Me.lblSuppliers.Text = "Suppliers"
        '
        'chkLaborModify
        '
        Me.chkLaborModify.AutoSize = True
        Me.chkLaborModify.Location = New System.Drawing.Point(162, 151)
        Me.chkLaborModify.Name = "chkLaborModify"
        Me.chkLaborModify.Size = New System.Drawing.Size(15, 14)
        Me.chkLaborModify.TabIndex = 114
        Me.chkLaborModify.UseVisualStyleBackColor = True
        '
        'chkLaborView
        '
        Me.chkLaborView.AutoSize = True
        Me.chkLaborView.Location = New System.Drawing.Point(111, 151)
        Me.chkLaborView.Name = "chkLaborView"
        Me.chkLaborView.Size = New System.Drawing.Size(15, 14)
        Me.chkLaborView.TabIndex = 113
        Me.chkLaborView.UseVisualStyleBackColor = True
        '
        'lblLabor
        '
        Me.lblLabor.AutoSize = True
        Me.lblLabor.Location = New System.Drawing.Point(6, 152)
        Me.lblLabor.Name = "lblLabor"
        Me.lblLabor.Size = New System.Drawing.Size(80, 13)
        Me.lblLabor.TabIndex = 112
        Me.lblLabor.Text = "Labor/Services"
        '
        'chkPartsModify
        '
        Me.chkPartsModify.AutoSize = True
        Me.chkPartsModify.Location = New System.Drawing.Point(162, 131)
        Me.chkPartsModify.Name = "chkPartsModify"
        Me.chkPartsModify.Size = New System.Drawing.Size(15, 14)
        Me.chkPartsModify.TabIndex = 111
        Me.chkPartsModify.UseVisualStyleBackColor = True
        '
        'chkPartsView
        '
        Me.chkPartsView.AutoSize = True
        Me.chkPartsView.Location = New System.Drawing.Point(111, 131)
        Me.chkPartsView.Name = "chkPartsView"
        Me.chkPartsView.Size = New System.Drawing.Size(15, 14)
        Me.chkPartsView.TabIndex = 110
        Me.chkPartsView.UseVisualStyleBackColor = True
        '
        'lblParts
        '
        Me.lblParts.AutoSize = True
        Me.lblParts.Location = New System.Drawing.Point(6, 132)
        Me.lblParts.Name = "lblParts"
        Me.lblParts.Size = New System.Drawing.Size(78, 13)
        Me.lblParts.TabIndex = 109
        Me.lblParts.Text = "Inv/Parts/Prod"
        '
        'chkTechniciansModify
        '
        Me.chkTechniciansModify.AutoSize = True
        Me.chkTechniciansModify.Location = New System.Drawing.Point(162, 111)
        Me.chkTechniciansModify.Name = "chkTechniciansModify"
        Me.chkTechniciansModify.Size = New System.Drawing.Size(15, 14)
        Me.chkTechniciansModify.TabIndex = 108
        Me.chkTechniciansModify.UseVisualStyleBackColor = True
        '
        'chkTechniciansView
        '
        Me.chkTechniciansView.AutoSize = True
        Me.chkTechniciansView.Location = New System.Drawing.Point(111, 111)
        Me.chkTechniciansView.Name = "chkTechniciansView"
        Me.chkTechniciansView.Size = New System.Drawing.Size(15, 14)
        Me.chkTechniciansView.TabIndex = 107
        Me.chkTechniciansView.UseVisualStyleBackColor = True
        '
        'lblTechnicians
        '
        Me.lblTechnicians.AutoSize = True
        Me.lblTechnicians.Location = New System.Drawing.Point(6, 112)
        Me.lblTechnicians.Name = "lblTechnicians"
        Me.lblTechnicians.Size = New System.Drawing.Size(63, 13)
        Me.lblTechnicians.TabIndex = 106
        Me.lblTechnicians.Text = "Emp/Techs"
        '
        'chkCustomersModify
        '
        Me.chkCustomersModify.AutoSize = True
        Me.chkCustomersModify.Location = New System.Drawing.Point(162, 91)
        Me.chkCustomersModify.Name = "chkCustomersModify"
        Me.chkCustomersModify.Size = New System.Drawing.Size(15, 14)
        Me.chkCustomersModify.TabIndex = 105
        Me.chkCustomersModify.UseVisualStyleBackColor = True
        '
        'chkCustomersView
        '
        Me.chkCustomersView.AutoSize = True
        Me.chkCustomersView.Location = New System.Drawing.Point(111, 91)
        Me.chkCustomersView.Name = "chkCustomersView"
        Me.chkCustomersView.Size = New System.Drawing.Size(15, 14)
        Me.chkCustomersView.TabIndex = 104
        Me.chkCustomersView.UseVisualStyleBackColor = True
        '
        'lblCustomers
        '
        Me.lblCustomers.AutoSize = True
        Me.lblCustomers.Location = New System.Drawing.Point(6, 92)
        Me.lblCustomers.Name = "lblCustomers"
        Me.lblCustomers.Size = New System.Drawing.Size(56, 13)
        Me.lblCustomers.TabIndex = 103
        Me.lblCustomers.Text = "Customers"
        '
        'chkInvoicesModify
        '
        Me.chkInvoicesModify.AutoSize = True
        Me.chkInvoicesModify.Location = New System.Drawing.Point(162, 71)
        Me.chkInvoicesModify.Name = "chkInvoicesModify"
        Me.chkInvoicesModify.Size = New System.Drawing.Size(15, 14)
        Me.chkInvoicesModify.TabIndex = 102
        Me.chkInvoicesModify.UseVisualStyleBackColor = True
        '
        'chkInvoicesView
        '
        Me.chkInvoicesView.AutoSize = True
        Me.chkInvoicesView.Location = New System.Drawing.Point(111, 71)
        Me.chkInvoicesView.Name = "chkInvoicesView"
        Me.chkInvoicesView.Size = New System.Drawing.Size(15, 14)
        Me.chkInvoicesView.TabIndex = 101
        Me.chkInvoicesView.UseVisualStyleBackColor = True
        '
        'lblModify
        '
        Me.lblModify.AutoSize = True
        Me.lblModify.Location = New System.Drawing.Point(159, 26)
        Me.lblModify.Name = "lblModify"
        Me.lblModify.Size = New System.Drawing.Size(38, 13)
        Me.lblModify.TabIndex = 100
        Me.lblModify.Text = "Modify"
        '
        'lblView
        '
        Me.lblView.AutoSize = True
        Me.lblView.Location = New System.Drawing.Point(108, 26)
        Me.lblView.Name = "lblView"
        Me.lblView.Size = New System.Drawing.Size(30, 13)
        Me.lblView.TabIndex = 99
        Me.lblView.Text = "View"
        '
        'lblInvoices
        '
        Me.lblInvoices.AutoSize = True
        Me.lblInvoices.Location = New System.Drawing.Point(6, 72)
        Me.lblInvoices.Name = "lblInvoices"
        Me.lblInvoices.Size = New System.Drawing.Size(47, 13)
        Me.lblInvoices.TabIndex = 98
        Me.lblInvoices.Text = "Invoices"
        '
        'txtLoginName
        '
        Me.txtLoginName.Location = New System.Drawing.Point(15, 53)
        Me.txtLoginName.Name = "txtLoginName"
        Me.txtLoginName.ReadOnly = True
        Me.txtLoginName.Size = New System.Drawing.Size(225, 20)
        Me.txtLoginName.TabIndex = 123
        '
        'lblLoginID
        '
        Me.lblLoginID.AutoSize = True
        Me.lblLoginID.Location = New System.Drawing.Point(12, 10)
        Me.lblLoginID.Name = "lblLoginID"
        Me.lblLoginID.Size = New System.Drawing.Size(47, 13)
        Me.lblLoginID.TabIndex = 122
        Me.lblLoginID.Text = "Login ID"
        '
        'cmbLoginID
        '
        Me.cmbLoginID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbLoginID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLoginID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoginID.FormattingEnabled = True
        Me.cmbLoginID.Location = New System.Drawing.Point(15, 26)
        Me.cmbLoginID.Name = "cmbLoginID"
        Me.cmbLoginID.Size = New System.Drawing.Size(225, 21)
        Me.cmbLoginID.TabIndex = 121
        '
        'frmSecurityModuleAccess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(252, 585)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtLoginName)
        Me.Controls.Add(Me.lblLoginID)
        Me.Controls.Add(Me.cmbLoginID)
        Me.Name = "frmSecurityModuleAccess"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Module Access"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblExpenses As System.Windows.Forms.Label
    Friend WithEvents chkExpensesModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkExpensesView As System.Windows.Forms.CheckBox
    Friend WithEvents lblPurchaseOrders As System.Windows.Forms.Label
    Friend WithEvents chkPurchaseOrdersModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkPurchaseOrdersView As System.Windows.Forms.CheckBox
    Friend WithEvents lblBays As System.Windows.Forms.Label
    Friend WithEvents chkBaysModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaysView As System.Windows.Forms.CheckBox
    Friend WithEvents chkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents chkEstimatesModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkEstimatesView As System.Windows.Forms.CheckBox
    Friend WithEvents lblEstimates As System.Windows.Forms.Label
    Friend WithEvents chkSubletsModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubletsView As System.Windows.Forms.CheckBox
    Friend WithEvents lblSublets As System.Windows.Forms.Label
    Friend WithEvents chkMiscItemsModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkMiscItemsView As System.Windows.Forms.CheckBox
    Friend WithEvents lblMiscItems As System.Windows.Forms.Label
    Friend WithEvents chkfuelOilModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkFuelOilView As System.Windows.Forms.CheckBox
    Friend WithEvents lblFuelOil As System.Windows.Forms.Label
    Friend WithEvents chkReportsRun As System.Windows.Forms.CheckBox
    Friend WithEvents lblReports As System.Windows.Forms.Label
    Friend WithEvents chkSuppliersModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkSuppliersView As System.Windows.Forms.CheckBox
    Friend WithEvents lblSuppliers As System.Windows.Forms.Label
    Friend WithEvents chkLaborModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkLaborView As System.Windows.Forms.CheckBox
    Friend WithEvents lblLabor As System.Windows.Forms.Label
    Friend WithEvents chkPartsModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkPartsView As System.Windows.Forms.CheckBox
    Friend WithEvents lblParts As System.Windows.Forms.Label
    Friend WithEvents chkTechniciansModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkTechniciansView As System.Windows.Forms.CheckBox
    Friend WithEvents lblTechnicians As System.Windows.Forms.Label
    Friend WithEvents chkCustomersModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustomersView As System.Windows.Forms.CheckBox
    Friend WithEvents lblCustomers As System.Windows.Forms.Label
    Friend WithEvents chkInvoicesModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkInvoicesView As System.Windows.Forms.CheckBox
    Friend WithEvents lblModify As System.Windows.Forms.Label
    Friend WithEvents lblView As System.Windows.Forms.Label
    Friend WithEvents lblInvoices As System.Windows.Forms.Label
    Friend WithEvents txtLoginName As System.Windows.Forms.TextBox
    Friend WithEvents lblLoginID As System.Windows.Forms.Label
    Friend WithEvents cmbLoginID As System.Windows.Forms.ComboBox
    Friend WithEvents chkJobPacksModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkJobPacksView As System.Windows.Forms.CheckBox
    Friend WithEvents lblJobPacks As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkSalesTicketsModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkSalesTicketsView As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkSchedulingModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkSchedulingView As System.Windows.Forms.CheckBox
End Class
