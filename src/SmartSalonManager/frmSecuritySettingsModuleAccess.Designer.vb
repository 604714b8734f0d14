<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecuritySettingsModuleAccess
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkTanPkgsModify = New System.Windows.Forms.CheckBox()
        Me.chkTanPkgsView = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkTanApptsModify = New System.Windows.Forms.CheckBox()
        Me.chkTanApptsView = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkTanSvcesModify = New System.Windows.Forms.CheckBox()
        Me.chkTanSvcesView = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkTanBedsModify = New System.Windows.Forms.CheckBox()
        Me.chkTanBedsView = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chkResApptsModify = New System.Windows.Forms.CheckBox()
        Me.chkResApptsView = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkResourcesModify = New System.Windows.Forms.CheckBox()
        Me.chkResourcesView = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkOtherReportsView = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkGiftCertsModify = New System.Windows.Forms.CheckBox()
        Me.chkGiftCertsView = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkMarketingModify = New System.Windows.Forms.CheckBox()
        Me.chkMarketingView = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkClientIDView = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkOnlineModify = New System.Windows.Forms.CheckBox()
        Me.chkOnlineView = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkSelectAll = New System.Windows.Forms.CheckBox()
        Me.chkClientsModify = New System.Windows.Forms.CheckBox()
        Me.chkClientsView = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkAppointmentsModify = New System.Windows.Forms.CheckBox()
        Me.chkAppointmentsView = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkSuppliersModify = New System.Windows.Forms.CheckBox()
        Me.chkSuppliersView = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkFinancialReportsView = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkSalesModify = New System.Windows.Forms.CheckBox()
        Me.chkSalesView = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkProductsModify = New System.Windows.Forms.CheckBox()
        Me.chkProductsView = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkEmployeesModify = New System.Windows.Forms.CheckBox()
        Me.chkEmployeesView = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkPackagesModify = New System.Windows.Forms.CheckBox()
        Me.chkPackagesView = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkServicesModify = New System.Windows.Forms.CheckBox()
        Me.chkServicesView = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLoginName = New System.Windows.Forms.TextBox()
        Me.lblSubCategory = New System.Windows.Forms.Label()
        Me.cmbLoginID = New System.Windows.Forms.ComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkTanPkgsModify)
        Me.GroupBox1.Controls.Add(Me.chkTanPkgsView)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.chkTanApptsModify)
        Me.GroupBox1.Controls.Add(Me.chkTanApptsView)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.chkTanSvcesModify)
        Me.GroupBox1.Controls.Add(Me.chkTanSvcesView)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.chkTanBedsModify)
        Me.GroupBox1.Controls.Add(Me.chkTanBedsView)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.chkResApptsModify)
        Me.GroupBox1.Controls.Add(Me.chkResApptsView)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.chkResourcesModify)
        Me.GroupBox1.Controls.Add(Me.chkResourcesView)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.chkOtherReportsView)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.chkGiftCertsModify)
        Me.GroupBox1.Controls.Add(Me.chkGiftCertsView)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.chkMarketingModify)
        Me.GroupBox1.Controls.Add(Me.chkMarketingView)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.chkClientIDView)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.chkOnlineModify)
        Me.GroupBox1.Controls.Add(Me.chkOnlineView)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.chkSelectAll)
        Me.GroupBox1.Controls.Add(Me.chkClientsModify)
        Me.GroupBox1.Controls.Add(Me.chkClientsView)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.chkAppointmentsModify)
        Me.GroupBox1.Controls.Add(Me.chkAppointmentsView)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.chkSuppliersModify)
        Me.GroupBox1.Controls.Add(Me.chkSuppliersView)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.chkFinancialReportsView)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.chkSalesModify)
        Me.GroupBox1.Controls.Add(Me.chkSalesView)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.chkProductsModify)
        Me.GroupBox1.Controls.Add(Me.chkProductsView)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.chkEmployeesModify)
        Me.GroupBox1.Controls.Add(Me.chkEmployeesView)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.chkPackagesModify)
        Me.GroupBox1.Controls.Add(Me.chkPackagesView)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.chkServicesModify)
        Me.GroupBox1.Controls.Add(Me.chkServicesView)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(225, 449)
        Me.GroupBox1.TabIndex = 130
        Me.GroupBox1.TabStop = False
        '
        'chkTanPkgsModify
        '
        Me.chkTanPkgsModify.AutoSize = True
        Me.chkTanPkgsModify.Location = New System.Drawing.Point(160, 223)
        Me.chkTanPkgsModify.Name = "chkTanPkgsModify"
        Me.chkTanPkgsModify.Size = New System.Drawing.Size(15, 14)
        Me.chkTanPkgsModify.TabIndex = 119
        Me.chkTanPkgsModify.UseVisualStyleBackColor = True
        '
        'chkTanPkgsView
        '
        Me.chkTanPkgsView.AutoSize = True
        Me.chkTanPkgsView.Location = New System.Drawing.Point(109, 223)
        Me.chkTanPkgsView.Name = "chkTanPkgsView"
        Me.chkTanPkgsView.Size = New System.Drawing.Size(15, 14)
        Me.chkTanPkgsView.TabIndex = 118
        Me.chkTanPkgsView.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 224)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 13)
        Me.Label20.TabIndex = 165
        Me.Label20.Text = "Tan Pkgs"
        '
        'chkTanApptsModify
        '
        Me.chkTanApptsModify.AutoSize = True
        Me.chkTanApptsModify.Location = New System.Drawing.Point(160, 163)
        Me.chkTanApptsModify.Name = "chkTanApptsModify"
        Me.chkTanApptsModify.Size = New System.Drawing.Size(15, 14)
        Me.chkTanApptsModify.TabIndex = 113
        Me.chkTanApptsModify.UseVisualStyleBackColor = True
        '
        'chkTanApptsView
        '
        Me.chkTanApptsView.AutoSize = True
        Me.chkTanApptsView.Location = New System.Drawing.Point(109, 163)
        Me.chkTanApptsView.Name = "chkTanApptsView"
        Me.chkTanApptsView.Size = New System.Drawing.Size(15, 14)
        Me.chkTanApptsView.TabIndex = 112
        Me.chkTanApptsView.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 164)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 13)
        Me.Label12.TabIndex = 162
        Me.Label12.Text = "Tan Appts"
        '
        'chkTanSvcesModify
        '
        Me.chkTanSvcesModify.AutoSize = True
        Me.chkTanSvcesModify.Location = New System.Drawing.Point(160, 183)
        Me.chkTanSvcesModify.Name = "chkTanSvcesModify"
        Me.chkTanSvcesModify.Size = New System.Drawing.Size(15, 14)
        Me.chkTanSvcesModify.TabIndex = 115
        Me.chkTanSvcesModify.UseVisualStyleBackColor = True
        '
        'chkTanSvcesView
        '
        Me.chkTanSvcesView.AutoSize = True
        Me.chkTanSvcesView.Location = New System.Drawing.Point(109, 183)
        Me.chkTanSvcesView.Name = "chkTanSvcesView"
        Me.chkTanSvcesView.Size = New System.Drawing.Size(15, 14)
        Me.chkTanSvcesView.TabIndex = 114
        Me.chkTanSvcesView.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 184)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 13)
        Me.Label21.TabIndex = 159
        Me.Label21.Text = "Tan Svces"
        '
        'chkTanBedsModify
        '
        Me.chkTanBedsModify.AutoSize = True
        Me.chkTanBedsModify.Location = New System.Drawing.Point(160, 203)
        Me.chkTanBedsModify.Name = "chkTanBedsModify"
        Me.chkTanBedsModify.Size = New System.Drawing.Size(15, 14)
        Me.chkTanBedsModify.TabIndex = 117
        Me.chkTanBedsModify.UseVisualStyleBackColor = True
        '
        'chkTanBedsView
        '
        Me.chkTanBedsView.AutoSize = True
        Me.chkTanBedsView.Location = New System.Drawing.Point(109, 203)
        Me.chkTanBedsView.Name = "chkTanBedsView"
        Me.chkTanBedsView.Size = New System.Drawing.Size(15, 14)
        Me.chkTanBedsView.TabIndex = 116
        Me.chkTanBedsView.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(4, 204)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 13)
        Me.Label22.TabIndex = 156
        Me.Label22.Text = "Tan Beds"
        '
        'chkResApptsModify
        '
        Me.chkResApptsModify.AutoSize = True
        Me.chkResApptsModify.Location = New System.Drawing.Point(160, 263)
        Me.chkResApptsModify.Name = "chkResApptsModify"
        Me.chkResApptsModify.Size = New System.Drawing.Size(15, 14)
        Me.chkResApptsModify.TabIndex = 155
        Me.chkResApptsModify.UseVisualStyleBackColor = True
        '
        'chkResApptsView
        '
        Me.chkResApptsView.AutoSize = True
        Me.chkResApptsView.Location = New System.Drawing.Point(109, 263)
        Me.chkResApptsView.Name = "chkResApptsView"
        Me.chkResApptsView.Size = New System.Drawing.Size(15, 14)
        Me.chkResApptsView.TabIndex = 154
        Me.chkResApptsView.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 264)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 153
        Me.Label11.Text = "Res Appts"
        '
        'chkResourcesModify
        '
        Me.chkResourcesModify.AutoSize = True
        Me.chkResourcesModify.Location = New System.Drawing.Point(160, 243)
        Me.chkResourcesModify.Name = "chkResourcesModify"
        Me.chkResourcesModify.Size = New System.Drawing.Size(15, 14)
        Me.chkResourcesModify.TabIndex = 152
        Me.chkResourcesModify.UseVisualStyleBackColor = True
        '
        'chkResourcesView
        '
        Me.chkResourcesView.AutoSize = True
        Me.chkResourcesView.Location = New System.Drawing.Point(109, 243)
        Me.chkResourcesView.Name = "chkResourcesView"
        Me.chkResourcesView.Size = New System.Drawing.Size(15, 14)
        Me.chkResourcesView.TabIndex = 151
        Me.chkResourcesView.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 244)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 150
        Me.Label8.Text = "Resources"
        '
        'chkOtherReportsView
        '
        Me.chkOtherReportsView.AutoSize = True
        Me.chkOtherReportsView.Location = New System.Drawing.Point(110, 425)
        Me.chkOtherReportsView.Name = "chkOtherReportsView"
        Me.chkOtherReportsView.Size = New System.Drawing.Size(15, 14)
        Me.chkOtherReportsView.TabIndex = 149
        Me.chkOtherReportsView.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(5, 426)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 13)
        Me.Label19.TabIndex = 148
        Me.Label19.Text = "Other Reports"
        '
        'chkGiftCertsModify
        '
        Me.chkGiftCertsModify.AutoSize = True
        Me.chkGiftCertsModify.Location = New System.Drawing.Point(161, 345)
        Me.chkGiftCertsModify.Name = "chkGiftCertsModify"
        Me.chkGiftCertsModify.Size = New System.Drawing.Size(15, 14)
        Me.chkGiftCertsModify.TabIndex = 147
        Me.chkGiftCertsModify.UseVisualStyleBackColor = True
        '
        'chkGiftCertsView
        '
        Me.chkGiftCertsView.AutoSize = True
        Me.chkGiftCertsView.Location = New System.Drawing.Point(110, 345)
        Me.chkGiftCertsView.Name = "chkGiftCertsView"
        Me.chkGiftCertsView.Size = New System.Drawing.Size(15, 14)
        Me.chkGiftCertsView.TabIndex = 146
        Me.chkGiftCertsView.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 346)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 145
        Me.Label15.Text = "Gift Certs"
        '
        'chkMarketingModify
        '
        Me.chkMarketingModify.AutoSize = True
        Me.chkMarketingModify.Location = New System.Drawing.Point(161, 365)
        Me.chkMarketingModify.Name = "chkMarketingModify"
        Me.chkMarketingModify.Size = New System.Drawing.Size(15, 14)
        Me.chkMarketingModify.TabIndex = 144
        Me.chkMarketingModify.UseVisualStyleBackColor = True
        '
        'chkMarketingView
        '
        Me.chkMarketingView.AutoSize = True
        Me.chkMarketingView.Location = New System.Drawing.Point(110, 365)
        Me.chkMarketingView.Name = "chkMarketingView"
        Me.chkMarketingView.Size = New System.Drawing.Size(15, 14)
        Me.chkMarketingView.TabIndex = 143
        Me.chkMarketingView.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(5, 366)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 142
        Me.Label16.Text = "Marketing"
        '
        'chkClientIDView
        '
        Me.chkClientIDView.AutoSize = True
        Me.chkClientIDView.Location = New System.Drawing.Point(110, 325)
        Me.chkClientIDView.Name = "chkClientIDView"
        Me.chkClientIDView.Size = New System.Drawing.Size(15, 14)
        Me.chkClientIDView.TabIndex = 140
        Me.chkClientIDView.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(5, 326)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 13)
        Me.Label17.TabIndex = 139
        Me.Label17.Text = "Client ID"
        '
        'chkOnlineModify
        '
        Me.chkOnlineModify.AutoSize = True
        Me.chkOnlineModify.Location = New System.Drawing.Point(161, 385)
        Me.chkOnlineModify.Name = "chkOnlineModify"
        Me.chkOnlineModify.Size = New System.Drawing.Size(15, 14)
        Me.chkOnlineModify.TabIndex = 138
        Me.chkOnlineModify.UseVisualStyleBackColor = True
        '
        'chkOnlineView
        '
        Me.chkOnlineView.AutoSize = True
        Me.chkOnlineView.Location = New System.Drawing.Point(110, 385)
        Me.chkOnlineView.Name = "chkOnlineView"
        Me.chkOnlineView.Size = New System.Drawing.Size(15, 14)
        Me.chkOnlineView.TabIndex = 137
        Me.chkOnlineView.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 386)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 136
        Me.Label18.Text = "Online"
        '
        'chkSelectAll
        '
        Me.chkSelectAll.AutoSize = True
        Me.chkSelectAll.Location = New System.Drawing.Point(8, 19)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(70, 17)
        Me.chkSelectAll.TabIndex = 135
        Me.chkSelectAll.Text = "Select All"
        Me.chkSelectAll.UseVisualStyleBackColor = True
        '
        'chkClientsModify
        '
        Me.chkClientsModify.AutoSize = True
        Me.chkClientsModify.Location = New System.Drawing.Point(160, 62)
        Me.chkClientsModify.Name = "chkClientsModify"
        Me.chkClientsModify.Size = New System.Drawing.Size(15, 14)
        Me.chkClientsModify.TabIndex = 134
        Me.chkClientsModify.UseVisualStyleBackColor = True
        '
        'chkClientsView
        '
        Me.chkClientsView.AutoSize = True
        Me.chkClientsView.Location = New System.Drawing.Point(109, 62)
        Me.chkClientsView.Name = "chkClientsView"
        Me.chkClientsView.Size = New System.Drawing.Size(15, 14)
        Me.chkClientsView.TabIndex = 133
        Me.chkClientsView.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 63)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 132
        Me.Label14.Text = "Clients"
        '
        'chkAppointmentsModify
        '
        Me.chkAppointmentsModify.AutoSize = True
        Me.chkAppointmentsModify.Location = New System.Drawing.Point(160, 42)
        Me.chkAppointmentsModify.Name = "chkAppointmentsModify"
        Me.chkAppointmentsModify.Size = New System.Drawing.Size(15, 14)
        Me.chkAppointmentsModify.TabIndex = 131
        Me.chkAppointmentsModify.UseVisualStyleBackColor = True
        '
        'chkAppointmentsView
        '
        Me.chkAppointmentsView.AutoSize = True
        Me.chkAppointmentsView.Location = New System.Drawing.Point(109, 42)
        Me.chkAppointmentsView.Name = "chkAppointmentsView"
        Me.chkAppointmentsView.Size = New System.Drawing.Size(15, 14)
        Me.chkAppointmentsView.TabIndex = 130
        Me.chkAppointmentsView.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(4, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 13)
        Me.Label13.TabIndex = 129
        Me.Label13.Text = "Appointments"
        '
        'chkSuppliersModify
        '
        Me.chkSuppliersModify.AutoSize = True
        Me.chkSuppliersModify.Location = New System.Drawing.Point(160, 303)
        Me.chkSuppliersModify.Name = "chkSuppliersModify"
        Me.chkSuppliersModify.Size = New System.Drawing.Size(15, 14)
        Me.chkSuppliersModify.TabIndex = 122
        Me.chkSuppliersModify.UseVisualStyleBackColor = True
        '
        'chkSuppliersView
        '
        Me.chkSuppliersView.AutoSize = True
        Me.chkSuppliersView.Location = New System.Drawing.Point(109, 303)
        Me.chkSuppliersView.Name = "chkSuppliersView"
        Me.chkSuppliersView.Size = New System.Drawing.Size(15, 14)
        Me.chkSuppliersView.TabIndex = 121
        Me.chkSuppliersView.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 304)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 120
        Me.Label10.Text = "Suppliers"
        '
        'chkFinancialReportsView
        '
        Me.chkFinancialReportsView.AutoSize = True
        Me.chkFinancialReportsView.Location = New System.Drawing.Point(110, 405)
        Me.chkFinancialReportsView.Name = "chkFinancialReportsView"
        Me.chkFinancialReportsView.Size = New System.Drawing.Size(15, 14)
        Me.chkFinancialReportsView.TabIndex = 119
        Me.chkFinancialReportsView.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 406)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 118
        Me.Label9.Text = "Financial Reports"
        '
        'chkSalesModify
        '
        Me.chkSalesModify.AutoSize = True
        Me.chkSalesModify.Location = New System.Drawing.Point(160, 283)
        Me.chkSalesModify.Name = "chkSalesModify"
        Me.chkSalesModify.Size = New System.Drawing.Size(15, 14)
        Me.chkSalesModify.TabIndex = 114
        Me.chkSalesModify.UseVisualStyleBackColor = True
        '
        'chkSalesView
        '
        Me.chkSalesView.AutoSize = True
        Me.chkSalesView.Location = New System.Drawing.Point(109, 283)
        Me.chkSalesView.Name = "chkSalesView"
        Me.chkSalesView.Size = New System.Drawing.Size(15, 14)
        Me.chkSalesView.TabIndex = 113
        Me.chkSalesView.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 284)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 112
        Me.Label7.Text = "Sales"
        '
        'chkProductsModify
        '
        Me.chkProductsModify.AutoSize = True
        Me.chkProductsModify.Location = New System.Drawing.Point(160, 142)
        Me.chkProductsModify.Name = "chkProductsModify"
        Me.chkProductsModify.Size = New System.Drawing.Size(15, 14)
        Me.chkProductsModify.TabIndex = 111
        Me.chkProductsModify.UseVisualStyleBackColor = True
        '
        'chkProductsView
        '
        Me.chkProductsView.AutoSize = True
        Me.chkProductsView.Location = New System.Drawing.Point(109, 142)
        Me.chkProductsView.Name = "chkProductsView"
        Me.chkProductsView.Size = New System.Drawing.Size(15, 14)
        Me.chkProductsView.TabIndex = 110
        Me.chkProductsView.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "Products"
        '
        'chkEmployeesModify
        '
        Me.chkEmployeesModify.AutoSize = True
        Me.chkEmployeesModify.Location = New System.Drawing.Point(160, 122)
        Me.chkEmployeesModify.Name = "chkEmployeesModify"
        Me.chkEmployeesModify.Size = New System.Drawing.Size(15, 14)
        Me.chkEmployeesModify.TabIndex = 108
        Me.chkEmployeesModify.UseVisualStyleBackColor = True
        '
        'chkEmployeesView
        '
        Me.chkEmployeesView.AutoSize = True
        Me.chkEmployeesView.Location = New System.Drawing.Point(109, 122)
        Me.chkEmployeesView.Name = "chkEmployeesView"
        Me.chkEmployeesView.Size = New System.Drawing.Size(15, 14)
        Me.chkEmployeesView.TabIndex = 107
        Me.chkEmployeesView.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 106
        Me.Label5.Text = "Employees"
        '
        'chkPackagesModify
        '
        Me.chkPackagesModify.AutoSize = True
        Me.chkPackagesModify.Location = New System.Drawing.Point(160, 102)
        Me.chkPackagesModify.Name = "chkPackagesModify"
        Me.chkPackagesModify.Size = New System.Drawing.Size(15, 14)
        Me.chkPackagesModify.TabIndex = 105
        Me.chkPackagesModify.UseVisualStyleBackColor = True
        '
        'chkPackagesView
        '
        Me.chkPackagesView.AutoSize = True
        Me.chkPackagesView.Location = New System.Drawing.Point(109, 102)
        Me.chkPackagesView.Name = "chkPackagesView"
        Me.chkPackagesView.Size = New System.Drawing.Size(15, 14)
        Me.chkPackagesView.TabIndex = 104
        Me.chkPackagesView.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Packages"
        '
        'chkServicesModify
        '
        Me.chkServicesModify.AutoSize = True
        Me.chkServicesModify.Location = New System.Drawing.Point(160, 82)
        Me.chkServicesModify.Name = "chkServicesModify"
        Me.chkServicesModify.Size = New System.Drawing.Size(15, 14)
        Me.chkServicesModify.TabIndex = 102
        Me.chkServicesModify.UseVisualStyleBackColor = True
        '
        'chkServicesView
        '
        Me.chkServicesView.AutoSize = True
        Me.chkServicesView.Location = New System.Drawing.Point(109, 82)
        Me.chkServicesView.Name = "chkServicesView"
        Me.chkServicesView.Size = New System.Drawing.Size(15, 14)
        Me.chkServicesView.TabIndex = 101
        Me.chkServicesView.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(156, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 100
        Me.Label3.Text = "Modify"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(106, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 99
        Me.Label2.Text = "View"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "Services"
        '
        'txtLoginName
        '
        Me.txtLoginName.Location = New System.Drawing.Point(10, 70)
        Me.txtLoginName.Name = "txtLoginName"
        Me.txtLoginName.ReadOnly = True
        Me.txtLoginName.Size = New System.Drawing.Size(225, 20)
        Me.txtLoginName.TabIndex = 129
        '
        'lblSubCategory
        '
        Me.lblSubCategory.AutoSize = True
        Me.lblSubCategory.Location = New System.Drawing.Point(7, 27)
        Me.lblSubCategory.Name = "lblSubCategory"
        Me.lblSubCategory.Size = New System.Drawing.Size(47, 13)
        Me.lblSubCategory.TabIndex = 128
        Me.lblSubCategory.Text = "Login ID"
        '
        'cmbLoginID
        '
        Me.cmbLoginID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbLoginID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLoginID.FormattingEnabled = True
        Me.cmbLoginID.Location = New System.Drawing.Point(10, 43)
        Me.cmbLoginID.Name = "cmbLoginID"
        Me.cmbLoginID.Size = New System.Drawing.Size(225, 21)
        Me.cmbLoginID.TabIndex = 127
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.ok
        Me.btnSave.Location = New System.Drawing.Point(10, 551)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 41)
        Me.btnSave.TabIndex = 132
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources._1001_cancel
        Me.btnClose.Location = New System.Drawing.Point(123, 551)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 41)
        Me.btnClose.TabIndex = 131
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmSecuritySettingsModuleAccess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(242, 618)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtLoginName)
        Me.Controls.Add(Me.lblSubCategory)
        Me.Controls.Add(Me.cmbLoginID)
        Me.Name = "frmSecuritySettingsModuleAccess"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Module Access"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTanPkgsModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkTanPkgsView As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chkTanApptsModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkTanApptsView As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkTanSvcesModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkTanSvcesView As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkTanBedsModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkTanBedsView As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkResApptsModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkResApptsView As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkResourcesModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkResourcesView As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkOtherReportsView As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkGiftCertsModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkGiftCertsView As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkMarketingModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarketingView As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkClientIDView As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkOnlineModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkOnlineView As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents chkClientsModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkClientsView As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkAppointmentsModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkAppointmentsView As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkSuppliersModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkSuppliersView As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkFinancialReportsView As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkSalesModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkSalesView As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkProductsModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkProductsView As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkEmployeesModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmployeesView As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkPackagesModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkPackagesView As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkServicesModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkServicesView As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLoginName As System.Windows.Forms.TextBox
    Friend WithEvents lblSubCategory As System.Windows.Forms.Label
    Friend WithEvents cmbLoginID As System.Windows.Forms.ComboBox
End Class
