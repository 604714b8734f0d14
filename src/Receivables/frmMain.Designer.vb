<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnViewInvoice = New System.Windows.Forms.Button()
        Me.btnViewPayments = New System.Windows.Forms.Button()
        Me.btnEnterPayment = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(240, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 165
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnViewInvoice
        '
        Me.btnViewInvoice.Image = CType(resources.GetObject("btnViewInvoice.Image"), System.Drawing.Image)
        Me.btnViewInvoice.Location = New System.Drawing.Point(309, 26)
        Me.btnViewInvoice.Name = "btnViewInvoice"
        Me.btnViewInvoice.Size = New System.Drawing.Size(112, 41)
        Me.btnViewInvoice.TabIndex = 164
        Me.btnViewInvoice.Text = "View Invoice"
        Me.btnViewInvoice.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnViewInvoice.UseVisualStyleBackColor = True
        Me.btnViewInvoice.Visible = False
        '
        'btnViewPayments
        '
        Me.btnViewPayments.Image = CType(resources.GetObject("btnViewPayments.Image"), System.Drawing.Image)
        Me.btnViewPayments.Location = New System.Drawing.Point(122, 6)
        Me.btnViewPayments.Name = "btnViewPayments"
        Me.btnViewPayments.Size = New System.Drawing.Size(112, 41)
        Me.btnViewPayments.TabIndex = 163
        Me.btnViewPayments.Text = "View Payments"
        Me.btnViewPayments.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnViewPayments.UseVisualStyleBackColor = True
        '
        'btnEnterPayment
        '
        Me.btnEnterPayment.Image = Global.Receivables.My.Resources.Resources.ok
        Me.btnEnterPayment.Location = New System.Drawing.Point(4, 6)
        Me.btnEnterPayment.Name = "btnEnterPayment"
        Me.btnEnterPayment.Size = New System.Drawing.Size(112, 41)
        Me.btnEnterPayment.TabIndex = 162
        Me.btnEnterPayment.Text = "Enter Payment"
        Me.btnEnterPayment.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEnterPayment.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 50)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnViewInvoice)
        Me.Controls.Add(Me.btnViewPayments)
        Me.Controls.Add(Me.btnEnterPayment)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receivables"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnViewInvoice As System.Windows.Forms.Button
    Friend WithEvents btnViewPayments As System.Windows.Forms.Button
    Friend WithEvents btnEnterPayment As System.Windows.Forms.Button

End Class
