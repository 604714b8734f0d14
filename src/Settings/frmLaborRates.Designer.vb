<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLaborRates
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
        Me.grpLaborRates = New System.Windows.Forms.GroupBox
        Me.txtLaborRate5PerHourAmt = New System.Windows.Forms.TextBox
        Me.lblLaborRate5PerHourAmt = New System.Windows.Forms.Label
        Me.txtLaborRate4PerHourAmt = New System.Windows.Forms.TextBox
        Me.lblLaborRate4PerHourAmt = New System.Windows.Forms.Label
        Me.txtLaborRate5Name = New System.Windows.Forms.TextBox
        Me.lblLaborRate5Name = New System.Windows.Forms.Label
        Me.txtLaborRate4Name = New System.Windows.Forms.TextBox
        Me.lblLaborRate4Name = New System.Windows.Forms.Label
        Me.txtLaborRate3PerHourAmt = New System.Windows.Forms.TextBox
        Me.lblLaborRate3PerHourAmt = New System.Windows.Forms.Label
        Me.txtLaborRate2PerHourAmt = New System.Windows.Forms.TextBox
        Me.lblLaborRate2PerHourAmt = New System.Windows.Forms.Label
        Me.txtLaborRate1PerHourAmt = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtLaborRate3Name = New System.Windows.Forms.TextBox
        Me.lblLaborRate3Name = New System.Windows.Forms.Label
        Me.txtLaborRate2Name = New System.Windows.Forms.TextBox
        Me.lblLaborRate2Name = New System.Windows.Forms.Label
        Me.txtLaborRate1Name = New System.Windows.Forms.TextBox
        Me.lblLaborRate1Name = New System.Windows.Forms.Label
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpLaborRates.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpLaborRates
        '
        Me.grpLaborRates.Controls.Add(Me.txtLaborRate5PerHourAmt)
        Me.grpLaborRates.Controls.Add(Me.lblLaborRate5PerHourAmt)
        Me.grpLaborRates.Controls.Add(Me.txtLaborRate4PerHourAmt)
        Me.grpLaborRates.Controls.Add(Me.lblLaborRate4PerHourAmt)
        Me.grpLaborRates.Controls.Add(Me.txtLaborRate5Name)
        Me.grpLaborRates.Controls.Add(Me.lblLaborRate5Name)
        Me.grpLaborRates.Controls.Add(Me.txtLaborRate4Name)
        Me.grpLaborRates.Controls.Add(Me.lblLaborRate4Name)
        Me.grpLaborRates.Controls.Add(Me.txtLaborRate3PerHourAmt)
        Me.grpLaborRates.Controls.Add(Me.lblLaborRate3PerHourAmt)
        Me.grpLaborRates.Controls.Add(Me.txtLaborRate2PerHourAmt)
        Me.grpLaborRates.Controls.Add(Me.lblLaborRate2PerHourAmt)
        Me.grpLaborRates.Controls.Add(Me.txtLaborRate1PerHourAmt)
        Me.grpLaborRates.Controls.Add(Me.Label37)
        Me.grpLaborRates.Controls.Add(Me.txtLaborRate3Name)
        Me.grpLaborRates.Controls.Add(Me.lblLaborRate3Name)
        Me.grpLaborRates.Controls.Add(Me.txtLaborRate2Name)
        Me.grpLaborRates.Controls.Add(Me.lblLaborRate2Name)
        Me.grpLaborRates.Controls.Add(Me.txtLaborRate1Name)
        Me.grpLaborRates.Controls.Add(Me.lblLaborRate1Name)
        Me.grpLaborRates.Location = New System.Drawing.Point(12, 12)
        Me.grpLaborRates.Name = "grpLaborRates"
        Me.grpLaborRates.Size = New System.Drawing.Size(247, 247)
        Me.grpLaborRates.TabIndex = 25
        Me.grpLaborRates.TabStop = False
        '
        'txtLaborRate5PerHourAmt
        '
        Me.txtLaborRate5PerHourAmt.Location = New System.Drawing.Point(148, 216)
        Me.txtLaborRate5PerHourAmt.Name = "txtLaborRate5PerHourAmt"
        Me.txtLaborRate5PerHourAmt.Size = New System.Drawing.Size(85, 20)
        Me.txtLaborRate5PerHourAmt.TabIndex = 44
        Me.txtLaborRate5PerHourAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLaborRate5PerHourAmt
        '
        Me.lblLaborRate5PerHourAmt.AutoSize = True
        Me.lblLaborRate5PerHourAmt.Location = New System.Drawing.Point(145, 200)
        Me.lblLaborRate5PerHourAmt.Name = "lblLaborRate5PerHourAmt"
        Me.lblLaborRate5PerHourAmt.Size = New System.Drawing.Size(88, 13)
        Me.lblLaborRate5PerHourAmt.TabIndex = 156
        Me.lblLaborRate5PerHourAmt.Text = "Per Hour Amount"
        '
        'txtLaborRate4PerHourAmt
        '
        Me.txtLaborRate4PerHourAmt.Location = New System.Drawing.Point(148, 168)
        Me.txtLaborRate4PerHourAmt.Name = "txtLaborRate4PerHourAmt"
        Me.txtLaborRate4PerHourAmt.Size = New System.Drawing.Size(85, 20)
        Me.txtLaborRate4PerHourAmt.TabIndex = 42
        Me.txtLaborRate4PerHourAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLaborRate4PerHourAmt
        '
        Me.lblLaborRate4PerHourAmt.AutoSize = True
        Me.lblLaborRate4PerHourAmt.Location = New System.Drawing.Point(145, 152)
        Me.lblLaborRate4PerHourAmt.Name = "lblLaborRate4PerHourAmt"
        Me.lblLaborRate4PerHourAmt.Size = New System.Drawing.Size(88, 13)
        Me.lblLaborRate4PerHourAmt.TabIndex = 154
        Me.lblLaborRate4PerHourAmt.Text = "Per Hour Amount"
        '
        'txtLaborRate5Name
        '
        Me.txtLaborRate5Name.Location = New System.Drawing.Point(6, 216)
        Me.txtLaborRate5Name.Name = "txtLaborRate5Name"
        Me.txtLaborRate5Name.Size = New System.Drawing.Size(111, 20)
        Me.txtLaborRate5Name.TabIndex = 43
        '
        'lblLaborRate5Name
        '
        Me.lblLaborRate5Name.AutoSize = True
        Me.lblLaborRate5Name.Location = New System.Drawing.Point(3, 200)
        Me.lblLaborRate5Name.Name = "lblLaborRate5Name"
        Me.lblLaborRate5Name.Size = New System.Drawing.Size(100, 13)
        Me.lblLaborRate5Name.TabIndex = 152
        Me.lblLaborRate5Name.Text = "Labor Rate 5 Name"
        '
        'txtLaborRate4Name
        '
        Me.txtLaborRate4Name.Location = New System.Drawing.Point(6, 168)
        Me.txtLaborRate4Name.Name = "txtLaborRate4Name"
        Me.txtLaborRate4Name.Size = New System.Drawing.Size(111, 20)
        Me.txtLaborRate4Name.TabIndex = 41
        '
        'lblLaborRate4Name
        '
        Me.lblLaborRate4Name.AutoSize = True
        Me.lblLaborRate4Name.Location = New System.Drawing.Point(3, 152)
        Me.lblLaborRate4Name.Name = "lblLaborRate4Name"
        Me.lblLaborRate4Name.Size = New System.Drawing.Size(100, 13)
        Me.lblLaborRate4Name.TabIndex = 150
        Me.lblLaborRate4Name.Text = "Labor Rate 4 Name"
        '
        'txtLaborRate3PerHourAmt
        '
        Me.txtLaborRate3PerHourAmt.Location = New System.Drawing.Point(148, 123)
        Me.txtLaborRate3PerHourAmt.Name = "txtLaborRate3PerHourAmt"
        Me.txtLaborRate3PerHourAmt.Size = New System.Drawing.Size(85, 20)
        Me.txtLaborRate3PerHourAmt.TabIndex = 40
        Me.txtLaborRate3PerHourAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLaborRate3PerHourAmt
        '
        Me.lblLaborRate3PerHourAmt.AutoSize = True
        Me.lblLaborRate3PerHourAmt.Location = New System.Drawing.Point(145, 107)
        Me.lblLaborRate3PerHourAmt.Name = "lblLaborRate3PerHourAmt"
        Me.lblLaborRate3PerHourAmt.Size = New System.Drawing.Size(88, 13)
        Me.lblLaborRate3PerHourAmt.TabIndex = 148
        Me.lblLaborRate3PerHourAmt.Text = "Per Hour Amount"
        '
        'txtLaborRate2PerHourAmt
        '
        Me.txtLaborRate2PerHourAmt.Location = New System.Drawing.Point(148, 75)
        Me.txtLaborRate2PerHourAmt.Name = "txtLaborRate2PerHourAmt"
        Me.txtLaborRate2PerHourAmt.Size = New System.Drawing.Size(85, 20)
        Me.txtLaborRate2PerHourAmt.TabIndex = 38
        Me.txtLaborRate2PerHourAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLaborRate2PerHourAmt
        '
        Me.lblLaborRate2PerHourAmt.AutoSize = True
        Me.lblLaborRate2PerHourAmt.Location = New System.Drawing.Point(145, 59)
        Me.lblLaborRate2PerHourAmt.Name = "lblLaborRate2PerHourAmt"
        Me.lblLaborRate2PerHourAmt.Size = New System.Drawing.Size(88, 13)
        Me.lblLaborRate2PerHourAmt.TabIndex = 146
        Me.lblLaborRate2PerHourAmt.Text = "Per Hour Amount"
        '
        'txtLaborRate1PerHourAmt
        '
        Me.txtLaborRate1PerHourAmt.Location = New System.Drawing.Point(148, 30)
        Me.txtLaborRate1PerHourAmt.Name = "txtLaborRate1PerHourAmt"
        Me.txtLaborRate1PerHourAmt.Size = New System.Drawing.Size(85, 20)
        Me.txtLaborRate1PerHourAmt.TabIndex = 36
        Me.txtLaborRate1PerHourAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(145, 14)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(88, 13)
        Me.Label37.TabIndex = 144
        Me.Label37.Text = "Per Hour Amount"
        '
        'txtLaborRate3Name
        '
        Me.txtLaborRate3Name.Location = New System.Drawing.Point(6, 123)
        Me.txtLaborRate3Name.Name = "txtLaborRate3Name"
        Me.txtLaborRate3Name.Size = New System.Drawing.Size(111, 20)
        Me.txtLaborRate3Name.TabIndex = 39
        '
        'lblLaborRate3Name
        '
        Me.lblLaborRate3Name.AutoSize = True
        Me.lblLaborRate3Name.Location = New System.Drawing.Point(3, 107)
        Me.lblLaborRate3Name.Name = "lblLaborRate3Name"
        Me.lblLaborRate3Name.Size = New System.Drawing.Size(100, 13)
        Me.lblLaborRate3Name.TabIndex = 118
        Me.lblLaborRate3Name.Text = "Labor Rate 3 Name"
        '
        'txtLaborRate2Name
        '
        Me.txtLaborRate2Name.Location = New System.Drawing.Point(6, 75)
        Me.txtLaborRate2Name.Name = "txtLaborRate2Name"
        Me.txtLaborRate2Name.Size = New System.Drawing.Size(111, 20)
        Me.txtLaborRate2Name.TabIndex = 37
        '
        'lblLaborRate2Name
        '
        Me.lblLaborRate2Name.AutoSize = True
        Me.lblLaborRate2Name.Location = New System.Drawing.Point(3, 59)
        Me.lblLaborRate2Name.Name = "lblLaborRate2Name"
        Me.lblLaborRate2Name.Size = New System.Drawing.Size(100, 13)
        Me.lblLaborRate2Name.TabIndex = 98
        Me.lblLaborRate2Name.Text = "Labor Rate 2 Name"
        '
        'txtLaborRate1Name
        '
        Me.txtLaborRate1Name.Location = New System.Drawing.Point(6, 30)
        Me.txtLaborRate1Name.Name = "txtLaborRate1Name"
        Me.txtLaborRate1Name.Size = New System.Drawing.Size(111, 20)
        Me.txtLaborRate1Name.TabIndex = 35
        '
        'lblLaborRate1Name
        '
        Me.lblLaborRate1Name.AutoSize = True
        Me.lblLaborRate1Name.Location = New System.Drawing.Point(3, 14)
        Me.lblLaborRate1Name.Name = "lblLaborRate1Name"
        Me.lblLaborRate1Name.Size = New System.Drawing.Size(100, 13)
        Me.lblLaborRate1Name.TabIndex = 96
        Me.lblLaborRate1Name.Text = "Labor Rate 1 Name"
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(29, 265)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 99
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(147, 265)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 100
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmLaborRates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 315)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpLaborRates)
        Me.Name = "frmLaborRates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Labor Rates"
        Me.grpLaborRates.ResumeLayout(False)
        Me.grpLaborRates.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpLaborRates As System.Windows.Forms.GroupBox
    Friend WithEvents txtLaborRate5PerHourAmt As System.Windows.Forms.TextBox
    Friend WithEvents lblLaborRate5PerHourAmt As System.Windows.Forms.Label
    Friend WithEvents txtLaborRate4PerHourAmt As System.Windows.Forms.TextBox
    Friend WithEvents lblLaborRate4PerHourAmt As System.Windows.Forms.Label
    Friend WithEvents txtLaborRate5Name As System.Windows.Forms.TextBox
    Friend WithEvents lblLaborRate5Name As System.Windows.Forms.Label
    Friend WithEvents txtLaborRate4Name As System.Windows.Forms.TextBox
    Friend WithEvents lblLaborRate4Name As System.Windows.Forms.Label
    Friend WithEvents txtLaborRate3PerHourAmt As System.Windows.Forms.TextBox
    Friend WithEvents lblLaborRate3PerHourAmt As System.Windows.Forms.Label
    Friend WithEvents txtLaborRate2PerHourAmt As System.Windows.Forms.TextBox
    Friend WithEvents lblLaborRate2PerHourAmt As System.Windows.Forms.Label
    Friend WithEvents txtLaborRate1PerHourAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtLaborRate3Name As System.Windows.Forms.TextBox
    Friend WithEvents lblLaborRate3Name As System.Windows.Forms.Label
    Friend WithEvents txtLaborRate2Name As System.Windows.Forms.TextBox
    Friend WithEvents lblLaborRate2Name As System.Windows.Forms.Label
    Friend WithEvents txtLaborRate1Name As System.Windows.Forms.TextBox
    Friend WithEvents lblLaborRate1Name As System.Windows.Forms.Label
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
