<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuthorizations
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblAuthorizedItems = New System.Windows.Forms.Label
        Me.lblApprovalReceivedBy = New System.Windows.Forms.Label
        Me.cmbEmployee = New System.Windows.Forms.ComboBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.lblDateApproved = New System.Windows.Forms.Label
        Me.dtDateApproved = New System.Windows.Forms.DateTimePicker
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.txtApprovedBy = New System.Windows.Forms.TextBox
        Me.lblApprovedBy = New System.Windows.Forms.Label
        Me.lblMethodOfApproval = New System.Windows.Forms.Label
        Me.cmbApprovalMethod = New System.Windows.Forms.ComboBox
        Me.txtAuthorizedAmount = New System.Windows.Forms.TextBox
        Me.lblAmount = New System.Windows.Forms.Label
        Me.lblLaborItem = New System.Windows.Forms.Label
        Me.cmbAuthorizedServiceDescription = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblAuthorizedItems)
        Me.GroupBox1.Controls.Add(Me.lblApprovalReceivedBy)
        Me.GroupBox1.Controls.Add(Me.cmbEmployee)
        Me.GroupBox1.Controls.Add(Me.btnClear)
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.btnUpdate)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.lblNotes)
        Me.GroupBox1.Controls.Add(Me.lblDateApproved)
        Me.GroupBox1.Controls.Add(Me.dtDateApproved)
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.txtApprovedBy)
        Me.GroupBox1.Controls.Add(Me.lblApprovedBy)
        Me.GroupBox1.Controls.Add(Me.lblMethodOfApproval)
        Me.GroupBox1.Controls.Add(Me.cmbApprovalMethod)
        Me.GroupBox1.Controls.Add(Me.txtAuthorizedAmount)
        Me.GroupBox1.Controls.Add(Me.lblAmount)
        Me.GroupBox1.Controls.Add(Me.lblLaborItem)
        Me.GroupBox1.Controls.Add(Me.cmbAuthorizedServiceDescription)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(525, 329)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'lblAuthorizedItems
        '
        Me.lblAuthorizedItems.AutoSize = True
        Me.lblAuthorizedItems.Location = New System.Drawing.Point(265, 16)
        Me.lblAuthorizedItems.Name = "lblAuthorizedItems"
        Me.lblAuthorizedItems.Size = New System.Drawing.Size(85, 13)
        Me.lblAuthorizedItems.TabIndex = 124
        Me.lblAuthorizedItems.Text = "Authorized Items"
        '
        'lblApprovalReceivedBy
        '
        Me.lblApprovalReceivedBy.AutoSize = True
        Me.lblApprovalReceivedBy.Location = New System.Drawing.Point(11, 153)
        Me.lblApprovalReceivedBy.Name = "lblApprovalReceivedBy"
        Me.lblApprovalReceivedBy.Size = New System.Drawing.Size(113, 13)
        Me.lblApprovalReceivedBy.TabIndex = 123
        Me.lblApprovalReceivedBy.Text = "Approval Received By"
        '
        'cmbEmployee
        '
        Me.cmbEmployee.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbEmployee.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmployee.FormattingEnabled = True
        Me.cmbEmployee.Location = New System.Drawing.Point(14, 169)
        Me.cmbEmployee.Name = "cmbEmployee"
        Me.cmbEmployee.Size = New System.Drawing.Size(239, 21)
        Me.cmbEmployee.TabIndex = 122
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(268, 266)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(127, 41)
        Me.btnClear.TabIndex = 121
        Me.btnClear.Text = "Clear"
        Me.btnClear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(401, 266)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.delete
        Me.btnDelete.Location = New System.Drawing.Point(435, 219)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(78, 41)
        Me.btnDelete.TabIndex = 120
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Image = My.Resources.Resources.document2
        Me.btnUpdate.Location = New System.Drawing.Point(351, 219)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(78, 41)
        Me.btnUpdate.TabIndex = 119
        Me.btnUpdate.Text = "Upd"
        Me.btnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Image = My.Resources.Resources.add
        Me.btnAdd.Location = New System.Drawing.Point(268, 219)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(78, 41)
        Me.btnAdd.TabIndex = 118
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(14, 216)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(236, 91)
        Me.txtNotes.TabIndex = 116
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(11, 200)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(35, 13)
        Me.lblNotes.TabIndex = 117
        Me.lblNotes.Text = "Notes"
        '
        'lblDateApproved
        '
        Me.lblDateApproved.AutoSize = True
        Me.lblDateApproved.Location = New System.Drawing.Point(11, 103)
        Me.lblDateApproved.Name = "lblDateApproved"
        Me.lblDateApproved.Size = New System.Drawing.Size(79, 13)
        Me.lblDateApproved.TabIndex = 103
        Me.lblDateApproved.Text = "Date Approved"
        '
        'dtDateApproved
        '
        Me.dtDateApproved.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDateApproved.Location = New System.Drawing.Point(14, 120)
        Me.dtDateApproved.Name = "dtDateApproved"
        Me.dtDateApproved.Size = New System.Drawing.Size(107, 20)
        Me.dtDateApproved.TabIndex = 102
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(268, 32)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(241, 173)
        Me.ListBox1.TabIndex = 115
        '
        'txtApprovedBy
        '
        Me.txtApprovedBy.Location = New System.Drawing.Point(146, 79)
        Me.txtApprovedBy.Name = "txtApprovedBy"
        Me.txtApprovedBy.Size = New System.Drawing.Size(107, 20)
        Me.txtApprovedBy.TabIndex = 100
        '
        'lblApprovedBy
        '
        Me.lblApprovedBy.AutoSize = True
        Me.lblApprovedBy.Location = New System.Drawing.Point(143, 63)
        Me.lblApprovedBy.Name = "lblApprovedBy"
        Me.lblApprovedBy.Size = New System.Drawing.Size(68, 13)
        Me.lblApprovedBy.TabIndex = 101
        Me.lblApprovedBy.Text = "Approved By"
        '
        'lblMethodOfApproval
        '
        Me.lblMethodOfApproval.AutoSize = True
        Me.lblMethodOfApproval.Location = New System.Drawing.Point(135, 107)
        Me.lblMethodOfApproval.Name = "lblMethodOfApproval"
        Me.lblMethodOfApproval.Size = New System.Drawing.Size(100, 13)
        Me.lblMethodOfApproval.TabIndex = 99
        Me.lblMethodOfApproval.Text = "Method of Approval"
        '
        'cmbApprovalMethod
        '
        Me.cmbApprovalMethod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbApprovalMethod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbApprovalMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbApprovalMethod.FormattingEnabled = True
        Me.cmbApprovalMethod.Location = New System.Drawing.Point(138, 123)
        Me.cmbApprovalMethod.Name = "cmbApprovalMethod"
        Me.cmbApprovalMethod.Size = New System.Drawing.Size(115, 21)
        Me.cmbApprovalMethod.TabIndex = 98
        '
        'txtAuthorizedAmount
        '
        Me.txtAuthorizedAmount.Location = New System.Drawing.Point(14, 79)
        Me.txtAuthorizedAmount.Name = "txtAuthorizedAmount"
        Me.txtAuthorizedAmount.Size = New System.Drawing.Size(107, 20)
        Me.txtAuthorizedAmount.TabIndex = 96
        Me.txtAuthorizedAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(11, 63)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(43, 13)
        Me.lblAmount.TabIndex = 97
        Me.lblAmount.Text = "Amount"
        '
        'lblLaborItem
        '
        Me.lblLaborItem.AutoSize = True
        Me.lblLaborItem.Location = New System.Drawing.Point(11, 19)
        Me.lblLaborItem.Name = "lblLaborItem"
        Me.lblLaborItem.Size = New System.Drawing.Size(137, 13)
        Me.lblLaborItem.TabIndex = 93
        Me.lblLaborItem.Text = "Labor Item to be Authorized"
        '
        'cmbAuthorizedServiceDescription
        '
        Me.cmbAuthorizedServiceDescription.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbAuthorizedServiceDescription.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAuthorizedServiceDescription.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAuthorizedServiceDescription.FormattingEnabled = True
        Me.cmbAuthorizedServiceDescription.Location = New System.Drawing.Point(14, 35)
        Me.cmbAuthorizedServiceDescription.Name = "cmbAuthorizedServiceDescription"
        Me.cmbAuthorizedServiceDescription.Size = New System.Drawing.Size(239, 21)
        Me.cmbAuthorizedServiceDescription.TabIndex = 92
        '
        'frmAuthorizations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(545, 354)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmAuthorizations"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Authorizations"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAuthorizedItems As System.Windows.Forms.Label
    Friend WithEvents lblApprovalReceivedBy As System.Windows.Forms.Label
    Friend WithEvents cmbEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents lblDateApproved As System.Windows.Forms.Label
    Friend WithEvents dtDateApproved As System.Windows.Forms.DateTimePicker
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents txtApprovedBy As System.Windows.Forms.TextBox
    Friend WithEvents lblApprovedBy As System.Windows.Forms.Label
    Friend WithEvents lblMethodOfApproval As System.Windows.Forms.Label
    Friend WithEvents cmbApprovalMethod As System.Windows.Forms.ComboBox
    Friend WithEvents txtAuthorizedAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblLaborItem As System.Windows.Forms.Label
    Friend WithEvents cmbAuthorizedServiceDescription As System.Windows.Forms.ComboBox

End Class
