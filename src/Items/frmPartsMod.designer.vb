Partial Class frmPartsMod
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnAppliesTo = New System.Windows.Forms.Button
        Me.txtItemCode2 = New System.Windows.Forms.TextBox
        Me.lblAltPartNumber = New System.Windows.Forms.Label
        Me.grpMarkupProfitPercentages = New System.Windows.Forms.GroupBox
        Me.lblMarkupProfit5 = New System.Windows.Forms.Label
        Me.lblMarkupProfit4 = New System.Windows.Forms.Label
        Me.lblMarkupProfit3 = New System.Windows.Forms.Label
        Me.lblMarkupProfit2 = New System.Windows.Forms.Label
        Me.lblMarkupProfit1 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.grpPartLocations = New System.Windows.Forms.GroupBox
        Me.txtLoc6Shelf = New System.Windows.Forms.TextBox
        Me.txtLoc7Shelf = New System.Windows.Forms.TextBox
        Me.txtLoc9Shelf = New System.Windows.Forms.TextBox
        Me.txtLoc9QtyOnHand = New System.Windows.Forms.TextBox
        Me.lblPartLoc6 = New System.Windows.Forms.Label
        Me.lblPartLoc9 = New System.Windows.Forms.Label
        Me.lblPartLoc10 = New System.Windows.Forms.Label
        Me.txtLoc8QtyOnHand = New System.Windows.Forms.TextBox
        Me.txtLoc10QtyBackOrdered = New System.Windows.Forms.TextBox
        Me.txtLoc10Shelf = New System.Windows.Forms.TextBox
        Me.txtLoc6QtyOnHand = New System.Windows.Forms.TextBox
        Me.txtLoc8shelf = New System.Windows.Forms.TextBox
        Me.txtLoc9QtyBackOrdered = New System.Windows.Forms.TextBox
        Me.txtLoc10QtyOnHand = New System.Windows.Forms.TextBox
        Me.lblPartLoc8 = New System.Windows.Forms.Label
        Me.txtLoc8QtyBackOrdered = New System.Windows.Forms.TextBox
        Me.txtLoc6QtyBackOrdered = New System.Windows.Forms.TextBox
        Me.txtloc7QtyOnHand = New System.Windows.Forms.TextBox
        Me.txtLoc7QtyBackOrdered = New System.Windows.Forms.TextBox
        Me.lblPartLoc7 = New System.Windows.Forms.Label
        Me.txtTotalQtyBackOrd = New System.Windows.Forms.TextBox
        Me.txtLoc1Shelf = New System.Windows.Forms.TextBox
        Me.txtLoc2Shelf = New System.Windows.Forms.TextBox
        Me.txtLoc4Shelf = New System.Windows.Forms.TextBox
        Me.txtTotalQtyOnHand = New System.Windows.Forms.TextBox
        Me.txtLoc4QtyOnHand = New System.Windows.Forms.TextBox
        Me.lblPartLoc1 = New System.Windows.Forms.Label
        Me.lblPartLoc4 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblPartLoc5 = New System.Windows.Forms.Label
        Me.txtLoc3QtyOnHand = New System.Windows.Forms.TextBox
        Me.txtLoc5QtyBackOrdered = New System.Windows.Forms.TextBox
        Me.txtLoc5Shelf = New System.Windows.Forms.TextBox
        Me.txtLoc1QtyOnHand = New System.Windows.Forms.TextBox
        Me.txtLoc3Shelf = New System.Windows.Forms.TextBox
        Me.txtLoc4QtyBackOrdered = New System.Windows.Forms.TextBox
        Me.txtLoc5QtyOnHand = New System.Windows.Forms.TextBox
        Me.lblAisleShelf = New System.Windows.Forms.Label
        Me.lblPartLoc3 = New System.Windows.Forms.Label
        Me.txtLoc3QtyBackOrdered = New System.Windows.Forms.TextBox
        Me.txtLoc1QtyBackOrdered = New System.Windows.Forms.TextBox
        Me.lblQtyOnHand = New System.Windows.Forms.Label
        Me.txtLoc2QtyOnHand = New System.Windows.Forms.TextBox
        Me.txtLoc2QtyBackOrdered = New System.Windows.Forms.TextBox
        Me.lblQtyBackOrdered = New System.Windows.Forms.Label
        Me.lblPartLoc2 = New System.Windows.Forms.Label
        Me.txtCoreCharge = New System.Windows.Forms.TextBox
        Me.lblCoreCharge = New System.Windows.Forms.Label
        Me.btnSuppliers = New System.Windows.Forms.Button
        Me.btnGetPicture = New System.Windows.Forms.Button
        Me.grpMarkups = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtMarkup5Percentage = New System.Windows.Forms.TextBox
        Me.txtMarkup4Percentage = New System.Windows.Forms.TextBox
        Me.txtMarkup3Percentage = New System.Windows.Forms.TextBox
        Me.txtMarkup2Percentage = New System.Windows.Forms.TextBox
        Me.txtMarkup1Percentage = New System.Windows.Forms.TextBox
        Me.txtMarkup5Price = New System.Windows.Forms.TextBox
        Me.lblMarkup5PriceMargin = New System.Windows.Forms.Label
        Me.txtMarkup4Price = New System.Windows.Forms.TextBox
        Me.lblMarkup4PriceMargin = New System.Windows.Forms.Label
        Me.txtMarkup3Price = New System.Windows.Forms.TextBox
        Me.lblMarkup3PriceMargin = New System.Windows.Forms.Label
        Me.txtMarkup2Price = New System.Windows.Forms.TextBox
        Me.lblMarkup2PriceMargin = New System.Windows.Forms.Label
        Me.lblPrice = New System.Windows.Forms.Label
        Me.txtMarkup1Price = New System.Windows.Forms.TextBox
        Me.lblMarkup1PriceMargin = New System.Windows.Forms.Label
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.lblComments = New System.Windows.Forms.Label
        Me.txtReorderQty = New System.Windows.Forms.TextBox
        Me.lblReorderQty = New System.Windows.Forms.Label
        Me.txtStockLevel = New System.Windows.Forms.TextBox
        Me.lblMinQty = New System.Windows.Forms.Label
        Me.lblSubCategory = New System.Windows.Forms.Label
        Me.cmbSubCategory = New System.Windows.Forms.ComboBox
        Me.lblBrandManufacturer = New System.Windows.Forms.Label
        Me.cmbBrand = New System.Windows.Forms.ComboBox
        Me.txtCost = New System.Windows.Forms.TextBox
        Me.chkTax2 = New System.Windows.Forms.CheckBox
        Me.chkTax1 = New System.Windows.Forms.CheckBox
        Me.lblCategory = New System.Windows.Forms.Label
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.lblPrimarySupplier = New System.Windows.Forms.Label
        Me.cmbSupplier = New System.Windows.Forms.ComboBox
        Me.lblCost = New System.Windows.Forms.Label
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.lblPriceCounterPrice = New System.Windows.Forms.Label
        Me.txtItemName = New System.Windows.Forms.TextBox
        Me.lblPartDescription = New System.Windows.Forms.Label
        Me.txtItemCode = New System.Windows.Forms.TextBox
        Me.lblPartNumber = New System.Windows.Forms.Label
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.grpMarkupProfitPercentages.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPartLocations.SuspendLayout()
        Me.grpMarkups.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnRefresh)
        Me.GroupBox1.Controls.Add(Me.btnAppliesTo)
        Me.GroupBox1.Controls.Add(Me.txtItemCode2)
        Me.GroupBox1.Controls.Add(Me.lblAltPartNumber)
        Me.GroupBox1.Controls.Add(Me.grpMarkupProfitPercentages)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.grpPartLocations)
        Me.GroupBox1.Controls.Add(Me.txtCoreCharge)
        Me.GroupBox1.Controls.Add(Me.lblCoreCharge)
        Me.GroupBox1.Controls.Add(Me.btnSuppliers)
        Me.GroupBox1.Controls.Add(Me.btnGetPicture)
        Me.GroupBox1.Controls.Add(Me.grpMarkups)
        Me.GroupBox1.Controls.Add(Me.txtComments)
        Me.GroupBox1.Controls.Add(Me.lblComments)
        Me.GroupBox1.Controls.Add(Me.txtReorderQty)
        Me.GroupBox1.Controls.Add(Me.lblReorderQty)
        Me.GroupBox1.Controls.Add(Me.txtStockLevel)
        Me.GroupBox1.Controls.Add(Me.lblMinQty)
        Me.GroupBox1.Controls.Add(Me.lblSubCategory)
        Me.GroupBox1.Controls.Add(Me.cmbSubCategory)
        Me.GroupBox1.Controls.Add(Me.lblBrandManufacturer)
        Me.GroupBox1.Controls.Add(Me.cmbBrand)
        Me.GroupBox1.Controls.Add(Me.txtCost)
        Me.GroupBox1.Controls.Add(Me.chkTax2)
        Me.GroupBox1.Controls.Add(Me.chkTax1)
        Me.GroupBox1.Controls.Add(Me.lblCategory)
        Me.GroupBox1.Controls.Add(Me.cmbCategory)
        Me.GroupBox1.Controls.Add(Me.lblPrimarySupplier)
        Me.GroupBox1.Controls.Add(Me.cmbSupplier)
        Me.GroupBox1.Controls.Add(Me.lblCost)
        Me.GroupBox1.Controls.Add(Me.txtPrice)
        Me.GroupBox1.Controls.Add(Me.lblPriceCounterPrice)
        Me.GroupBox1.Controls.Add(Me.txtItemName)
        Me.GroupBox1.Controls.Add(Me.lblPartDescription)
        Me.GroupBox1.Controls.Add(Me.txtItemCode)
        Me.GroupBox1.Controls.Add(Me.lblPartNumber)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(690, 562)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = My.Resources.Resources._0064_redo
        Me.btnRefresh.Location = New System.Drawing.Point(174, 117)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(34, 41)
        Me.btnRefresh.TabIndex = 184
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnAppliesTo
        '
        Me.btnAppliesTo.Location = New System.Drawing.Point(515, 65)
        Me.btnAppliesTo.Name = "btnAppliesTo"
        Me.btnAppliesTo.Size = New System.Drawing.Size(167, 41)
        Me.btnAppliesTo.TabIndex = 183
        Me.btnAppliesTo.Text = "Applies To"
        Me.btnAppliesTo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAppliesTo.UseVisualStyleBackColor = True
        '
        'txtItemCode2
        '
        Me.txtItemCode2.Location = New System.Drawing.Point(517, 33)
        Me.txtItemCode2.MaxLength = 50
        Me.txtItemCode2.Name = "txtItemCode2"
        Me.txtItemCode2.Size = New System.Drawing.Size(165, 20)
        Me.txtItemCode2.TabIndex = 2
        '
        'lblAltPartNumber
        '
        Me.lblAltPartNumber.AutoSize = True
        Me.lblAltPartNumber.Location = New System.Drawing.Point(514, 17)
        Me.lblAltPartNumber.Name = "lblAltPartNumber"
        Me.lblAltPartNumber.Size = New System.Drawing.Size(81, 13)
        Me.lblAltPartNumber.TabIndex = 182
        Me.lblAltPartNumber.Text = "Alt Part Number"
        '
        'grpMarkupProfitPercentages
        '
        Me.grpMarkupProfitPercentages.Controls.Add(Me.lblMarkupProfit5)
        Me.grpMarkupProfitPercentages.Controls.Add(Me.lblMarkupProfit4)
        Me.grpMarkupProfitPercentages.Controls.Add(Me.lblMarkupProfit3)
        Me.grpMarkupProfitPercentages.Controls.Add(Me.lblMarkupProfit2)
        Me.grpMarkupProfitPercentages.Controls.Add(Me.lblMarkupProfit1)
        Me.grpMarkupProfitPercentages.Controls.Add(Me.Label1)
        Me.grpMarkupProfitPercentages.Controls.Add(Me.Label6)
        Me.grpMarkupProfitPercentages.Controls.Add(Me.Label10)
        Me.grpMarkupProfitPercentages.Controls.Add(Me.Label12)
        Me.grpMarkupProfitPercentages.Controls.Add(Me.Label16)
        Me.grpMarkupProfitPercentages.Location = New System.Drawing.Point(10, 398)
        Me.grpMarkupProfitPercentages.Name = "grpMarkupProfitPercentages"
        Me.grpMarkupProfitPercentages.Size = New System.Drawing.Size(162, 151)
        Me.grpMarkupProfitPercentages.TabIndex = 180
        Me.grpMarkupProfitPercentages.TabStop = False
        Me.grpMarkupProfitPercentages.Text = "Markup Profit Percentages"
        Me.grpMarkupProfitPercentages.Visible = False
        '
        'lblMarkupProfit5
        '
        Me.lblMarkupProfit5.AutoSize = True
        Me.lblMarkupProfit5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarkupProfit5.ForeColor = System.Drawing.Color.Green
        Me.lblMarkupProfit5.Location = New System.Drawing.Point(70, 121)
        Me.lblMarkupProfit5.Name = "lblMarkupProfit5"
        Me.lblMarkupProfit5.Size = New System.Drawing.Size(21, 17)
        Me.lblMarkupProfit5.TabIndex = 102
        Me.lblMarkupProfit5.Text = "%"
        '
        'lblMarkupProfit4
        '
        Me.lblMarkupProfit4.AutoSize = True
        Me.lblMarkupProfit4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarkupProfit4.ForeColor = System.Drawing.Color.Green
        Me.lblMarkupProfit4.Location = New System.Drawing.Point(70, 99)
        Me.lblMarkupProfit4.Name = "lblMarkupProfit4"
        Me.lblMarkupProfit4.Size = New System.Drawing.Size(21, 17)
        Me.lblMarkupProfit4.TabIndex = 101
        Me.lblMarkupProfit4.Text = "%"
        '
        'lblMarkupProfit3
        '
        Me.lblMarkupProfit3.AutoSize = True
        Me.lblMarkupProfit3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarkupProfit3.ForeColor = System.Drawing.Color.Green
        Me.lblMarkupProfit3.Location = New System.Drawing.Point(70, 77)
        Me.lblMarkupProfit3.Name = "lblMarkupProfit3"
        Me.lblMarkupProfit3.Size = New System.Drawing.Size(21, 17)
        Me.lblMarkupProfit3.TabIndex = 100
        Me.lblMarkupProfit3.Text = "%"
        '
        'lblMarkupProfit2
        '
        Me.lblMarkupProfit2.AutoSize = True
        Me.lblMarkupProfit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarkupProfit2.ForeColor = System.Drawing.Color.Green
        Me.lblMarkupProfit2.Location = New System.Drawing.Point(70, 55)
        Me.lblMarkupProfit2.Name = "lblMarkupProfit2"
        Me.lblMarkupProfit2.Size = New System.Drawing.Size(21, 17)
        Me.lblMarkupProfit2.TabIndex = 99
        Me.lblMarkupProfit2.Text = "%"
        '
        'lblMarkupProfit1
        '
        Me.lblMarkupProfit1.AutoSize = True
        Me.lblMarkupProfit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarkupProfit1.ForeColor = System.Drawing.Color.Green
        Me.lblMarkupProfit1.Location = New System.Drawing.Point(70, 33)
        Me.lblMarkupProfit1.Name = "lblMarkupProfit1"
        Me.lblMarkupProfit1.Size = New System.Drawing.Size(21, 17)
        Me.lblMarkupProfit1.TabIndex = 98
        Me.lblMarkupProfit1.Text = "%"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 97
        Me.Label1.Text = "Markup 5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 94
        Me.Label6.Text = "Markup 4"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 81)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 13)
        Me.Label10.TabIndex = 91
        Me.Label10.Text = "Markup 3"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "Markup 2"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 33)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 13)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "Markup 1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(480, 357)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(202, 155)
        Me.PictureBox1.TabIndex = 179
        Me.PictureBox1.TabStop = False
        '
        'grpPartLocations
        '
        Me.grpPartLocations.Controls.Add(Me.txtLoc6Shelf)
        Me.grpPartLocations.Controls.Add(Me.txtLoc7Shelf)
        Me.grpPartLocations.Controls.Add(Me.txtLoc9Shelf)
        Me.grpPartLocations.Controls.Add(Me.txtLoc9QtyOnHand)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc6)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc9)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc10)
        Me.grpPartLocations.Controls.Add(Me.txtLoc8QtyOnHand)
        Me.grpPartLocations.Controls.Add(Me.txtLoc10QtyBackOrdered)
        Me.grpPartLocations.Controls.Add(Me.txtLoc10Shelf)
        Me.grpPartLocations.Controls.Add(Me.txtLoc6QtyOnHand)
        Me.grpPartLocations.Controls.Add(Me.txtLoc8shelf)
        Me.grpPartLocations.Controls.Add(Me.txtLoc9QtyBackOrdered)
        Me.grpPartLocations.Controls.Add(Me.txtLoc10QtyOnHand)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc8)
        Me.grpPartLocations.Controls.Add(Me.txtLoc8QtyBackOrdered)
        Me.grpPartLocations.Controls.Add(Me.txtLoc6QtyBackOrdered)
        Me.grpPartLocations.Controls.Add(Me.txtloc7QtyOnHand)
        Me.grpPartLocations.Controls.Add(Me.txtLoc7QtyBackOrdered)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc7)
        Me.grpPartLocations.Controls.Add(Me.txtTotalQtyBackOrd)
        Me.grpPartLocations.Controls.Add(Me.txtLoc1Shelf)
        Me.grpPartLocations.Controls.Add(Me.txtLoc2Shelf)
        Me.grpPartLocations.Controls.Add(Me.txtLoc4Shelf)
        Me.grpPartLocations.Controls.Add(Me.txtTotalQtyOnHand)
        Me.grpPartLocations.Controls.Add(Me.txtLoc4QtyOnHand)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc1)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc4)
        Me.grpPartLocations.Controls.Add(Me.Label28)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc5)
        Me.grpPartLocations.Controls.Add(Me.txtLoc3QtyOnHand)
        Me.grpPartLocations.Controls.Add(Me.txtLoc5QtyBackOrdered)
        Me.grpPartLocations.Controls.Add(Me.txtLoc5Shelf)
        Me.grpPartLocations.Controls.Add(Me.txtLoc1QtyOnHand)
        Me.grpPartLocations.Controls.Add(Me.txtLoc3Shelf)
        Me.grpPartLocations.Controls.Add(Me.txtLoc4QtyBackOrdered)
        Me.grpPartLocations.Controls.Add(Me.txtLoc5QtyOnHand)
        Me.grpPartLocations.Controls.Add(Me.lblAisleShelf)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc3)
        Me.grpPartLocations.Controls.Add(Me.txtLoc3QtyBackOrdered)
        Me.grpPartLocations.Controls.Add(Me.txtLoc1QtyBackOrdered)
        Me.grpPartLocations.Controls.Add(Me.lblQtyOnHand)
        Me.grpPartLocations.Controls.Add(Me.txtLoc2QtyOnHand)
        Me.grpPartLocations.Controls.Add(Me.txtLoc2QtyBackOrdered)
        Me.grpPartLocations.Controls.Add(Me.lblQtyBackOrdered)
        Me.grpPartLocations.Controls.Add(Me.lblPartLoc2)
        Me.grpPartLocations.Location = New System.Drawing.Point(183, 227)
        Me.grpPartLocations.Name = "grpPartLocations"
        Me.grpPartLocations.Size = New System.Drawing.Size(278, 322)
        Me.grpPartLocations.TabIndex = 105
        Me.grpPartLocations.TabStop = False
        Me.grpPartLocations.Text = "Part Locations"
        '
        'txtLoc6Shelf
        '
        Me.txtLoc6Shelf.Location = New System.Drawing.Point(69, 161)
        Me.txtLoc6Shelf.Name = "txtLoc6Shelf"
        Me.txtLoc6Shelf.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc6Shelf.TabIndex = 35
        '
        'txtLoc7Shelf
        '
        Me.txtLoc7Shelf.Location = New System.Drawing.Point(69, 187)
        Me.txtLoc7Shelf.Name = "txtLoc7Shelf"
        Me.txtLoc7Shelf.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc7Shelf.TabIndex = 38
        '
        'txtLoc9Shelf
        '
        Me.txtLoc9Shelf.Location = New System.Drawing.Point(69, 239)
        Me.txtLoc9Shelf.Name = "txtLoc9Shelf"
        Me.txtLoc9Shelf.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc9Shelf.TabIndex = 44
        '
        'txtLoc9QtyOnHand
        '
        Me.txtLoc9QtyOnHand.Location = New System.Drawing.Point(138, 239)
        Me.txtLoc9QtyOnHand.Name = "txtLoc9QtyOnHand"
        Me.txtLoc9QtyOnHand.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc9QtyOnHand.TabIndex = 45
        Me.txtLoc9QtyOnHand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPartLoc6
        '
        Me.lblPartLoc6.AutoSize = True
        Me.lblPartLoc6.Location = New System.Drawing.Point(7, 164)
        Me.lblPartLoc6.Name = "lblPartLoc6"
        Me.lblPartLoc6.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc6.TabIndex = 124
        Me.lblPartLoc6.Text = "Part Loc:"
        '
        'lblPartLoc9
        '
        Me.lblPartLoc9.AutoSize = True
        Me.lblPartLoc9.Location = New System.Drawing.Point(8, 242)
        Me.lblPartLoc9.Name = "lblPartLoc9"
        Me.lblPartLoc9.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc9.TabIndex = 127
        Me.lblPartLoc9.Text = "Part Loc:"
        '
        'lblPartLoc10
        '
        Me.lblPartLoc10.AutoSize = True
        Me.lblPartLoc10.Location = New System.Drawing.Point(7, 268)
        Me.lblPartLoc10.Name = "lblPartLoc10"
        Me.lblPartLoc10.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc10.TabIndex = 128
        Me.lblPartLoc10.Text = "Part Loc:"
        '
        'txtLoc8QtyOnHand
        '
        Me.txtLoc8QtyOnHand.Location = New System.Drawing.Point(138, 213)
        Me.txtLoc8QtyOnHand.Name = "txtLoc8QtyOnHand"
        Me.txtLoc8QtyOnHand.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc8QtyOnHand.TabIndex = 42
        Me.txtLoc8QtyOnHand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc10QtyBackOrdered
        '
        Me.txtLoc10QtyBackOrdered.Location = New System.Drawing.Point(208, 265)
        Me.txtLoc10QtyBackOrdered.Name = "txtLoc10QtyBackOrdered"
        Me.txtLoc10QtyBackOrdered.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc10QtyBackOrdered.TabIndex = 49
        Me.txtLoc10QtyBackOrdered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc10Shelf
        '
        Me.txtLoc10Shelf.Location = New System.Drawing.Point(69, 265)
        Me.txtLoc10Shelf.Name = "txtLoc10Shelf"
        Me.txtLoc10Shelf.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc10Shelf.TabIndex = 47
        '
        'txtLoc6QtyOnHand
        '
        Me.txtLoc6QtyOnHand.Location = New System.Drawing.Point(138, 161)
        Me.txtLoc6QtyOnHand.Name = "txtLoc6QtyOnHand"
        Me.txtLoc6QtyOnHand.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc6QtyOnHand.TabIndex = 36
        Me.txtLoc6QtyOnHand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc8shelf
        '
        Me.txtLoc8shelf.Location = New System.Drawing.Point(69, 213)
        Me.txtLoc8shelf.Name = "txtLoc8shelf"
        Me.txtLoc8shelf.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc8shelf.TabIndex = 41
        '
        'txtLoc9QtyBackOrdered
        '
        Me.txtLoc9QtyBackOrdered.Location = New System.Drawing.Point(208, 239)
        Me.txtLoc9QtyBackOrdered.Name = "txtLoc9QtyBackOrdered"
        Me.txtLoc9QtyBackOrdered.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc9QtyBackOrdered.TabIndex = 46
        Me.txtLoc9QtyBackOrdered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc10QtyOnHand
        '
        Me.txtLoc10QtyOnHand.Location = New System.Drawing.Point(138, 265)
        Me.txtLoc10QtyOnHand.Name = "txtLoc10QtyOnHand"
        Me.txtLoc10QtyOnHand.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc10QtyOnHand.TabIndex = 48
        Me.txtLoc10QtyOnHand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPartLoc8
        '
        Me.lblPartLoc8.AutoSize = True
        Me.lblPartLoc8.Location = New System.Drawing.Point(7, 216)
        Me.lblPartLoc8.Name = "lblPartLoc8"
        Me.lblPartLoc8.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc8.TabIndex = 126
        Me.lblPartLoc8.Text = "Part Loc:"
        '
        'txtLoc8QtyBackOrdered
        '
        Me.txtLoc8QtyBackOrdered.Location = New System.Drawing.Point(208, 213)
        Me.txtLoc8QtyBackOrdered.Name = "txtLoc8QtyBackOrdered"
        Me.txtLoc8QtyBackOrdered.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc8QtyBackOrdered.TabIndex = 43
        Me.txtLoc8QtyBackOrdered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc6QtyBackOrdered
        '
        Me.txtLoc6QtyBackOrdered.Location = New System.Drawing.Point(208, 161)
        Me.txtLoc6QtyBackOrdered.Name = "txtLoc6QtyBackOrdered"
        Me.txtLoc6QtyBackOrdered.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc6QtyBackOrdered.TabIndex = 37
        Me.txtLoc6QtyBackOrdered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtloc7QtyOnHand
        '
        Me.txtloc7QtyOnHand.Location = New System.Drawing.Point(138, 187)
        Me.txtloc7QtyOnHand.Name = "txtloc7QtyOnHand"
        Me.txtloc7QtyOnHand.Size = New System.Drawing.Size(54, 20)
        Me.txtloc7QtyOnHand.TabIndex = 39
        Me.txtloc7QtyOnHand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc7QtyBackOrdered
        '
        Me.txtLoc7QtyBackOrdered.Location = New System.Drawing.Point(208, 187)
        Me.txtLoc7QtyBackOrdered.Name = "txtLoc7QtyBackOrdered"
        Me.txtLoc7QtyBackOrdered.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc7QtyBackOrdered.TabIndex = 40
        Me.txtLoc7QtyBackOrdered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPartLoc7
        '
        Me.lblPartLoc7.AutoSize = True
        Me.lblPartLoc7.Location = New System.Drawing.Point(7, 190)
        Me.lblPartLoc7.Name = "lblPartLoc7"
        Me.lblPartLoc7.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc7.TabIndex = 125
        Me.lblPartLoc7.Text = "Part Loc:"
        '
        'txtTotalQtyBackOrd
        '
        Me.txtTotalQtyBackOrd.Location = New System.Drawing.Point(207, 291)
        Me.txtTotalQtyBackOrd.Name = "txtTotalQtyBackOrd"
        Me.txtTotalQtyBackOrd.ReadOnly = True
        Me.txtTotalQtyBackOrd.Size = New System.Drawing.Size(54, 20)
        Me.txtTotalQtyBackOrd.TabIndex = 108
        Me.txtTotalQtyBackOrd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc1Shelf
        '
        Me.txtLoc1Shelf.Location = New System.Drawing.Point(68, 31)
        Me.txtLoc1Shelf.Name = "txtLoc1Shelf"
        Me.txtLoc1Shelf.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc1Shelf.TabIndex = 20
        '
        'txtLoc2Shelf
        '
        Me.txtLoc2Shelf.Location = New System.Drawing.Point(68, 57)
        Me.txtLoc2Shelf.Name = "txtLoc2Shelf"
        Me.txtLoc2Shelf.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc2Shelf.TabIndex = 23
        '
        'txtLoc4Shelf
        '
        Me.txtLoc4Shelf.Location = New System.Drawing.Point(68, 109)
        Me.txtLoc4Shelf.Name = "txtLoc4Shelf"
        Me.txtLoc4Shelf.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc4Shelf.TabIndex = 29
        '
        'txtTotalQtyOnHand
        '
        Me.txtTotalQtyOnHand.Location = New System.Drawing.Point(137, 291)
        Me.txtTotalQtyOnHand.Name = "txtTotalQtyOnHand"
        Me.txtTotalQtyOnHand.ReadOnly = True
        Me.txtTotalQtyOnHand.Size = New System.Drawing.Size(54, 20)
        Me.txtTotalQtyOnHand.TabIndex = 107
        Me.txtTotalQtyOnHand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc4QtyOnHand
        '
        Me.txtLoc4QtyOnHand.Location = New System.Drawing.Point(137, 109)
        Me.txtLoc4QtyOnHand.Name = "txtLoc4QtyOnHand"
        Me.txtLoc4QtyOnHand.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc4QtyOnHand.TabIndex = 30
        Me.txtLoc4QtyOnHand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPartLoc1
        '
        Me.lblPartLoc1.AutoSize = True
        Me.lblPartLoc1.Location = New System.Drawing.Point(6, 34)
        Me.lblPartLoc1.Name = "lblPartLoc1"
        Me.lblPartLoc1.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc1.TabIndex = 46
        Me.lblPartLoc1.Text = "Part Loc:"
        '
        'lblPartLoc4
        '
        Me.lblPartLoc4.AutoSize = True
        Me.lblPartLoc4.Location = New System.Drawing.Point(7, 112)
        Me.lblPartLoc4.Name = "lblPartLoc4"
        Me.lblPartLoc4.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc4.TabIndex = 94
        Me.lblPartLoc4.Text = "Part Loc:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 294)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(39, 13)
        Me.Label28.TabIndex = 106
        Me.Label28.Text = "Totals:"
        '
        'lblPartLoc5
        '
        Me.lblPartLoc5.AutoSize = True
        Me.lblPartLoc5.Location = New System.Drawing.Point(6, 138)
        Me.lblPartLoc5.Name = "lblPartLoc5"
        Me.lblPartLoc5.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc5.TabIndex = 97
        Me.lblPartLoc5.Text = "Part Loc:"
        '
        'txtLoc3QtyOnHand
        '
        Me.txtLoc3QtyOnHand.Location = New System.Drawing.Point(137, 83)
        Me.txtLoc3QtyOnHand.Name = "txtLoc3QtyOnHand"
        Me.txtLoc3QtyOnHand.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc3QtyOnHand.TabIndex = 27
        Me.txtLoc3QtyOnHand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc5QtyBackOrdered
        '
        Me.txtLoc5QtyBackOrdered.Location = New System.Drawing.Point(207, 135)
        Me.txtLoc5QtyBackOrdered.Name = "txtLoc5QtyBackOrdered"
        Me.txtLoc5QtyBackOrdered.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc5QtyBackOrdered.TabIndex = 34
        Me.txtLoc5QtyBackOrdered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc5Shelf
        '
        Me.txtLoc5Shelf.Location = New System.Drawing.Point(68, 135)
        Me.txtLoc5Shelf.Name = "txtLoc5Shelf"
        Me.txtLoc5Shelf.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc5Shelf.TabIndex = 32
        '
        'txtLoc1QtyOnHand
        '
        Me.txtLoc1QtyOnHand.Location = New System.Drawing.Point(137, 31)
        Me.txtLoc1QtyOnHand.Name = "txtLoc1QtyOnHand"
        Me.txtLoc1QtyOnHand.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc1QtyOnHand.TabIndex = 21
        Me.txtLoc1QtyOnHand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc3Shelf
        '
        Me.txtLoc3Shelf.Location = New System.Drawing.Point(68, 83)
        Me.txtLoc3Shelf.Name = "txtLoc3Shelf"
        Me.txtLoc3Shelf.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc3Shelf.TabIndex = 26
        '
        'txtLoc4QtyBackOrdered
        '
        Me.txtLoc4QtyBackOrdered.Location = New System.Drawing.Point(207, 109)
        Me.txtLoc4QtyBackOrdered.Name = "txtLoc4QtyBackOrdered"
        Me.txtLoc4QtyBackOrdered.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc4QtyBackOrdered.TabIndex = 31
        Me.txtLoc4QtyBackOrdered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc5QtyOnHand
        '
        Me.txtLoc5QtyOnHand.Location = New System.Drawing.Point(137, 135)
        Me.txtLoc5QtyOnHand.Name = "txtLoc5QtyOnHand"
        Me.txtLoc5QtyOnHand.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc5QtyOnHand.TabIndex = 33
        Me.txtLoc5QtyOnHand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAisleShelf
        '
        Me.lblAisleShelf.AutoSize = True
        Me.lblAisleShelf.Location = New System.Drawing.Point(66, 15)
        Me.lblAisleShelf.Name = "lblAisleShelf"
        Me.lblAisleShelf.Size = New System.Drawing.Size(58, 13)
        Me.lblAisleShelf.TabIndex = 85
        Me.lblAisleShelf.Text = "Aisle/Shelf"
        '
        'lblPartLoc3
        '
        Me.lblPartLoc3.AutoSize = True
        Me.lblPartLoc3.Location = New System.Drawing.Point(6, 86)
        Me.lblPartLoc3.Name = "lblPartLoc3"
        Me.lblPartLoc3.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc3.TabIndex = 91
        Me.lblPartLoc3.Text = "Part Loc:"
        '
        'txtLoc3QtyBackOrdered
        '
        Me.txtLoc3QtyBackOrdered.Location = New System.Drawing.Point(207, 83)
        Me.txtLoc3QtyBackOrdered.Name = "txtLoc3QtyBackOrdered"
        Me.txtLoc3QtyBackOrdered.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc3QtyBackOrdered.TabIndex = 28
        Me.txtLoc3QtyBackOrdered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc1QtyBackOrdered
        '
        Me.txtLoc1QtyBackOrdered.Location = New System.Drawing.Point(207, 31)
        Me.txtLoc1QtyBackOrdered.Name = "txtLoc1QtyBackOrdered"
        Me.txtLoc1QtyBackOrdered.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc1QtyBackOrdered.TabIndex = 22
        Me.txtLoc1QtyBackOrdered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblQtyOnHand
        '
        Me.lblQtyOnHand.AutoSize = True
        Me.lblQtyOnHand.Location = New System.Drawing.Point(134, 15)
        Me.lblQtyOnHand.Name = "lblQtyOnHand"
        Me.lblQtyOnHand.Size = New System.Drawing.Size(69, 13)
        Me.lblQtyOnHand.TabIndex = 86
        Me.lblQtyOnHand.Text = "Qty On Hand"
        '
        'txtLoc2QtyOnHand
        '
        Me.txtLoc2QtyOnHand.Location = New System.Drawing.Point(137, 57)
        Me.txtLoc2QtyOnHand.Name = "txtLoc2QtyOnHand"
        Me.txtLoc2QtyOnHand.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc2QtyOnHand.TabIndex = 24
        Me.txtLoc2QtyOnHand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoc2QtyBackOrdered
        '
        Me.txtLoc2QtyBackOrdered.Location = New System.Drawing.Point(207, 57)
        Me.txtLoc2QtyBackOrdered.Name = "txtLoc2QtyBackOrdered"
        Me.txtLoc2QtyBackOrdered.Size = New System.Drawing.Size(54, 20)
        Me.txtLoc2QtyBackOrdered.TabIndex = 25
        Me.txtLoc2QtyBackOrdered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblQtyBackOrdered
        '
        Me.lblQtyBackOrdered.AutoSize = True
        Me.lblQtyBackOrdered.Location = New System.Drawing.Point(204, 15)
        Me.lblQtyBackOrdered.Name = "lblQtyBackOrdered"
        Me.lblQtyBackOrdered.Size = New System.Drawing.Size(71, 13)
        Me.lblQtyBackOrdered.TabIndex = 100
        Me.lblQtyBackOrdered.Text = "Qty Back Ord"
        '
        'lblPartLoc2
        '
        Me.lblPartLoc2.AutoSize = True
        Me.lblPartLoc2.Location = New System.Drawing.Point(6, 60)
        Me.lblPartLoc2.Name = "lblPartLoc2"
        Me.lblPartLoc2.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc2.TabIndex = 88
        Me.lblPartLoc2.Text = "Part Loc:"
        '
        'txtCoreCharge
        '
        Me.txtCoreCharge.Location = New System.Drawing.Point(478, 182)
        Me.txtCoreCharge.Name = "txtCoreCharge"
        Me.txtCoreCharge.Size = New System.Drawing.Size(82, 20)
        Me.txtCoreCharge.TabIndex = 14
        Me.txtCoreCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCoreCharge
        '
        Me.lblCoreCharge.AutoSize = True
        Me.lblCoreCharge.Location = New System.Drawing.Point(475, 167)
        Me.lblCoreCharge.Name = "lblCoreCharge"
        Me.lblCoreCharge.Size = New System.Drawing.Size(66, 13)
        Me.lblCoreCharge.TabIndex = 103
        Me.lblCoreCharge.Text = "Core Charge"
        '
        'btnSuppliers
        '
        Me.btnSuppliers.Location = New System.Drawing.Point(214, 117)
        Me.btnSuppliers.Name = "btnSuppliers"
        Me.btnSuppliers.Size = New System.Drawing.Size(150, 41)
        Me.btnSuppliers.TabIndex = 5
        Me.btnSuppliers.Text = "Suppliers"
        Me.btnSuppliers.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSuppliers.UseVisualStyleBackColor = True
        '
        'btnGetPicture
        '
        Me.btnGetPicture.Image = My.Resources.Resources.find
        Me.btnGetPicture.Location = New System.Drawing.Point(480, 514)
        Me.btnGetPicture.Name = "btnGetPicture"
        Me.btnGetPicture.Size = New System.Drawing.Size(204, 41)
        Me.btnGetPicture.TabIndex = 34
        Me.btnGetPicture.Text = "Find Picture"
        Me.btnGetPicture.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGetPicture.UseVisualStyleBackColor = True
        '
        'grpMarkups
        '
        Me.grpMarkups.Controls.Add(Me.Label15)
        Me.grpMarkups.Controls.Add(Me.txtMarkup5Percentage)
        Me.grpMarkups.Controls.Add(Me.txtMarkup4Percentage)
        Me.grpMarkups.Controls.Add(Me.txtMarkup3Percentage)
        Me.grpMarkups.Controls.Add(Me.txtMarkup2Percentage)
        Me.grpMarkups.Controls.Add(Me.txtMarkup1Percentage)
        Me.grpMarkups.Controls.Add(Me.txtMarkup5Price)
        Me.grpMarkups.Controls.Add(Me.lblMarkup5PriceMargin)
        Me.grpMarkups.Controls.Add(Me.txtMarkup4Price)
        Me.grpMarkups.Controls.Add(Me.lblMarkup4PriceMargin)
        Me.grpMarkups.Controls.Add(Me.txtMarkup3Price)
        Me.grpMarkups.Controls.Add(Me.lblMarkup3PriceMargin)
        Me.grpMarkups.Controls.Add(Me.txtMarkup2Price)
        Me.grpMarkups.Controls.Add(Me.lblMarkup2PriceMargin)
        Me.grpMarkups.Controls.Add(Me.lblPrice)
        Me.grpMarkups.Controls.Add(Me.txtMarkup1Price)
        Me.grpMarkups.Controls.Add(Me.lblMarkup1PriceMargin)
        Me.grpMarkups.Location = New System.Drawing.Point(10, 227)
        Me.grpMarkups.Name = "grpMarkups"
        Me.grpMarkups.Size = New System.Drawing.Size(162, 165)
        Me.grpMarkups.TabIndex = 18
        Me.grpMarkups.TabStop = False
        Me.grpMarkups.Text = "Markups"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(61, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 13)
        Me.Label15.TabIndex = 103
        Me.Label15.Text = "%"
        '
        'txtMarkup5Percentage
        '
        Me.txtMarkup5Percentage.Location = New System.Drawing.Point(61, 135)
        Me.txtMarkup5Percentage.Name = "txtMarkup5Percentage"
        Me.txtMarkup5Percentage.Size = New System.Drawing.Size(30, 20)
        Me.txtMarkup5Percentage.TabIndex = 102
        Me.txtMarkup5Percentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMarkup4Percentage
        '
        Me.txtMarkup4Percentage.Location = New System.Drawing.Point(62, 109)
        Me.txtMarkup4Percentage.Name = "txtMarkup4Percentage"
        Me.txtMarkup4Percentage.Size = New System.Drawing.Size(30, 20)
        Me.txtMarkup4Percentage.TabIndex = 101
        Me.txtMarkup4Percentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMarkup3Percentage
        '
        Me.txtMarkup3Percentage.Location = New System.Drawing.Point(61, 83)
        Me.txtMarkup3Percentage.Name = "txtMarkup3Percentage"
        Me.txtMarkup3Percentage.Size = New System.Drawing.Size(30, 20)
        Me.txtMarkup3Percentage.TabIndex = 100
        Me.txtMarkup3Percentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMarkup2Percentage
        '
        Me.txtMarkup2Percentage.Location = New System.Drawing.Point(61, 57)
        Me.txtMarkup2Percentage.Name = "txtMarkup2Percentage"
        Me.txtMarkup2Percentage.Size = New System.Drawing.Size(30, 20)
        Me.txtMarkup2Percentage.TabIndex = 99
        Me.txtMarkup2Percentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMarkup1Percentage
        '
        Me.txtMarkup1Percentage.Location = New System.Drawing.Point(61, 31)
        Me.txtMarkup1Percentage.Name = "txtMarkup1Percentage"
        Me.txtMarkup1Percentage.Size = New System.Drawing.Size(30, 20)
        Me.txtMarkup1Percentage.TabIndex = 98
        Me.txtMarkup1Percentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMarkup5Price
        '
        Me.txtMarkup5Price.Location = New System.Drawing.Point(98, 135)
        Me.txtMarkup5Price.Name = "txtMarkup5Price"
        Me.txtMarkup5Price.Size = New System.Drawing.Size(58, 20)
        Me.txtMarkup5Price.TabIndex = 19
        Me.txtMarkup5Price.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMarkup5PriceMargin
        '
        Me.lblMarkup5PriceMargin.AutoSize = True
        Me.lblMarkup5PriceMargin.Location = New System.Drawing.Point(6, 135)
        Me.lblMarkup5PriceMargin.Name = "lblMarkup5PriceMargin"
        Me.lblMarkup5PriceMargin.Size = New System.Drawing.Size(52, 13)
        Me.lblMarkup5PriceMargin.TabIndex = 97
        Me.lblMarkup5PriceMargin.Text = "Markup 5"
        '
        'txtMarkup4Price
        '
        Me.txtMarkup4Price.Location = New System.Drawing.Point(99, 109)
        Me.txtMarkup4Price.Name = "txtMarkup4Price"
        Me.txtMarkup4Price.Size = New System.Drawing.Size(58, 20)
        Me.txtMarkup4Price.TabIndex = 18
        Me.txtMarkup4Price.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMarkup4PriceMargin
        '
        Me.lblMarkup4PriceMargin.AutoSize = True
        Me.lblMarkup4PriceMargin.Location = New System.Drawing.Point(7, 109)
        Me.lblMarkup4PriceMargin.Name = "lblMarkup4PriceMargin"
        Me.lblMarkup4PriceMargin.Size = New System.Drawing.Size(52, 13)
        Me.lblMarkup4PriceMargin.TabIndex = 94
        Me.lblMarkup4PriceMargin.Text = "Markup 4"
        '
        'txtMarkup3Price
        '
        Me.txtMarkup3Price.Location = New System.Drawing.Point(98, 83)
        Me.txtMarkup3Price.Name = "txtMarkup3Price"
        Me.txtMarkup3Price.Size = New System.Drawing.Size(58, 20)
        Me.txtMarkup3Price.TabIndex = 17
        Me.txtMarkup3Price.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMarkup3PriceMargin
        '
        Me.lblMarkup3PriceMargin.AutoSize = True
        Me.lblMarkup3PriceMargin.Location = New System.Drawing.Point(6, 83)
        Me.lblMarkup3PriceMargin.Name = "lblMarkup3PriceMargin"
        Me.lblMarkup3PriceMargin.Size = New System.Drawing.Size(52, 13)
        Me.lblMarkup3PriceMargin.TabIndex = 91
        Me.lblMarkup3PriceMargin.Text = "Markup 3"
        '
        'txtMarkup2Price
        '
        Me.txtMarkup2Price.Location = New System.Drawing.Point(98, 57)
        Me.txtMarkup2Price.Name = "txtMarkup2Price"
        Me.txtMarkup2Price.Size = New System.Drawing.Size(58, 20)
        Me.txtMarkup2Price.TabIndex = 16
        Me.txtMarkup2Price.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMarkup2PriceMargin
        '
        Me.lblMarkup2PriceMargin.AutoSize = True
        Me.lblMarkup2PriceMargin.Location = New System.Drawing.Point(6, 57)
        Me.lblMarkup2PriceMargin.Name = "lblMarkup2PriceMargin"
        Me.lblMarkup2PriceMargin.Size = New System.Drawing.Size(52, 13)
        Me.lblMarkup2PriceMargin.TabIndex = 88
        Me.lblMarkup2PriceMargin.Text = "Markup 2"
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.Location = New System.Drawing.Point(95, 15)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(31, 13)
        Me.lblPrice.TabIndex = 86
        Me.lblPrice.Text = "Price"
        '
        'txtMarkup1Price
        '
        Me.txtMarkup1Price.Location = New System.Drawing.Point(98, 31)
        Me.txtMarkup1Price.Name = "txtMarkup1Price"
        Me.txtMarkup1Price.Size = New System.Drawing.Size(58, 20)
        Me.txtMarkup1Price.TabIndex = 15
        Me.txtMarkup1Price.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMarkup1PriceMargin
        '
        Me.lblMarkup1PriceMargin.AutoSize = True
        Me.lblMarkup1PriceMargin.Location = New System.Drawing.Point(6, 31)
        Me.lblMarkup1PriceMargin.Name = "lblMarkup1PriceMargin"
        Me.lblMarkup1PriceMargin.Size = New System.Drawing.Size(52, 13)
        Me.lblMarkup1PriceMargin.TabIndex = 46
        Me.lblMarkup1PriceMargin.Text = "Markup 1"
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(480, 234)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(202, 117)
        Me.txtComments.TabIndex = 50
        '
        'lblComments
        '
        Me.lblComments.AutoSize = True
        Me.lblComments.Location = New System.Drawing.Point(477, 218)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(56, 13)
        Me.lblComments.TabIndex = 94
        Me.lblComments.Text = "Comments"
        '
        'txtReorderQty
        '
        Me.txtReorderQty.Location = New System.Drawing.Point(379, 182)
        Me.txtReorderQty.Name = "txtReorderQty"
        Me.txtReorderQty.Size = New System.Drawing.Size(82, 20)
        Me.txtReorderQty.TabIndex = 11
        Me.txtReorderQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblReorderQty
        '
        Me.lblReorderQty.AutoSize = True
        Me.lblReorderQty.Location = New System.Drawing.Point(376, 167)
        Me.lblReorderQty.Name = "lblReorderQty"
        Me.lblReorderQty.Size = New System.Drawing.Size(64, 13)
        Me.lblReorderQty.TabIndex = 92
        Me.lblReorderQty.Text = "Reorder Qty"
        '
        'txtStockLevel
        '
        Me.txtStockLevel.Location = New System.Drawing.Point(282, 181)
        Me.txtStockLevel.Name = "txtStockLevel"
        Me.txtStockLevel.Size = New System.Drawing.Size(82, 20)
        Me.txtStockLevel.TabIndex = 10
        Me.txtStockLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMinQty
        '
        Me.lblMinQty.AutoSize = True
        Me.lblMinQty.Location = New System.Drawing.Point(279, 166)
        Me.lblMinQty.Name = "lblMinQty"
        Me.lblMinQty.Size = New System.Drawing.Size(64, 13)
        Me.lblMinQty.TabIndex = 90
        Me.lblMinQty.Text = "Stock Level"
        '
        'lblSubCategory
        '
        Me.lblSubCategory.AutoSize = True
        Me.lblSubCategory.Location = New System.Drawing.Point(513, 117)
        Me.lblSubCategory.Name = "lblSubCategory"
        Me.lblSubCategory.Size = New System.Drawing.Size(71, 13)
        Me.lblSubCategory.TabIndex = 89
        Me.lblSubCategory.Text = "Sub-Category"
        '
        'cmbSubCategory
        '
        Me.cmbSubCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbSubCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSubCategory.FormattingEnabled = True
        Me.cmbSubCategory.Location = New System.Drawing.Point(515, 133)
        Me.cmbSubCategory.Name = "cmbSubCategory"
        Me.cmbSubCategory.Size = New System.Drawing.Size(167, 21)
        Me.cmbSubCategory.TabIndex = 7
        '
        'lblBrandManufacturer
        '
        Me.lblBrandManufacturer.AutoSize = True
        Me.lblBrandManufacturer.Location = New System.Drawing.Point(371, 69)
        Me.lblBrandManufacturer.Name = "lblBrandManufacturer"
        Me.lblBrandManufacturer.Size = New System.Drawing.Size(103, 13)
        Me.lblBrandManufacturer.TabIndex = 85
        Me.lblBrandManufacturer.Text = "Brand/Manufacturer"
        '
        'cmbBrand
        '
        Me.cmbBrand.FormattingEnabled = True
        Me.cmbBrand.Location = New System.Drawing.Point(373, 85)
        Me.cmbBrand.Name = "cmbBrand"
        Me.cmbBrand.Size = New System.Drawing.Size(128, 21)
        Me.cmbBrand.TabIndex = 2
        '
        'txtCost
        '
        Me.txtCost.Location = New System.Drawing.Point(183, 181)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(82, 20)
        Me.txtCost.TabIndex = 12
        Me.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkTax2
        '
        Me.chkTax2.AutoSize = True
        Me.chkTax2.Location = New System.Drawing.Point(115, 204)
        Me.chkTax2.Name = "chkTax2"
        Me.chkTax2.Size = New System.Drawing.Size(53, 17)
        Me.chkTax2.TabIndex = 13
        Me.chkTax2.Text = "Tax 2"
        Me.chkTax2.UseVisualStyleBackColor = True
        '
        'chkTax1
        '
        Me.chkTax1.AutoSize = True
        Me.chkTax1.Location = New System.Drawing.Point(115, 181)
        Me.chkTax1.Name = "chkTax1"
        Me.chkTax1.Size = New System.Drawing.Size(53, 17)
        Me.chkTax1.TabIndex = 9
        Me.chkTax1.Text = "Tax 1"
        Me.chkTax1.UseVisualStyleBackColor = True
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Location = New System.Drawing.Point(372, 117)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(49, 13)
        Me.lblCategory.TabIndex = 78
        Me.lblCategory.Text = "Category"
        '
        'cmbCategory
        '
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(374, 133)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(128, 21)
        Me.cmbCategory.TabIndex = 6
        '
        'lblPrimarySupplier
        '
        Me.lblPrimarySupplier.AutoSize = True
        Me.lblPrimarySupplier.Location = New System.Drawing.Point(7, 117)
        Me.lblPrimarySupplier.Name = "lblPrimarySupplier"
        Me.lblPrimarySupplier.Size = New System.Drawing.Size(82, 13)
        Me.lblPrimarySupplier.TabIndex = 76
        Me.lblPrimarySupplier.Text = "Primary Supplier"
        '
        'cmbSupplier
        '
        Me.cmbSupplier.FormattingEnabled = True
        Me.cmbSupplier.Location = New System.Drawing.Point(9, 133)
        Me.cmbSupplier.Name = "cmbSupplier"
        Me.cmbSupplier.Size = New System.Drawing.Size(159, 21)
        Me.cmbSupplier.TabIndex = 4
        '
        'lblCost
        '
        Me.lblCost.AutoSize = True
        Me.lblCost.Location = New System.Drawing.Point(180, 166)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Size = New System.Drawing.Size(28, 13)
        Me.lblCost.TabIndex = 51
        Me.lblCost.Text = "Cost"
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(10, 181)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(82, 20)
        Me.txtPrice.TabIndex = 8
        Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPriceCounterPrice
        '
        Me.lblPriceCounterPrice.AutoSize = True
        Me.lblPriceCounterPrice.Location = New System.Drawing.Point(7, 165)
        Me.lblPriceCounterPrice.Name = "lblPriceCounterPrice"
        Me.lblPriceCounterPrice.Size = New System.Drawing.Size(101, 13)
        Me.lblPriceCounterPrice.TabIndex = 49
        Me.lblPriceCounterPrice.Text = "Price(Counter Price)"
        '
        'txtItemName
        '
        Me.txtItemName.Location = New System.Drawing.Point(10, 33)
        Me.txtItemName.MaxLength = 300
        Me.txtItemName.Multiline = True
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtItemName.Size = New System.Drawing.Size(354, 73)
        Me.txtItemName.TabIndex = 0
        '
        'lblPartDescription
        '
        Me.lblPartDescription.AutoSize = True
        Me.lblPartDescription.Location = New System.Drawing.Point(7, 17)
        Me.lblPartDescription.Name = "lblPartDescription"
        Me.lblPartDescription.Size = New System.Drawing.Size(116, 13)
        Me.lblPartDescription.TabIndex = 46
        Me.lblPartDescription.Text = "Part Description(Name)"
        '
        'txtItemCode
        '
        Me.txtItemCode.Location = New System.Drawing.Point(373, 33)
        Me.txtItemCode.MaxLength = 50
        Me.txtItemCode.Name = "txtItemCode"
        Me.txtItemCode.Size = New System.Drawing.Size(129, 20)
        Me.txtItemCode.TabIndex = 1
        '
        'lblPartNumber
        '
        Me.lblPartNumber.AutoSize = True
        Me.lblPartNumber.Location = New System.Drawing.Point(370, 17)
        Me.lblPartNumber.Name = "lblPartNumber"
        Me.lblPartNumber.Size = New System.Drawing.Size(66, 13)
        Me.lblPartNumber.TabIndex = 35
        Me.lblPartNumber.Text = "Part Number"
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(465, 573)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 38
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(583, 573)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 39
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmPartsMod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 621)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPartsMod"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parts"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpMarkupProfitPercentages.ResumeLayout(False)
        Me.grpMarkupProfitPercentages.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPartLocations.ResumeLayout(False)
        Me.grpPartLocations.PerformLayout()
        Me.grpMarkups.ResumeLayout(False)
        Me.grpMarkups.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
