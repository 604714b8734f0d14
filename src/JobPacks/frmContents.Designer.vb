<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContents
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContents))
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.lblQty = New System.Windows.Forms.Label
        Me.radFuelOil = New System.Windows.Forms.RadioButton
        Me.radMiscItems = New System.Windows.Forms.RadioButton
        Me.radSublets = New System.Windows.Forms.RadioButton
        Me.radParts = New System.Windows.Forms.RadioButton
        Me.radLabor = New System.Windows.Forms.RadioButton
        Me.cmbSubCategory = New System.Windows.Forms.ComboBox
        Me.lblSubCat = New System.Windows.Forms.Label
        Me.cmbItemName = New System.Windows.Forms.ComboBox
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lblItemName = New System.Windows.Forms.Label
        Me.lblCategory = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(278, 253)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(95, 41)
        Me.btnDelete.TabIndex = 135
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(379, 253)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 134
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtQty)
        Me.GroupBox1.Controls.Add(Me.lblQty)
        Me.GroupBox1.Controls.Add(Me.radFuelOil)
        Me.GroupBox1.Controls.Add(Me.radMiscItems)
        Me.GroupBox1.Controls.Add(Me.radSublets)
        Me.GroupBox1.Controls.Add(Me.radParts)
        Me.GroupBox1.Controls.Add(Me.radLabor)
        Me.GroupBox1.Controls.Add(Me.cmbSubCategory)
        Me.GroupBox1.Controls.Add(Me.lblSubCat)
        Me.GroupBox1.Controls.Add(Me.cmbItemName)
        Me.GroupBox1.Controls.Add(Me.cmbCategory)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.lblItemName)
        Me.GroupBox1.Controls.Add(Me.lblCategory)
        Me.GroupBox1.Location = New System.Drawing.Point(278, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(213, 235)
        Me.GroupBox1.TabIndex = 133
        Me.GroupBox1.TabStop = False
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(152, 156)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(53, 20)
        Me.txtQty.TabIndex = 133
        Me.txtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Location = New System.Drawing.Point(149, 140)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(23, 13)
        Me.lblQty.TabIndex = 134
        Me.lblQty.Text = "Qty"
        '
        'radFuelOil
        '
        Me.radFuelOil.AutoSize = True
        Me.radFuelOil.Location = New System.Drawing.Point(75, 55)
        Me.radFuelOil.Name = "radFuelOil"
        Me.radFuelOil.Size = New System.Drawing.Size(57, 17)
        Me.radFuelOil.TabIndex = 132
        Me.radFuelOil.Text = "FuelOil"
        Me.radFuelOil.UseVisualStyleBackColor = True
        '
        'radMiscItems
        '
        Me.radMiscItems.AutoSize = True
        Me.radMiscItems.Location = New System.Drawing.Point(7, 55)
        Me.radMiscItems.Name = "radMiscItems"
        Me.radMiscItems.Size = New System.Drawing.Size(72, 17)
        Me.radMiscItems.TabIndex = 131
        Me.radMiscItems.Text = "MiscItems"
        Me.radMiscItems.UseVisualStyleBackColor = True
        '
        'radSublets
        '
        Me.radSublets.AutoSize = True
        Me.radSublets.Location = New System.Drawing.Point(145, 20)
        Me.radSublets.Name = "radSublets"
        Me.radSublets.Size = New System.Drawing.Size(60, 17)
        Me.radSublets.TabIndex = 130
        Me.radSublets.Text = "Sublets"
        Me.radSublets.UseVisualStyleBackColor = True
        '
        'radParts
        '
        Me.radParts.AutoSize = True
        Me.radParts.Location = New System.Drawing.Point(75, 20)
        Me.radParts.Name = "radParts"
        Me.radParts.Size = New System.Drawing.Size(49, 17)
        Me.radParts.TabIndex = 129
        Me.radParts.Text = "Parts"
        Me.radParts.UseVisualStyleBackColor = True
        '
        'radLabor
        '
        Me.radLabor.AutoSize = True
        Me.radLabor.Checked = True
        Me.radLabor.Location = New System.Drawing.Point(7, 20)
        Me.radLabor.Name = "radLabor"
        Me.radLabor.Size = New System.Drawing.Size(52, 17)
        Me.radLabor.TabIndex = 128
        Me.radLabor.TabStop = True
        Me.radLabor.Text = "Labor"
        Me.radLabor.UseVisualStyleBackColor = True
        '
        'cmbSubCategory
        '
        Me.cmbSubCategory.FormattingEnabled = True
        Me.cmbSubCategory.Location = New System.Drawing.Point(115, 105)
        Me.cmbSubCategory.Name = "cmbSubCategory"
        Me.cmbSubCategory.Size = New System.Drawing.Size(90, 21)
        Me.cmbSubCategory.TabIndex = 127
        '
        'lblSubCat
        '
        Me.lblSubCat.AutoSize = True
        Me.lblSubCat.Location = New System.Drawing.Point(112, 89)
        Me.lblSubCat.Name = "lblSubCat"
        Me.lblSubCat.Size = New System.Drawing.Size(42, 13)
        Me.lblSubCat.TabIndex = 126
        Me.lblSubCat.Text = "SubCat"
        '
        'cmbItemName
        '
        Me.cmbItemName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemName.FormattingEnabled = True
        Me.cmbItemName.Location = New System.Drawing.Point(8, 156)
        Me.cmbItemName.Name = "cmbItemName"
        Me.cmbItemName.Size = New System.Drawing.Size(138, 21)
        Me.cmbItemName.TabIndex = 125
        '
        'cmbCategory
        '
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(7, 105)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(90, 21)
        Me.cmbCategory.TabIndex = 124
        '
        'btnAdd
        '
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(8, 183)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(198, 41)
        Me.btnAdd.TabIndex = 123
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lblItemName
        '
        Me.lblItemName.AutoSize = True
        Me.lblItemName.Location = New System.Drawing.Point(4, 138)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.Size = New System.Drawing.Size(58, 13)
        Me.lblItemName.TabIndex = 2
        Me.lblItemName.Text = "Item Name"
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Location = New System.Drawing.Point(4, 89)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(49, 13)
        Me.lblCategory.TabIndex = 0
        Me.lblCategory.Text = "Category"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(10, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(262, 277)
        Me.ListBox1.TabIndex = 132
        '
        'frmContents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 306)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "frmContents"
        Me.Text = "frmContents"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents radFuelOil As System.Windows.Forms.RadioButton
    Friend WithEvents radMiscItems As System.Windows.Forms.RadioButton
    Friend WithEvents radSublets As System.Windows.Forms.RadioButton
    Friend WithEvents radParts As System.Windows.Forms.RadioButton
    Friend WithEvents radLabor As System.Windows.Forms.RadioButton
    Friend WithEvents cmbSubCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubCat As System.Windows.Forms.Label
    Friend WithEvents cmbItemName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblItemName As System.Windows.Forms.Label
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
End Class
