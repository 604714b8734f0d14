Partial Class frmLineItems
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnImportLaborGuide = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCalculator = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblTax1 = New System.Windows.Forms.Label()
        Me.txtTotalTax1 = New System.Windows.Forms.TextBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.txtGrandTotal = New System.Windows.Forms.TextBox()
        Me.lblTax2 = New System.Windows.Forms.Label()
        Me.txtTotalTax2 = New System.Windows.Forms.TextBox()
        Me.lblSubTotal = New System.Windows.Forms.Label()
        Me.txtSubTotal = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtExtendedDescription = New System.Windows.Forms.TextBox()
        Me.lblExtendedDescription = New System.Windows.Forms.Label()
        Me.btnUpdateItem = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.lblCost = New System.Windows.Forms.Label()
        Me.chkPriceOverride = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnGetQty = New System.Windows.Forms.Button()
        Me.btnAddItem = New System.Windows.Forms.Button()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.grpPartCondition = New System.Windows.Forms.GroupBox()
        Me.radNewNonOEM = New System.Windows.Forms.RadioButton()
        Me.radReconditioned = New System.Windows.Forms.RadioButton()
        Me.radNewOEM = New System.Windows.Forms.RadioButton()
        Me.radUsed = New System.Windows.Forms.RadioButton()
        Me.lblLaborHrs = New System.Windows.Forms.Label()
        Me.chkApplyDiscount = New System.Windows.Forms.CheckBox()
        Me.cmbLaborHrs = New System.Windows.Forms.ComboBox()
        Me.chkTax2 = New System.Windows.Forms.CheckBox()
        Me.chkTax1 = New System.Windows.Forms.CheckBox()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.lblPartMarkup = New System.Windows.Forms.Label()
        Me.cmbPartMarkup = New System.Windows.Forms.ComboBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.cmbDescription = New System.Windows.Forms.ComboBox()
        Me.lblSubCategory = New System.Windows.Forms.Label()
        Me.cmbSubCategory = New System.Windows.Forms.ComboBox()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.txtItemCode = New System.Windows.Forms.TextBox()
        Me.lblItemCode = New System.Windows.Forms.Label()
        Me.radMiscItems = New System.Windows.Forms.RadioButton()
        Me.radFuelAndOil = New System.Windows.Forms.RadioButton()
        Me.radSubletLabor = New System.Windows.Forms.RadioButton()
        Me.radJobPacks = New System.Windows.Forms.RadioButton()
        Me.radParts = New System.Windows.Forms.RadioButton()
        Me.radLabor = New System.Windows.Forms.RadioButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPartCondition.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnImportLaborGuide
        '
        Me.btnImportLaborGuide.Enabled = False
        Me.btnImportLaborGuide.Location = New System.Drawing.Point(569, 65)
        Me.btnImportLaborGuide.Name = "btnImportLaborGuide"
        Me.btnImportLaborGuide.Size = New System.Drawing.Size(149, 47)
        Me.btnImportLaborGuide.TabIndex = 88
        Me.btnImportLaborGuide.Text = "Import Labor"
        Me.btnImportLaborGuide.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImportLaborGuide.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(569, 13)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(149, 47)
        Me.btnClear.TabIndex = 77
        Me.btnClear.Text = "Clear"
        Me.btnClear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCalculator
        '
        Me.btnCalculator.Location = New System.Drawing.Point(569, 133)
        Me.btnCalculator.Name = "btnCalculator"
        Me.btnCalculator.Size = New System.Drawing.Size(149, 47)
        Me.btnCalculator.TabIndex = 78
        Me.btnCalculator.Text = "Calculator"
        Me.btnCalculator.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCalculator.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(569, 186)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(149, 47)
        Me.btnClose.TabIndex = 79
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblTax1
        '
        Me.lblTax1.AutoSize = True
        Me.lblTax1.Location = New System.Drawing.Point(607, 498)
        Me.lblTax1.Name = "lblTax1"
        Me.lblTax1.Size = New System.Drawing.Size(31, 13)
        Me.lblTax1.TabIndex = 87
        Me.lblTax1.Text = "Tax1"
        '
        'txtTotalTax1
        '
        Me.txtTotalTax1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTax1.Location = New System.Drawing.Point(645, 488)
        Me.txtTotalTax1.Name = "txtTotalTax1"
        Me.txtTotalTax1.ReadOnly = True
        Me.txtTotalTax1.Size = New System.Drawing.Size(71, 23)
        Me.txtTotalTax1.TabIndex = 86
        Me.txtTotalTax1.Text = "0.00"
        Me.txtTotalTax1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(606, 554)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(31, 13)
        Me.lblTotal.TabIndex = 85
        Me.lblTotal.Text = "Total"
        '
        'txtGrandTotal
        '
        Me.txtGrandTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrandTotal.Location = New System.Drawing.Point(644, 544)
        Me.txtGrandTotal.Name = "txtGrandTotal"
        Me.txtGrandTotal.ReadOnly = True
        Me.txtGrandTotal.Size = New System.Drawing.Size(71, 23)
        Me.txtGrandTotal.TabIndex = 84
        Me.txtGrandTotal.Text = "0.00"
        Me.txtGrandTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTax2
        '
        Me.lblTax2.AutoSize = True
        Me.lblTax2.Location = New System.Drawing.Point(606, 527)
        Me.lblTax2.Name = "lblTax2"
        Me.lblTax2.Size = New System.Drawing.Size(31, 13)
        Me.lblTax2.TabIndex = 83
        Me.lblTax2.Text = "Tax2"
        '
        'txtTotalTax2
        '
        Me.txtTotalTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTax2.Location = New System.Drawing.Point(644, 517)
        Me.txtTotalTax2.Name = "txtTotalTax2"
        Me.txtTotalTax2.ReadOnly = True
        Me.txtTotalTax2.Size = New System.Drawing.Size(71, 23)
        Me.txtTotalTax2.TabIndex = 82
        Me.txtTotalTax2.Text = "0.00"
        Me.txtTotalTax2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSubTotal
        '
        Me.lblSubTotal.AutoSize = True
        Me.lblSubTotal.Location = New System.Drawing.Point(585, 469)
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Size = New System.Drawing.Size(53, 13)
        Me.lblSubTotal.TabIndex = 81
        Me.lblSubTotal.Text = "Sub Total"
        '
        'txtSubTotal
        '
        Me.txtSubTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubTotal.Location = New System.Drawing.Point(644, 459)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.ReadOnly = True
        Me.txtSubTotal.Size = New System.Drawing.Size(71, 23)
        Me.txtSubTotal.TabIndex = 80
        Me.txtSubTotal.Text = "0.00"
        Me.txtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtExtendedDescription)
        Me.GroupBox1.Controls.Add(Me.lblExtendedDescription)
        Me.GroupBox1.Controls.Add(Me.btnUpdateItem)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.txtCost)
        Me.GroupBox1.Controls.Add(Me.lblCost)
        Me.GroupBox1.Controls.Add(Me.chkPriceOverride)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.btnGetQty)
        Me.GroupBox1.Controls.Add(Me.btnAddItem)
        Me.GroupBox1.Controls.Add(Me.txtPrice)
        Me.GroupBox1.Controls.Add(Me.lblPrice)
        Me.GroupBox1.Controls.Add(Me.grpPartCondition)
        Me.GroupBox1.Controls.Add(Me.lblLaborHrs)
        Me.GroupBox1.Controls.Add(Me.chkApplyDiscount)
        Me.GroupBox1.Controls.Add(Me.cmbLaborHrs)
        Me.GroupBox1.Controls.Add(Me.chkTax2)
        Me.GroupBox1.Controls.Add(Me.chkTax1)
        Me.GroupBox1.Controls.Add(Me.txtQty)
        Me.GroupBox1.Controls.Add(Me.lblQty)
        Me.GroupBox1.Controls.Add(Me.lblPartMarkup)
        Me.GroupBox1.Controls.Add(Me.cmbPartMarkup)
        Me.GroupBox1.Controls.Add(Me.lblDescription)
        Me.GroupBox1.Controls.Add(Me.cmbDescription)
        Me.GroupBox1.Controls.Add(Me.lblSubCategory)
        Me.GroupBox1.Controls.Add(Me.cmbSubCategory)
        Me.GroupBox1.Controls.Add(Me.lblCategory)
        Me.GroupBox1.Controls.Add(Me.cmbCategory)
        Me.GroupBox1.Controls.Add(Me.txtItemCode)
        Me.GroupBox1.Controls.Add(Me.lblItemCode)
        Me.GroupBox1.Controls.Add(Me.radMiscItems)
        Me.GroupBox1.Controls.Add(Me.radFuelAndOil)
        Me.GroupBox1.Controls.Add(Me.radSubletLabor)
        Me.GroupBox1.Controls.Add(Me.radJobPacks)
        Me.GroupBox1.Controls.Add(Me.radParts)
        Me.GroupBox1.Controls.Add(Me.radLabor)
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(552, 558)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        '
        'txtExtendedDescription
        '
        Me.txtExtendedDescription.Location = New System.Drawing.Point(9, 157)
        Me.txtExtendedDescription.Multiline = True
        Me.txtExtendedDescription.Name = "txtExtendedDescription"
        Me.txtExtendedDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtExtendedDescription.Size = New System.Drawing.Size(300, 75)
        Me.txtExtendedDescription.TabIndex = 121
        '
        'lblExtendedDescription
        '
        Me.lblExtendedDescription.AutoSize = True
        Me.lblExtendedDescription.Location = New System.Drawing.Point(6, 141)
        Me.lblExtendedDescription.Name = "lblExtendedDescription"
        Me.lblExtendedDescription.Size = New System.Drawing.Size(141, 13)
        Me.lblExtendedDescription.TabIndex = 122
        Me.lblExtendedDescription.Text = "Extended Description/Notes"
        '
        'btnUpdateItem
        '
        Me.btnUpdateItem.Enabled = False
        Me.btnUpdateItem.Image = My.Resources.Resources.document2
        Me.btnUpdateItem.Location = New System.Drawing.Point(242, 261)
        Me.btnUpdateItem.Name = "btnUpdateItem"
        Me.btnUpdateItem.Size = New System.Drawing.Size(149, 47)
        Me.btnUpdateItem.TabIndex = 21
        Me.btnUpdateItem.Text = "Update Item"
        Me.btnUpdateItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdateItem.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.delete
        Me.btnDelete.Location = New System.Drawing.Point(398, 261)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(149, 47)
        Me.btnDelete.TabIndex = 22
        Me.btnDelete.Text = "Delete Item"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'txtCost
        '
        Me.txtCost.Location = New System.Drawing.Point(486, 144)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(59, 20)
        Me.txtCost.TabIndex = 119
        Me.txtCost.Text = "0.00"
        Me.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCost.Visible = False
        '
        'lblCost
        '
        Me.lblCost.AutoSize = True
        Me.lblCost.Location = New System.Drawing.Point(483, 128)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Size = New System.Drawing.Size(28, 13)
        Me.lblCost.TabIndex = 120
        Me.lblCost.Text = "Cost"
        Me.lblCost.Visible = False
        '
        'chkPriceOverride
        '
        Me.chkPriceOverride.AutoSize = True
        Me.chkPriceOverride.Location = New System.Drawing.Point(323, 186)
        Me.chkPriceOverride.Name = "chkPriceOverride"
        Me.chkPriceOverride.Size = New System.Drawing.Size(93, 17)
        Me.chkPriceOverride.TabIndex = 118
        Me.chkPriceOverride.Text = "Price Override"
        Me.chkPriceOverride.UseVisualStyleBackColor = True
        Me.chkPriceOverride.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(483, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(62, 60)
        Me.PictureBox1.TabIndex = 117
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'btnGetQty
        '
        Me.btnGetQty.Location = New System.Drawing.Point(398, 94)
        Me.btnGetQty.Name = "btnGetQty"
        Me.btnGetQty.Size = New System.Drawing.Size(79, 35)
        Me.btnGetQty.TabIndex = 10
        Me.btnGetQty.Text = "Get Qty"
        Me.btnGetQty.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGetQty.UseVisualStyleBackColor = True
        '
        'btnAddItem
        '
        Me.btnAddItem.Image = My.Resources.Resources.add
        Me.btnAddItem.Location = New System.Drawing.Point(6, 261)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(229, 47)
        Me.btnAddItem.TabIndex = 20
        Me.btnAddItem.Text = "Add Item"
        Me.btnAddItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddItem.UseVisualStyleBackColor = True
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(486, 109)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(59, 20)
        Me.txtPrice.TabIndex = 12
        Me.txtPrice.Text = "0.00"
        Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.Location = New System.Drawing.Point(483, 93)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(31, 13)
        Me.lblPrice.TabIndex = 116
        Me.lblPrice.Text = "Price"
        '
        'grpPartCondition
        '
        Me.grpPartCondition.Controls.Add(Me.radNewNonOEM)
        Me.grpPartCondition.Controls.Add(Me.radReconditioned)
        Me.grpPartCondition.Controls.Add(Me.radNewOEM)
        Me.grpPartCondition.Controls.Add(Me.radUsed)
        Me.grpPartCondition.Location = New System.Drawing.Point(469, 198)
        Me.grpPartCondition.Name = "grpPartCondition"
        Me.grpPartCondition.Size = New System.Drawing.Size(346, 40)
        Me.grpPartCondition.TabIndex = 114
        Me.grpPartCondition.TabStop = False
        Me.grpPartCondition.Text = "Part Condition"
        Me.grpPartCondition.Visible = False
        '
        'radNewNonOEM
        '
        Me.radNewNonOEM.AutoSize = True
        Me.radNewNonOEM.Location = New System.Drawing.Point(13, 17)
        Me.radNewNonOEM.Name = "radNewNonOEM"
        Me.radNewNonOEM.Size = New System.Drawing.Size(97, 17)
        Me.radNewNonOEM.TabIndex = 16
        Me.radNewNonOEM.Text = "New-Non OEM"
        Me.radNewNonOEM.UseVisualStyleBackColor = True
        '
        'radReconditioned
        '
        Me.radReconditioned.AutoSize = True
        Me.radReconditioned.Location = New System.Drawing.Point(248, 19)
        Me.radReconditioned.Name = "radReconditioned"
        Me.radReconditioned.Size = New System.Drawing.Size(94, 17)
        Me.radReconditioned.TabIndex = 19
        Me.radReconditioned.Text = "Reconditioned"
        Me.radReconditioned.UseVisualStyleBackColor = True
        '
        'radNewOEM
        '
        Me.radNewOEM.AutoSize = True
        Me.radNewOEM.Location = New System.Drawing.Point(106, 19)
        Me.radNewOEM.Name = "radNewOEM"
        Me.radNewOEM.Size = New System.Drawing.Size(74, 17)
        Me.radNewOEM.TabIndex = 17
        Me.radNewOEM.Text = "New-OEM"
        Me.radNewOEM.UseVisualStyleBackColor = True
        '
        'radUsed
        '
        Me.radUsed.AutoSize = True
        Me.radUsed.Location = New System.Drawing.Point(185, 19)
        Me.radUsed.Name = "radUsed"
        Me.radUsed.Size = New System.Drawing.Size(50, 17)
        Me.radUsed.TabIndex = 18
        Me.radUsed.Text = "Used"
        Me.radUsed.UseVisualStyleBackColor = True
        '
        'lblLaborHrs
        '
        Me.lblLaborHrs.AutoSize = True
        Me.lblLaborHrs.Location = New System.Drawing.Point(320, 143)
        Me.lblLaborHrs.Name = "lblLaborHrs"
        Me.lblLaborHrs.Size = New System.Drawing.Size(53, 13)
        Me.lblLaborHrs.TabIndex = 108
        Me.lblLaborHrs.Text = "Labor Hrs"
        '
        'chkApplyDiscount
        '
        Me.chkApplyDiscount.AutoSize = True
        Me.chkApplyDiscount.Location = New System.Drawing.Point(323, 207)
        Me.chkApplyDiscount.Name = "chkApplyDiscount"
        Me.chkApplyDiscount.Size = New System.Drawing.Size(97, 17)
        Me.chkApplyDiscount.TabIndex = 15
        Me.chkApplyDiscount.Text = "Apply Discount"
        Me.chkApplyDiscount.UseVisualStyleBackColor = True
        '
        'cmbLaborHrs
        '
        Me.cmbLaborHrs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbLaborHrs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLaborHrs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbLaborHrs.FormattingEnabled = True
        Me.cmbLaborHrs.Location = New System.Drawing.Point(323, 159)
        Me.cmbLaborHrs.Name = "cmbLaborHrs"
        Me.cmbLaborHrs.Size = New System.Drawing.Size(84, 21)
        Me.cmbLaborHrs.TabIndex = 11
        '
        'chkTax2
        '
        Me.chkTax2.AutoSize = True
        Me.chkTax2.Location = New System.Drawing.Point(182, 238)
        Me.chkTax2.Name = "chkTax2"
        Me.chkTax2.Size = New System.Drawing.Size(53, 17)
        Me.chkTax2.TabIndex = 14
        Me.chkTax2.Text = "Tax 2"
        Me.chkTax2.UseVisualStyleBackColor = True
        Me.chkTax2.Visible = False
        '
        'chkTax1
        '
        Me.chkTax1.AutoSize = True
        Me.chkTax1.Location = New System.Drawing.Point(10, 238)
        Me.chkTax1.Name = "chkTax1"
        Me.chkTax1.Size = New System.Drawing.Size(53, 17)
        Me.chkTax1.TabIndex = 13
        Me.chkTax1.Text = "Tax 1"
        Me.chkTax1.UseVisualStyleBackColor = True
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(323, 108)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.ReadOnly = True
        Me.txtQty.Size = New System.Drawing.Size(64, 20)
        Me.txtQty.TabIndex = 100
        Me.txtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Location = New System.Drawing.Point(320, 92)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(23, 13)
        Me.lblQty.TabIndex = 101
        Me.lblQty.Text = "Qty"
        '
        'lblPartMarkup
        '
        Me.lblPartMarkup.AutoSize = True
        Me.lblPartMarkup.Location = New System.Drawing.Point(179, 92)
        Me.lblPartMarkup.Name = "lblPartMarkup"
        Me.lblPartMarkup.Size = New System.Drawing.Size(65, 13)
        Me.lblPartMarkup.TabIndex = 99
        Me.lblPartMarkup.Text = "Part Markup"
        '
        'cmbPartMarkup
        '
        Me.cmbPartMarkup.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbPartMarkup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPartMarkup.FormattingEnabled = True
        Me.cmbPartMarkup.Location = New System.Drawing.Point(182, 108)
        Me.cmbPartMarkup.Name = "cmbPartMarkup"
        Me.cmbPartMarkup.Size = New System.Drawing.Size(127, 21)
        Me.cmbPartMarkup.TabIndex = 9
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(3, 92)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 97
        Me.lblDescription.Text = "Description"
        '
        'cmbDescription
        '
        Me.cmbDescription.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbDescription.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDescription.FormattingEnabled = True
        Me.cmbDescription.Location = New System.Drawing.Point(6, 108)
        Me.cmbDescription.Name = "cmbDescription"
        Me.cmbDescription.Size = New System.Drawing.Size(159, 21)
        Me.cmbDescription.TabIndex = 8
        '
        'lblSubCategory
        '
        Me.lblSubCategory.AutoSize = True
        Me.lblSubCategory.Location = New System.Drawing.Point(320, 44)
        Me.lblSubCategory.Name = "lblSubCategory"
        Me.lblSubCategory.Size = New System.Drawing.Size(71, 13)
        Me.lblSubCategory.TabIndex = 95
        Me.lblSubCategory.Text = "Sub Category"
        '
        'cmbSubCategory
        '
        Me.cmbSubCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbSubCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubCategory.FormattingEnabled = True
        Me.cmbSubCategory.Location = New System.Drawing.Point(323, 60)
        Me.cmbSubCategory.Name = "cmbSubCategory"
        Me.cmbSubCategory.Size = New System.Drawing.Size(127, 21)
        Me.cmbSubCategory.TabIndex = 7
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Location = New System.Drawing.Point(179, 44)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(49, 13)
        Me.lblCategory.TabIndex = 93
        Me.lblCategory.Text = "Category"
        '
        'cmbCategory
        '
        Me.cmbCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(182, 60)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(127, 21)
        Me.cmbCategory.TabIndex = 6
        '
        'txtItemCode
        '
        Me.txtItemCode.Location = New System.Drawing.Point(6, 60)
        Me.txtItemCode.Name = "txtItemCode"
        Me.txtItemCode.Size = New System.Drawing.Size(159, 20)
        Me.txtItemCode.TabIndex = 5
        '
        'lblItemCode
        '
        Me.lblItemCode.AutoSize = True
        Me.lblItemCode.Location = New System.Drawing.Point(3, 44)
        Me.lblItemCode.Name = "lblItemCode"
        Me.lblItemCode.Size = New System.Drawing.Size(119, 13)
        Me.lblItemCode.TabIndex = 91
        Me.lblItemCode.Text = "Item Code/Part Number"
        '
        'radMiscItems
        '
        Me.radMiscItems.AutoSize = True
        Me.radMiscItems.Location = New System.Drawing.Point(297, 19)
        Me.radMiscItems.Name = "radMiscItems"
        Me.radMiscItems.Size = New System.Drawing.Size(75, 17)
        Me.radMiscItems.TabIndex = 4
        Me.radMiscItems.Text = "Misc Items"
        Me.radMiscItems.UseVisualStyleBackColor = True
        '
        'radFuelAndOil
        '
        Me.radFuelAndOil.AutoSize = True
        Me.radFuelAndOil.Location = New System.Drawing.Point(210, 19)
        Me.radFuelAndOil.Name = "radFuelAndOil"
        Me.radFuelAndOil.Size = New System.Drawing.Size(81, 17)
        Me.radFuelAndOil.TabIndex = 3
        Me.radFuelAndOil.Text = "Fuel and Oil"
        Me.radFuelAndOil.UseVisualStyleBackColor = True
        '
        'radSubletLabor
        '
        Me.radSubletLabor.AutoSize = True
        Me.radSubletLabor.Location = New System.Drawing.Point(119, 19)
        Me.radSubletLabor.Name = "radSubletLabor"
        Me.radSubletLabor.Size = New System.Drawing.Size(85, 17)
        Me.radSubletLabor.TabIndex = 2
        Me.radSubletLabor.Text = "Sublet Labor"
        Me.radSubletLabor.UseVisualStyleBackColor = True
        '
        'radJobPacks
        '
        Me.radJobPacks.AutoSize = True
        Me.radJobPacks.Location = New System.Drawing.Point(378, 19)
        Me.radJobPacks.Name = "radJobPacks"
        Me.radJobPacks.Size = New System.Drawing.Size(72, 17)
        Me.radJobPacks.TabIndex = 3
        Me.radJobPacks.Text = "JobPacks"
        Me.radJobPacks.UseVisualStyleBackColor = True
        '
        'radParts
        '
        Me.radParts.AutoSize = True
        Me.radParts.Location = New System.Drawing.Point(6, 19)
        Me.radParts.Name = "radParts"
        Me.radParts.Size = New System.Drawing.Size(49, 17)
        Me.radParts.TabIndex = 0
        Me.radParts.Text = "Parts"
        Me.radParts.UseVisualStyleBackColor = True
        '
        'radLabor
        '
        Me.radLabor.AutoSize = True
        Me.radLabor.Location = New System.Drawing.Point(61, 19)
        Me.radLabor.Name = "radLabor"
        Me.radLabor.Size = New System.Drawing.Size(52, 17)
        Me.radLabor.TabIndex = 1
        Me.radLabor.Text = "Labor"
        Me.radLabor.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(7, 311)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(539, 237)
        Me.DataGridView1.TabIndex = 0
        '
        'frmLineItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(729, 577)
        Me.Controls.Add(Me.btnImportLaborGuide)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnCalculator)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblTax1)
        Me.Controls.Add(Me.txtTotalTax1)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.txtGrandTotal)
        Me.Controls.Add(Me.lblTax2)
        Me.Controls.Add(Me.txtTotalTax2)
        Me.Controls.Add(Me.lblSubTotal)
        Me.Controls.Add(Me.txtSubTotal)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLineItems"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Line Items"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPartCondition.ResumeLayout(False)
        Me.grpPartCondition.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
