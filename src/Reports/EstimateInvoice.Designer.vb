<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EstimateInvoice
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
        Me.rptInvoiceAllMainBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SYSAFENAppsDataSet = New Reports.SYSAFENAppsDataSet
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
        Me.rptInvoiceAllMainTableAdapter = New Reports.SYSAFENAppsDataSetTableAdapters.rptInvoiceAllMainTableAdapter
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.rptInvoiceAllMainBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SYSAFENAppsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rptInvoiceAllMainBindingSource
        '
        Me.rptInvoiceAllMainBindingSource.DataMember = "rptInvoiceAllMain"
        Me.rptInvoiceAllMainBindingSource.DataSource = Me.SYSAFENAppsDataSet
        '
        'SYSAFENAppsDataSet
        '
        Me.SYSAFENAppsDataSet.DataSetName = "SYSAFENAppsDataSet"
        Me.SYSAFENAppsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ReportDataSource1.Name = "SYSAFENAppsDataSet_rptInvoiceAllMain"
        ReportDataSource1.Value = Me.rptInvoiceAllMainBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Reports.EstimateInvoiceMain.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(-4, 58)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(817, 325)
        Me.ReportViewer1.TabIndex = 0
        '
        'rptInvoiceAllMainTableAdapter
        '
        Me.rptInvoiceAllMainTableAdapter.ClearBeforeFill = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(12, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 40)
        Me.btnClose.TabIndex = 48
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'EstimateInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(809, 381)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Name = "EstimateInvoice"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.rptInvoiceAllMainBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SYSAFENAppsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents rptInvoiceAllMainBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SYSAFENAppsDataSet As Reports.SYSAFENAppsDataSet
    Friend WithEvents rptInvoiceAllMainTableAdapter As Reports.SYSAFENAppsDataSetTableAdapters.rptInvoiceAllMainTableAdapter
    Friend WithEvents btnClose As System.Windows.Forms.Button

End Class
