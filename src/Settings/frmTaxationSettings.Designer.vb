<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaxationSettings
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
        Me.grdPartsLabor = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtLaborTaxRate = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPartsTaxRate = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.grpTaxationType = New System.Windows.Forms.GroupBox
        Me.lblMessage = New System.Windows.Forms.Label
        Me.radMultiLineTaxation = New System.Windows.Forms.RadioButton
        Me.radPartsLabor = New System.Windows.Forms.RadioButton
        Me.grpMultiLine = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.radApplyOnFirstTax = New System.Windows.Forms.RadioButton
        Me.radApplyOnItems = New System.Windows.Forms.RadioButton
        Me.lblTax2Rate = New System.Windows.Forms.Label
        Me.lblTax1Rate = New System.Windows.Forms.Label
        Me.txtTax2Rate = New System.Windows.Forms.TextBox
        Me.lblTax2Rate2 = New System.Windows.Forms.Label
        Me.txtTax2Name = New System.Windows.Forms.TextBox
        Me.lblTax2Name = New System.Windows.Forms.Label
        Me.txtTax1Rate = New System.Windows.Forms.TextBox
        Me.lblTax1Rate2 = New System.Windows.Forms.Label
        Me.rad2LevelsTaxation = New System.Windows.Forms.RadioButton
        Me.rad1LevelTaxation = New System.Windows.Forms.RadioButton
        Me.txtTax1Name = New System.Windows.Forms.TextBox
        Me.lblTax1Name = New System.Windows.Forms.Label
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grdPartsLabor.SuspendLayout()
        Me.grpTaxationType.SuspendLayout()
        Me.grpMultiLine.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPartsLabor
        '
        Me.grdPartsLabor.BackColor = System.Drawing.Color.Transparent
        Me.grdPartsLabor.Controls.Add(Me.Label1)
        Me.grdPartsLabor.Controls.Add(Me.Label2)
        Me.grdPartsLabor.Controls.Add(Me.txtLaborTaxRate)
        Me.grdPartsLabor.Controls.Add(Me.Label3)
        Me.grdPartsLabor.Controls.Add(Me.txtPartsTaxRate)
        Me.grdPartsLabor.Controls.Add(Me.Label5)
        Me.grdPartsLabor.ForeColor = System.Drawing.Color.Black
        Me.grdPartsLabor.Location = New System.Drawing.Point(8, 83)
        Me.grdPartsLabor.Name = "grdPartsLabor"
        Me.grdPartsLabor.Size = New System.Drawing.Size(313, 64)
        Me.grdPartsLabor.TabIndex = 106
        Me.grdPartsLabor.TabStop = False
        Me.grdPartsLabor.Text = "Parts/Labor Taxation Settings"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(270, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "%"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(121, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "%"
        '
        'txtLaborTaxRate
        '
        Me.txtLaborTaxRate.Location = New System.Drawing.Point(158, 32)
        Me.txtLaborTaxRate.MaxLength = 100
        Me.txtLaborTaxRate.Name = "txtLaborTaxRate"
        Me.txtLaborTaxRate.Size = New System.Drawing.Size(108, 20)
        Me.txtLaborTaxRate.TabIndex = 3
        Me.txtLaborTaxRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(155, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 151
        Me.Label3.Text = "Labor Tax Rate"
        '
        'txtPartsTaxRate
        '
        Me.txtPartsTaxRate.Location = New System.Drawing.Point(9, 32)
        Me.txtPartsTaxRate.MaxLength = 100
        Me.txtPartsTaxRate.Name = "txtPartsTaxRate"
        Me.txtPartsTaxRate.Size = New System.Drawing.Size(108, 20)
        Me.txtPartsTaxRate.TabIndex = 2
        Me.txtPartsTaxRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 147
        Me.Label5.Text = "Parts Tax Rate"
        '
        'grpTaxationType
        '
        Me.grpTaxationType.BackColor = System.Drawing.Color.Transparent
        Me.grpTaxationType.Controls.Add(Me.lblMessage)
        Me.grpTaxationType.Controls.Add(Me.radMultiLineTaxation)
        Me.grpTaxationType.Controls.Add(Me.radPartsLabor)
        Me.grpTaxationType.ForeColor = System.Drawing.Color.Black
        Me.grpTaxationType.Location = New System.Drawing.Point(8, 4)
        Me.grpTaxationType.Name = "grpTaxationType"
        Me.grpTaxationType.Size = New System.Drawing.Size(313, 73)
        Me.grpTaxationType.TabIndex = 105
        Me.grpTaxationType.TabStop = False
        Me.grpTaxationType.Text = "Taxation Type"
        '
        'lblMessage
        '
        Me.lblMessage.ForeColor = System.Drawing.Color.Black
        Me.lblMessage.Location = New System.Drawing.Point(7, 43)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(300, 27)
        Me.lblMessage.TabIndex = 2
        Me.lblMessage.Text = "Label1"
        '
        'radMultiLineTaxation
        '
        Me.radMultiLineTaxation.AutoSize = True
        Me.radMultiLineTaxation.ForeColor = System.Drawing.Color.Black
        Me.radMultiLineTaxation.Location = New System.Drawing.Point(122, 19)
        Me.radMultiLineTaxation.Name = "radMultiLineTaxation"
        Me.radMultiLineTaxation.Size = New System.Drawing.Size(114, 17)
        Me.radMultiLineTaxation.TabIndex = 1
        Me.radMultiLineTaxation.TabStop = True
        Me.radMultiLineTaxation.Text = "Multi Line Taxation"
        Me.radMultiLineTaxation.UseVisualStyleBackColor = True
        '
        'radPartsLabor
        '
        Me.radPartsLabor.AutoSize = True
        Me.radPartsLabor.Checked = True
        Me.radPartsLabor.ForeColor = System.Drawing.Color.Black
        Me.radPartsLabor.Location = New System.Drawing.Point(6, 19)
        Me.radPartsLabor.Name = "radPartsLabor"
        Me.radPartsLabor.Size = New System.Drawing.Size(81, 17)
        Me.radPartsLabor.TabIndex = 0
        Me.radPartsLabor.TabStop = True
        Me.radPartsLabor.Text = "Parts/Labor"
        Me.radPartsLabor.UseVisualStyleBackColor = True
        '
        'grpMultiLine
        '
        Me.grpMultiLine.BackColor = System.Drawing.Color.Transparent
        Me.grpMultiLine.Controls.Add(Me.GroupBox2)
        Me.grpMultiLine.Controls.Add(Me.lblTax2Rate)
        Me.grpMultiLine.Controls.Add(Me.lblTax1Rate)
        Me.grpMultiLine.Controls.Add(Me.txtTax2Rate)
        Me.grpMultiLine.Controls.Add(Me.lblTax2Rate2)
        Me.grpMultiLine.Controls.Add(Me.txtTax2Name)
        Me.grpMultiLine.Controls.Add(Me.lblTax2Name)
        Me.grpMultiLine.Controls.Add(Me.txtTax1Rate)
        Me.grpMultiLine.Controls.Add(Me.lblTax1Rate2)
        Me.grpMultiLine.Controls.Add(Me.rad2LevelsTaxation)
        Me.grpMultiLine.Controls.Add(Me.rad1LevelTaxation)
        Me.grpMultiLine.Controls.Add(Me.txtTax1Name)
        Me.grpMultiLine.Controls.Add(Me.lblTax1Name)
        Me.grpMultiLine.ForeColor = System.Drawing.Color.Black
        Me.grpMultiLine.Location = New System.Drawing.Point(8, 153)
        Me.grpMultiLine.Name = "grpMultiLine"
        Me.grpMultiLine.Size = New System.Drawing.Size(313, 199)
        Me.grpMultiLine.TabIndex = 104
        Me.grpMultiLine.TabStop = False
        Me.grpMultiLine.Text = "Multi Line Taxation Settings"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radApplyOnFirstTax)
        Me.GroupBox2.Controls.Add(Me.radApplyOnItems)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 135)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(282, 55)
        Me.GroupBox2.TabIndex = 95
        Me.GroupBox2.TabStop = False
        '
        'radApplyOnFirstTax
        '
        Me.radApplyOnFirstTax.AutoSize = True
        Me.radApplyOnFirstTax.ForeColor = System.Drawing.Color.Black
        Me.radApplyOnFirstTax.Location = New System.Drawing.Point(7, 35)
        Me.radApplyOnFirstTax.Name = "radApplyOnFirstTax"
        Me.radApplyOnFirstTax.Size = New System.Drawing.Size(250, 17)
        Me.radApplyOnFirstTax.TabIndex = 11
        Me.radApplyOnFirstTax.Text = "Apply second tax on price of item(s) plus first tax"
        Me.radApplyOnFirstTax.UseVisualStyleBackColor = True
        '
        'radApplyOnItems
        '
        Me.radApplyOnItems.AutoSize = True
        Me.radApplyOnItems.Checked = True
        Me.radApplyOnItems.ForeColor = System.Drawing.Color.Black
        Me.radApplyOnItems.Location = New System.Drawing.Point(7, 12)
        Me.radApplyOnItems.Name = "radApplyOnItems"
        Me.radApplyOnItems.Size = New System.Drawing.Size(192, 17)
        Me.radApplyOnItems.TabIndex = 10
        Me.radApplyOnItems.TabStop = True
        Me.radApplyOnItems.Text = "Apply second tax on price of item(s)"
        Me.radApplyOnItems.UseVisualStyleBackColor = True
        '
        'lblTax2Rate
        '
        Me.lblTax2Rate.AutoSize = True
        Me.lblTax2Rate.ForeColor = System.Drawing.Color.White
        Me.lblTax2Rate.Location = New System.Drawing.Point(292, 116)
        Me.lblTax2Rate.Name = "lblTax2Rate"
        Me.lblTax2Rate.Size = New System.Drawing.Size(15, 13)
        Me.lblTax2Rate.TabIndex = 155
        Me.lblTax2Rate.Text = "%"
        '
        'lblTax1Rate
        '
        Me.lblTax1Rate.AutoSize = True
        Me.lblTax1Rate.ForeColor = System.Drawing.Color.White
        Me.lblTax1Rate.Location = New System.Drawing.Point(292, 74)
        Me.lblTax1Rate.Name = "lblTax1Rate"
        Me.lblTax1Rate.Size = New System.Drawing.Size(15, 13)
        Me.lblTax1Rate.TabIndex = 154
        Me.lblTax1Rate.Text = "%"
        '
        'txtTax2Rate
        '
        Me.txtTax2Rate.Location = New System.Drawing.Point(180, 109)
        Me.txtTax2Rate.MaxLength = 100
        Me.txtTax2Rate.Name = "txtTax2Rate"
        Me.txtTax2Rate.Size = New System.Drawing.Size(108, 20)
        Me.txtTax2Rate.TabIndex = 9
        Me.txtTax2Rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTax2Rate2
        '
        Me.lblTax2Rate2.AutoSize = True
        Me.lblTax2Rate2.ForeColor = System.Drawing.Color.Black
        Me.lblTax2Rate2.Location = New System.Drawing.Point(177, 93)
        Me.lblTax2Rate2.Name = "lblTax2Rate2"
        Me.lblTax2Rate2.Size = New System.Drawing.Size(60, 13)
        Me.lblTax2Rate2.TabIndex = 151
        Me.lblTax2Rate2.Text = "Tax 2 Rate"
        '
        'txtTax2Name
        '
        Me.txtTax2Name.Location = New System.Drawing.Point(6, 109)
        Me.txtTax2Name.MaxLength = 100
        Me.txtTax2Name.Name = "txtTax2Name"
        Me.txtTax2Name.Size = New System.Drawing.Size(145, 20)
        Me.txtTax2Name.TabIndex = 8
        '
        'lblTax2Name
        '
        Me.lblTax2Name.AutoSize = True
        Me.lblTax2Name.ForeColor = System.Drawing.Color.Black
        Me.lblTax2Name.Location = New System.Drawing.Point(3, 93)
        Me.lblTax2Name.Name = "lblTax2Name"
        Me.lblTax2Name.Size = New System.Drawing.Size(65, 13)
        Me.lblTax2Name.TabIndex = 149
        Me.lblTax2Name.Text = "Tax 2 Name"
        '
        'txtTax1Rate
        '
        Me.txtTax1Rate.Location = New System.Drawing.Point(180, 67)
        Me.txtTax1Rate.MaxLength = 100
        Me.txtTax1Rate.Name = "txtTax1Rate"
        Me.txtTax1Rate.Size = New System.Drawing.Size(108, 20)
        Me.txtTax1Rate.TabIndex = 7
        Me.txtTax1Rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTax1Rate2
        '
        Me.lblTax1Rate2.AutoSize = True
        Me.lblTax1Rate2.ForeColor = System.Drawing.Color.Black
        Me.lblTax1Rate2.Location = New System.Drawing.Point(177, 51)
        Me.lblTax1Rate2.Name = "lblTax1Rate2"
        Me.lblTax1Rate2.Size = New System.Drawing.Size(60, 13)
        Me.lblTax1Rate2.TabIndex = 147
        Me.lblTax1Rate2.Text = "Tax 1 Rate"
        '
        'rad2LevelsTaxation
        '
        Me.rad2LevelsTaxation.AutoSize = True
        Me.rad2LevelsTaxation.ForeColor = System.Drawing.Color.Black
        Me.rad2LevelsTaxation.Location = New System.Drawing.Point(122, 19)
        Me.rad2LevelsTaxation.Name = "rad2LevelsTaxation"
        Me.rad2LevelsTaxation.Size = New System.Drawing.Size(109, 17)
        Me.rad2LevelsTaxation.TabIndex = 5
        Me.rad2LevelsTaxation.TabStop = True
        Me.rad2LevelsTaxation.Text = "2 Levels Taxation"
        Me.rad2LevelsTaxation.UseVisualStyleBackColor = True
        '
        'rad1LevelTaxation
        '
        Me.rad1LevelTaxation.AutoSize = True
        Me.rad1LevelTaxation.Checked = True
        Me.rad1LevelTaxation.ForeColor = System.Drawing.Color.Black
        Me.rad1LevelTaxation.Location = New System.Drawing.Point(6, 19)
        Me.rad1LevelTaxation.Name = "rad1LevelTaxation"
        Me.rad1LevelTaxation.Size = New System.Drawing.Size(104, 17)
        Me.rad1LevelTaxation.TabIndex = 4
        Me.rad1LevelTaxation.TabStop = True
        Me.rad1LevelTaxation.Text = "1 Level Taxation"
        Me.rad1LevelTaxation.UseVisualStyleBackColor = True
        '
        'txtTax1Name
        '
        Me.txtTax1Name.Location = New System.Drawing.Point(6, 67)
        Me.txtTax1Name.MaxLength = 100
        Me.txtTax1Name.Name = "txtTax1Name"
        Me.txtTax1Name.Size = New System.Drawing.Size(145, 20)
        Me.txtTax1Name.TabIndex = 6
        '
        'lblTax1Name
        '
        Me.lblTax1Name.AutoSize = True
        Me.lblTax1Name.ForeColor = System.Drawing.Color.Black
        Me.lblTax1Name.Location = New System.Drawing.Point(3, 51)
        Me.lblTax1Name.Name = "lblTax1Name"
        Me.lblTax1Name.Size = New System.Drawing.Size(65, 13)
        Me.lblTax1Name.TabIndex = 96
        Me.lblTax1Name.Text = "Tax 1 Name"
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.ForeColor = System.Drawing.Color.Black
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(91, 358)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 102
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(209, 358)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 103
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmTaxationSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(328, 402)
        Me.Controls.Add(Me.grdPartsLabor)
        Me.Controls.Add(Me.grpTaxationType)
        Me.Controls.Add(Me.grpMultiLine)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmTaxationSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Taxation Settings"
        Me.grdPartsLabor.ResumeLayout(False)
        Me.grdPartsLabor.PerformLayout()
        Me.grpTaxationType.ResumeLayout(False)
        Me.grpTaxationType.PerformLayout()
        Me.grpMultiLine.ResumeLayout(False)
        Me.grpMultiLine.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPartsLabor As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLaborTaxRate As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPartsTaxRate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grpTaxationType As System.Windows.Forms.GroupBox
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents radMultiLineTaxation As System.Windows.Forms.RadioButton
    Friend WithEvents radPartsLabor As System.Windows.Forms.RadioButton
    Friend WithEvents grpMultiLine As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents radApplyOnFirstTax As System.Windows.Forms.RadioButton
    Friend WithEvents radApplyOnItems As System.Windows.Forms.RadioButton
    Friend WithEvents lblTax2Rate As System.Windows.Forms.Label
    Friend WithEvents lblTax1Rate As System.Windows.Forms.Label
    Friend WithEvents txtTax2Rate As System.Windows.Forms.TextBox
    Friend WithEvents lblTax2Rate2 As System.Windows.Forms.Label
    Friend WithEvents txtTax2Name As System.Windows.Forms.TextBox
    Friend WithEvents lblTax2Name As System.Windows.Forms.Label
    Friend WithEvents txtTax1Rate As System.Windows.Forms.TextBox
    Friend WithEvents lblTax1Rate2 As System.Windows.Forms.Label
    Friend WithEvents rad2LevelsTaxation As System.Windows.Forms.RadioButton
    Friend WithEvents rad1LevelTaxation As System.Windows.Forms.RadioButton
    Friend WithEvents txtTax1Name As System.Windows.Forms.TextBox
    Friend WithEvents lblTax1Name As System.Windows.Forms.Label
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
