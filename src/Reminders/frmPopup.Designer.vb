<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPopup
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtDetail = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSnooze = New System.Windows.Forms.Button
        Me.btnDismiss = New System.Windows.Forms.Button
        Me.cmbSnoozeFor = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(395, 302)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 142
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 9)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(480, 141)
        Me.DataGridView1.TabIndex = 143
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(494, 160)
        Me.GroupBox1.TabIndex = 144
        Me.GroupBox1.TabStop = False
        '
        'txtDetail
        '
        Me.txtDetail.Location = New System.Drawing.Point(13, 196)
        Me.txtDetail.Multiline = True
        Me.txtDetail.Name = "txtDetail"
        Me.txtDetail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetail.Size = New System.Drawing.Size(494, 100)
        Me.txtDetail.TabIndex = 145
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 177)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 146
        Me.Label1.Text = "Detail"
        '
        'btnSnooze
        '
        Me.btnSnooze.Image = My.Resources.Resources._1001_cancel
        Me.btnSnooze.Location = New System.Drawing.Point(159, 302)
        Me.btnSnooze.Name = "btnSnooze"
        Me.btnSnooze.Size = New System.Drawing.Size(112, 41)
        Me.btnSnooze.TabIndex = 147
        Me.btnSnooze.Text = "Snooze"
        Me.btnSnooze.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSnooze.UseVisualStyleBackColor = True
        '
        'btnDismiss
        '
        Me.btnDismiss.Image = My.Resources.Resources._1001_cancel
        Me.btnDismiss.Location = New System.Drawing.Point(277, 302)
        Me.btnDismiss.Name = "btnDismiss"
        Me.btnDismiss.Size = New System.Drawing.Size(112, 41)
        Me.btnDismiss.TabIndex = 148
        Me.btnDismiss.Text = "Dismiss"
        Me.btnDismiss.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDismiss.UseVisualStyleBackColor = True
        '
        'cmbSnoozeFor
        '
        Me.cmbSnoozeFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSnoozeFor.FormattingEnabled = True
        Me.cmbSnoozeFor.Location = New System.Drawing.Point(32, 322)
        Me.cmbSnoozeFor.Name = "cmbSnoozeFor"
        Me.cmbSnoozeFor.Size = New System.Drawing.Size(121, 21)
        Me.cmbSnoozeFor.TabIndex = 149
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 303)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 150
        Me.Label2.Text = "Snooze for:"
        '
        'frmPopup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 355)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbSnoozeFor)
        Me.Controls.Add(Me.btnDismiss)
        Me.Controls.Add(Me.btnSnooze)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDetail)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmPopup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reminder Popup"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDetail As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSnooze As System.Windows.Forms.Button
    Friend WithEvents btnDismiss As System.Windows.Forms.Button
    Friend WithEvents cmbSnoozeFor As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
