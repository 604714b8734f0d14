<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sales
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
Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
Me.rptSalesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
Me.SYSAFENAppsDataSet = New Reports.SYSAFENAppsDataSet
Me.lblCustomer = New System.Windows.Forms.Label
Me.cmbCustomer = New System.Windows.Forms.ComboBox
Me.lblEndDate = New System.Windows.Forms.Label
Me.dtEndDate = New System.Windows.Forms.DateTimePicker
Me.lblStartDate = New System.Windows.Forms.Label
Me.dtStartDate = New System.Windows.Forms.DateTimePicker
Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
Me.rptSalesTableAdapter = New Reports.SYSAFENAppsDataSetTableAdapters.rptSalesTableAdapter
Me.btnClose = New System.Windows.Forms.Button
Me.btnRunReport = New System.Windows.Forms.Button
CType(Me.rptSalesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.SYSAFENAppsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'rptSalesBindingSource
'
Me.rptSalesBindingSource.DataMember = "rptSales"
Me.rptSalesBindingSource.DataSource = Me.SYSAFENAppsDataSet
'
'SYSAFENAppsDataSet
'
Me.SYSAFENAppsDataSet.DataSetName = "SYSAFENAppsDataSet"
Me.SYSAFENAppsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
'
'lblCustomer
'
Me.lblCustomer.AutoSize = True
Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
Me.lblCustomer.Enabled = False
Me.lblCustomer.ForeColor = System.Drawing.Color.Black
Me.lblCustomer.Location = New System.Drawing.Point(18, 18)
Me.lblCustomer.Name = "lblCustomer"
Me.lblCustomer.Size = New System.Drawing.Size(82, 13)
Me.lblCustomer.TabIndex = 51
Me.lblCustomer.Text = "Customer Name"
'
'cmbCustomer
'
Me.cmbCustomer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbCustomer.Enabled = False
Me.cmbCustomer.FormattingEnabled = True
Me.cmbCustomer.Location = New System.Drawing.Point(21, 34)
Me.cmbCustomer.Name = "cmbCustomer"
Me.cmbCustomer.Size = New System.Drawing.Size(121, 21)
Me.cmbCustomer.TabIndex = 50
'
'lblEndDate
'
Me.lblEndDate.AutoSize = True
Me.lblEndDate.BackColor = System.Drawing.Color.Transparent
Me.lblEndDate.ForeColor = System.Drawing.Color.Black
Me.lblEndDate.Location = New System.Drawing.Point(162, 45)
Me.lblEndDate.Name = "lblEndDate"
Me.lblEndDate.Size = New System.Drawing.Size(52, 13)
Me.lblEndDate.TabIndex = 48
Me.lblEndDate.Text = "End Date"
'
'dtEndDate
'
Me.dtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
Me.dtEndDate.Location = New System.Drawing.Point(165, 61)
Me.dtEndDate.Name = "dtEndDate"
Me.dtEndDate.Size = New System.Drawing.Size(117, 20)
Me.dtEndDate.TabIndex = 47
'
'lblStartDate
'
Me.lblStartDate.AutoSize = True
Me.lblStartDate.BackColor = System.Drawing.Color.Transparent
Me.lblStartDate.ForeColor = System.Drawing.Color.Black
Me.lblStartDate.Location = New System.Drawing.Point(162, 6)
Me.lblStartDate.Name = "lblStartDate"
Me.lblStartDate.Size = New System.Drawing.Size(55, 13)
Me.lblStartDate.TabIndex = 46
Me.lblStartDate.Text = "Start Date"
'
'dtStartDate
'
Me.dtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
Me.dtStartDate.Location = New System.Drawing.Point(165, 22)
Me.dtStartDate.Name = "dtStartDate"
Me.dtStartDate.Size = New System.Drawing.Size(117, 20)
Me.dtStartDate.TabIndex = 45
'
'ReportViewer1
'
Me.ReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or  _
            System.Windows.Forms.AnchorStyles.Left) _
            Or  _
            System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
ReportDataSource2.Name = "SYSAFENAppsDataSet_rptSales"
ReportDataSource2.Value = Me.rptSalesBindingSource
Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource2)
Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Reports.Sales.rdlc"
Me.ReportViewer1.Location = New System.Drawing.Point(-3, 99)
Me.ReportViewer1.Name = "ReportViewer1"
Me.ReportViewer1.Size = New System.Drawing.Size(987, 165)
Me.ReportViewer1.TabIndex = 53
'
'rptSalesTableAdapter
'
Me.rptSalesTableAdapter.ClearBeforeFill = True
'
'btnClose
'
Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.btnClose.Image = My.Resources.Resources._1001_cancel
Me.btnClose.Location = New System.Drawing.Point(401, 45)
Me.btnClose.Name = "btnClose"
Me.btnClose.Size = New System.Drawing.Size(112, 40)
Me.btnClose.TabIndex = 52
Me.btnClose.Text = "Close"
Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
Me.btnClose.UseVisualStyleBackColor = True
'
'btnRunReport
'
Me.btnRunReport.Image = My.Resources.Resources.process
Me.btnRunReport.Location = New System.Drawing.Point(288, 45)
Me.btnRunReport.Name = "btnRunReport"
Me.btnRunReport.Size = New System.Drawing.Size(107, 38)
Me.btnRunReport.TabIndex = 49
Me.btnRunReport.Text = "Generate Report"
Me.btnRunReport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
Me.btnRunReport.UseVisualStyleBackColor = True
'
'Sales
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.Color.White
Me.ClientSize = New System.Drawing.Size(981, 262)
Me.Controls.Add(Me.ReportViewer1)
Me.Controls.Add(Me.btnClose)
Me.Controls.Add(Me.lblCustomer)
Me.Controls.Add(Me.cmbCustomer)
Me.Controls.Add(Me.btnRunReport)
Me.Controls.Add(Me.lblEndDate)
Me.Controls.Add(Me.dtEndDate)
Me.Controls.Add(Me.lblStartDate)
Me.Controls.Add(Me.dtStartDate)
Me.Name = "Sales"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Sales"
Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
CType(Me.rptSalesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.SYSAFENAppsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents cmbCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents btnRunReport As System.Windows.Forms.Button
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents dtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents dtStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents rptSalesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SYSAFENAppsDataSet As Reports.SYSAFENAppsDataSet
    Friend WithEvents rptSalesTableAdapter As Reports.SYSAFENAppsDataSetTableAdapters.rptSalesTableAdapter
End Class
