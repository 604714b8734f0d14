<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduling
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnEmployeeSchedule = New System.Windows.Forms.Button()
        Me.btnVisits = New System.Windows.Forms.Button()
        Me.btnDeleteAppts = New System.Windows.Forms.Button()
        Me.btnLastVisit = New System.Windows.Forms.Button()
        Me.btnNoShows = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnEmployeeSchedule)
        Me.GroupBox1.Controls.Add(Me.btnVisits)
        Me.GroupBox1.Controls.Add(Me.btnDeleteAppts)
        Me.GroupBox1.Controls.Add(Me.btnLastVisit)
        Me.GroupBox1.Controls.Add(Me.btnNoShows)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 334)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(129, 352)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 126
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnEmployeeSchedule
        '
        Me.btnEmployeeSchedule.Image = My.Resources.Resources._0197_report
        Me.btnEmployeeSchedule.Location = New System.Drawing.Point(6, 267)
        Me.btnEmployeeSchedule.Name = "btnEmployeeSchedule"
        Me.btnEmployeeSchedule.Size = New System.Drawing.Size(214, 56)
        Me.btnEmployeeSchedule.TabIndex = 4
        Me.btnEmployeeSchedule.Text = "Employee Schedule"
        Me.btnEmployeeSchedule.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEmployeeSchedule.UseVisualStyleBackColor = True
        '
        'btnVisits
        '
        Me.btnVisits.Image = My.Resources.Resources._0197_report
        Me.btnVisits.Location = New System.Drawing.Point(6, 205)
        Me.btnVisits.Name = "btnVisits"
        Me.btnVisits.Size = New System.Drawing.Size(214, 56)
        Me.btnVisits.TabIndex = 3
        Me.btnVisits.Text = "Visits"
        Me.btnVisits.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnVisits.UseVisualStyleBackColor = True
        '
        'btnDeleteAppts
        '
        Me.btnDeleteAppts.Image = My.Resources.Resources._0197_report
        Me.btnDeleteAppts.Location = New System.Drawing.Point(6, 143)
        Me.btnDeleteAppts.Name = "btnDeleteAppts"
        Me.btnDeleteAppts.Size = New System.Drawing.Size(214, 56)
        Me.btnDeleteAppts.TabIndex = 2
        Me.btnDeleteAppts.Text = "Deleted Appointments"
        Me.btnDeleteAppts.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDeleteAppts.UseVisualStyleBackColor = True
        '
        'btnLastVisit
        '
        Me.btnLastVisit.Image = My.Resources.Resources._0197_report
        Me.btnLastVisit.Location = New System.Drawing.Point(6, 81)
        Me.btnLastVisit.Name = "btnLastVisit"
        Me.btnLastVisit.Size = New System.Drawing.Size(214, 56)
        Me.btnLastVisit.TabIndex = 1
        Me.btnLastVisit.Text = "Last Visit"
        Me.btnLastVisit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnLastVisit.UseVisualStyleBackColor = True
        '
        'btnNoShows
        '
        Me.btnNoShows.Image = My.Resources.Resources._0197_report
        Me.btnNoShows.Location = New System.Drawing.Point(6, 19)
        Me.btnNoShows.Name = "btnNoShows"
        Me.btnNoShows.Size = New System.Drawing.Size(214, 56)
        Me.btnNoShows.TabIndex = 0
        Me.btnNoShows.Text = "No Shows"
        Me.btnNoShows.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNoShows.UseVisualStyleBackColor = True
        '
        'frmScheduling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(253, 409)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmScheduling"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scheduling"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnNoShows As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnEmployeeSchedule As System.Windows.Forms.Button
    Friend WithEvents btnVisits As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAppts As System.Windows.Forms.Button
    Friend WithEvents btnLastVisit As System.Windows.Forms.Button
End Class
