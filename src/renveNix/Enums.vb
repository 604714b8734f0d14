''' <summary>
''' Groups the numeric codes the program uses for categories, report kinds and transaction kinds as
''' nested enums. Most members step by 5, leaving room between codes. Several enums start above 0,
''' so an unset field of such a type holds 0, which names no member. Code passes these values where
''' Integers are expected, e.g. ProcessTransaction gives TransactionTypes.TaxCollected1 as an
''' Integer type code.
''' </summary>
Public Class Enums
#Region "Enums"
  Public Enum AppointmentTypes
    Normal = 5
    WaitingList = 10
    Recurring = 15
  End Enum
  Public Enum ApplicationName
    AutoShop = 5
    EquipmentRepair = 10
    Salon = 15
    FocusOnSalons = 20
    BarberShop = 25
    VehicleRestoration = 30
    OnlineAppointments = 35
    FreeInvoicer = 40
    PunchClock = 45
  End Enum
  Public Enum EquipmentTypes
    Vehicle = 5
    Equipment = 10
  End Enum
  Public Enum EstimateInvoiceReportTypes
    ''' <summary>
    ''' Column1 and Column2 take 0 and 1 while the rest step by 10, so Column1 is what an unset
    ''' field of this type holds.
    ''' </summary>
    Column1 = 0
    Column2 = 1
    Florida1 = 10
    Wide1 = 20
    California = 30
  End Enum
  Public Enum FooterTypes
    PayReceipt = 5
    ReturnFooter = 10
    Estimate = 15
    RepairOrder = 20
    RepairOrder2 = 25
    Invoice = 30
    CustomerStatement = 35
  End Enum
  Public Enum GiftCertExpirationTypes
    Weeks = 5
    Months = 10
    Years = 15
  End Enum
  Public Enum HelpDocumentTypes
    Customers = 5
    Employees = 10
    EstimatesInvoices = 15
    LaborServices = 20
    PartsProducts = 25
    Scheduling = 30
    Security = 35
    Suppliers = 40
  End Enum
  Public Enum ImageOwnerTypes
    Customer = 5
    Vehicle = 10
    Job = 15
    Task = 20
    Item = 25
    Logo1 = 30
    Logo2 = 35
  End Enum
  Public Enum ItemTypes
    ''' <summary>
    ''' All is 0, which is also the value an unset ItemTypes field holds.
    ''' </summary>
    All = 0
    ''' <summary>
    ''' Parts and Products share 5, as Labor, Service and Services share 10 and LaborPackages and
    ''' ServicePackages share 45; the names are synonyms, so a stored 5 matches both and converting
    ''' it back to a name yields only one of them.
    ''' </summary>
    Parts = 5
    Products = 5
    Labor = 10
    Service = 10
    Services = 10
    Sublets = 15
    JobPacks = 20
    MiscItems = 25
    FuelOil = 30
    ShopMats = 35
    Fees = 40
    LaborPackages = 45
    ServicePackages = 45
    GiftCertificates = 50
  End Enum
  Public Enum JobTypes
    VehicleSpecific = 5
    General = 10
  End Enum
  Public Enum MaintenanceType
    Months = 5
    RunTime = 10
  End Enum
  Public Enum MarkupTypes
    Percentage = 0
    ActualPrice = 1
  End Enum
  Public Enum NoteTypes
    Formulas = 5
    GeneralNotes = 10
    JobNotes = 15
    TaskNotes = 20
  End Enum
  Public Enum OrderReportTypes
    Estimate = 5
    Invoice = 10
    PartialPayment = 15
    PurchaseOrder = 20
    SalesTicket = 25
  End Enum
  Public Enum OrderTypes
    Estimate = 5
    Invoice = 10
    SalesTicket = 15
  End Enum
  Public Enum ReceivablesTransactionTypes
    PartialPaymentInvoice = 5
    PartialPaymentSalesTicket = 10
    PaymentOnAmountOutstanding = 15
    TotalAmountOfInvoice = 25
  End Enum
  Public Enum ReminderDisplayType
    Popup = 5
    Email = 10
    Sms = 15
  End Enum
  Public Enum ReminderRecurrence
    ''' <summary>
    ''' OneTime is 0, the value an unset recurrence field starts with.
    ''' </summary>
    OneTime = 0
    Daily = 5
  End Enum
  Public Enum ReminderTypes
    Maintenance = 5
    Scheduling = 10
    General = 15
  End Enum

  Public Enum ReportNames
    CustomerList = 0
    EmployeeList = 10
    ItemsList = 20
    ''' <summary>
    ''' Codes within a group sit next to their base, e.g. InventoryList 21 follows ItemsList 20 and
    ''' the sales breakdowns 41 to 48 follow Sales 40.
    ''' </summary>
    InventoryList = 21
    PartsReorder = 30
    Sales = 40
    AllSales = 41
    PartsSales = 42
    ServicesSales = 43
    SubletsSales = 44
    MiscItemsSales = 45
    FuelOilSales = 46
    LaborSales = 47
    SalesByCustomer = 48
    VehicleHistory = 50
    Invoice = 60
    Estimate = 70
    PaymentReceipt = 80
    Cost = 90
    PartialPaymentReceipt = 100
    NoShow = 105
    LastVisit = 110
    DeletedAppointments = 120
    Visits = 125
    EmployeeSchedule = 130
    OpenAppointments = 135
    SalesTicketsContainingSpecificProduct = 140
    SalesTicketsContainingSpecificService = 145
    Commissions = 150
    SalesByCategory = 155
    TotalSalesDailySales = 160
    TotalSalesWeeklySales = 165
    TotalSalesMonthlySales = 170
    TotalSalesQuarterlySales = 175
    TotalSalesYearlySales = 180
    TotalSalesLastCalendarMonth = 185
    TotalSalesLastCalendarYear = 190
    TaxAll = 195
    Tax1 = 200
    Tax2 = 205
  End Enum

  Public Enum ResourceType
    All = 0
    Bay = 5
    Bed = 10
    Room = 15
  End Enum

  Public Enum RoundingTypes
    None = 0
    Minute15 = 5
    Minute30 = 10
  End Enum

  Public Enum SchedulingApptIntervals
    Minute5 = 5
    Minute10 = 10
    Minute15 = 15
    Minute20 = 20
    Minute30 = 30
    Minute60 = 60
  End Enum

  Public Enum SchedulingProvider
    Employee = 5
    Bay = 10
    Room = 15
    Bed = 20
  End Enum

  Public Enum SchedulingViewType
    DayView = 5
    WeekView = 10
    MonthView = 15
  End Enum

  Public Enum SoftwareType
    Pro = 5
    Express = 10
    Free = 15
    Uno = 20
    BoatBusinesTools = 25
  End Enum
  Public Enum TaskTypes
    JobSpecific = 5
  End Enum
  Public Enum TaxationTypes
    ''' <summary>
    ''' With only 0 and 1, an unset field of this type reads as PartsLabor.
    ''' </summary>
    PartsLabor = 0
    MultiLine = 1
  End Enum
  Public Enum TransactionTypes
    Order = 5
    SalesTicket = 10
    Expenses = 15
    ''' <summary>
    ''' These are the types ProcessTransaction gives tax rows, so DeleteTransaction must be called
    ''' with them to remove those rows.
    ''' </summary>
    TaxCollected1 = 20
    TaxCollected2 = 21
  End Enum

#End Region
End Class
