<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewHistory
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
        Me.btnMoveHistory = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblDateInvNumber = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.btnViewInvoice = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnMoveHistory
        '
        Me.btnMoveHistory.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnMoveHistory.Image = My.Resources.Resources.process
        Me.btnMoveHistory.Location = New System.Drawing.Point(103, 273)
        Me.btnMoveHistory.Name = "btnMoveHistory"
        Me.btnMoveHistory.Size = New System.Drawing.Size(83, 41)
        Me.btnMoveHistory.TabIndex = 102
        Me.btnMoveHistory.Text = "Move History"
        Me.btnMoveHistory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMoveHistory.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblDateInvNumber)
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(174, 255)
        Me.GroupBox1.TabIndex = 100
        Me.GroupBox1.TabStop = False
        '
        'lblDateInvNumber
        '
        Me.lblDateInvNumber.AutoSize = True
        Me.lblDateInvNumber.Location = New System.Drawing.Point(7, 11)
        Me.lblDateInvNumber.Name = "lblDateInvNumber"
        Me.lblDateInvNumber.Size = New System.Drawing.Size(91, 13)
        Me.lblDateInvNumber.TabIndex = 114
        Me.lblDateInvNumber.Tag = ""
        Me.lblDateInvNumber.Text = "Date, Inv Number"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(6, 32)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(159, 212)
        Me.ListBox1.TabIndex = 0
        '
        'btnViewInvoice
        '
        Me.btnViewInvoice.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnViewInvoice.Image = My.Resources.Resources.ok
        Me.btnViewInvoice.Location = New System.Drawing.Point(12, 273)
        Me.btnViewInvoice.Name = "btnViewInvoice"
        Me.btnViewInvoice.Size = New System.Drawing.Size(83, 41)
        Me.btnViewInvoice.TabIndex = 101
        Me.btnViewInvoice.Text = "View Invoice"
        Me.btnViewInvoice.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnViewInvoice.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(12, 320)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(174, 41)
        Me.btnClose.TabIndex = 103
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmViewHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(198, 372)
        Me.Controls.Add(Me.btnMoveHistory)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnViewInvoice)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmViewHistory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmViewHistory"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnMoveHistory As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDateInvNumber As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents btnViewInvoice As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
