<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VehicleHistory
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
        Dim ReportDataSource5 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Me.rptVehicleHistoryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SYSAFENAppsDataSet = New Reports.SYSAFENAppsDataSet
        Me.btnRunReport = New System.Windows.Forms.Button
        Me.radEIN = New System.Windows.Forms.RadioButton
        Me.radTagNumbr = New System.Windows.Forms.RadioButton
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.dtEndDate = New System.Windows.Forms.DateTimePicker
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.dtStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbEINOrTagNumber = New System.Windows.Forms.ComboBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
        Me.rptVehicleHistoryTableAdapter = New Reports.SYSAFENAppsDataSetTableAdapters.rptVehicleHistoryTableAdapter
        CType(Me.rptVehicleHistoryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SYSAFENAppsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rptVehicleHistoryBindingSource
        '
        Me.rptVehicleHistoryBindingSource.DataMember = "rptVehicleHistory"
        Me.rptVehicleHistoryBindingSource.DataSource = Me.SYSAFENAppsDataSet
        '
        'SYSAFENAppsDataSet
        '
        Me.SYSAFENAppsDataSet.DataSetName = "SYSAFENAppsDataSet"
        Me.SYSAFENAppsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnRunReport
        '
        Me.btnRunReport.Image = My.Resources.Resources.process
        Me.btnRunReport.Location = New System.Drawing.Point(517, 20)
        Me.btnRunReport.Name = "btnRunReport"
        Me.btnRunReport.Size = New System.Drawing.Size(107, 38)
        Me.btnRunReport.TabIndex = 52
        Me.btnRunReport.Text = "Generate Report"
        Me.btnRunReport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRunReport.UseVisualStyleBackColor = True
        '
        'radEIN
        '
        Me.radEIN.AutoSize = True
        Me.radEIN.BackColor = System.Drawing.Color.Transparent
        Me.radEIN.ForeColor = System.Drawing.Color.Black
        Me.radEIN.Location = New System.Drawing.Point(14, 37)
        Me.radEIN.Name = "radEIN"
        Me.radEIN.Size = New System.Drawing.Size(66, 17)
        Me.radEIN.TabIndex = 51
        Me.radEIN.Text = "VIN/EIN"
        Me.radEIN.UseVisualStyleBackColor = False
        '
        'radTagNumbr
        '
        Me.radTagNumbr.AutoSize = True
        Me.radTagNumbr.BackColor = System.Drawing.Color.Transparent
        Me.radTagNumbr.Checked = True
        Me.radTagNumbr.ForeColor = System.Drawing.Color.Black
        Me.radTagNumbr.Location = New System.Drawing.Point(14, 14)
        Me.radTagNumbr.Name = "radTagNumbr"
        Me.radTagNumbr.Size = New System.Drawing.Size(69, 17)
        Me.radTagNumbr.TabIndex = 50
        Me.radTagNumbr.TabStop = True
        Me.radTagNumbr.Text = "Lic. Plate"
        Me.radTagNumbr.UseVisualStyleBackColor = False
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.BackColor = System.Drawing.Color.Transparent
        Me.lblEndDate.ForeColor = System.Drawing.Color.Black
        Me.lblEndDate.Location = New System.Drawing.Point(391, 18)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(52, 13)
        Me.lblEndDate.TabIndex = 49
        Me.lblEndDate.Text = "End Date"
        '
        'dtEndDate
        '
        Me.dtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEndDate.Location = New System.Drawing.Point(394, 34)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Size = New System.Drawing.Size(117, 20)
        Me.dtEndDate.TabIndex = 48
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.BackColor = System.Drawing.Color.Transparent
        Me.lblStartDate.ForeColor = System.Drawing.Color.Black
        Me.lblStartDate.Location = New System.Drawing.Point(244, 18)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(55, 13)
        Me.lblStartDate.TabIndex = 47
        Me.lblStartDate.Text = "Start Date"
        '
        'dtStartDate
        '
        Me.dtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtStartDate.Location = New System.Drawing.Point(247, 34)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.Size = New System.Drawing.Size(117, 20)
        Me.dtStartDate.TabIndex = 46
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(100, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "VIN/EIN or License Plate"
        '
        'cmbEINOrTagNumber
        '
        Me.cmbEINOrTagNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEINOrTagNumber.FormattingEnabled = True
        Me.cmbEINOrTagNumber.Location = New System.Drawing.Point(99, 37)
        Me.cmbEINOrTagNumber.Name = "cmbEINOrTagNumber"
        Me.cmbEINOrTagNumber.Size = New System.Drawing.Size(121, 21)
        Me.cmbEINOrTagNumber.TabIndex = 44
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(630, 18)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 40)
        Me.btnClose.TabIndex = 53
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ReportDataSource5.Name = "SYSAFENAppsDataSet_rptVehicleHistory"
        ReportDataSource5.Value = Me.rptVehicleHistoryBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource5)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Reports.VehicleHistory.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(1, 78)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(867, 190)
        Me.ReportViewer1.TabIndex = 54
        '
        'rptVehicleHistoryTableAdapter
        '
        Me.rptVehicleHistoryTableAdapter.ClearBeforeFill = True
        '
        'VehicleHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(862, 262)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRunReport)
        Me.Controls.Add(Me.radEIN)
        Me.Controls.Add(Me.radTagNumbr)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbEINOrTagNumber)
        Me.Name = "VehicleHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VehicleHistory"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.rptVehicleHistoryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SYSAFENAppsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnRunReport As System.Windows.Forms.Button
    Friend WithEvents radEIN As System.Windows.Forms.RadioButton
    Friend WithEvents radTagNumbr As System.Windows.Forms.RadioButton
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents dtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents dtStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbEINOrTagNumber As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents rptVehicleHistoryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SYSAFENAppsDataSet As Reports.SYSAFENAppsDataSet
    Friend WithEvents rptVehicleHistoryTableAdapter As Reports.SYSAFENAppsDataSetTableAdapters.rptVehicleHistoryTableAdapter
End Class
