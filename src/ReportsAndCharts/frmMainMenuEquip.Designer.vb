<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainMenuEquip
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnReceivables = New System.Windows.Forms.Button()
        Me.btnCost = New System.Windows.Forms.Button()
        Me.btnEquipmentVehicles = New System.Windows.Forms.Button()
        Me.btnItems = New System.Windows.Forms.Button()
        Me.btnFinancial = New System.Windows.Forms.Button()
        Me.btnCustomers = New System.Windows.Forms.Button()
        Me.btnScheduling = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnReceivables)
        Me.GroupBox1.Controls.Add(Me.btnCost)
        Me.GroupBox1.Controls.Add(Me.btnEquipmentVehicles)
        Me.GroupBox1.Controls.Add(Me.btnItems)
        Me.GroupBox1.Controls.Add(Me.btnFinancial)
        Me.GroupBox1.Controls.Add(Me.btnCustomers)
        Me.GroupBox1.Controls.Add(Me.btnScheduling)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 459)
        Me.GroupBox1.TabIndex = 129
        Me.GroupBox1.TabStop = False
        '
        'btnReceivables
        '
        Me.btnReceivables.Image = My.Resources.Resources._6007_barcode
        Me.btnReceivables.Location = New System.Drawing.Point(6, 391)
        Me.btnReceivables.Name = "btnReceivables"
        Me.btnReceivables.Size = New System.Drawing.Size(214, 56)
        Me.btnReceivables.TabIndex = 113
        Me.btnReceivables.Text = "Receivables"
        Me.btnReceivables.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnReceivables.UseVisualStyleBackColor = True
        '
        'btnCost
        '
        Me.btnCost.Enabled = False
        Me.btnCost.Image = My.Resources.Resources._6007_barcode
        Me.btnCost.Location = New System.Drawing.Point(6, 329)
        Me.btnCost.Name = "btnCost"
        Me.btnCost.Size = New System.Drawing.Size(214, 56)
        Me.btnCost.TabIndex = 112
        Me.btnCost.Text = "Cost"
        Me.btnCost.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnCost.UseVisualStyleBackColor = True
        '
        'btnEquipmentVehicles
        '
        Me.btnEquipmentVehicles.Image = My.Resources.Resources._6007_barcode
        Me.btnEquipmentVehicles.Location = New System.Drawing.Point(6, 267)
        Me.btnEquipmentVehicles.Name = "btnEquipmentVehicles"
        Me.btnEquipmentVehicles.Size = New System.Drawing.Size(214, 56)
        Me.btnEquipmentVehicles.TabIndex = 111
        Me.btnEquipmentVehicles.Text = "Equipment/Vehicles"
        Me.btnEquipmentVehicles.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnEquipmentVehicles.UseVisualStyleBackColor = True
        '
        'btnItems
        '
        Me.btnItems.Image = My.Resources.Resources.edit_small
        Me.btnItems.Location = New System.Drawing.Point(6, 205)
        Me.btnItems.Name = "btnItems"
        Me.btnItems.Size = New System.Drawing.Size(214, 56)
        Me.btnItems.TabIndex = 109
        Me.btnItems.Text = "Items"
        Me.btnItems.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnItems.UseVisualStyleBackColor = True
        '
        'btnFinancial
        '
        Me.btnFinancial.Image = My.Resources.Resources.dollar
        Me.btnFinancial.Location = New System.Drawing.Point(6, 143)
        Me.btnFinancial.Name = "btnFinancial"
        Me.btnFinancial.Size = New System.Drawing.Size(214, 56)
        Me.btnFinancial.TabIndex = 108
        Me.btnFinancial.Text = "Financial"
        Me.btnFinancial.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnFinancial.UseVisualStyleBackColor = True
        '
        'btnCustomers
        '
        Me.btnCustomers.Image = My.Resources.Resources._4500_user_vendor
        Me.btnCustomers.Location = New System.Drawing.Point(6, 81)
        Me.btnCustomers.Name = "btnCustomers"
        Me.btnCustomers.Size = New System.Drawing.Size(214, 56)
        Me.btnCustomers.TabIndex = 107
        Me.btnCustomers.Text = "Customers"
        Me.btnCustomers.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnCustomers.UseVisualStyleBackColor = True
        '
        'btnScheduling
        '
        Me.btnScheduling.Image = My.Resources.Resources._0177_calendar
        Me.btnScheduling.Location = New System.Drawing.Point(6, 19)
        Me.btnScheduling.Name = "btnScheduling"
        Me.btnScheduling.Size = New System.Drawing.Size(214, 56)
        Me.btnScheduling.TabIndex = 106
        Me.btnScheduling.Text = "Scheduling"
        Me.btnScheduling.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnScheduling.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(129, 477)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 128
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMainMenuEquip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(253, 530)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmMainMenuEquip"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reports and Charts"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnItems As System.Windows.Forms.Button
    Friend WithEvents btnFinancial As System.Windows.Forms.Button
    Friend WithEvents btnCustomers As System.Windows.Forms.Button
    Friend WithEvents btnScheduling As System.Windows.Forms.Button
    Friend WithEvents btnEquipmentVehicles As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnReceivables As System.Windows.Forms.Button
    Friend WithEvents btnCost As System.Windows.Forms.Button
End Class
