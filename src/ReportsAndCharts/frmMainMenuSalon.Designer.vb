<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainMenuSalon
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnInventory = New System.Windows.Forms.Button
        Me.btnLabor = New System.Windows.Forms.Button
        Me.btnFinancial = New System.Windows.Forms.Button
        Me.btnCustomers = New System.Windows.Forms.Button
        Me.btnScheduling = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnInventory)
        Me.GroupBox1.Controls.Add(Me.btnLabor)
        Me.GroupBox1.Controls.Add(Me.btnFinancial)
        Me.GroupBox1.Controls.Add(Me.btnCustomers)
        Me.GroupBox1.Controls.Add(Me.btnScheduling)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 332)
        Me.GroupBox1.TabIndex = 128
        Me.GroupBox1.TabStop = False
        '
        'btnInventory
        '
        Me.btnInventory.Image = My.Resources.Resources._6007_barcode
        Me.btnInventory.Location = New System.Drawing.Point(6, 267)
        Me.btnInventory.Name = "btnInventory"
        Me.btnInventory.Size = New System.Drawing.Size(214, 56)
        Me.btnInventory.TabIndex = 110
        Me.btnInventory.Text = "Inventory/Parts/Products"
        Me.btnInventory.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnInventory.UseVisualStyleBackColor = True
        '
        'btnLabor
        '
        Me.btnLabor.Image = My.Resources.Resources.edit_small
        Me.btnLabor.Location = New System.Drawing.Point(6, 205)
        Me.btnLabor.Name = "btnLabor"
        Me.btnLabor.Size = New System.Drawing.Size(214, 56)
        Me.btnLabor.TabIndex = 109
        Me.btnLabor.Text = "Labor/Services"
        Me.btnLabor.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnLabor.UseVisualStyleBackColor = True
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
        Me.btnClose.Location = New System.Drawing.Point(124, 350)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 127
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMainMenuSalon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(249, 397)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmMainMenuSalon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reports and Charts"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnScheduling As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCustomers As System.Windows.Forms.Button
    Friend WithEvents btnInventory As System.Windows.Forms.Button
    Friend WithEvents btnLabor As System.Windows.Forms.Button
    Friend WithEvents btnFinancial As System.Windows.Forms.Button
End Class
