<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinancial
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
        Me.grpSales = New System.Windows.Forms.GroupBox()
        Me.btnLastCalMonth = New System.Windows.Forms.Button()
        Me.btnLastCalYear = New System.Windows.Forms.Button()
        Me.btnQuarterly = New System.Windows.Forms.Button()
        Me.btnYearly = New System.Windows.Forms.Button()
        Me.btnMonthly = New System.Windows.Forms.Button()
        Me.btnDaily = New System.Windows.Forms.Button()
        Me.btnWeekly = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grpSalesTax = New System.Windows.Forms.GroupBox()
        Me.btnSalesTax2 = New System.Windows.Forms.Button()
        Me.btnSalesTaxAll = New System.Windows.Forms.Button()
        Me.btnSalesTax1 = New System.Windows.Forms.Button()
        Me.btnEndOfDay = New System.Windows.Forms.Button()
        Me.btnInventory = New System.Windows.Forms.Button()
        Me.btnSalesByCategory = New System.Windows.Forms.Button()
        Me.btnCommissions = New System.Windows.Forms.Button()
        Me.btnServiceSales = New System.Windows.Forms.Button()
        Me.btnSalesTixContainingSpecificInventory = New System.Windows.Forms.Button()
        Me.btnSalesTixContainingSpecificService = New System.Windows.Forms.Button()
        Me.grpOther = New System.Windows.Forms.GroupBox()
        Me.grpSales.SuspendLayout()
        Me.grpSalesTax.SuspendLayout()
        Me.grpOther.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSales
        '
        Me.grpSales.Controls.Add(Me.btnLastCalMonth)
        Me.grpSales.Controls.Add(Me.btnLastCalYear)
        Me.grpSales.Controls.Add(Me.btnQuarterly)
        Me.grpSales.Controls.Add(Me.btnYearly)
        Me.grpSales.Controls.Add(Me.btnMonthly)
        Me.grpSales.Controls.Add(Me.btnDaily)
        Me.grpSales.Controls.Add(Me.btnWeekly)
        Me.grpSales.Location = New System.Drawing.Point(12, 12)
        Me.grpSales.Name = "grpSales"
        Me.grpSales.Size = New System.Drawing.Size(452, 273)
        Me.grpSales.TabIndex = 133
        Me.grpSales.TabStop = False
        Me.grpSales.Text = "Sales"
        '
        'btnLastCalMonth
        '
        Me.btnLastCalMonth.Image = My.Resources.Resources._0197_report
        Me.btnLastCalMonth.Location = New System.Drawing.Point(226, 81)
        Me.btnLastCalMonth.Name = "btnLastCalMonth"
        Me.btnLastCalMonth.Size = New System.Drawing.Size(214, 56)
        Me.btnLastCalMonth.TabIndex = 8
        Me.btnLastCalMonth.Text = "Last Calendar Month"
        Me.btnLastCalMonth.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnLastCalMonth.UseVisualStyleBackColor = True
        '
        'btnLastCalYear
        '
        Me.btnLastCalYear.Image = My.Resources.Resources._0197_report
        Me.btnLastCalYear.Location = New System.Drawing.Point(226, 143)
        Me.btnLastCalYear.Name = "btnLastCalYear"
        Me.btnLastCalYear.Size = New System.Drawing.Size(214, 56)
        Me.btnLastCalYear.TabIndex = 7
        Me.btnLastCalYear.Text = "Last Calendar Year"
        Me.btnLastCalYear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnLastCalYear.UseVisualStyleBackColor = True
        '
        'btnQuarterly
        '
        Me.btnQuarterly.Image = My.Resources.Resources._0197_report
        Me.btnQuarterly.Location = New System.Drawing.Point(6, 205)
        Me.btnQuarterly.Name = "btnQuarterly"
        Me.btnQuarterly.Size = New System.Drawing.Size(214, 56)
        Me.btnQuarterly.TabIndex = 6
        Me.btnQuarterly.Text = "Quarterly"
        Me.btnQuarterly.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnQuarterly.UseVisualStyleBackColor = True
        '
        'btnYearly
        '
        Me.btnYearly.Image = My.Resources.Resources._0197_report
        Me.btnYearly.Location = New System.Drawing.Point(226, 19)
        Me.btnYearly.Name = "btnYearly"
        Me.btnYearly.Size = New System.Drawing.Size(214, 56)
        Me.btnYearly.TabIndex = 5
        Me.btnYearly.Text = "Yearly"
        Me.btnYearly.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnYearly.UseVisualStyleBackColor = True
        '
        'btnMonthly
        '
        Me.btnMonthly.Image = My.Resources.Resources._0197_report
        Me.btnMonthly.Location = New System.Drawing.Point(6, 143)
        Me.btnMonthly.Name = "btnMonthly"
        Me.btnMonthly.Size = New System.Drawing.Size(214, 56)
        Me.btnMonthly.TabIndex = 4
        Me.btnMonthly.Text = "Monthly"
        Me.btnMonthly.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMonthly.UseVisualStyleBackColor = True
        '
        'btnDaily
        '
        Me.btnDaily.Image = My.Resources.Resources._0197_report
        Me.btnDaily.Location = New System.Drawing.Point(6, 19)
        Me.btnDaily.Name = "btnDaily"
        Me.btnDaily.Size = New System.Drawing.Size(214, 56)
        Me.btnDaily.TabIndex = 2
        Me.btnDaily.Text = "Daily"
        Me.btnDaily.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDaily.UseVisualStyleBackColor = True
        '
        'btnWeekly
        '
        Me.btnWeekly.Image = My.Resources.Resources._0197_report
        Me.btnWeekly.Location = New System.Drawing.Point(6, 81)
        Me.btnWeekly.Name = "btnWeekly"
        Me.btnWeekly.Size = New System.Drawing.Size(214, 56)
        Me.btnWeekly.TabIndex = 0
        Me.btnWeekly.Text = "Weekly"
        Me.btnWeekly.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnWeekly.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(588, 507)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 134
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grpSalesTax
        '
        Me.grpSalesTax.Controls.Add(Me.btnSalesTax2)
        Me.grpSalesTax.Controls.Add(Me.btnSalesTaxAll)
        Me.grpSalesTax.Controls.Add(Me.btnSalesTax1)
        Me.grpSalesTax.Location = New System.Drawing.Point(470, 12)
        Me.grpSalesTax.Name = "grpSalesTax"
        Me.grpSalesTax.Size = New System.Drawing.Size(230, 273)
        Me.grpSalesTax.TabIndex = 135
        Me.grpSalesTax.TabStop = False
        Me.grpSalesTax.Text = "Sales Tax"
        '
        'btnSalesTax2
        '
        Me.btnSalesTax2.Image = My.Resources.Resources._0197_report
        Me.btnSalesTax2.Location = New System.Drawing.Point(6, 143)
        Me.btnSalesTax2.Name = "btnSalesTax2"
        Me.btnSalesTax2.Size = New System.Drawing.Size(214, 56)
        Me.btnSalesTax2.TabIndex = 4
        Me.btnSalesTax2.Text = "Tax2"
        Me.btnSalesTax2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalesTax2.UseVisualStyleBackColor = True
        '
        'btnSalesTaxAll
        '
        Me.btnSalesTaxAll.Image = My.Resources.Resources._0197_report
        Me.btnSalesTaxAll.Location = New System.Drawing.Point(6, 19)
        Me.btnSalesTaxAll.Name = "btnSalesTaxAll"
        Me.btnSalesTaxAll.Size = New System.Drawing.Size(214, 56)
        Me.btnSalesTaxAll.TabIndex = 2
        Me.btnSalesTaxAll.Text = "All"
        Me.btnSalesTaxAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalesTaxAll.UseVisualStyleBackColor = True
        '
        'btnSalesTax1
        '
        Me.btnSalesTax1.Image = My.Resources.Resources._0197_report
        Me.btnSalesTax1.Location = New System.Drawing.Point(6, 81)
        Me.btnSalesTax1.Name = "btnSalesTax1"
        Me.btnSalesTax1.Size = New System.Drawing.Size(214, 56)
        Me.btnSalesTax1.TabIndex = 0
        Me.btnSalesTax1.Text = "Tax1"
        Me.btnSalesTax1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalesTax1.UseVisualStyleBackColor = True
        '
        'btnEndOfDay
        '
        Me.btnEndOfDay.Image = My.Resources.Resources._0197_report
        Me.btnEndOfDay.Location = New System.Drawing.Point(6, 19)
        Me.btnEndOfDay.Name = "btnEndOfDay"
        Me.btnEndOfDay.Size = New System.Drawing.Size(214, 56)
        Me.btnEndOfDay.TabIndex = 136
        Me.btnEndOfDay.Text = "End Of Day"
        Me.btnEndOfDay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEndOfDay.UseVisualStyleBackColor = True
        '
        'btnInventory
        '
        Me.btnInventory.Image = My.Resources.Resources._0197_report
        Me.btnInventory.Location = New System.Drawing.Point(6, 81)
        Me.btnInventory.Name = "btnInventory"
        Me.btnInventory.Size = New System.Drawing.Size(214, 56)
        Me.btnInventory.TabIndex = 137
        Me.btnInventory.Text = "Inventory/Part/Product Sales"
        Me.btnInventory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnInventory.UseVisualStyleBackColor = True
        '
        'btnSalesByCategory
        '
        Me.btnSalesByCategory.Image = My.Resources.Resources._0197_report
        Me.btnSalesByCategory.Location = New System.Drawing.Point(226, 19)
        Me.btnSalesByCategory.Name = "btnSalesByCategory"
        Me.btnSalesByCategory.Size = New System.Drawing.Size(214, 56)
        Me.btnSalesByCategory.TabIndex = 138
        Me.btnSalesByCategory.Text = "Sales By Category"
        Me.btnSalesByCategory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalesByCategory.UseVisualStyleBackColor = True
        '
        'btnCommissions
        '
        Me.btnCommissions.Image = My.Resources.Resources._0197_report
        Me.btnCommissions.Location = New System.Drawing.Point(458, 19)
        Me.btnCommissions.Name = "btnCommissions"
        Me.btnCommissions.Size = New System.Drawing.Size(214, 56)
        Me.btnCommissions.TabIndex = 139
        Me.btnCommissions.Text = "Commissions"
        Me.btnCommissions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCommissions.UseVisualStyleBackColor = True
        '
        'btnServiceSales
        '
        Me.btnServiceSales.Image = My.Resources.Resources._0197_report
        Me.btnServiceSales.Location = New System.Drawing.Point(226, 81)
        Me.btnServiceSales.Name = "btnServiceSales"
        Me.btnServiceSales.Size = New System.Drawing.Size(214, 56)
        Me.btnServiceSales.TabIndex = 140
        Me.btnServiceSales.Text = "Service/Labor Sales"
        Me.btnServiceSales.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnServiceSales.UseVisualStyleBackColor = True
        '
        'btnSalesTixContainingSpecificInventory
        '
        Me.btnSalesTixContainingSpecificInventory.Image = My.Resources.Resources._0197_report
        Me.btnSalesTixContainingSpecificInventory.Location = New System.Drawing.Point(6, 143)
        Me.btnSalesTixContainingSpecificInventory.Name = "btnSalesTixContainingSpecificInventory"
        Me.btnSalesTixContainingSpecificInventory.Size = New System.Drawing.Size(214, 56)
        Me.btnSalesTixContainingSpecificInventory.TabIndex = 141
        Me.btnSalesTixContainingSpecificInventory.Text = "Sales Tickets Containing Specific Inventory"
        Me.btnSalesTixContainingSpecificInventory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalesTixContainingSpecificInventory.UseVisualStyleBackColor = True
        '
        'btnSalesTixContainingSpecificService
        '
        Me.btnSalesTixContainingSpecificService.Image = My.Resources.Resources._0197_report
        Me.btnSalesTixContainingSpecificService.Location = New System.Drawing.Point(226, 143)
        Me.btnSalesTixContainingSpecificService.Name = "btnSalesTixContainingSpecificService"
        Me.btnSalesTixContainingSpecificService.Size = New System.Drawing.Size(214, 56)
        Me.btnSalesTixContainingSpecificService.TabIndex = 142
        Me.btnSalesTixContainingSpecificService.Text = "Sales Tickets Containing Specific Service"
        Me.btnSalesTixContainingSpecificService.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalesTixContainingSpecificService.UseVisualStyleBackColor = True
        '
        'grpOther
        '
        Me.grpOther.Controls.Add(Me.btnEndOfDay)
        Me.grpOther.Controls.Add(Me.btnSalesTixContainingSpecificService)
        Me.grpOther.Controls.Add(Me.btnInventory)
        Me.grpOther.Controls.Add(Me.btnSalesTixContainingSpecificInventory)
        Me.grpOther.Controls.Add(Me.btnSalesByCategory)
        Me.grpOther.Controls.Add(Me.btnServiceSales)
        Me.grpOther.Controls.Add(Me.btnCommissions)
        Me.grpOther.Location = New System.Drawing.Point(12, 291)
        Me.grpOther.Name = "grpOther"
        Me.grpOther.Size = New System.Drawing.Size(688, 210)
        Me.grpOther.TabIndex = 143
        Me.grpOther.TabStop = False
        Me.grpOther.Text = "Other"
        '
        'frmFinancial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(710, 557)
        Me.Controls.Add(Me.grpOther)
        Me.Controls.Add(Me.grpSalesTax)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpSales)
        Me.Name = "frmFinancial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Financial"
        Me.grpSales.ResumeLayout(False)
        Me.grpSalesTax.ResumeLayout(False)
        Me.grpOther.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpSales As System.Windows.Forms.GroupBox
    Friend WithEvents btnDaily As System.Windows.Forms.Button
    Friend WithEvents btnWeekly As System.Windows.Forms.Button
    Friend WithEvents btnMonthly As System.Windows.Forms.Button
    Friend WithEvents btnLastCalMonth As System.Windows.Forms.Button
    Friend WithEvents btnLastCalYear As System.Windows.Forms.Button
    Friend WithEvents btnQuarterly As System.Windows.Forms.Button
    Friend WithEvents btnYearly As System.Windows.Forms.Button
    Friend WithEvents grpSalesTax As System.Windows.Forms.GroupBox
    Friend WithEvents btnSalesTax2 As System.Windows.Forms.Button
    Friend WithEvents btnSalesTaxAll As System.Windows.Forms.Button
    Friend WithEvents btnSalesTax1 As System.Windows.Forms.Button
    Friend WithEvents btnEndOfDay As System.Windows.Forms.Button
    Friend WithEvents btnInventory As System.Windows.Forms.Button
    Friend WithEvents btnSalesByCategory As System.Windows.Forms.Button
    Friend WithEvents btnCommissions As System.Windows.Forms.Button
    Friend WithEvents btnServiceSales As System.Windows.Forms.Button
    Friend WithEvents btnSalesTixContainingSpecificInventory As System.Windows.Forms.Button
    Friend WithEvents btnSalesTixContainingSpecificService As System.Windows.Forms.Button
    Friend WithEvents grpOther As System.Windows.Forms.GroupBox
End Class
