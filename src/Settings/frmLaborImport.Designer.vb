<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLaborImport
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
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.grpImportedLaborTaxation = New System.Windows.Forms.GroupBox
        Me.chkTax1 = New System.Windows.Forms.CheckBox
        Me.chkTax2 = New System.Windows.Forms.CheckBox
        Me.lblLaborChoice = New System.Windows.Forms.Label
        Me.cmbLaborChoice = New System.Windows.Forms.ComboBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.grpImportedLaborTaxation.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = Global.Settings.My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(99, 126)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 40
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grpImportedLaborTaxation)
        Me.GroupBox1.Controls.Add(Me.lblLaborChoice)
        Me.GroupBox1.Controls.Add(Me.cmbLaborChoice)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(314, 109)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        '
        'grpImportedLaborTaxation
        '
        Me.grpImportedLaborTaxation.Controls.Add(Me.chkTax1)
        Me.grpImportedLaborTaxation.Controls.Add(Me.chkTax2)
        Me.grpImportedLaborTaxation.Location = New System.Drawing.Point(6, 21)
        Me.grpImportedLaborTaxation.Name = "grpImportedLaborTaxation"
        Me.grpImportedLaborTaxation.Size = New System.Drawing.Size(157, 74)
        Me.grpImportedLaborTaxation.TabIndex = 4
        Me.grpImportedLaborTaxation.TabStop = False
        Me.grpImportedLaborTaxation.Text = "Imported Labor Taxation"
        '
        'chkTax1
        '
        Me.chkTax1.AutoSize = True
        Me.chkTax1.Location = New System.Drawing.Point(9, 19)
        Me.chkTax1.Name = "chkTax1"
        Me.chkTax1.Size = New System.Drawing.Size(50, 17)
        Me.chkTax1.TabIndex = 2
        Me.chkTax1.Text = "Tax1"
        Me.chkTax1.UseVisualStyleBackColor = True
        '
        'chkTax2
        '
        Me.chkTax2.AutoSize = True
        Me.chkTax2.Location = New System.Drawing.Point(9, 42)
        Me.chkTax2.Name = "chkTax2"
        Me.chkTax2.Size = New System.Drawing.Size(50, 17)
        Me.chkTax2.TabIndex = 3
        Me.chkTax2.Text = "Tax2"
        Me.chkTax2.UseVisualStyleBackColor = True
        '
        'lblLaborChoice
        '
        Me.lblLaborChoice.AutoSize = True
        Me.lblLaborChoice.Location = New System.Drawing.Point(180, 21)
        Me.lblLaborChoice.Name = "lblLaborChoice"
        Me.lblLaborChoice.Size = New System.Drawing.Size(70, 13)
        Me.lblLaborChoice.TabIndex = 1
        Me.lblLaborChoice.Text = "Labor Choice"
        '
        'cmbLaborChoice
        '
        Me.cmbLaborChoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLaborChoice.FormattingEnabled = True
        Me.cmbLaborChoice.Location = New System.Drawing.Point(183, 37)
        Me.cmbLaborChoice.Name = "cmbLaborChoice"
        Me.cmbLaborChoice.Size = New System.Drawing.Size(121, 21)
        Me.cmbLaborChoice.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Image = Global.Settings.My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(216, 126)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 41
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmLaborImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 179)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmLaborImport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Labor Import Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpImportedLaborTaxation.ResumeLayout(False)
        Me.grpImportedLaborTaxation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpImportedLaborTaxation As System.Windows.Forms.GroupBox
    Friend WithEvents chkTax1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTax2 As System.Windows.Forms.CheckBox
    Friend WithEvents lblLaborChoice As System.Windows.Forms.Label
    Friend WithEvents cmbLaborChoice As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
