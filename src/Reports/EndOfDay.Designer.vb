<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EndOfDay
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
        Me.components = New System.ComponentModel.Container
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Me.rptTotalsEndOfDayBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SYSAFENAppsDataSet = New Reports.SYSAFENAppsDataSet
        Me.btnGenerate = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbEmployee = New System.Windows.Forms.ComboBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
        Me.rptTotalsEndOfDayTableAdapter = New Reports.SYSAFENAppsDataSetTableAdapters.rptTotalsEndOfDayTableAdapter
        CType(Me.rptTotalsEndOfDayBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SYSAFENAppsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rptTotalsEndOfDayBindingSource
        '
        Me.rptTotalsEndOfDayBindingSource.DataMember = "rptTotalsEndOfDay"
        Me.rptTotalsEndOfDayBindingSource.DataSource = Me.SYSAFENAppsDataSet
        '
        'SYSAFENAppsDataSet
        '
        Me.SYSAFENAppsDataSet.DataSetName = "SYSAFENAppsDataSet"
        Me.SYSAFENAppsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnGenerate
        '
        Me.btnGenerate.Image = My.Resources.Resources.process
        Me.btnGenerate.Location = New System.Drawing.Point(144, 12)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(112, 43)
        Me.btnGenerate.TabIndex = 79
        Me.btnGenerate.Text = "Generate Report"
        Me.btnGenerate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGenerate.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(15, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "Employee"
        '
        'cmbEmployee
        '
        Me.cmbEmployee.FormattingEnabled = True
        Me.cmbEmployee.Location = New System.Drawing.Point(16, 34)
        Me.cmbEmployee.Name = "cmbEmployee"
        Me.cmbEmployee.Size = New System.Drawing.Size(122, 21)
        Me.cmbEmployee.TabIndex = 77
        Me.cmbEmployee.Text = "All Employees"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(262, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 43)
        Me.btnClose.TabIndex = 76
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ReportDataSource1.Name = "SYSAFENAppsDataSet_rptTotalsEndOfDay"
        ReportDataSource1.Value = Me.rptTotalsEndOfDayBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Reports.EndOfDay.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(-2, 70)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(458, 335)
        Me.ReportViewer1.TabIndex = 80
        '
        'rptTotalsEndOfDayTableAdapter
        '
        Me.rptTotalsEndOfDayTableAdapter.ClearBeforeFill = True
        '
        'EndOfDay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(455, 402)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.btnGenerate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbEmployee)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "EndOfDay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "End Of Day"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.rptTotalsEndOfDayBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SYSAFENAppsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnGenerate As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents rptTotalsEndOfDayBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SYSAFENAppsDataSet As Reports.SYSAFENAppsDataSet
    Friend WithEvents rptTotalsEndOfDayTableAdapter As Reports.SYSAFENAppsDataSetTableAdapters.rptTotalsEndOfDayTableAdapter
End Class
