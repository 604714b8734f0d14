<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShopMaterials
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
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.chkUseShopMaterials = New System.Windows.Forms.CheckBox
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblPricePercentage = New System.Windows.Forms.Label
        Me.txtShopMaterialsPercentageAmount = New System.Windows.Forms.TextBox
        Me.lblCostPercentage = New System.Windows.Forms.Label
        Me.txtShopMaterialsCostPercentage = New System.Windows.Forms.TextBox
        Me.chkTax2 = New System.Windows.Forms.CheckBox
        Me.chkTax1 = New System.Windows.Forms.CheckBox
        Me.txtShopMaterialsPrice = New System.Windows.Forms.TextBox
        Me.radSetAmount = New System.Windows.Forms.RadioButton
        Me.txtShopMaterialsName = New System.Windows.Forms.TextBox
        Me.lblShopMaterialsName = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInstructions
        '
        Me.lblInstructions.Location = New System.Drawing.Point(13, 36)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(255, 88)
        Me.lblInstructions.TabIndex = 18
        Me.lblInstructions.Text = "Label3"
        '
        'chkUseShopMaterials
        '
        Me.chkUseShopMaterials.AutoSize = True
        Me.chkUseShopMaterials.Location = New System.Drawing.Point(12, 12)
        Me.chkUseShopMaterials.Name = "chkUseShopMaterials"
        Me.chkUseShopMaterials.Size = New System.Drawing.Size(118, 17)
        Me.chkUseShopMaterials.TabIndex = 17
        Me.chkUseShopMaterials.Text = "Use Shop Materials"
        Me.chkUseShopMaterials.UseVisualStyleBackColor = True
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(35, 305)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 15
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(153, 305)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblPricePercentage)
        Me.GroupBox1.Controls.Add(Me.txtShopMaterialsPercentageAmount)
        Me.GroupBox1.Controls.Add(Me.lblCostPercentage)
        Me.GroupBox1.Controls.Add(Me.txtShopMaterialsCostPercentage)
        Me.GroupBox1.Controls.Add(Me.chkTax2)
        Me.GroupBox1.Controls.Add(Me.chkTax1)
        Me.GroupBox1.Controls.Add(Me.txtShopMaterialsPrice)
        Me.GroupBox1.Controls.Add(Me.radSetAmount)
        Me.GroupBox1.Controls.Add(Me.txtShopMaterialsName)
        Me.GroupBox1.Controls.Add(Me.lblShopMaterialsName)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(12, 127)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(253, 172)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'lblPricePercentage
        '
        Me.lblPricePercentage.AutoSize = True
        Me.lblPricePercentage.Location = New System.Drawing.Point(16, 78)
        Me.lblPricePercentage.Name = "lblPricePercentage"
        Me.lblPricePercentage.Size = New System.Drawing.Size(89, 13)
        Me.lblPricePercentage.TabIndex = 11
        Me.lblPricePercentage.Text = "Price Percentage"
        '
        'txtShopMaterialsPercentageAmount
        '
        Me.txtShopMaterialsPercentageAmount.Location = New System.Drawing.Point(19, 94)
        Me.txtShopMaterialsPercentageAmount.Name = "txtShopMaterialsPercentageAmount"
        Me.txtShopMaterialsPercentageAmount.Size = New System.Drawing.Size(39, 20)
        Me.txtShopMaterialsPercentageAmount.TabIndex = 10
        Me.txtShopMaterialsPercentageAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCostPercentage
        '
        Me.lblCostPercentage.AutoSize = True
        Me.lblCostPercentage.Location = New System.Drawing.Point(141, 78)
        Me.lblCostPercentage.Name = "lblCostPercentage"
        Me.lblCostPercentage.Size = New System.Drawing.Size(86, 13)
        Me.lblCostPercentage.TabIndex = 9
        Me.lblCostPercentage.Text = "Cost Percentage"
        '
        'txtShopMaterialsCostPercentage
        '
        Me.txtShopMaterialsCostPercentage.Location = New System.Drawing.Point(141, 94)
        Me.txtShopMaterialsCostPercentage.Name = "txtShopMaterialsCostPercentage"
        Me.txtShopMaterialsCostPercentage.Size = New System.Drawing.Size(39, 20)
        Me.txtShopMaterialsCostPercentage.TabIndex = 8
        Me.txtShopMaterialsCostPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkTax2
        '
        Me.chkTax2.AutoSize = True
        Me.chkTax2.Location = New System.Drawing.Point(109, 137)
        Me.chkTax2.Name = "chkTax2"
        Me.chkTax2.Size = New System.Drawing.Size(53, 17)
        Me.chkTax2.TabIndex = 7
        Me.chkTax2.Text = "Tax 2"
        Me.chkTax2.UseVisualStyleBackColor = True
        '
        'chkTax1
        '
        Me.chkTax1.AutoSize = True
        Me.chkTax1.Location = New System.Drawing.Point(17, 137)
        Me.chkTax1.Name = "chkTax1"
        Me.chkTax1.Size = New System.Drawing.Size(53, 17)
        Me.chkTax1.TabIndex = 6
        Me.chkTax1.Text = "Tax 1"
        Me.chkTax1.UseVisualStyleBackColor = True
        '
        'txtShopMaterialsPrice
        '
        Me.txtShopMaterialsPrice.Enabled = False
        Me.txtShopMaterialsPrice.Location = New System.Drawing.Point(175, 126)
        Me.txtShopMaterialsPrice.Name = "txtShopMaterialsPrice"
        Me.txtShopMaterialsPrice.Size = New System.Drawing.Size(100, 20)
        Me.txtShopMaterialsPrice.TabIndex = 4
        Me.txtShopMaterialsPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtShopMaterialsPrice.Visible = False
        '
        'radSetAmount
        '
        Me.radSetAmount.AutoSize = True
        Me.radSetAmount.Location = New System.Drawing.Point(175, 103)
        Me.radSetAmount.Name = "radSetAmount"
        Me.radSetAmount.Size = New System.Drawing.Size(80, 17)
        Me.radSetAmount.TabIndex = 3
        Me.radSetAmount.Text = "Set Amount"
        Me.radSetAmount.UseVisualStyleBackColor = True
        Me.radSetAmount.Visible = False
        '
        'txtShopMaterialsName
        '
        Me.txtShopMaterialsName.Location = New System.Drawing.Point(19, 36)
        Me.txtShopMaterialsName.MaxLength = 13
        Me.txtShopMaterialsName.Name = "txtShopMaterialsName"
        Me.txtShopMaterialsName.Size = New System.Drawing.Size(214, 20)
        Me.txtShopMaterialsName.TabIndex = 1
        '
        'lblShopMaterialsName
        '
        Me.lblShopMaterialsName.AutoSize = True
        Me.lblShopMaterialsName.Location = New System.Drawing.Point(16, 20)
        Me.lblShopMaterialsName.Name = "lblShopMaterialsName"
        Me.lblShopMaterialsName.Size = New System.Drawing.Size(108, 13)
        Me.lblShopMaterialsName.TabIndex = 0
        Me.lblShopMaterialsName.Text = "Shop Materials Name"
        '
        'frmShopMaterials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(280, 359)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.chkUseShopMaterials)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmShopMaterials"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Shop Materials"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents chkUseShopMaterials As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPricePercentage As System.Windows.Forms.Label
    Friend WithEvents txtShopMaterialsPercentageAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblCostPercentage As System.Windows.Forms.Label
    Friend WithEvents txtShopMaterialsCostPercentage As System.Windows.Forms.TextBox
    Friend WithEvents chkTax2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTax1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtShopMaterialsPrice As System.Windows.Forms.TextBox
    Friend WithEvents radSetAmount As System.Windows.Forms.RadioButton
    Friend WithEvents txtShopMaterialsName As System.Windows.Forms.TextBox
    Friend WithEvents lblShopMaterialsName As System.Windows.Forms.Label
End Class
