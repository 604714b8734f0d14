<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTest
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
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
        Me.SYSAFENAppsDataSet = New ReportsAndCharts.SYSAFENAppsDataSet
        Me.rptInvoiceAllMainBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.rptInvoiceAllMainTableAdapter = New ReportsAndCharts.SYSAFENAppsDataSetTableAdapters.rptInvoiceAllMainTableAdapter
        Me.rptInvoiceAllPartsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.rptInvoiceAllPartsTableAdapter = New ReportsAndCharts.SYSAFENAppsDataSetTableAdapters.rptInvoiceAllPartsTableAdapter
        CType(Me.SYSAFENAppsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptInvoiceAllMainBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptInvoiceAllPartsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ReportDataSource1.Name = "DataSet1"
        ReportDataSource1.Value = Me.rptInvoiceAllMainBindingSource
        ReportDataSource2.Name = "DataSet2"
        ReportDataSource2.Value = Me.rptInvoiceAllPartsBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource2)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "ReportsAndCharts.test.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(1, 64)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(468, 198)
        Me.ReportViewer1.TabIndex = 0
        '
        'SYSAFENAppsDataSet
        '
        Me.SYSAFENAppsDataSet.DataSetName = "SYSAFENAppsDataSet"
        Me.SYSAFENAppsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'rptInvoiceAllMainBindingSource
        '
        Me.rptInvoiceAllMainBindingSource.DataMember = "rptInvoiceAllMain"
        Me.rptInvoiceAllMainBindingSource.DataSource = Me.SYSAFENAppsDataSet
        '
        'rptInvoiceAllMainTableAdapter
        '
        Me.rptInvoiceAllMainTableAdapter.ClearBeforeFill = True
        '
        'rptInvoiceAllPartsBindingSource
        '
        Me.rptInvoiceAllPartsBindingSource.DataMember = "rptInvoiceAllParts"
        Me.rptInvoiceAllPartsBindingSource.DataSource = Me.SYSAFENAppsDataSet
        '
        'rptInvoiceAllPartsTableAdapter
        '
        Me.rptInvoiceAllPartsTableAdapter.ClearBeforeFill = True
        '
        'frmTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 262)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Name = "frmTest"
        Me.Text = "frmTest"
        CType(Me.SYSAFENAppsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptInvoiceAllMainBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptInvoiceAllPartsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents rptInvoiceAllMainBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SYSAFENAppsDataSet As ReportsAndCharts.SYSAFENAppsDataSet
    Friend WithEvents rptInvoiceAllPartsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents rptInvoiceAllMainTableAdapter As ReportsAndCharts.SYSAFENAppsDataSetTableAdapters.rptInvoiceAllMainTableAdapter
    Friend WithEvents rptInvoiceAllPartsTableAdapter As ReportsAndCharts.SYSAFENAppsDataSetTableAdapters.rptInvoiceAllPartsTableAdapter
End Class
