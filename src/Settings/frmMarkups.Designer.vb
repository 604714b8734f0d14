<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarkups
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
        Me.grpMarkups = New System.Windows.Forms.GroupBox
        Me.txtAutoMarkupNonInventoriedPartsMarkupPercentage = New System.Windows.Forms.TextBox
        Me.lblMarkupPercentage = New System.Windows.Forms.Label
        Me.chkAutoMarkupNonInventoriedParts = New System.Windows.Forms.CheckBox
        Me.grpmarkupType = New System.Windows.Forms.GroupBox
        Me.radMarkupTypeActualPrice = New System.Windows.Forms.RadioButton
        Me.radMarkupTypePercentage = New System.Windows.Forms.RadioButton
        Me.txtMarkup5Name = New System.Windows.Forms.TextBox
        Me.lblMarkup5Name = New System.Windows.Forms.Label
        Me.txtMarkup4Name = New System.Windows.Forms.TextBox
        Me.lblMarkup4Name = New System.Windows.Forms.Label
        Me.txtMarkup3Name = New System.Windows.Forms.TextBox
        Me.lblMarkup3Name = New System.Windows.Forms.Label
        Me.txtMarkup2Name = New System.Windows.Forms.TextBox
        Me.lblMarkup2Name = New System.Windows.Forms.Label
        Me.txtMarkup1Name = New System.Windows.Forms.TextBox
        Me.lblMarkup1Name = New System.Windows.Forms.Label
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpMarkups.SuspendLayout()
        Me.grpmarkupType.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMarkups
        '
        Me.grpMarkups.Controls.Add(Me.txtAutoMarkupNonInventoriedPartsMarkupPercentage)
        Me.grpMarkups.Controls.Add(Me.lblMarkupPercentage)
        Me.grpMarkups.Controls.Add(Me.chkAutoMarkupNonInventoriedParts)
        Me.grpMarkups.Controls.Add(Me.grpmarkupType)
        Me.grpMarkups.Controls.Add(Me.txtMarkup5Name)
        Me.grpMarkups.Controls.Add(Me.lblMarkup5Name)
        Me.grpMarkups.Controls.Add(Me.txtMarkup4Name)
        Me.grpMarkups.Controls.Add(Me.lblMarkup4Name)
        Me.grpMarkups.Controls.Add(Me.txtMarkup3Name)
        Me.grpMarkups.Controls.Add(Me.lblMarkup3Name)
        Me.grpMarkups.Controls.Add(Me.txtMarkup2Name)
        Me.grpMarkups.Controls.Add(Me.lblMarkup2Name)
        Me.grpMarkups.Controls.Add(Me.txtMarkup1Name)
        Me.grpMarkups.Controls.Add(Me.lblMarkup1Name)
        Me.grpMarkups.Location = New System.Drawing.Point(12, 12)
        Me.grpMarkups.Name = "grpMarkups"
        Me.grpMarkups.Size = New System.Drawing.Size(298, 313)
        Me.grpMarkups.TabIndex = 24
        Me.grpMarkups.TabStop = False
        '
        'txtAutoMarkupNonInventoriedPartsMarkupPercentage
        '
        Me.txtAutoMarkupNonInventoriedPartsMarkupPercentage.Location = New System.Drawing.Point(6, 287)
        Me.txtAutoMarkupNonInventoriedPartsMarkupPercentage.Name = "txtAutoMarkupNonInventoriedPartsMarkupPercentage"
        Me.txtAutoMarkupNonInventoriedPartsMarkupPercentage.Size = New System.Drawing.Size(85, 20)
        Me.txtAutoMarkupNonInventoriedPartsMarkupPercentage.TabIndex = 34
        Me.txtAutoMarkupNonInventoriedPartsMarkupPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMarkupPercentage
        '
        Me.lblMarkupPercentage.AutoSize = True
        Me.lblMarkupPercentage.Location = New System.Drawing.Point(3, 271)
        Me.lblMarkupPercentage.Name = "lblMarkupPercentage"
        Me.lblMarkupPercentage.Size = New System.Drawing.Size(101, 13)
        Me.lblMarkupPercentage.TabIndex = 158
        Me.lblMarkupPercentage.Text = "Markup Percentage"
        '
        'chkAutoMarkupNonInventoriedParts
        '
        Me.chkAutoMarkupNonInventoriedParts.AutoSize = True
        Me.chkAutoMarkupNonInventoriedParts.Location = New System.Drawing.Point(6, 244)
        Me.chkAutoMarkupNonInventoriedParts.Name = "chkAutoMarkupNonInventoriedParts"
        Me.chkAutoMarkupNonInventoriedParts.Size = New System.Drawing.Size(190, 17)
        Me.chkAutoMarkupNonInventoriedParts.TabIndex = 33
        Me.chkAutoMarkupNonInventoriedParts.Text = "Auto Markup NonInventoried Parts"
        Me.chkAutoMarkupNonInventoriedParts.UseVisualStyleBackColor = True
        '
        'grpmarkupType
        '
        Me.grpmarkupType.Controls.Add(Me.radMarkupTypeActualPrice)
        Me.grpmarkupType.Controls.Add(Me.radMarkupTypePercentage)
        Me.grpmarkupType.Location = New System.Drawing.Point(135, 152)
        Me.grpmarkupType.Name = "grpmarkupType"
        Me.grpmarkupType.Size = New System.Drawing.Size(157, 86)
        Me.grpmarkupType.TabIndex = 155
        Me.grpmarkupType.TabStop = False
        Me.grpmarkupType.Text = "Markup  Type"
        '
        'radMarkupTypeActualPrice
        '
        Me.radMarkupTypeActualPrice.AutoSize = True
        Me.radMarkupTypeActualPrice.Location = New System.Drawing.Point(7, 55)
        Me.radMarkupTypeActualPrice.Name = "radMarkupTypeActualPrice"
        Me.radMarkupTypeActualPrice.Size = New System.Drawing.Size(82, 17)
        Me.radMarkupTypeActualPrice.TabIndex = 154
        Me.radMarkupTypeActualPrice.Text = "Actual Price"
        Me.radMarkupTypeActualPrice.UseVisualStyleBackColor = True
        '
        'radMarkupTypePercentage
        '
        Me.radMarkupTypePercentage.AutoSize = True
        Me.radMarkupTypePercentage.Checked = True
        Me.radMarkupTypePercentage.Location = New System.Drawing.Point(7, 22)
        Me.radMarkupTypePercentage.Name = "radMarkupTypePercentage"
        Me.radMarkupTypePercentage.Size = New System.Drawing.Size(80, 17)
        Me.radMarkupTypePercentage.TabIndex = 153
        Me.radMarkupTypePercentage.TabStop = True
        Me.radMarkupTypePercentage.Text = "Percentage"
        Me.radMarkupTypePercentage.UseVisualStyleBackColor = True
        '
        'txtMarkup5Name
        '
        Me.txtMarkup5Name.Location = New System.Drawing.Point(6, 210)
        Me.txtMarkup5Name.Name = "txtMarkup5Name"
        Me.txtMarkup5Name.Size = New System.Drawing.Size(111, 20)
        Me.txtMarkup5Name.TabIndex = 32
        '
        'lblMarkup5Name
        '
        Me.lblMarkup5Name.AutoSize = True
        Me.lblMarkup5Name.Location = New System.Drawing.Point(3, 194)
        Me.lblMarkup5Name.Name = "lblMarkup5Name"
        Me.lblMarkup5Name.Size = New System.Drawing.Size(86, 13)
        Me.lblMarkup5Name.TabIndex = 122
        Me.lblMarkup5Name.Text = "Markup  5 Name"
        '
        'txtMarkup4Name
        '
        Me.txtMarkup4Name.Location = New System.Drawing.Point(6, 168)
        Me.txtMarkup4Name.Name = "txtMarkup4Name"
        Me.txtMarkup4Name.Size = New System.Drawing.Size(111, 20)
        Me.txtMarkup4Name.TabIndex = 30
        '
        'lblMarkup4Name
        '
        Me.lblMarkup4Name.AutoSize = True
        Me.lblMarkup4Name.Location = New System.Drawing.Point(3, 152)
        Me.lblMarkup4Name.Name = "lblMarkup4Name"
        Me.lblMarkup4Name.Size = New System.Drawing.Size(83, 13)
        Me.lblMarkup4Name.TabIndex = 120
        Me.lblMarkup4Name.Text = "Markup 4 Name"
        '
        'txtMarkup3Name
        '
        Me.txtMarkup3Name.Location = New System.Drawing.Point(6, 123)
        Me.txtMarkup3Name.Name = "txtMarkup3Name"
        Me.txtMarkup3Name.Size = New System.Drawing.Size(111, 20)
        Me.txtMarkup3Name.TabIndex = 28
        '
        'lblMarkup3Name
        '
        Me.lblMarkup3Name.AutoSize = True
        Me.lblMarkup3Name.Location = New System.Drawing.Point(3, 107)
        Me.lblMarkup3Name.Name = "lblMarkup3Name"
        Me.lblMarkup3Name.Size = New System.Drawing.Size(83, 13)
        Me.lblMarkup3Name.TabIndex = 118
        Me.lblMarkup3Name.Text = "Markup 3 Name"
        '
        'txtMarkup2Name
        '
        Me.txtMarkup2Name.Location = New System.Drawing.Point(6, 75)
        Me.txtMarkup2Name.Name = "txtMarkup2Name"
        Me.txtMarkup2Name.Size = New System.Drawing.Size(111, 20)
        Me.txtMarkup2Name.TabIndex = 26
        '
        'lblMarkup2Name
        '
        Me.lblMarkup2Name.AutoSize = True
        Me.lblMarkup2Name.Location = New System.Drawing.Point(3, 59)
        Me.lblMarkup2Name.Name = "lblMarkup2Name"
        Me.lblMarkup2Name.Size = New System.Drawing.Size(83, 13)
        Me.lblMarkup2Name.TabIndex = 98
        Me.lblMarkup2Name.Text = "Markup 2 Name"
        '
        'txtMarkup1Name
        '
        Me.txtMarkup1Name.Location = New System.Drawing.Point(6, 30)
        Me.txtMarkup1Name.Name = "txtMarkup1Name"
        Me.txtMarkup1Name.Size = New System.Drawing.Size(111, 20)
        Me.txtMarkup1Name.TabIndex = 24
        '
        'lblMarkup1Name
        '
        Me.lblMarkup1Name.AutoSize = True
        Me.lblMarkup1Name.Location = New System.Drawing.Point(3, 14)
        Me.lblMarkup1Name.Name = "lblMarkup1Name"
        Me.lblMarkup1Name.Size = New System.Drawing.Size(83, 13)
        Me.lblMarkup1Name.TabIndex = 96
        Me.lblMarkup1Name.Text = "Markup 1 Name"
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(80, 331)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 101
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(198, 331)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 102
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMarkups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 380)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpMarkups)
        Me.Name = "frmMarkups"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Markups"
        Me.grpMarkups.ResumeLayout(False)
        Me.grpMarkups.PerformLayout()
        Me.grpmarkupType.ResumeLayout(False)
        Me.grpmarkupType.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpMarkups As System.Windows.Forms.GroupBox
    Friend WithEvents txtAutoMarkupNonInventoriedPartsMarkupPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblMarkupPercentage As System.Windows.Forms.Label
    Friend WithEvents chkAutoMarkupNonInventoriedParts As System.Windows.Forms.CheckBox
    Friend WithEvents grpmarkupType As System.Windows.Forms.GroupBox
    Friend WithEvents radMarkupTypeActualPrice As System.Windows.Forms.RadioButton
    Friend WithEvents radMarkupTypePercentage As System.Windows.Forms.RadioButton
    Friend WithEvents txtMarkup5Name As System.Windows.Forms.TextBox
    Friend WithEvents lblMarkup5Name As System.Windows.Forms.Label
    Friend WithEvents txtMarkup4Name As System.Windows.Forms.TextBox
    Friend WithEvents lblMarkup4Name As System.Windows.Forms.Label
    Friend WithEvents txtMarkup3Name As System.Windows.Forms.TextBox
    Friend WithEvents lblMarkup3Name As System.Windows.Forms.Label
    Friend WithEvents txtMarkup2Name As System.Windows.Forms.TextBox
    Friend WithEvents lblMarkup2Name As System.Windows.Forms.Label
    Friend WithEvents txtMarkup1Name As System.Windows.Forms.TextBox
    Friend WithEvents lblMarkup1Name As System.Windows.Forms.Label
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
