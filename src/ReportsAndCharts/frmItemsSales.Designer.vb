<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemsSales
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
        Me.btnMiscItems = New System.Windows.Forms.Button
        Me.btnFuelOil = New System.Windows.Forms.Button
        Me.btnSublets = New System.Windows.Forms.Button
        Me.btnLabor = New System.Windows.Forms.Button
        Me.btnParts = New System.Windows.Forms.Button
        Me.btnAll = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnMiscItems)
        Me.GroupBox1.Controls.Add(Me.btnFuelOil)
        Me.GroupBox1.Controls.Add(Me.btnSublets)
        Me.GroupBox1.Controls.Add(Me.btnLabor)
        Me.GroupBox1.Controls.Add(Me.btnParts)
        Me.GroupBox1.Controls.Add(Me.btnAll)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 394)
        Me.GroupBox1.TabIndex = 133
        Me.GroupBox1.TabStop = False
        '
        'btnMiscItems
        '
        Me.btnMiscItems.Image = My.Resources.Resources._6007_barcode
        Me.btnMiscItems.Location = New System.Drawing.Point(6, 329)
        Me.btnMiscItems.Name = "btnMiscItems"
        Me.btnMiscItems.Size = New System.Drawing.Size(214, 56)
        Me.btnMiscItems.TabIndex = 112
        Me.btnMiscItems.Text = "Misc Items"
        Me.btnMiscItems.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnMiscItems.UseVisualStyleBackColor = True
        '
        'btnFuelOil
        '
        Me.btnFuelOil.Image = My.Resources.Resources._6007_barcode
        Me.btnFuelOil.Location = New System.Drawing.Point(6, 267)
        Me.btnFuelOil.Name = "btnFuelOil"
        Me.btnFuelOil.Size = New System.Drawing.Size(214, 56)
        Me.btnFuelOil.TabIndex = 111
        Me.btnFuelOil.Text = "Fuel/Oil"
        Me.btnFuelOil.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnFuelOil.UseVisualStyleBackColor = True
        '
        'btnSublets
        '
        Me.btnSublets.Image = My.Resources.Resources.edit_small
        Me.btnSublets.Location = New System.Drawing.Point(6, 205)
        Me.btnSublets.Name = "btnSublets"
        Me.btnSublets.Size = New System.Drawing.Size(214, 56)
        Me.btnSublets.TabIndex = 109
        Me.btnSublets.Text = "Sublets"
        Me.btnSublets.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnSublets.UseVisualStyleBackColor = True
        '
        'btnLabor
        '
        Me.btnLabor.Image = My.Resources.Resources.dollar
        Me.btnLabor.Location = New System.Drawing.Point(6, 143)
        Me.btnLabor.Name = "btnLabor"
        Me.btnLabor.Size = New System.Drawing.Size(214, 56)
        Me.btnLabor.TabIndex = 108
        Me.btnLabor.Text = "Labor"
        Me.btnLabor.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnLabor.UseVisualStyleBackColor = True
        '
        'btnParts
        '
        Me.btnParts.Image = My.Resources.Resources._4500_user_vendor
        Me.btnParts.Location = New System.Drawing.Point(6, 81)
        Me.btnParts.Name = "btnParts"
        Me.btnParts.Size = New System.Drawing.Size(214, 56)
        Me.btnParts.TabIndex = 107
        Me.btnParts.Text = "Parts"
        Me.btnParts.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnParts.UseVisualStyleBackColor = True
        '
        'btnAll
        '
        Me.btnAll.Image = My.Resources.Resources._0177_calendar
        Me.btnAll.Location = New System.Drawing.Point(6, 19)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(214, 56)
        Me.btnAll.TabIndex = 106
        Me.btnAll.Text = "All"
        Me.btnAll.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnAll.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(129, 412)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 132
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmItemsSales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(249, 461)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmItemsSales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Items Sales"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFuelOil As System.Windows.Forms.Button
    Friend WithEvents btnSublets As System.Windows.Forms.Button
    Friend WithEvents btnLabor As System.Windows.Forms.Button
    Friend WithEvents btnParts As System.Windows.Forms.Button
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents btnMiscItems As System.Windows.Forms.Button
End Class
