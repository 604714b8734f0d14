<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCost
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCost))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnFuelOil = New System.Windows.Forms.Button
        Me.btnSublets = New System.Windows.Forms.Button
        Me.btnMiscItems = New System.Windows.Forms.Button
        Me.btnLabor = New System.Windows.Forms.Button
        Me.btnParts = New System.Windows.Forms.Button
        Me.btnAll = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnFuelOil)
        Me.GroupBox1.Controls.Add(Me.btnSublets)
        Me.GroupBox1.Controls.Add(Me.btnMiscItems)
        Me.GroupBox1.Controls.Add(Me.btnLabor)
        Me.GroupBox1.Controls.Add(Me.btnParts)
        Me.GroupBox1.Controls.Add(Me.btnAll)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(228, 394)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Statements"
        '
        'btnFuelOil
        '
        Me.btnFuelOil.Image = CType(resources.GetObject("btnFuelOil.Image"), System.Drawing.Image)
        Me.btnFuelOil.Location = New System.Drawing.Point(6, 329)
        Me.btnFuelOil.Name = "btnFuelOil"
        Me.btnFuelOil.Size = New System.Drawing.Size(214, 56)
        Me.btnFuelOil.TabIndex = 111
        Me.btnFuelOil.Text = "Fuel/Oil"
        Me.btnFuelOil.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnFuelOil.UseVisualStyleBackColor = True
        '
        'btnSublets
        '
        Me.btnSublets.Image = CType(resources.GetObject("btnSublets.Image"), System.Drawing.Image)
        Me.btnSublets.Location = New System.Drawing.Point(6, 267)
        Me.btnSublets.Name = "btnSublets"
        Me.btnSublets.Size = New System.Drawing.Size(214, 56)
        Me.btnSublets.TabIndex = 110
        Me.btnSublets.Text = "Sublets"
        Me.btnSublets.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnSublets.UseVisualStyleBackColor = True
        '
        'btnMiscItems
        '
        Me.btnMiscItems.Image = CType(resources.GetObject("btnMiscItems.Image"), System.Drawing.Image)
        Me.btnMiscItems.Location = New System.Drawing.Point(6, 205)
        Me.btnMiscItems.Name = "btnMiscItems"
        Me.btnMiscItems.Size = New System.Drawing.Size(214, 56)
        Me.btnMiscItems.TabIndex = 109
        Me.btnMiscItems.Text = "Misc Items"
        Me.btnMiscItems.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnMiscItems.UseVisualStyleBackColor = True
        '
        'btnLabor
        '
        Me.btnLabor.Image = CType(resources.GetObject("btnLabor.Image"), System.Drawing.Image)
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
        Me.btnParts.Image = CType(resources.GetObject("btnParts.Image"), System.Drawing.Image)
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
        Me.btnAll.Image = CType(resources.GetObject("btnAll.Image"), System.Drawing.Image)
        Me.btnAll.Location = New System.Drawing.Point(6, 19)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(214, 56)
        Me.btnAll.TabIndex = 106
        Me.btnAll.Text = "All Items"
        Me.btnAll.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnAll.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(128, 412)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 134
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmCost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(246, 459)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmCost"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cost"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnParts As System.Windows.Forms.Button
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents btnFuelOil As System.Windows.Forms.Button
    Friend WithEvents btnSublets As System.Windows.Forms.Button
    Friend WithEvents btnMiscItems As System.Windows.Forms.Button
    Friend WithEvents btnLabor As System.Windows.Forms.Button
End Class
