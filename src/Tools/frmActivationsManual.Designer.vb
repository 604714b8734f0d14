<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivationsManual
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
		Me.lblInstructions = New System.Windows.Forms.Label()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.btnCopyToClipBoard = New System.Windows.Forms.Button()
		Me.btnWhatIsMyCustomerCode = New System.Windows.Forms.Button()
		Me.btnActivate = New System.Windows.Forms.Button()
		Me.txtActivationCode = New System.Windows.Forms.TextBox()
		Me.lblActivationCode = New System.Windows.Forms.Label()
		Me.txtCustomerCode = New System.Windows.Forms.TextBox()
		Me.lblCustomerCodeBusinessName = New System.Windows.Forms.Label()
		Me.btnClose = New System.Windows.Forms.Button()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblInstructions
		'
		Me.lblInstructions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblInstructions.Location = New System.Drawing.Point(9, 7)
		Me.lblInstructions.Name = "lblInstructions"
		Me.lblInstructions.Size = New System.Drawing.Size(342, 222)
		Me.lblInstructions.TabIndex = 97
		Me.lblInstructions.Text = "Work Phone"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.btnCopyToClipBoard)
		Me.GroupBox1.Controls.Add(Me.btnWhatIsMyCustomerCode)
		Me.GroupBox1.Controls.Add(Me.btnActivate)
		Me.GroupBox1.Controls.Add(Me.txtActivationCode)
		Me.GroupBox1.Controls.Add(Me.lblActivationCode)
		Me.GroupBox1.Controls.Add(Me.txtCustomerCode)
		Me.GroupBox1.Controls.Add(Me.lblCustomerCodeBusinessName)
		Me.GroupBox1.Location = New System.Drawing.Point(9, 232)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(342, 214)
		Me.GroupBox1.TabIndex = 96
		Me.GroupBox1.TabStop = False
		'
		'btnCopyToClipBoard
		'
		Me.btnCopyToClipBoard.Location = New System.Drawing.Point(6, 116)
		Me.btnCopyToClipBoard.Name = "btnCopyToClipBoard"
		Me.btnCopyToClipBoard.Size = New System.Drawing.Size(330, 41)
		Me.btnCopyToClipBoard.TabIndex = 3
		Me.btnCopyToClipBoard.Text = "Copy Customer Code to Clipboard"
		Me.btnCopyToClipBoard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.btnCopyToClipBoard.UseVisualStyleBackColor = True
		'
		'btnWhatIsMyCustomerCode
		'
		Me.btnWhatIsMyCustomerCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnWhatIsMyCustomerCode.Location = New System.Drawing.Point(6, 163)
		Me.btnWhatIsMyCustomerCode.Name = "btnWhatIsMyCustomerCode"
		Me.btnWhatIsMyCustomerCode.Size = New System.Drawing.Size(330, 41)
		Me.btnWhatIsMyCustomerCode.TabIndex = 4
		Me.btnWhatIsMyCustomerCode.Text = "What is my Customer Code?"
		Me.btnWhatIsMyCustomerCode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.btnWhatIsMyCustomerCode.UseVisualStyleBackColor = True
		'
		'btnActivate
		'
		Me.btnActivate.Image = Global.Tools.My.Resources.Resources.process
		Me.btnActivate.Location = New System.Drawing.Point(200, 69)
		Me.btnActivate.Name = "btnActivate"
		Me.btnActivate.Size = New System.Drawing.Size(136, 41)
		Me.btnActivate.TabIndex = 2
		Me.btnActivate.Text = "Activate"
		Me.btnActivate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.btnActivate.UseVisualStyleBackColor = True
		'
		'txtActivationCode
		'
		Me.txtActivationCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtActivationCode.Location = New System.Drawing.Point(6, 75)
		Me.txtActivationCode.Name = "txtActivationCode"
		Me.txtActivationCode.Size = New System.Drawing.Size(182, 26)
		Me.txtActivationCode.TabIndex = 1
		'
		'lblActivationCode
		'
		Me.lblActivationCode.AutoSize = True
		Me.lblActivationCode.Location = New System.Drawing.Point(3, 59)
		Me.lblActivationCode.Name = "lblActivationCode"
		Me.lblActivationCode.Size = New System.Drawing.Size(82, 13)
		Me.lblActivationCode.TabIndex = 96
		Me.lblActivationCode.Text = "Activation Code"
		'
		'txtCustomerCode
		'
		Me.txtCustomerCode.Location = New System.Drawing.Point(6, 36)
		Me.txtCustomerCode.Name = "txtCustomerCode"
		Me.txtCustomerCode.Size = New System.Drawing.Size(330, 20)
		Me.txtCustomerCode.TabIndex = 0
		'
		'lblCustomerCodeBusinessName
		'
		Me.lblCustomerCodeBusinessName.AutoSize = True
		Me.lblCustomerCodeBusinessName.Location = New System.Drawing.Point(3, 16)
		Me.lblCustomerCodeBusinessName.Name = "lblCustomerCodeBusinessName"
		Me.lblCustomerCodeBusinessName.Size = New System.Drawing.Size(161, 13)
		Me.lblCustomerCodeBusinessName.TabIndex = 94
		Me.lblCustomerCodeBusinessName.Text = "Customer Code (Business Name)"
		'
		'btnClose
		'
		Me.btnClose.Image = Global.Tools.My.Resources.Resources._1001_cancel
		Me.btnClose.Location = New System.Drawing.Point(239, 452)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(112, 41)
		Me.btnClose.TabIndex = 95
		Me.btnClose.Text = "Close"
		Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.btnClose.UseVisualStyleBackColor = True
		'
		'frmActivationsManual
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(360, 501)
		Me.Controls.Add(Me.lblInstructions)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.btnClose)
		Me.Name = "frmActivationsManual"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Software Activation"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents lblInstructions As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents btnCopyToClipBoard As System.Windows.Forms.Button
	Friend WithEvents btnWhatIsMyCustomerCode As System.Windows.Forms.Button
	Friend WithEvents btnActivate As System.Windows.Forms.Button
	Friend WithEvents txtActivationCode As System.Windows.Forms.TextBox
	Friend WithEvents lblActivationCode As System.Windows.Forms.Label
	Friend WithEvents txtCustomerCode As System.Windows.Forms.TextBox
	Friend WithEvents lblCustomerCodeBusinessName As System.Windows.Forms.Label
	Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
