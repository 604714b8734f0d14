<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivationsInstant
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
    Me.grpBusinessName = New System.Windows.Forms.GroupBox
    Me.txtCustomerCode = New System.Windows.Forms.TextBox
    Me.btnActivate = New System.Windows.Forms.Button
    Me.grpEmailAddress = New System.Windows.Forms.GroupBox
    Me.btnValidateEmail = New System.Windows.Forms.Button
    Me.txtEmailAddress = New System.Windows.Forms.TextBox
    Me.grpInstructions = New System.Windows.Forms.GroupBox
    Me.lblMsg = New System.Windows.Forms.Label
    Me.btnClose = New System.Windows.Forms.Button
    Me.grpBusinessName.SuspendLayout()
    Me.grpEmailAddress.SuspendLayout()
    Me.grpInstructions.SuspendLayout()
    Me.SuspendLayout()
    '
    'grpBusinessName
    '
    Me.grpBusinessName.Controls.Add(Me.txtCustomerCode)
    Me.grpBusinessName.Controls.Add(Me.btnActivate)
    Me.grpBusinessName.Location = New System.Drawing.Point(7, 201)
    Me.grpBusinessName.Name = "grpBusinessName"
    Me.grpBusinessName.Size = New System.Drawing.Size(474, 67)
    Me.grpBusinessName.TabIndex = 104
    Me.grpBusinessName.TabStop = False
    Me.grpBusinessName.Text = "4. Enter your business name"
    '
    'txtCustomerCode
    '
    Me.txtCustomerCode.Location = New System.Drawing.Point(10, 19)
    Me.txtCustomerCode.Name = "txtCustomerCode"
    Me.txtCustomerCode.Size = New System.Drawing.Size(231, 20)
    Me.txtCustomerCode.TabIndex = 95
    '
    'btnActivate
    '
    Me.btnActivate.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnActivate.Image = My.Resources.Resources.process
    Me.btnActivate.Location = New System.Drawing.Point(247, 19)
    Me.btnActivate.Name = "btnActivate"
    Me.btnActivate.Size = New System.Drawing.Size(221, 41)
    Me.btnActivate.TabIndex = 10
    Me.btnActivate.Text = "5. Activate Software"
    Me.btnActivate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.btnActivate.UseVisualStyleBackColor = True
    '
    'grpEmailAddress
    '
    Me.grpEmailAddress.Controls.Add(Me.btnValidateEmail)
    Me.grpEmailAddress.Controls.Add(Me.txtEmailAddress)
    Me.grpEmailAddress.Location = New System.Drawing.Point(7, 121)
    Me.grpEmailAddress.Name = "grpEmailAddress"
    Me.grpEmailAddress.Size = New System.Drawing.Size(475, 73)
    Me.grpEmailAddress.TabIndex = 103
    Me.grpEmailAddress.TabStop = False
    Me.grpEmailAddress.Text = "2. Enter the email address you used to purchase"
    '
    'btnValidateEmail
    '
    Me.btnValidateEmail.Image = My.Resources.Resources.process
    Me.btnValidateEmail.Location = New System.Drawing.Point(247, 19)
    Me.btnValidateEmail.Name = "btnValidateEmail"
    Me.btnValidateEmail.Size = New System.Drawing.Size(221, 41)
    Me.btnValidateEmail.TabIndex = 99
    Me.btnValidateEmail.Text = "3. Validate Email Addr"
    Me.btnValidateEmail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.btnValidateEmail.UseVisualStyleBackColor = True
    '
    'txtEmailAddress
    '
    Me.txtEmailAddress.Location = New System.Drawing.Point(10, 19)
    Me.txtEmailAddress.Name = "txtEmailAddress"
    Me.txtEmailAddress.Size = New System.Drawing.Size(231, 20)
    Me.txtEmailAddress.TabIndex = 97
    '
    'grpInstructions
    '
    Me.grpInstructions.Controls.Add(Me.lblMsg)
    Me.grpInstructions.Location = New System.Drawing.Point(7, 6)
    Me.grpInstructions.Name = "grpInstructions"
    Me.grpInstructions.Size = New System.Drawing.Size(474, 109)
    Me.grpInstructions.TabIndex = 102
    Me.grpInstructions.TabStop = False
    Me.grpInstructions.Text = "1. Carefully read these instructions."
    '
    'lblMsg
    '
    Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblMsg.Location = New System.Drawing.Point(7, 20)
    Me.lblMsg.Name = "lblMsg"
    Me.lblMsg.Size = New System.Drawing.Size(461, 75)
    Me.lblMsg.TabIndex = 0
    Me.lblMsg.Text = "Label1"
    '
    'btnClose
    '
    Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnClose.Image = My.Resources.Resources._1001_cancel
    Me.btnClose.Location = New System.Drawing.Point(369, 274)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(112, 41)
    Me.btnClose.TabIndex = 101
    Me.btnClose.Text = "Close"
    Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.btnClose.UseVisualStyleBackColor = True
    '
    'frmActivationsInstant
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(489, 320)
    Me.Controls.Add(Me.grpBusinessName)
    Me.Controls.Add(Me.grpEmailAddress)
    Me.Controls.Add(Me.grpInstructions)
    Me.Controls.Add(Me.btnClose)
    Me.Name = "frmActivationsInstant"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Instant Activation"
    Me.grpBusinessName.ResumeLayout(False)
    Me.grpBusinessName.PerformLayout()
    Me.grpEmailAddress.ResumeLayout(False)
    Me.grpEmailAddress.PerformLayout()
    Me.grpInstructions.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents grpBusinessName As System.Windows.Forms.GroupBox
  Friend WithEvents txtCustomerCode As System.Windows.Forms.TextBox
  Friend WithEvents btnActivate As System.Windows.Forms.Button
  Friend WithEvents grpEmailAddress As System.Windows.Forms.GroupBox
  Friend WithEvents btnValidateEmail As System.Windows.Forms.Button
  Friend WithEvents txtEmailAddress As System.Windows.Forms.TextBox
  Friend WithEvents grpInstructions As System.Windows.Forms.GroupBox
  Friend WithEvents lblMsg As System.Windows.Forms.Label
  Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
