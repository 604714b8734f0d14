<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoice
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
        Me.btnSaveAndClose = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.radCalifornia = New System.Windows.Forms.RadioButton()
        Me.radInvoiceWide1 = New System.Windows.Forms.RadioButton()
        Me.radInvoiceType2Column = New System.Windows.Forms.RadioButton()
        Me.radInvoiceTypeFlorida = New System.Windows.Forms.RadioButton()
        Me.radInvoiceType1Column = New System.Windows.Forms.RadioButton()
        Me.GroupBox12.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(10, 82)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(112, 41)
        Me.btnSaveAndClose.TabIndex = 172
        Me.btnSaveAndClose.Text = "Save And Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(128, 82)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 173
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.radCalifornia)
        Me.GroupBox12.Controls.Add(Me.radInvoiceWide1)
        Me.GroupBox12.Controls.Add(Me.radInvoiceType2Column)
        Me.GroupBox12.Controls.Add(Me.radInvoiceTypeFlorida)
        Me.GroupBox12.Controls.Add(Me.radInvoiceType1Column)
        Me.GroupBox12.Location = New System.Drawing.Point(10, 9)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(247, 67)
        Me.GroupBox12.TabIndex = 171
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Default Estimate/Invoice"
        '
        'radCalifornia
        '
        Me.radCalifornia.AutoSize = True
        Me.radCalifornia.Location = New System.Drawing.Point(97, 20)
        Me.radCalifornia.Name = "radCalifornia"
        Me.radCalifornia.Size = New System.Drawing.Size(68, 17)
        Me.radCalifornia.TabIndex = 4
        Me.radCalifornia.Text = "California"
        Me.radCalifornia.UseVisualStyleBackColor = True
        '
        'radInvoiceWide1
        '
        Me.radInvoiceWide1.AutoSize = True
        Me.radInvoiceWide1.Location = New System.Drawing.Point(185, 17)
        Me.radInvoiceWide1.Name = "radInvoiceWide1"
        Me.radInvoiceWide1.Size = New System.Drawing.Size(50, 17)
        Me.radInvoiceWide1.TabIndex = 3
        Me.radInvoiceWide1.Text = "Wide"
        Me.radInvoiceWide1.UseVisualStyleBackColor = True
        Me.radInvoiceWide1.Visible = False
        '
        'radInvoiceType2Column
        '
        Me.radInvoiceType2Column.AutoSize = True
        Me.radInvoiceType2Column.Enabled = False
        Me.radInvoiceType2Column.Location = New System.Drawing.Point(185, 42)
        Me.radInvoiceType2Column.Name = "radInvoiceType2Column"
        Me.radInvoiceType2Column.Size = New System.Drawing.Size(69, 17)
        Me.radInvoiceType2Column.TabIndex = 2
        Me.radInvoiceType2Column.Text = "2 Column"
        Me.radInvoiceType2Column.UseVisualStyleBackColor = True
        Me.radInvoiceType2Column.Visible = False
        '
        'radInvoiceTypeFlorida
        '
        Me.radInvoiceTypeFlorida.AutoSize = True
        Me.radInvoiceTypeFlorida.Location = New System.Drawing.Point(7, 42)
        Me.radInvoiceTypeFlorida.Name = "radInvoiceTypeFlorida"
        Me.radInvoiceTypeFlorida.Size = New System.Drawing.Size(56, 17)
        Me.radInvoiceTypeFlorida.TabIndex = 1
        Me.radInvoiceTypeFlorida.Text = "Florida"
        Me.radInvoiceTypeFlorida.UseVisualStyleBackColor = True
        Me.radInvoiceTypeFlorida.Visible = False
        '
        'radInvoiceType1Column
        '
        Me.radInvoiceType1Column.AutoSize = True
        Me.radInvoiceType1Column.Checked = True
        Me.radInvoiceType1Column.Location = New System.Drawing.Point(7, 20)
        Me.radInvoiceType1Column.Name = "radInvoiceType1Column"
        Me.radInvoiceType1Column.Size = New System.Drawing.Size(69, 17)
        Me.radInvoiceType1Column.TabIndex = 0
        Me.radInvoiceType1Column.TabStop = True
        Me.radInvoiceType1Column.Text = "1 Column"
        Me.radInvoiceType1Column.UseVisualStyleBackColor = True
        '
        'frmInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(269, 133)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox12)
        Me.Name = "frmInvoice"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Settings"
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents radCalifornia As System.Windows.Forms.RadioButton
    Friend WithEvents radInvoiceWide1 As System.Windows.Forms.RadioButton
    Friend WithEvents radInvoiceType2Column As System.Windows.Forms.RadioButton
    Friend WithEvents radInvoiceTypeFlorida As System.Windows.Forms.RadioButton
    Friend WithEvents radInvoiceType1Column As System.Windows.Forms.RadioButton
End Class
