<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceivables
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReceivables))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnSpecificTransactions = New System.Windows.Forms.Button
        Me.btnAllTransactions = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnOutstandingBalances = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSpecificTransactions)
        Me.GroupBox1.Controls.Add(Me.btnAllTransactions)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 151)
        Me.GroupBox1.TabIndex = 133
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Statements"
        '
        'btnSpecificTransactions
        '
        Me.btnSpecificTransactions.Image = CType(resources.GetObject("btnSpecificTransactions.Image"), System.Drawing.Image)
        Me.btnSpecificTransactions.Location = New System.Drawing.Point(6, 81)
        Me.btnSpecificTransactions.Name = "btnSpecificTransactions"
        Me.btnSpecificTransactions.Size = New System.Drawing.Size(214, 56)
        Me.btnSpecificTransactions.TabIndex = 107
        Me.btnSpecificTransactions.Text = "Specific Transactions"
        Me.btnSpecificTransactions.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnSpecificTransactions.UseVisualStyleBackColor = True
        '
        'btnAllTransactions
        '
        Me.btnAllTransactions.Image = CType(resources.GetObject("btnAllTransactions.Image"), System.Drawing.Image)
        Me.btnAllTransactions.Location = New System.Drawing.Point(6, 19)
        Me.btnAllTransactions.Name = "btnAllTransactions"
        Me.btnAllTransactions.Size = New System.Drawing.Size(214, 56)
        Me.btnAllTransactions.TabIndex = 106
        Me.btnAllTransactions.Text = "All Transactions"
        Me.btnAllTransactions.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnAllTransactions.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(129, 253)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 132
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnOutstandingBalances
        '
        Me.btnOutstandingBalances.Enabled = False
        Me.btnOutstandingBalances.Image = CType(resources.GetObject("btnOutstandingBalances.Image"), System.Drawing.Image)
        Me.btnOutstandingBalances.Location = New System.Drawing.Point(6, 16)
        Me.btnOutstandingBalances.Name = "btnOutstandingBalances"
        Me.btnOutstandingBalances.Size = New System.Drawing.Size(214, 56)
        Me.btnOutstandingBalances.TabIndex = 134
        Me.btnOutstandingBalances.Text = "Outstanding Balances"
        Me.btnOutstandingBalances.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnOutstandingBalances.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnOutstandingBalances)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 169)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(229, 78)
        Me.GroupBox2.TabIndex = 135
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Statements"
        '
        'frmReceivables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(250, 304)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmReceivables"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receivables"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSpecificTransactions As System.Windows.Forms.Button
    Friend WithEvents btnAllTransactions As System.Windows.Forms.Button
    Friend WithEvents btnOutstandingBalances As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

End Class
