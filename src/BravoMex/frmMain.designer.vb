Imports renveNix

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonEstimates = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonInvoices = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonCustomers = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonTechs = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonLabor = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonParts = New System.Windows.Forms.ToolStripButton()
        Me.btnSublets = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonMiscItems = New System.Windows.Forms.ToolStripButton()
        Me.btnJobPacks = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonSched = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonReports = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonSalesTickets = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonSuppliers = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonBays = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonExpenses = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonMarketing = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonReceivables = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonExit = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VehicleMakesAndModelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoftwareActivationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecurityToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecuritySettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModuleAccessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddEditEmployeeTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClockInOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerformMaintenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivationForRemoteAccessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TechnicalFixesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaborToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubletsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiscItemsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FuelOilToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimeClockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OverviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstimatesRepairOrdersInvoicesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TechniciansToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaborToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubletsFuelOilMiscToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuppliersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoftwareActivationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VehicleDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobPacksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaintenanceSchedulingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecurityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VideosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnteringSymptomsProblemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuicklyAndEasilyEnterCustomersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VehicleInDueDoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VehiclesMaintenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendFeedbackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.timBusinessName = New System.Windows.Forms.Timer(Me.components)
        Me.tim5Minute = New System.Windows.Forms.Timer(Me.components)
        Me.timSoftwareExpired = New System.Windows.Forms.Timer(Me.components)
        Me.tim10Minute = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.background_small2
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(71, 67)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonEstimates, Me.ToolStripButtonInvoices, Me.ToolStripButtonCustomers, Me.ToolStripButtonTechs, Me.ToolStripButtonLabor, Me.ToolStripButtonParts, Me.btnSublets, Me.ToolStripButtonMiscItems, Me.btnJobPacks, Me.ToolStripButtonSched, Me.ToolStripButtonReports, Me.ToolStripButtonSalesTickets, Me.ToolStripButtonSuppliers, Me.ToolStripButtonBays, Me.ToolStripButtonExpenses, Me.ToolStripButtonMarketing, Me.ToolStripButtonReceivables, Me.ToolStripButton1, Me.ToolStripButtonExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1156, 69)
        Me.ToolStrip1.TabIndex = 113
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButtonEstimates
        '
        Me.ToolStripButtonEstimates.Image = My.Resources.Resources._0008_doc_edit
        Me.ToolStripButtonEstimates.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonEstimates.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonEstimates.Name = "ToolStripButtonEstimates"
        Me.ToolStripButtonEstimates.Padding = New System.Windows.Forms.Padding(0, 15, 5, 0)
        Me.ToolStripButtonEstimates.Size = New System.Drawing.Size(66, 66)
        Me.ToolStripButtonEstimates.Text = "Estimates"
        Me.ToolStripButtonEstimates.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonInvoices
        '
        Me.ToolStripButtonInvoices.Image = My.Resources.Resources.edit_small
        Me.ToolStripButtonInvoices.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonInvoices.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonInvoices.Name = "ToolStripButtonInvoices"
        Me.ToolStripButtonInvoices.Padding = New System.Windows.Forms.Padding(0, 15, 5, 0)
        Me.ToolStripButtonInvoices.Size = New System.Drawing.Size(59, 66)
        Me.ToolStripButtonInvoices.Text = "Invoices"
        Me.ToolStripButtonInvoices.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonCustomers
        '
        Me.ToolStripButtonCustomers.Image = My.Resources.Resources._4502_users1
        Me.ToolStripButtonCustomers.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonCustomers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCustomers.Name = "ToolStripButtonCustomers"
        Me.ToolStripButtonCustomers.Padding = New System.Windows.Forms.Padding(0, 15, 5, 0)
        Me.ToolStripButtonCustomers.Size = New System.Drawing.Size(73, 66)
        Me.ToolStripButtonCustomers.Text = "Customers"
        Me.ToolStripButtonCustomers.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonTechs
        '
        Me.ToolStripButtonTechs.Image = My.Resources.Resources._4500_user_vendor
        Me.ToolStripButtonTechs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonTechs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTechs.Name = "ToolStripButtonTechs"
        Me.ToolStripButtonTechs.Padding = New System.Windows.Forms.Padding(0, 15, 5, 0)
        Me.ToolStripButtonTechs.Size = New System.Drawing.Size(47, 66)
        Me.ToolStripButtonTechs.Text = "Techs"
        Me.ToolStripButtonTechs.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonLabor
        '
        Me.ToolStripButtonLabor.Image = My.Resources.Resources.process
        Me.ToolStripButtonLabor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonLabor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonLabor.Name = "ToolStripButtonLabor"
        Me.ToolStripButtonLabor.Padding = New System.Windows.Forms.Padding(0, 15, 5, 0)
        Me.ToolStripButtonLabor.Size = New System.Drawing.Size(46, 66)
        Me.ToolStripButtonLabor.Text = "Labor"
        Me.ToolStripButtonLabor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonParts
        '
        Me.ToolStripButtonParts.Image = My.Resources.Resources._6007_barcode
        Me.ToolStripButtonParts.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonParts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonParts.Name = "ToolStripButtonParts"
        Me.ToolStripButtonParts.Padding = New System.Windows.Forms.Padding(0, 15, 5, 0)
        Me.ToolStripButtonParts.Size = New System.Drawing.Size(42, 66)
        Me.ToolStripButtonParts.Text = "Parts"
        Me.ToolStripButtonParts.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnSublets
        '
        Me.btnSublets.AutoToolTip = False
        Me.btnSublets.Image = My.Resources.Resources._0020_options_edit
        Me.btnSublets.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSublets.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSublets.Name = "btnSublets"
        Me.btnSublets.Padding = New System.Windows.Forms.Padding(0, 15, 5, 0)
        Me.btnSublets.Size = New System.Drawing.Size(54, 66)
        Me.btnSublets.Text = "Sublets"
        Me.btnSublets.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonMiscItems
        '
        Me.ToolStripButtonMiscItems.Image = My.Resources.Resources._0047_copy
        Me.ToolStripButtonMiscItems.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonMiscItems.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonMiscItems.Name = "ToolStripButtonMiscItems"
        Me.ToolStripButtonMiscItems.Padding = New System.Windows.Forms.Padding(0, 15, 5, 0)
        Me.ToolStripButtonMiscItems.Size = New System.Drawing.Size(73, 66)
        Me.ToolStripButtonMiscItems.Text = "Misc Items"
        Me.ToolStripButtonMiscItems.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnJobPacks
        '
        Me.btnJobPacks.AutoToolTip = False
        Me.btnJobPacks.Image = My.Resources.Resources._0182_cabinet_open1
        Me.btnJobPacks.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnJobPacks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnJobPacks.Name = "btnJobPacks"
        Me.btnJobPacks.Padding = New System.Windows.Forms.Padding(0, 15, 5, 0)
        Me.btnJobPacks.Size = New System.Drawing.Size(64, 66)
        Me.btnJobPacks.Text = "JobPacks"
        Me.btnJobPacks.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonSched
        '
        Me.ToolStripButtonSched.Image = My.Resources.Resources._0177_calendar
        Me.ToolStripButtonSched.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonSched.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSched.Name = "ToolStripButtonSched"
        Me.ToolStripButtonSched.Size = New System.Drawing.Size(70, 66)
        Me.ToolStripButtonSched.Text = "Scheduling"
        Me.ToolStripButtonSched.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonReports
        '
        Me.ToolStripButtonReports.Image = My.Resources.Resources._0197_report
        Me.ToolStripButtonReports.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonReports.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonReports.Name = "ToolStripButtonReports"
        Me.ToolStripButtonReports.Size = New System.Drawing.Size(51, 66)
        Me.ToolStripButtonReports.Text = "Reports"
        Me.ToolStripButtonReports.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonSalesTickets
        '
        Me.ToolStripButtonSalesTickets.Image = My.Resources.Resources.dollar
        Me.ToolStripButtonSalesTickets.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonSalesTickets.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSalesTickets.Name = "ToolStripButtonSalesTickets"
        Me.ToolStripButtonSalesTickets.Size = New System.Drawing.Size(83, 66)
        Me.ToolStripButtonSalesTickets.Text = "Counter Sales"
        Me.ToolStripButtonSalesTickets.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonSuppliers
        '
        Me.ToolStripButtonSuppliers.Image = My.Resources.Resources._0220_shopping_cart1
        Me.ToolStripButtonSuppliers.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonSuppliers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSuppliers.Name = "ToolStripButtonSuppliers"
        Me.ToolStripButtonSuppliers.Size = New System.Drawing.Size(59, 66)
        Me.ToolStripButtonSuppliers.Text = "Suppliers"
        Me.ToolStripButtonSuppliers.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonBays
        '
        Me.ToolStripButtonBays.Image = My.Resources.Resources._0200_scroll
        Me.ToolStripButtonBays.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonBays.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonBays.Name = "ToolStripButtonBays"
        Me.ToolStripButtonBays.Size = New System.Drawing.Size(64, 66)
        Me.ToolStripButtonBays.Text = "Tech Bays"
        Me.ToolStripButtonBays.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonExpenses
        '
        Me.ToolStripButtonExpenses.Image = My.Resources.Resources._0142_task_add1
        Me.ToolStripButtonExpenses.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonExpenses.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonExpenses.Name = "ToolStripButtonExpenses"
        Me.ToolStripButtonExpenses.Size = New System.Drawing.Size(58, 66)
        Me.ToolStripButtonExpenses.Text = "Expenses"
        Me.ToolStripButtonExpenses.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonMarketing
        '
        Me.ToolStripButtonMarketing.Image = My.Resources.Resources._0035_email
        Me.ToolStripButtonMarketing.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonMarketing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonMarketing.Name = "ToolStripButtonMarketing"
        Me.ToolStripButtonMarketing.Size = New System.Drawing.Size(65, 66)
        Me.ToolStripButtonMarketing.Text = "Marketing"
        Me.ToolStripButtonMarketing.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonReceivables
        '
        Me.ToolStripButtonReceivables.Image = My.Resources.Resources._0201_scroll_add1
        Me.ToolStripButtonReceivables.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonReceivables.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonReceivables.Name = "ToolStripButtonReceivables"
        Me.ToolStripButtonReceivables.Size = New System.Drawing.Size(72, 66)
        Me.ToolStripButtonReceivables.Text = "Receivables"
        Me.ToolStripButtonReceivables.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.help1
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(61, 66)
        Me.ToolStripButton1.Text = "HelpDesk"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonExit
        '
        Me.ToolStripButtonExit.Image = My.Resources.Resources._1005_exit
        Me.ToolStripButtonExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonExit.Name = "ToolStripButtonExit"
        Me.ToolStripButtonExit.Size = New System.Drawing.Size(36, 66)
        Me.ToolStripButtonExit.Text = "Exit"
        Me.ToolStripButtonExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.ItemsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1156, 24)
        Me.MenuStrip1.TabIndex = 112
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.VehicleMakesAndModelsToolStripMenuItem, Me.SoftwareActivationToolStripMenuItem, Me.SelectDatabaseToolStripMenuItem, Me.ImportToolStripMenuItem, Me.SecurityToolStripMenuItem1, Me.ToolStripMenuItem3, Me.AddEditEmployeeTimeToolStripMenuItem, Me.ClockInOutToolStripMenuItem, Me.PerformMaintenanceToolStripMenuItem, Me.ActivationForRemoteAccessToolStripMenuItem, Me.TechnicalFixesToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.SettingsToolStripMenuItem.Text = "&Settings"
        '
        'VehicleMakesAndModelsToolStripMenuItem
        '
        Me.VehicleMakesAndModelsToolStripMenuItem.Name = "VehicleMakesAndModelsToolStripMenuItem"
        Me.VehicleMakesAndModelsToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.VehicleMakesAndModelsToolStripMenuItem.Text = "&Vehicle Makes and Models"
        Me.VehicleMakesAndModelsToolStripMenuItem.Visible = False
        '
        'SoftwareActivationToolStripMenuItem
        '
        Me.SoftwareActivationToolStripMenuItem.Name = "SoftwareActivationToolStripMenuItem"
        Me.SoftwareActivationToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.SoftwareActivationToolStripMenuItem.Text = "&Software Activation"
        '
        'SelectDatabaseToolStripMenuItem
        '
        Me.SelectDatabaseToolStripMenuItem.Name = "SelectDatabaseToolStripMenuItem"
        Me.SelectDatabaseToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.SelectDatabaseToolStripMenuItem.Text = "Select Database"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ImportToolStripMenuItem.Text = "&Import"
        '
        'SecurityToolStripMenuItem1
        '
        Me.SecurityToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SecuritySettingsToolStripMenuItem, Me.ModuleAccessToolStripMenuItem})
        Me.SecurityToolStripMenuItem1.Name = "SecurityToolStripMenuItem1"
        Me.SecurityToolStripMenuItem1.Size = New System.Drawing.Size(229, 22)
        Me.SecurityToolStripMenuItem1.Text = "&Security"
        '
        'SecuritySettingsToolStripMenuItem
        '
        Me.SecuritySettingsToolStripMenuItem.Name = "SecuritySettingsToolStripMenuItem"
        Me.SecuritySettingsToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.SecuritySettingsToolStripMenuItem.Text = "&Security Settings"
        '
        'ModuleAccessToolStripMenuItem
        '
        Me.ModuleAccessToolStripMenuItem.Name = "ModuleAccessToolStripMenuItem"
        Me.ModuleAccessToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ModuleAccessToolStripMenuItem.Text = "&Module Access"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem3.Text = "."
        Me.ToolStripMenuItem3.Visible = False
        '
        'AddEditEmployeeTimeToolStripMenuItem
        '
        Me.AddEditEmployeeTimeToolStripMenuItem.Name = "AddEditEmployeeTimeToolStripMenuItem"
        Me.AddEditEmployeeTimeToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.AddEditEmployeeTimeToolStripMenuItem.Text = "&Add/Edit Employee Time"
        Me.AddEditEmployeeTimeToolStripMenuItem.Visible = False
        '
        'ClockInOutToolStripMenuItem
        '
        Me.ClockInOutToolStripMenuItem.Name = "ClockInOutToolStripMenuItem"
        Me.ClockInOutToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ClockInOutToolStripMenuItem.Text = "&Clock In/Out"
        Me.ClockInOutToolStripMenuItem.Visible = False
        '
        'PerformMaintenanceToolStripMenuItem
        '
        Me.PerformMaintenanceToolStripMenuItem.Name = "PerformMaintenanceToolStripMenuItem"
        Me.PerformMaintenanceToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.PerformMaintenanceToolStripMenuItem.Text = "&Database Cleanup"
        '
        'ActivationForRemoteAccessToolStripMenuItem
        '
        Me.ActivationForRemoteAccessToolStripMenuItem.Name = "ActivationForRemoteAccessToolStripMenuItem"
        Me.ActivationForRemoteAccessToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ActivationForRemoteAccessToolStripMenuItem.Text = "&Activation for Remote Access"
        Me.ActivationForRemoteAccessToolStripMenuItem.Visible = False
        '
        'TechnicalFixesToolStripMenuItem
        '
        Me.TechnicalFixesToolStripMenuItem.Name = "TechnicalFixesToolStripMenuItem"
        Me.TechnicalFixesToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.TechnicalFixesToolStripMenuItem.Text = "&Technical Fixes"
        '
        'ItemsToolStripMenuItem
        '
        Me.ItemsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LaborToolStripMenuItem1, Me.PartsToolStripMenuItem1, Me.SubletsToolStripMenuItem1, Me.MiscItemsToolStripMenuItem1, Me.FuelOilToolStripMenuItem1, Me.BaysToolStripMenuItem, Me.TimeClockToolStripMenuItem})
        Me.ItemsToolStripMenuItem.Name = "ItemsToolStripMenuItem"
        Me.ItemsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ItemsToolStripMenuItem.Text = "&Items"
        Me.ItemsToolStripMenuItem.Visible = False
        '
        'LaborToolStripMenuItem1
        '
        Me.LaborToolStripMenuItem1.Name = "LaborToolStripMenuItem1"
        Me.LaborToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.LaborToolStripMenuItem1.Text = "&Labor"
        '
        'PartsToolStripMenuItem1
        '
        Me.PartsToolStripMenuItem1.Name = "PartsToolStripMenuItem1"
        Me.PartsToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.PartsToolStripMenuItem1.Text = "&Parts"
        '
        'SubletsToolStripMenuItem1
        '
        Me.SubletsToolStripMenuItem1.Name = "SubletsToolStripMenuItem1"
        Me.SubletsToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.SubletsToolStripMenuItem1.Text = "&Sublets"
        '
        'MiscItemsToolStripMenuItem1
        '
        Me.MiscItemsToolStripMenuItem1.Name = "MiscItemsToolStripMenuItem1"
        Me.MiscItemsToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.MiscItemsToolStripMenuItem1.Text = "&Misc Items"
        '
        'FuelOilToolStripMenuItem1
        '
        Me.FuelOilToolStripMenuItem1.Name = "FuelOilToolStripMenuItem1"
        Me.FuelOilToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.FuelOilToolStripMenuItem1.Text = "&Fuel Oil"
        '
        'BaysToolStripMenuItem
        '
        Me.BaysToolStripMenuItem.Name = "BaysToolStripMenuItem"
        Me.BaysToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.BaysToolStripMenuItem.Text = "&Bays"
        '
        'TimeClockToolStripMenuItem
        '
        Me.TimeClockToolStripMenuItem.Name = "TimeClockToolStripMenuItem"
        Me.TimeClockToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.TimeClockToolStripMenuItem.Text = "&Time Clock"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.VideosToolStripMenuItem, Me.SendFeedbackToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OverviewToolStripMenuItem, Me.EstimatesRepairOrdersInvoicesToolStripMenuItem, Me.CustomersToolStripMenuItem, Me.TechniciansToolStripMenuItem, Me.PartsToolStripMenuItem2, Me.LaborToolStripMenuItem2, Me.SubletsFuelOilMiscToolStripMenuItem, Me.SuppliersToolStripMenuItem, Me.SoftwareActivationToolStripMenuItem1, Me.VehicleDatabaseToolStripMenuItem, Me.JobPacksToolStripMenuItem, Me.MaintenanceSchedulingToolStripMenuItem, Me.SecurityToolStripMenuItem})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(153, 22)
        Me.HelpToolStripMenuItem1.Text = "&Help"
        '
        'OverviewToolStripMenuItem
        '
        Me.OverviewToolStripMenuItem.Name = "OverviewToolStripMenuItem"
        Me.OverviewToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.OverviewToolStripMenuItem.Text = "&Overview"
        '
        'EstimatesRepairOrdersInvoicesToolStripMenuItem
        '
        Me.EstimatesRepairOrdersInvoicesToolStripMenuItem.Name = "EstimatesRepairOrdersInvoicesToolStripMenuItem"
        Me.EstimatesRepairOrdersInvoicesToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.EstimatesRepairOrdersInvoicesToolStripMenuItem.Text = "&Estimates/Repair Orders/Invoices"
        '
        'CustomersToolStripMenuItem
        '
        Me.CustomersToolStripMenuItem.Name = "CustomersToolStripMenuItem"
        Me.CustomersToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.CustomersToolStripMenuItem.Text = "&Customers"
        '
        'TechniciansToolStripMenuItem
        '
        Me.TechniciansToolStripMenuItem.Name = "TechniciansToolStripMenuItem"
        Me.TechniciansToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.TechniciansToolStripMenuItem.Text = "&Technicians"
        '
        'PartsToolStripMenuItem2
        '
        Me.PartsToolStripMenuItem2.Name = "PartsToolStripMenuItem2"
        Me.PartsToolStripMenuItem2.Size = New System.Drawing.Size(248, 22)
        Me.PartsToolStripMenuItem2.Text = "&Parts"
        '
        'LaborToolStripMenuItem2
        '
        Me.LaborToolStripMenuItem2.Name = "LaborToolStripMenuItem2"
        Me.LaborToolStripMenuItem2.Size = New System.Drawing.Size(248, 22)
        Me.LaborToolStripMenuItem2.Text = "&Labor"
        '
        'SubletsFuelOilMiscToolStripMenuItem
        '
        Me.SubletsFuelOilMiscToolStripMenuItem.Name = "SubletsFuelOilMiscToolStripMenuItem"
        Me.SubletsFuelOilMiscToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.SubletsFuelOilMiscToolStripMenuItem.Text = "&Sublets/Fuel Oil/Misc"
        '
        'SuppliersToolStripMenuItem
        '
        Me.SuppliersToolStripMenuItem.Name = "SuppliersToolStripMenuItem"
        Me.SuppliersToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.SuppliersToolStripMenuItem.Text = "&Suppliers"
        '
        'SoftwareActivationToolStripMenuItem1
        '
        Me.SoftwareActivationToolStripMenuItem1.Name = "SoftwareActivationToolStripMenuItem1"
        Me.SoftwareActivationToolStripMenuItem1.Size = New System.Drawing.Size(248, 22)
        Me.SoftwareActivationToolStripMenuItem1.Text = "&Software Activation"
        '
        'VehicleDatabaseToolStripMenuItem
        '
        Me.VehicleDatabaseToolStripMenuItem.Name = "VehicleDatabaseToolStripMenuItem"
        Me.VehicleDatabaseToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.VehicleDatabaseToolStripMenuItem.Text = "&Vehicle Database"
        Me.VehicleDatabaseToolStripMenuItem.Visible = False
        '
        'JobPacksToolStripMenuItem
        '
        Me.JobPacksToolStripMenuItem.Name = "JobPacksToolStripMenuItem"
        Me.JobPacksToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.JobPacksToolStripMenuItem.Text = "&JobPacks"
        '
        'MaintenanceSchedulingToolStripMenuItem
        '
        Me.MaintenanceSchedulingToolStripMenuItem.Name = "MaintenanceSchedulingToolStripMenuItem"
        Me.MaintenanceSchedulingToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.MaintenanceSchedulingToolStripMenuItem.Text = "&Maintenance Scheduling"
        '
        'SecurityToolStripMenuItem
        '
        Me.SecurityToolStripMenuItem.Name = "SecurityToolStripMenuItem"
        Me.SecurityToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.SecurityToolStripMenuItem.Text = "S&ecurity"
        '
        'VideosToolStripMenuItem
        '
        Me.VideosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickStartToolStripMenuItem, Me.OrdersToolStripMenuItem, Me.VehiclesMaintenanceToolStripMenuItem})
        Me.VideosToolStripMenuItem.Name = "VideosToolStripMenuItem"
        Me.VideosToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.VideosToolStripMenuItem.Text = "&Video Tutorials"
        '
        'QuickStartToolStripMenuItem
        '
        Me.QuickStartToolStripMenuItem.Name = "QuickStartToolStripMenuItem"
        Me.QuickStartToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.QuickStartToolStripMenuItem.Text = "&Quick Start"
        '
        'OrdersToolStripMenuItem
        '
        Me.OrdersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntroToolStripMenuItem, Me.CustomerInformationToolStripMenuItem, Me.EnteringSymptomsProblemsToolStripMenuItem, Me.QuicklyAndEasilyEnterCustomersToolStripMenuItem, Me.VehicleInDueDoneToolStripMenuItem})
        Me.OrdersToolStripMenuItem.Name = "OrdersToolStripMenuItem"
        Me.OrdersToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.OrdersToolStripMenuItem.Text = "Estimates/Repair Orders/Invoices"
        '
        'IntroToolStripMenuItem
        '
        Me.IntroToolStripMenuItem.Name = "IntroToolStripMenuItem"
        Me.IntroToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.IntroToolStripMenuItem.Text = "Intro"
        '
        'CustomerInformationToolStripMenuItem
        '
        Me.CustomerInformationToolStripMenuItem.Name = "CustomerInformationToolStripMenuItem"
        Me.CustomerInformationToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.CustomerInformationToolStripMenuItem.Text = "Customer Information"
        '
        'EnteringSymptomsProblemsToolStripMenuItem
        '
        Me.EnteringSymptomsProblemsToolStripMenuItem.Name = "EnteringSymptomsProblemsToolStripMenuItem"
        Me.EnteringSymptomsProblemsToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.EnteringSymptomsProblemsToolStripMenuItem.Text = "Entering Symptoms/Problems"
        '
        'QuicklyAndEasilyEnterCustomersToolStripMenuItem
        '
        Me.QuicklyAndEasilyEnterCustomersToolStripMenuItem.Name = "QuicklyAndEasilyEnterCustomersToolStripMenuItem"
        Me.QuicklyAndEasilyEnterCustomersToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.QuicklyAndEasilyEnterCustomersToolStripMenuItem.Text = "Quickly and Easily Enter Customers"
        '
        'VehicleInDueDoneToolStripMenuItem
        '
        Me.VehicleInDueDoneToolStripMenuItem.Name = "VehicleInDueDoneToolStripMenuItem"
        Me.VehicleInDueDoneToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.VehicleInDueDoneToolStripMenuItem.Text = "Vehicle In/Due/Done"
        '
        'VehiclesMaintenanceToolStripMenuItem
        '
        Me.VehiclesMaintenanceToolStripMenuItem.Name = "VehiclesMaintenanceToolStripMenuItem"
        Me.VehiclesMaintenanceToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.VehiclesMaintenanceToolStripMenuItem.Text = "Vehicles Maintenance"
        '
        'SendFeedbackToolStripMenuItem
        '
        Me.SendFeedbackToolStripMenuItem.Name = "SendFeedbackToolStripMenuItem"
        Me.SendFeedbackToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.SendFeedbackToolStripMenuItem.Text = "&Send Feedback"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'tim5Minute
        '
        Me.tim5Minute.Interval = 300000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.background4
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1156, 199)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Smart Equipment Repair"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonEstimates As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonInvoices As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonCustomers As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTechs As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonLabor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonParts As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSublets As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonMiscItems As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnJobPacks As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSched As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSalesTickets As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSuppliers As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonBays As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VehicleMakesAndModelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoftwareActivationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecurityToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecuritySettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModuleAccessToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddEditEmployeeTimeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClockInOutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerformMaintenanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivationForRemoteAccessToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TechnicalFixesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaborToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubletsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiscItemsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FuelOilToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaysToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeClockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OverviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstimatesRepairOrdersInvoicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TechniciansToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaborToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubletsFuelOilMiscToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuppliersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoftwareActivationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VehicleDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobPacksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaintenanceSchedulingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecurityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VideosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnteringSymptomsProblemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuicklyAndEasilyEnterCustomersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VehicleInDueDoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VehiclesMaintenanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendFeedbackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents timBusinessName As System.Windows.Forms.Timer
    Friend WithEvents tim5Minute As System.Windows.Forms.Timer
    Friend WithEvents timSoftwareExpired As System.Windows.Forms.Timer
    Friend WithEvents tim10Minute As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButtonReports As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonExpenses As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonMarketing As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonReceivables As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton

End Class
