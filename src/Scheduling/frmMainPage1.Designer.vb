<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainPage1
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlTop = New System.Windows.Forms.FlowLayoutPanel()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.chkSimpleAppointments = New System.Windows.Forms.CheckBox()
        Me.btnAddEmployee = New System.Windows.Forms.Button()
        Me.btnWaitingList = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Schedule1 = New Scheduling.Schedule()
        Me.pnlTop.SuspendLayout()
        CType(Me.Schedule1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.dtpDate)
        Me.pnlTop.Controls.Add(Me.chkSimpleAppointments)
        Me.pnlTop.Controls.Add(Me.btnAddEmployee)
        Me.pnlTop.Controls.Add(Me.btnWaitingList)
        Me.pnlTop.Controls.Add(Me.btnPrint)
        Me.pnlTop.Controls.Add(Me.btnClose)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(900, 34)
        '
        'dtpDate
        '
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(220, 20)
        '
        'chkSimpleAppointments
        '
        Me.chkSimpleAppointments.Name = "chkSimpleAppointments"
        Me.chkSimpleAppointments.Size = New System.Drawing.Size(150, 24)
        Me.chkSimpleAppointments.Text = "Simple appointments"
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(100, 25)
        Me.btnAddEmployee.Text = "Add Employee"
        '
        'btnWaitingList
        '
        Me.btnWaitingList.Name = "btnWaitingList"
        Me.btnWaitingList.Size = New System.Drawing.Size(100, 25)
        Me.btnWaitingList.Text = "Waiting List"
        '
        'btnPrint
        '
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 25)
        Me.btnPrint.Text = "Print"
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 25)
        Me.btnClose.Text = "Close"
        '
        'Schedule1
        '
        Me.Schedule1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Schedule1.Name = "Schedule1"
        '
        'frmMainPage1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.Schedule1)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "frmMainPage1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Appointments"
        Me.pnlTop.ResumeLayout(False)
        CType(Me.Schedule1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkSimpleAppointments As System.Windows.Forms.CheckBox
    Friend WithEvents btnAddEmployee As System.Windows.Forms.Button
    Friend WithEvents btnWaitingList As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Schedule1 As Scheduling.Schedule
End Class
