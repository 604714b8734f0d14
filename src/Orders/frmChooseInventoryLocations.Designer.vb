<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChooseInventoryLocations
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
        Me.lblPartLoc10 = New System.Windows.Forms.Label
        Me.lblPartLoc9 = New System.Windows.Forms.Label
        Me.lblPartLoc8 = New System.Windows.Forms.Label
        Me.lblPartLoc7 = New System.Windows.Forms.Label
        Me.lblPartLoc6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPartLoc10QtyAmt = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPartLoc10Qty = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPartLoc9QtyAmt = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPartLoc9Qty = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtPartLoc8QtyAmt = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtPartLoc8Qty = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPartLoc7QtyAmt = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtpartLoc7Qty = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtPartLoc6QtyAmt = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtPartLoc6Qty = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.lblPartLoc5 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtPartLoc5QtyAmt = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtPartLoc5Qty = New System.Windows.Forms.TextBox
        Me.lblPartLoc4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPartLoc4QtyAmt = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPartLoc4Qty = New System.Windows.Forms.TextBox
        Me.lblPartLoc3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPartLoc3QtyAmt = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPartLoc3Qty = New System.Windows.Forms.TextBox
        Me.lblPartLoc2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPartLoc2QtyAmt = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPartLoc2Qty = New System.Windows.Forms.TextBox
        Me.lblPartLoc1 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPartLoc1QtyAmt = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPartLoc1Qty = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblPartLoc10)
        Me.GroupBox1.Controls.Add(Me.lblPartLoc9)
        Me.GroupBox1.Controls.Add(Me.lblPartLoc8)
        Me.GroupBox1.Controls.Add(Me.lblPartLoc7)
        Me.GroupBox1.Controls.Add(Me.lblPartLoc6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc10QtyAmt)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc10Qty)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc9QtyAmt)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc9Qty)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc8QtyAmt)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc8Qty)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc7QtyAmt)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtpartLoc7Qty)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc6QtyAmt)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc6Qty)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtTotal)
        Me.GroupBox1.Controls.Add(Me.lblPartLoc5)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc5QtyAmt)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc5Qty)
        Me.GroupBox1.Controls.Add(Me.lblPartLoc4)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc4QtyAmt)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc4Qty)
        Me.GroupBox1.Controls.Add(Me.lblPartLoc3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc3QtyAmt)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc3Qty)
        Me.GroupBox1.Controls.Add(Me.lblPartLoc2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc2QtyAmt)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc2Qty)
        Me.GroupBox1.Controls.Add(Me.lblPartLoc1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc1QtyAmt)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtPartLoc1Qty)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(449, 296)
        Me.GroupBox1.TabIndex = 93
        Me.GroupBox1.TabStop = False
        '
        'lblPartLoc10
        '
        Me.lblPartLoc10.AutoSize = True
        Me.lblPartLoc10.Location = New System.Drawing.Point(238, 231)
        Me.lblPartLoc10.Name = "lblPartLoc10"
        Me.lblPartLoc10.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc10.TabIndex = 143
        Me.lblPartLoc10.Text = "Part Loc:"
        '
        'lblPartLoc9
        '
        Me.lblPartLoc9.AutoSize = True
        Me.lblPartLoc9.Location = New System.Drawing.Point(238, 183)
        Me.lblPartLoc9.Name = "lblPartLoc9"
        Me.lblPartLoc9.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc9.TabIndex = 142
        Me.lblPartLoc9.Text = "Part Loc:"
        '
        'lblPartLoc8
        '
        Me.lblPartLoc8.AutoSize = True
        Me.lblPartLoc8.Location = New System.Drawing.Point(238, 135)
        Me.lblPartLoc8.Name = "lblPartLoc8"
        Me.lblPartLoc8.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc8.TabIndex = 141
        Me.lblPartLoc8.Text = "Part Loc:"
        '
        'lblPartLoc7
        '
        Me.lblPartLoc7.AutoSize = True
        Me.lblPartLoc7.Location = New System.Drawing.Point(238, 87)
        Me.lblPartLoc7.Name = "lblPartLoc7"
        Me.lblPartLoc7.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc7.TabIndex = 140
        Me.lblPartLoc7.Text = "Part Loc:"
        '
        'lblPartLoc6
        '
        Me.lblPartLoc6.AutoSize = True
        Me.lblPartLoc6.Location = New System.Drawing.Point(238, 40)
        Me.lblPartLoc6.Name = "lblPartLoc6"
        Me.lblPartLoc6.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc6.TabIndex = 139
        Me.lblPartLoc6.Text = "Part Loc:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(361, 212)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 138
        Me.Label3.Text = "Part Amt"
        '
        'txtPartLoc10QtyAmt
        '
        Me.txtPartLoc10QtyAmt.Location = New System.Drawing.Point(364, 228)
        Me.txtPartLoc10QtyAmt.Name = "txtPartLoc10QtyAmt"
        Me.txtPartLoc10QtyAmt.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc10QtyAmt.TabIndex = 123
        Me.txtPartLoc10QtyAmt.Text = "0"
        Me.txtPartLoc10QtyAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(291, 212)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 137
        Me.Label6.Text = "Loc Qty"
        '
        'txtPartLoc10Qty
        '
        Me.txtPartLoc10Qty.Location = New System.Drawing.Point(294, 228)
        Me.txtPartLoc10Qty.Name = "txtPartLoc10Qty"
        Me.txtPartLoc10Qty.ReadOnly = True
        Me.txtPartLoc10Qty.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc10Qty.TabIndex = 136
        Me.txtPartLoc10Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(361, 164)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 135
        Me.Label9.Text = "Part Amt"
        '
        'txtPartLoc9QtyAmt
        '
        Me.txtPartLoc9QtyAmt.Location = New System.Drawing.Point(364, 180)
        Me.txtPartLoc9QtyAmt.Name = "txtPartLoc9QtyAmt"
        Me.txtPartLoc9QtyAmt.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc9QtyAmt.TabIndex = 122
        Me.txtPartLoc9QtyAmt.Text = "0"
        Me.txtPartLoc9QtyAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(291, 164)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 134
        Me.Label13.Text = "Loc Qty"
        '
        'txtPartLoc9Qty
        '
        Me.txtPartLoc9Qty.Location = New System.Drawing.Point(294, 180)
        Me.txtPartLoc9Qty.Name = "txtPartLoc9Qty"
        Me.txtPartLoc9Qty.ReadOnly = True
        Me.txtPartLoc9Qty.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc9Qty.TabIndex = 133
        Me.txtPartLoc9Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(361, 116)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 13)
        Me.Label16.TabIndex = 132
        Me.Label16.Text = "Part Amt"
        '
        'txtPartLoc8QtyAmt
        '
        Me.txtPartLoc8QtyAmt.Location = New System.Drawing.Point(364, 132)
        Me.txtPartLoc8QtyAmt.Name = "txtPartLoc8QtyAmt"
        Me.txtPartLoc8QtyAmt.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc8QtyAmt.TabIndex = 121
        Me.txtPartLoc8QtyAmt.Text = "0"
        Me.txtPartLoc8QtyAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(291, 116)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(44, 13)
        Me.Label17.TabIndex = 131
        Me.Label17.Text = "Loc Qty"
        '
        'txtPartLoc8Qty
        '
        Me.txtPartLoc8Qty.Location = New System.Drawing.Point(294, 132)
        Me.txtPartLoc8Qty.Name = "txtPartLoc8Qty"
        Me.txtPartLoc8Qty.ReadOnly = True
        Me.txtPartLoc8Qty.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc8Qty.TabIndex = 130
        Me.txtPartLoc8Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(361, 68)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 13)
        Me.Label18.TabIndex = 129
        Me.Label18.Text = "Part Amt"
        '
        'txtPartLoc7QtyAmt
        '
        Me.txtPartLoc7QtyAmt.Location = New System.Drawing.Point(364, 84)
        Me.txtPartLoc7QtyAmt.Name = "txtPartLoc7QtyAmt"
        Me.txtPartLoc7QtyAmt.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc7QtyAmt.TabIndex = 120
        Me.txtPartLoc7QtyAmt.Text = "0"
        Me.txtPartLoc7QtyAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(291, 68)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 13)
        Me.Label19.TabIndex = 128
        Me.Label19.Text = "Loc Qty"
        '
        'txtpartLoc7Qty
        '
        Me.txtpartLoc7Qty.Location = New System.Drawing.Point(294, 84)
        Me.txtpartLoc7Qty.Name = "txtpartLoc7Qty"
        Me.txtpartLoc7Qty.ReadOnly = True
        Me.txtpartLoc7Qty.Size = New System.Drawing.Size(64, 20)
        Me.txtpartLoc7Qty.TabIndex = 127
        Me.txtpartLoc7Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(361, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 13)
        Me.Label20.TabIndex = 126
        Me.Label20.Text = "Part Amt"
        '
        'txtPartLoc6QtyAmt
        '
        Me.txtPartLoc6QtyAmt.Location = New System.Drawing.Point(364, 37)
        Me.txtPartLoc6QtyAmt.Name = "txtPartLoc6QtyAmt"
        Me.txtPartLoc6QtyAmt.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc6QtyAmt.TabIndex = 119
        Me.txtPartLoc6QtyAmt.Text = "0"
        Me.txtPartLoc6QtyAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(291, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 13)
        Me.Label21.TabIndex = 125
        Me.Label21.Text = "Loc Qty"
        '
        'txtPartLoc6Qty
        '
        Me.txtPartLoc6Qty.Location = New System.Drawing.Point(294, 37)
        Me.txtPartLoc6Qty.Name = "txtPartLoc6Qty"
        Me.txtPartLoc6Qty.ReadOnly = True
        Me.txtPartLoc6Qty.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc6Qty.TabIndex = 124
        Me.txtPartLoc6Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(308, 277)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = "Total"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(364, 270)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(64, 20)
        Me.txtTotal.TabIndex = 5
        Me.txtTotal.Text = "0"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPartLoc5
        '
        Me.lblPartLoc5.AutoSize = True
        Me.lblPartLoc5.Location = New System.Drawing.Point(16, 235)
        Me.lblPartLoc5.Name = "lblPartLoc5"
        Me.lblPartLoc5.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc5.TabIndex = 116
        Me.lblPartLoc5.Text = "Part Loc:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(145, 212)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 13)
        Me.Label14.TabIndex = 115
        Me.Label14.Text = "Part Amt"
        '
        'txtPartLoc5QtyAmt
        '
        Me.txtPartLoc5QtyAmt.Location = New System.Drawing.Point(148, 228)
        Me.txtPartLoc5QtyAmt.Name = "txtPartLoc5QtyAmt"
        Me.txtPartLoc5QtyAmt.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc5QtyAmt.TabIndex = 4
        Me.txtPartLoc5QtyAmt.Text = "0"
        Me.txtPartLoc5QtyAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(75, 212)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 113
        Me.Label15.Text = "Loc Qty"
        '
        'txtPartLoc5Qty
        '
        Me.txtPartLoc5Qty.Location = New System.Drawing.Point(78, 228)
        Me.txtPartLoc5Qty.Name = "txtPartLoc5Qty"
        Me.txtPartLoc5Qty.ReadOnly = True
        Me.txtPartLoc5Qty.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc5Qty.TabIndex = 112
        Me.txtPartLoc5Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPartLoc4
        '
        Me.lblPartLoc4.AutoSize = True
        Me.lblPartLoc4.Location = New System.Drawing.Point(16, 187)
        Me.lblPartLoc4.Name = "lblPartLoc4"
        Me.lblPartLoc4.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc4.TabIndex = 111
        Me.lblPartLoc4.Text = "Part Loc:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(145, 164)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 110
        Me.Label10.Text = "Part Amt"
        '
        'txtPartLoc4QtyAmt
        '
        Me.txtPartLoc4QtyAmt.Location = New System.Drawing.Point(148, 180)
        Me.txtPartLoc4QtyAmt.Name = "txtPartLoc4QtyAmt"
        Me.txtPartLoc4QtyAmt.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc4QtyAmt.TabIndex = 3
        Me.txtPartLoc4QtyAmt.Text = "0"
        Me.txtPartLoc4QtyAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(75, 164)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 108
        Me.Label12.Text = "Loc Qty"
        '
        'txtPartLoc4Qty
        '
        Me.txtPartLoc4Qty.Location = New System.Drawing.Point(78, 180)
        Me.txtPartLoc4Qty.Name = "txtPartLoc4Qty"
        Me.txtPartLoc4Qty.ReadOnly = True
        Me.txtPartLoc4Qty.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc4Qty.TabIndex = 107
        Me.txtPartLoc4Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPartLoc3
        '
        Me.lblPartLoc3.AutoSize = True
        Me.lblPartLoc3.Location = New System.Drawing.Point(16, 139)
        Me.lblPartLoc3.Name = "lblPartLoc3"
        Me.lblPartLoc3.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc3.TabIndex = 106
        Me.lblPartLoc3.Text = "Part Loc:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(145, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 105
        Me.Label7.Text = "Part Amt"
        '
        'txtPartLoc3QtyAmt
        '
        Me.txtPartLoc3QtyAmt.Location = New System.Drawing.Point(148, 132)
        Me.txtPartLoc3QtyAmt.Name = "txtPartLoc3QtyAmt"
        Me.txtPartLoc3QtyAmt.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc3QtyAmt.TabIndex = 2
        Me.txtPartLoc3QtyAmt.Text = "0"
        Me.txtPartLoc3QtyAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(75, 116)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 103
        Me.Label8.Text = "Loc Qty"
        '
        'txtPartLoc3Qty
        '
        Me.txtPartLoc3Qty.Location = New System.Drawing.Point(78, 132)
        Me.txtPartLoc3Qty.Name = "txtPartLoc3Qty"
        Me.txtPartLoc3Qty.ReadOnly = True
        Me.txtPartLoc3Qty.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc3Qty.TabIndex = 102
        Me.txtPartLoc3Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPartLoc2
        '
        Me.lblPartLoc2.AutoSize = True
        Me.lblPartLoc2.Location = New System.Drawing.Point(16, 91)
        Me.lblPartLoc2.Name = "lblPartLoc2"
        Me.lblPartLoc2.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc2.TabIndex = 101
        Me.lblPartLoc2.Text = "Part Loc:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(145, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Part Amt"
        '
        'txtPartLoc2QtyAmt
        '
        Me.txtPartLoc2QtyAmt.Location = New System.Drawing.Point(148, 84)
        Me.txtPartLoc2QtyAmt.Name = "txtPartLoc2QtyAmt"
        Me.txtPartLoc2QtyAmt.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc2QtyAmt.TabIndex = 1
        Me.txtPartLoc2QtyAmt.Text = "0"
        Me.txtPartLoc2QtyAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(75, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 98
        Me.Label5.Text = "Loc Qty"
        '
        'txtPartLoc2Qty
        '
        Me.txtPartLoc2Qty.Location = New System.Drawing.Point(78, 84)
        Me.txtPartLoc2Qty.Name = "txtPartLoc2Qty"
        Me.txtPartLoc2Qty.ReadOnly = True
        Me.txtPartLoc2Qty.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc2Qty.TabIndex = 97
        Me.txtPartLoc2Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPartLoc1
        '
        Me.lblPartLoc1.AutoSize = True
        Me.lblPartLoc1.Location = New System.Drawing.Point(16, 44)
        Me.lblPartLoc1.Name = "lblPartLoc1"
        Me.lblPartLoc1.Size = New System.Drawing.Size(50, 13)
        Me.lblPartLoc1.TabIndex = 96
        Me.lblPartLoc1.Text = "Part Loc:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(145, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Part Amt"
        '
        'txtPartLoc1QtyAmt
        '
        Me.txtPartLoc1QtyAmt.Location = New System.Drawing.Point(148, 37)
        Me.txtPartLoc1QtyAmt.Name = "txtPartLoc1QtyAmt"
        Me.txtPartLoc1QtyAmt.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc1QtyAmt.TabIndex = 0
        Me.txtPartLoc1QtyAmt.Text = "0"
        Me.txtPartLoc1QtyAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(75, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 93
        Me.Label11.Text = "Loc Qty"
        '
        'txtPartLoc1Qty
        '
        Me.txtPartLoc1Qty.Location = New System.Drawing.Point(78, 37)
        Me.txtPartLoc1Qty.Name = "txtPartLoc1Qty"
        Me.txtPartLoc1Qty.ReadOnly = True
        Me.txtPartLoc1Qty.Size = New System.Drawing.Size(64, 20)
        Me.txtPartLoc1Qty.TabIndex = 92
        Me.txtPartLoc1Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnClose
        '
        Me.btnClose.Image = Global.Orders.My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(350, 313)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 92
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmChooseInventoryLocations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(475, 365)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmChooseInventoryLocations"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Choose Inventory Locations"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPartLoc10 As System.Windows.Forms.Label
    Friend WithEvents lblPartLoc9 As System.Windows.Forms.Label
    Friend WithEvents lblPartLoc8 As System.Windows.Forms.Label
    Friend WithEvents lblPartLoc7 As System.Windows.Forms.Label
    Friend WithEvents lblPartLoc6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc10QtyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc10Qty As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc9QtyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc9Qty As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc8QtyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc8Qty As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc7QtyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtpartLoc7Qty As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc6QtyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc6Qty As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc5QtyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc5Qty As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc4QtyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc4Qty As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc3QtyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc3Qty As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc2QtyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc2Qty As System.Windows.Forms.TextBox
    Friend WithEvents lblPartLoc1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc1QtyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPartLoc1Qty As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
