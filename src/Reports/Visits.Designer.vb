<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Visits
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
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.rptCustomerVisitsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SYSAFENAppsDataSet = New Reports.SYSAFENAppsDataSet()
        Me.cmbCustomerName = New System.Windows.Forms.ComboBox()
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.btnRunReport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.rptCustomerVisitsTableAdapter = New Reports.SYSAFENAppsDataSetTableAdapters.rptCustomerVisitsTableAdapter()
        CType(Me.rptCustomerVisitsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SYSAFENAppsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rptCustomerVisitsBindingSource
        '
        Me.rptCustomerVisitsBindingSource.DataMember = "rptCustomerVisits"
        Me.rptCustomerVisitsBindingSource.DataSource = Me.SYSAFENAppsDataSet
        '
        'SYSAFENAppsDataSet
        '
        Me.SYSAFENAppsDataSet.DataSetName = "SYSAFENAppsDataSet"
        Me.SYSAFENAppsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmbCustomerName
        '
        Me.cmbCustomerName.FormattingEnabled = True
        Me.cmbCustomerName.Location = New System.Drawing.Point(9, 24)
        Me.cmbCustomerName.Name = "cmbCustomerName"
        Me.cmbCustomerName.Size = New System.Drawing.Size(121, 21)
        Me.cmbCustomerName.TabIndex = 46
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.BackColor = System.Drawing.Color.Transparent
        Me.lblStartDate.Location = New System.Drawing.Point(6, 8)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(51, 13)
        Me.lblStartDate.TabIndex = 45
        Me.lblStartDate.Text = "Customer"
        '
        'btnRunReport
        '
        Me.btnRunReport.Image = My.Resources.Resources.process
        Me.btnRunReport.Location = New System.Drawing.Point(148, 12)
        Me.btnRunReport.Name = "btnRunReport"
        Me.btnRunReport.Size = New System.Drawing.Size(107, 43)
        Me.btnRunReport.TabIndex = 44
        Me.btnRunReport.Text = "Generate Report"
        Me.btnRunReport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRunReport.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(261, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 43)
        Me.btnClose.TabIndex = 43
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ReportDataSource1.Name = "SYSAFENAppsDataSet_rptCustomerVisits"
        ReportDataSource1.Value = Me.rptCustomerVisitsBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Reports.Visits.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(-3, 72)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(700, 351)
        Me.ReportViewer1.TabIndex = 47
        '
        'rptCustomerVisitsTableAdapter
        '
        Me.rptCustomerVisitsTableAdapter.ClearBeforeFill = True
        '
        'Visits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(693, 421)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.cmbCustomerName)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.btnRunReport)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "Visits"
        Me.Text = "Visits"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.rptCustomerVisitsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SYSAFENAppsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbCustomerName As System.Windows.Forms.ComboBox
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents btnRunReport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents rptCustomerVisitsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SYSAFENAppsDataSet As Reports.SYSAFENAppsDataSet
    Friend WithEvents rptCustomerVisitsTableAdapter As Reports.SYSAFENAppsDataSetTableAdapters.rptCustomerVisitsTableAdapter
End Class
