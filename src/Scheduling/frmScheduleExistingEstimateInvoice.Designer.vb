<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduleExistingEstimateInvoice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScheduleExistingEstimateInvoice))
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblDuration = New System.Windows.Forms.Label
        Me.cmbDuration = New System.Windows.Forms.ComboBox
        Me.lblTotalDuration = New System.Windows.Forms.Label
        Me.lblUnscheduledOrders = New System.Windows.Forms.Label
        Me.cmbUnscheduledRepairOrders = New System.Windows.Forms.ComboBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.radEstimates = New System.Windows.Forms.RadioButton
        Me.radInvoices = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Image = My.Resources.Resources.ok
        Me.btnSaveAndClose.Location = New System.Drawing.Point(115, 195)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(122, 41)
        Me.btnSaveAndClose.TabIndex = 163
        Me.btnSaveAndClose.Text = "Save and Close"
        Me.btnSaveAndClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveAndClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radInvoices)
        Me.GroupBox1.Controls.Add(Me.radEstimates)
        Me.GroupBox1.Controls.Add(Me.lblDuration)
        Me.GroupBox1.Controls.Add(Me.cmbDuration)
        Me.GroupBox1.Controls.Add(Me.lblTotalDuration)
        Me.GroupBox1.Controls.Add(Me.lblUnscheduledOrders)
        Me.GroupBox1.Controls.Add(Me.cmbUnscheduledRepairOrders)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(338, 177)
        Me.GroupBox1.TabIndex = 161
        Me.GroupBox1.TabStop = False
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.Location = New System.Drawing.Point(81, 151)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(13, 13)
        Me.lblDuration.TabIndex = 202
        Me.lblDuration.Text = "0"
        '
        'cmbDuration
        '
        Me.cmbDuration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDuration.FormattingEnabled = True
        Me.cmbDuration.Location = New System.Drawing.Point(13, 136)
        Me.cmbDuration.Name = "cmbDuration"
        Me.cmbDuration.Size = New System.Drawing.Size(62, 28)
        Me.cmbDuration.TabIndex = 200
        '
        'lblTotalDuration
        '
        Me.lblTotalDuration.AutoSize = True
        Me.lblTotalDuration.Location = New System.Drawing.Point(10, 120)
        Me.lblTotalDuration.Name = "lblTotalDuration"
        Me.lblTotalDuration.Size = New System.Drawing.Size(47, 13)
        Me.lblTotalDuration.TabIndex = 201
        Me.lblTotalDuration.Text = "Duration"
        '
        'lblUnscheduledOrders
        '
        Me.lblUnscheduledOrders.AutoSize = True
        Me.lblUnscheduledOrders.Location = New System.Drawing.Point(10, 59)
        Me.lblUnscheduledOrders.Name = "lblUnscheduledOrders"
        Me.lblUnscheduledOrders.Size = New System.Drawing.Size(118, 13)
        Me.lblUnscheduledOrders.TabIndex = 199
        Me.lblUnscheduledOrders.Text = "Unscheduled Estimates"
        '
        'cmbUnscheduledRepairOrders
        '
        Me.cmbUnscheduledRepairOrders.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbUnscheduledRepairOrders.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUnscheduledRepairOrders.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnscheduledRepairOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnscheduledRepairOrders.FormattingEnabled = True
        Me.cmbUnscheduledRepairOrders.Location = New System.Drawing.Point(13, 75)
        Me.cmbUnscheduledRepairOrders.Name = "cmbUnscheduledRepairOrders"
        Me.cmbUnscheduledRepairOrders.Size = New System.Drawing.Size(301, 28)
        Me.cmbUnscheduledRepairOrders.TabIndex = 198
        '
        'btnClose
        '
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(243, 195)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(97, 41)
        Me.btnClose.TabIndex = 162
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'radEstimates
        '
        Me.radEstimates.AutoSize = True
        Me.radEstimates.Checked = True
        Me.radEstimates.Location = New System.Drawing.Point(11, 20)
        Me.radEstimates.Name = "radEstimates"
        Me.radEstimates.Size = New System.Drawing.Size(70, 17)
        Me.radEstimates.TabIndex = 203
        Me.radEstimates.TabStop = True
        Me.radEstimates.Text = "Estimates"
        Me.radEstimates.UseVisualStyleBackColor = True
        '
        'radInvoices
        '
        Me.radInvoices.AutoSize = True
        Me.radInvoices.Location = New System.Drawing.Point(128, 19)
        Me.radInvoices.Name = "radInvoices"
        Me.radInvoices.Size = New System.Drawing.Size(65, 17)
        Me.radInvoices.TabIndex = 204
        Me.radInvoices.Text = "Invoices"
        Me.radInvoices.UseVisualStyleBackColor = True
        '
        'frmScheduleExistingEstimateInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(352, 247)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmScheduleExistingEstimateInvoice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Schedule Existing Estimate/Invoice"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents cmbDuration As System.Windows.Forms.ComboBox
    Friend WithEvents lblTotalDuration As System.Windows.Forms.Label
    Friend WithEvents lblUnscheduledOrders As System.Windows.Forms.Label
    Friend WithEvents cmbUnscheduledRepairOrders As System.Windows.Forms.ComboBox
    Friend WithEvents radInvoices As System.Windows.Forms.RadioButton
    Friend WithEvents radEstimates As System.Windows.Forms.RadioButton
End Class
