<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItems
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
        Me.btnMiscItems = New System.Windows.Forms.Button()
        Me.btnFuelOil = New System.Windows.Forms.Button()
        Me.btnSublets = New System.Windows.Forms.Button()
        Me.btnLabor = New System.Windows.Forms.Button()
        Me.btnParts = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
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
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 334)
        Me.GroupBox1.TabIndex = 131
        Me.GroupBox1.TabStop = False
        '
        'btnMiscItems
        '
        Me.btnMiscItems.Image = My.Resources.Resources._6007_barcode
        Me.btnMiscItems.Location = New System.Drawing.Point(6, 267)
        Me.btnMiscItems.Name = "btnMiscItems"
        Me.btnMiscItems.Size = New System.Drawing.Size(214, 56)
        Me.btnMiscItems.TabIndex = 111
        Me.btnMiscItems.Text = "Misc Items List"
        Me.btnMiscItems.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnMiscItems.UseVisualStyleBackColor = True
        '
        'btnFuelOil
        '
        Me.btnFuelOil.Image = My.Resources.Resources.edit_small
        Me.btnFuelOil.Location = New System.Drawing.Point(6, 205)
        Me.btnFuelOil.Name = "btnFuelOil"
        Me.btnFuelOil.Size = New System.Drawing.Size(214, 56)
        Me.btnFuelOil.TabIndex = 109
        Me.btnFuelOil.Text = "Fuel/Oil List"
        Me.btnFuelOil.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnFuelOil.UseVisualStyleBackColor = True
        '
        'btnSublets
        '
        Me.btnSublets.Image = My.Resources.Resources.dollar
        Me.btnSublets.Location = New System.Drawing.Point(6, 143)
        Me.btnSublets.Name = "btnSublets"
        Me.btnSublets.Size = New System.Drawing.Size(214, 56)
        Me.btnSublets.TabIndex = 108
        Me.btnSublets.Text = "Sublets List"
        Me.btnSublets.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnSublets.UseVisualStyleBackColor = True
        '
        'btnLabor
        '
        Me.btnLabor.Image = My.Resources.Resources._4500_user_vendor
        Me.btnLabor.Location = New System.Drawing.Point(6, 81)
        Me.btnLabor.Name = "btnLabor"
        Me.btnLabor.Size = New System.Drawing.Size(214, 56)
        Me.btnLabor.TabIndex = 107
        Me.btnLabor.Text = "Labor List"
        Me.btnLabor.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnLabor.UseVisualStyleBackColor = True
        '
        'btnParts
        '
        Me.btnParts.Image = My.Resources.Resources._0177_calendar
        Me.btnParts.Location = New System.Drawing.Point(6, 19)
        Me.btnParts.Name = "btnParts"
        Me.btnParts.Size = New System.Drawing.Size(214, 56)
        Me.btnParts.TabIndex = 106
        Me.btnParts.Text = "Parts List"
        Me.btnParts.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnParts.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(129, 352)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 130
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(249, 404)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmItems"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Items"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMiscItems As System.Windows.Forms.Button
    Friend WithEvents btnFuelOil As System.Windows.Forms.Button
    Friend WithEvents btnSublets As System.Windows.Forms.Button
    Friend WithEvents btnLabor As System.Windows.Forms.Button
    Friend WithEvents btnParts As System.Windows.Forms.Button
End Class
