<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImport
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
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radLabor = New System.Windows.Forms.RadioButton
        Me.radParts = New System.Windows.Forms.RadioButton
        Me.lblInfo = New System.Windows.Forms.Label
        Me.lblImportCount = New System.Windows.Forms.Label
        Me.btnImport = New System.Windows.Forms.Button
        Me.btnGetCSVFile = New System.Windows.Forms.Button
        Me.radCustomers = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Image = Global.Tools.My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(321, 201)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 160
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radLabor)
        Me.GroupBox1.Controls.Add(Me.radParts)
        Me.GroupBox1.Controls.Add(Me.lblInfo)
        Me.GroupBox1.Controls.Add(Me.lblImportCount)
        Me.GroupBox1.Controls.Add(Me.btnImport)
        Me.GroupBox1.Controls.Add(Me.btnGetCSVFile)
        Me.GroupBox1.Controls.Add(Me.radCustomers)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(431, 184)
        Me.GroupBox1.TabIndex = 159
        Me.GroupBox1.TabStop = False
        '
        'radLabor
        '
        Me.radLabor.AutoSize = True
        Me.radLabor.Location = New System.Drawing.Point(142, 105)
        Me.radLabor.Name = "radLabor"
        Me.radLabor.Size = New System.Drawing.Size(52, 17)
        Me.radLabor.TabIndex = 6
        Me.radLabor.Text = "Labor"
        Me.radLabor.UseVisualStyleBackColor = True
        '
        'radParts
        '
        Me.radParts.AutoSize = True
        Me.radParts.Location = New System.Drawing.Point(87, 105)
        Me.radParts.Name = "radParts"
        Me.radParts.Size = New System.Drawing.Size(49, 17)
        Me.radParts.TabIndex = 5
        Me.radParts.Text = "Parts"
        Me.radParts.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(10, 11)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(412, 66)
        Me.lblInfo.TabIndex = 4
        Me.lblInfo.Text = "Label1"
        '
        'lblImportCount
        '
        Me.lblImportCount.AutoSize = True
        Me.lblImportCount.Location = New System.Drawing.Point(10, 89)
        Me.lblImportCount.Name = "lblImportCount"
        Me.lblImportCount.Size = New System.Drawing.Size(97, 13)
        Me.lblImportCount.TabIndex = 3
        Me.lblImportCount.Text = "0 records imported."
        '
        'btnImport
        '
        Me.btnImport.Image = Global.Tools.My.Resources.Resources.ok
        Me.btnImport.Location = New System.Drawing.Point(282, 128)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(142, 41)
        Me.btnImport.TabIndex = 2
        Me.btnImport.Text = "Import"
        Me.btnImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'btnGetCSVFile
        '
        Me.btnGetCSVFile.Image = Global.Tools.My.Resources.Resources.find
        Me.btnGetCSVFile.Location = New System.Drawing.Point(134, 128)
        Me.btnGetCSVFile.Name = "btnGetCSVFile"
        Me.btnGetCSVFile.Size = New System.Drawing.Size(142, 41)
        Me.btnGetCSVFile.TabIndex = 1
        Me.btnGetCSVFile.Text = "Get CSV File"
        Me.btnGetCSVFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGetCSVFile.UseVisualStyleBackColor = True
        '
        'radCustomers
        '
        Me.radCustomers.AutoSize = True
        Me.radCustomers.Checked = True
        Me.radCustomers.Location = New System.Drawing.Point(7, 105)
        Me.radCustomers.Name = "radCustomers"
        Me.radCustomers.Size = New System.Drawing.Size(74, 17)
        Me.radCustomers.TabIndex = 0
        Me.radCustomers.TabStop = True
        Me.radCustomers.Text = "Customers"
        Me.radCustomers.UseVisualStyleBackColor = True
        '
        'frmImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(453, 252)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmImport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radLabor As System.Windows.Forms.RadioButton
    Friend WithEvents radParts As System.Windows.Forms.RadioButton
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblImportCount As System.Windows.Forms.Label
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnGetCSVFile As System.Windows.Forms.Button
    Friend WithEvents radCustomers As System.Windows.Forms.RadioButton
End Class
