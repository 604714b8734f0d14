' Loads the shop's single settings record from the SettingsMain table into public fields and
' properties, and writes individual settings or groups of settings back with UPDATE statements
' built as SQL text. The constructor stores the connection string and loads everything at once, so
' a new instance reflects the database at the moment it was created. Write methods change only the
' database and not the in-memory copy, so callers that need fresh values must call GetInfo again.
' The order-number helpers read the cached counter, add one, and store the new value back to the
' database.
Imports System.Reflection

Public Class DBGetSetSettings


#Region "Declarations"

    ''' <summary>
    ''' Set once by the constructor and used by GetData and RunSql in every method here except
    ''' WriteMainImage, which takes its own connection string.
    ''' </summary>
    Private ConnectionString As String

    Public BusinessName As String
    Public Street As String
    Public Phone As String
    Public Fax As String
    Public City As String
    Public State As String
    Public PostalCode As String
    ''' <summary>
    ''' Declared as String but filled from Val, so it holds the text form of a number: a stored 2
    ''' becomes "2", and an empty or null column becomes "0".
    ''' </summary>
    Public RoundingType As String
    Public UseCategories As Boolean
    Public RoundingDecimalPlaces As Integer
    Public DoNotPrePopulatePartsLists As Boolean

    Public Tax1Name As String
    Public Tax2Name As String
    Public Tax1Rate As Double
    Public Tax2Rate As Double
    Public TwoLevelsTaxation As Boolean
    Public SecondTaxApplyOnFirstTax As Boolean
    ''' <summary>
    ''' 0=HeaderTaxRates, 1=EachPart
    ''' </summary>
    Public TaxationType As String
    Public MarkupType As Integer
    Public WorkdayStartTime As String
    Public WorkdayEndTime As String
    Public AdminPassword As String

    ''' <summary>
    ''' Each Current...Number field holds the last number issued for its document type.
    ''' GetOrderNumberAndIncrement hands out this value plus one and stores that sum, but it never
    ''' updates the field itself.
    ''' </summary>
    Public CurrentEstimateNumber As Integer
    Public CurrentRepairOrderNumber As Integer
    Public CurrentInvoiceNumber As Integer
    Public CurrentPartialPaymentNumber As Integer
    Public CurrentPurchaseOrderNumber As Integer
    Public CurrentSalesTicketNumber As Integer

    Public CompanyNameDefault As Integer
    Public AutoAddNonInventoriedItems As Integer

    Public Website As String
    Public EmailAddress As String
    Public EmailPassword As String
    Public SMTPHost As String
    Public WorkdayLength As Integer

    Public AutoBackupLocation As String

    Public Culture As String
    Public CurrentCustomerStatementNumber As Integer
    Public PrintInvoices As Boolean
    Public UpdateInventory As Boolean
    Public PrintPartCondition As Boolean
    Public Markup1Name As String
    Public Markup2Name As String
    Public Markup3Name As String
    Public Markup4Name As String
    Public Markup5Name As String

    Public LaborRate1Name As String
    Public LaborRate2Name As String
    Public LaborRate3Name As String
    Public LaborRate4Name As String
    Public LaborRate5Name As String

    Public LaborRate1PerHourAmt As Double
    Public LaborRate2PerHourAmt As Double
    Public LaborRate3PerHourAmt As Double
    Public LaborRate4PerHourAmt As Double
    Public LaborRate5PerHourAmt As Double
    Public EstInvHeader1 As String
    Public EstInvHeader2 As String
    Public EstInvHeader3 As String

    Public PartLoc1 As String
    Public PartLoc2 As String
    Public PartLoc3 As String
    Public PartLoc4 As String
    Public PartLoc5 As String
    Public PartLoc6 As String
    Public PartLoc7 As String
    Public PartLoc8 As String
    Public PartLoc9 As String
    Public PartLoc10 As String
    Public UseEmployeeSchedule As Boolean
    Public RoundedCorners As Boolean
    Public GradientBackground As Boolean
    Public AutoMarkupNonInventoriedParts As Boolean
    Public ColorDayOff As Boolean
    Public ColorTimeOff As Boolean
    Public ValidateLogin As String
    Public SchedulingProvider As String
    Public TimeOffColor As Integer
    ''' <summary>
    ''' Filled through Val, so it holds the text form of the parsed number rather than the raw
    ''' column text; for example "15%" is read as "15".
    ''' </summary>
    Public AutoMarkupNonInventoriedPartsMarkupPercentage As String
    Public PrintReceipts As String
    Public ProcessCreditCards As String
    Public ShopMaterialsName As String
    Public InvoiceFooter As String
    Public EstimateFooter As String
    Public InvoiceType As Integer
    Public AllowViewPrintHours As Boolean
    Public OvertimeHours As String
    Public UseSSN As Boolean

    Private _Logo1 As String
    Public Property Logo1() As String
        Get
            Return _Logo1
        End Get
        Set(ByVal value As String)
            _Logo1 = value
        End Set
    End Property
    Private _Logo2 As String
    Public Property Logo2() As String
        Get
            Return _Logo2
        End Get
        Set(ByVal value As String)
            _Logo2 = value
        End Set
    End Property
    Private _CustomerPaymentDescription As String
    Public Property CustomerPaymentDescription() As String
        Get
            Return _CustomerPaymentDescription
        End Get
        Set(ByVal value As String)
            _CustomerPaymentDescription = value
        End Set
    End Property
    Private _CurrentPayReceiptNumber As Integer
    Public Property CurrentPayReceiptNumber() As Integer
        Get
            Return _CurrentPayReceiptNumber
        End Get
        Set(ByVal value As Integer)
            _CurrentPayReceiptNumber = value
        End Set
    End Property
    Private _CurrentReturnNumber As Integer
    Public Property CurrentReturnNumber() As Integer
        Get
            Return _CurrentReturnNumber
        End Get
        Set(ByVal value As Integer)
            _CurrentReturnNumber = value
        End Set
    End Property
    Private _AutoCreateSalesTickets As Boolean
    Public Property AutoCreateSalesTickets() As Boolean
        Get
            Return _AutoCreateSalesTickets
        End Get
        Set(ByVal value As Boolean)
            _AutoCreateSalesTickets = value
        End Set
    End Property
    Private _AutoSizeColumns As Boolean
    Public Property AutoSizeColumns() As Boolean
        Get
            Return _AutoSizeColumns
        End Get
        Set(ByVal value As Boolean)
            _AutoSizeColumns = value
        End Set
    End Property

    Private _SMSSuffix1 As String
    Public Property SMSSuffix1() As String
        Get
            Return _SMSSuffix1
        End Get
        Set(ByVal value As String)
            _SMSSuffix1 = value
        End Set
    End Property

    Private _SMSCarrier1 As String
    Public Property SMSCarrier1() As String
        Get
            Return _SMSCarrier1
        End Get
        Set(ByVal value As String)
            _SMSCarrier1 = value
        End Set
    End Property

    Private _Mgr1CellPhoneNumber As String
    Public Property Mgr1CellPhoneNumber() As String
        Get
            Return _Mgr1CellPhoneNumber
        End Get
        Set(ByVal value As String)
            _Mgr1CellPhoneNumber = value
        End Set
    End Property

    Private _DefaultApptInterval As Integer
    Public Property DefaultApptInterval() As Integer
        Get
            Return _DefaultApptInterval
        End Get
        Set(ByVal value As Integer)
            _DefaultApptInterval = value
        End Set
    End Property


    Private _AppointmentReminderMessageSubject As String
    Public Property AppointmentReminderMessageSubject() As String
        Get
            Return _AppointmentReminderMessageSubject
        End Get
        Set(ByVal value As String)
            _AppointmentReminderMessageSubject = value
        End Set
    End Property

    Private _AppointmentReminderMessageBody As String
    Public Property AppointmentReminderMessageBody() As String
        Get
            Return _AppointmentReminderMessageBody
        End Get
        Set(ByVal value As String)
            _AppointmentReminderMessageBody = value
        End Set
    End Property
    Private _PaymentReceiptFooter As String
    Public Property PaymentReceiptFooter() As String
        Get
            Return _PaymentReceiptFooter
        End Get
        Set(ByVal value As String)
            _PaymentReceiptFooter = value
        End Set
    End Property
    Private _ReturnFooter As String
    Public Property ReturnFooter() As String
        Get
            Return _ReturnFooter
        End Get
        Set(ByVal value As String)
            _ReturnFooter = value
        End Set
    End Property
    Private _EmailUserName As String
    Public Property EmailUserName() As String
        Get
            Return _EmailUserName
        End Get
        Set(ByVal value As String)
            _EmailUserName = value
        End Set
    End Property
    Private _EmailOutgoingPortNumber As String
    Public Property EmailOutgoingPortNumber() As String
        Get
            Return _EmailOutgoingPortNumber
        End Get
        Set(ByVal value As String)
            _EmailOutgoingPortNumber = value
        End Set
    End Property
    Private _WarrantyMonths As Integer
    Public Property WarrantyMonths() As Integer
        Get
            Return _WarrantyMonths
        End Get
        Set(ByVal value As Integer)
            _WarrantyMonths = value
        End Set
    End Property
    Private _WarrantyRunTime As Integer
    Public Property WarrantyRunTime() As Integer
        Get
            Return _WarrantyRunTime
        End Get
        Set(ByVal value As Integer)
            _WarrantyRunTime = value
        End Set
    End Property
    Private _ImportLaborTax1 As Boolean
    Public Property ImportLaborTax1() As Boolean
        Get
            Return _ImportLaborTax1
        End Get
        Set(ByVal value As Boolean)
            _ImportLaborTax1 = value
        End Set
    End Property
    Private _ImportLaborTax2 As Boolean
    Public Property ImportLaborTax2() As Boolean
        Get
            Return _ImportLaborTax2
        End Get
        Set(ByVal value As Boolean)
            _ImportLaborTax2 = value
        End Set
    End Property
    Private _ImportLaborChoice As String
    Public Property ImportLaborChoice() As String
        Get
            Return _ImportLaborChoice
        End Get
        Set(ByVal value As String)
            _ImportLaborChoice = value
        End Set
    End Property
    ''' <summary>
    ''' Loaded from the ShopMaterialsCostPercentage column, not from a column named
    ''' ShopMaterialsCost.
    ''' </summary>
    Private _ShopMaterialsCost As Double
    Public Property ShopMaterialsCost() As Double
        Get
            Return _ShopMaterialsCost
        End Get
        Set(ByVal value As Double)
            _ShopMaterialsCost = value
        End Set
    End Property
    Private _ShopMaterialsPercentageAmount As Double
    Public Property ShopMaterialsPercentageAmount() As Double
        Get
            Return _ShopMaterialsPercentageAmount
        End Get
        Set(ByVal value As Double)
            _ShopMaterialsPercentageAmount = value
        End Set
    End Property
    Private _UseShopMaterials As Boolean
    Public Property UseShopMaterials() As Boolean
        Get
            Return _UseShopMaterials
        End Get
        Set(ByVal value As Boolean)
            _UseShopMaterials = value
        End Set
    End Property
    Private _ShopMaterialsTax1 As Boolean
    Public Property ShopMaterialsTax1() As Boolean
        Get
            Return _ShopMaterialsTax1
        End Get
        Set(ByVal value As Boolean)
            _ShopMaterialsTax1 = value
        End Set
    End Property
    Private _ShopMaterialsTax2 As Boolean
    Public Property ShopMaterialsTax2() As Boolean
        Get
            Return _ShopMaterialsTax2
        End Get
        Set(ByVal value As Boolean)
            _ShopMaterialsTax2 = value
        End Set
    End Property

    Private _DayOffColor As Integer
    Public Property DayOffColor() As Integer
        Get
            Return _DayOffColor
        End Get
        Set(ByVal value As Integer)
            _DayOffColor = value
        End Set
    End Property
#End Region

#Region "New Instance"

    ''' <summary>
    ''' Loading runs inside the constructor, so a database or column error is logged by
    ''' GetInfoSettingsMain instead of being thrown. The caller still gets an instance, but any
    ''' fields that were not reached keep their default values.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
        Me.GetInfo()
    End Sub

#End Region

#Region "GetInfo"

    ''' <summary>
    ''' Public entry point for reloading. Call it after any Write method or counter increment so
    ''' that the fields match the database again.
    ''' </summary>
    Public Sub GetInfo()
        GetInfoSettingsMain()
    End Sub

    ''' <summary>
    ''' Copies the columns of SettingsMain into the fields. Text columns use "" &amp; value, which
    ''' turns DBNull into an empty string. Numeric columns go through Val, which returns 0 for empty
    ''' text and parses only the leading numeric part. Boolean columns use CBool, which raises on
    ''' DBNull. When that happens the catch block logs the error and every later assignment in the
    ''' row is skipped.
    ''' </summary>
    Private Sub GetInfoSettingsMain()
        ' Reads every column, so the select fails and is logged if the table lacks any column
        ' named below. Adding a setting means adding both the column and the matching assignment.
        Const SQL As String = "Select * from SettingsMain"
        Try
            Dim readData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ' ReadData returns a new DataSet, so the empty DataSet created on the line above is
            ' replaced. The method relies on Tables(0) existing in the result.
            ds = readData.ReadData(SQL)
            ' Every row overwrites the same fields, so with several rows the last one read wins.
            ' With no rows, nothing is assigned and all fields keep their type defaults (Nothing,
            ' 0, False).
            For Each r As DataRow In ds.Tables(0).Rows
                Me.BusinessName = "" & r("BusinessName")
                ' Val returns a Double, and the assignment converts it to the field's type. For
                ' Integer fields it rounds to the nearest whole number with ties going to even, so
                ' "2.5" gives 2 and "3.5" gives 4.
                Me.RoundingType = Val("" & r("RoundingType"))
                ' CBool accepts a Boolean or a number, where 0 is False and any other number is
                ' True. A DBNull value in this column raises and ends loading for the row.
                Me.UseCategories = CBool(r("UseCategories"))
                Me.RoundingDecimalPlaces = Val("" & r("RoundingDecimalPlaces"))
                Me.Tax1Name = "" & r("Tax1Name")
                Me.Tax2Name = "" & r("Tax2Name")
                Me.Tax1Rate = Val("" & r("Tax1Rate"))
                Me.Tax2Rate = Val("" & r("Tax2Rate"))
                Me.TwoLevelsTaxation = CBool(r("TwoLevelsTaxation"))
                Me.SecondTaxApplyOnFirstTax = CBool(r("SecondTaxApplyOnFirstTax"))
                ' TaxationType is a String, so the parsed number is stored as text, such as "0" or
                ' "1", and must be compared as text.
                Me.TaxationType = Val("" & r("TaxationType"))

                Me.WorkdayStartTime = "" & r("WorkdayStartTime")
                Me.WorkdayEndTime = "" & r("WorkdayEndTime")
                Me.WorkdayLength = Val("" & r("WorkdayLength"))

                Me.TwoLevelsTaxation = CBool(r("TwoLevelsTaxation"))

                Me.DoNotPrePopulatePartsLists = CBool(r("DoNotPrePopulatePartsLists"))
                Me.CompanyNameDefault = CInt(r("CompanyNameDefault"))
                Me.AutoAddNonInventoriedItems = CInt(r("AutoAddNonInventoriedItems"))

                Me.Street = "" & r("Street")
                Me.City = "" & r("City")
                Me.State = "" & r("State")
                Me.PostalCode = "" & r("PostalCode")
                Me.Phone = "" & r("Phone")
                Me.EmailAddress = "" & r("EmailAddress")
                Me.AppointmentReminderMessageSubject = "" & r("AppointmentReminderMessageSubject")
                Me.AppointmentReminderMessageBody = "" & r("AppointmentReminderMessageBody")
                Me.SMTPHost = "" & r("SMTPHost")
                Me.EmailPassword = "" & r("EmailPassword")
                Me.AutoBackupLocation = "" & r("AutoBackupLocation")
                Me.Culture = "" & r("Culture")
                Me.Website = "" & r("Website")
                Me.RoundingType = Val("" & r("RoundingType"))
                Me.DoNotPrePopulatePartsLists = CBool(r("DoNotPrePopulatePartsLists"))
                Me.MarkupType = Val("" & r("MarkupType"))

                Me.AdminPassword = "" & r("AdminPassword")

                ' The counters are read with Val, so a null or empty counter column loads as 0.
                ' The first number handed out for that document type is then 1.
                Me.CurrentEstimateNumber = Val("" & r("CurrentEstimateNumber"))
                Me.CurrentRepairOrderNumber = Val("" & r("CurrentRepairOrderNumber"))
                Me.CurrentInvoiceNumber = Val("" & r("CurrentInvoiceNumber"))
                Me.CurrentPartialPaymentNumber = Val("" & r("CurrentPartialPaymentNumber"))
                Me.CurrentPurchaseOrderNumber = Val("" & r("CurrentPurchaseOrderNumber"))
                Me.CurrentCustomerStatementNumber = Val("" & r("CurrentCustomerStatementNumber"))

                Me.CurrentEstimateNumber = Val("" & r("CurrentEstimateNumber"))
                Me.CurrentRepairOrderNumber = Val("" & r("CurrentRepairOrderNumber"))
                Me.CurrentInvoiceNumber = Val("" & r("CurrentInvoiceNumber"))
                Me.CurrentSalesTicketNumber = Val("" & r("CurrentSalesTicketNumber"))
                Me.CurrentPurchaseOrderNumber = Val("" & r("CurrentPurchaseOrderNumber"))

                Me.PrintInvoices = CBool(r("PrintInvoices"))
                Me.UpdateInventory = CBool(r("UpdateInventory"))
                Me.PrintPartCondition = CBool(r("PrintPartCondition"))
                Me.Markup1Name = "" & r("Markup1Name")
                Me.Markup2Name = "" & r("Markup2Name")
                Me.Markup3Name = "" & r("Markup3Name")
                Me.Markup4Name = "" & r("Markup4Name")
                Me.Markup5Name = "" & r("Markup5Name")
                Me.LaborRate1Name = "" & r("LaborRate1Name")
                Me.LaborRate2Name = "" & r("LaborRate2Name")
                Me.LaborRate3Name = "" & r("LaborRate3Name")
                Me.LaborRate4Name = "" & r("LaborRate4Name")
                Me.LaborRate5Name = "" & r("LaborRate5Name")

                Me.LaborRate1PerHourAmt = Val("" & r("LaborRate1PerHourAmt"))
                Me.LaborRate2PerHourAmt = Val("" & r("LaborRate2PerHourAmt"))
                Me.LaborRate3PerHourAmt = Val("" & r("LaborRate3PerHourAmt"))
                Me.LaborRate4PerHourAmt = Val("" & r("LaborRate4PerHourAmt"))
                Me.LaborRate5PerHourAmt = Val("" & r("LaborRate5PerHourAmt"))

                Me.EstInvHeader1 = "" & r("EstInvHeader1")
                Me.EstInvHeader2 = "" & r("EstInvHeader2")
                Me.EstInvHeader3 = "" & r("EstInvHeader3")

                Me.PartLoc1 = "" & r("PartLoc1")
                Me.PartLoc2 = "" & r("PartLoc2")
                Me.PartLoc3 = "" & r("PartLoc3")
                Me.PartLoc4 = "" & r("PartLoc4")
                Me.PartLoc5 = "" & r("PartLoc5")
                Me.PartLoc6 = "" & r("PartLoc6")
                Me.PartLoc7 = "" & r("PartLoc7")
                Me.PartLoc8 = "" & r("PartLoc8")
                Me.PartLoc9 = "" & r("PartLoc9")
                Me.PartLoc10 = "" & r("PartLoc10")

                Me.UseCategories = CBool(r("UseCategories"))

                Me.UseEmployeeSchedule = CBool(r("UseEmployeeSchedule"))
                Me.RoundedCorners = CBool(r("RoundedCorners"))
                Me.GradientBackground = CBool(r("GradientBackground"))


                Me.AutoMarkupNonInventoriedParts = CBool(r("AutoMarkupNonInventoriedParts"))
                Me.DoNotPrePopulatePartsLists = CBool(r("DoNotPrePopulatePartsLists"))

                Me.AutoAddNonInventoriedItems = CInt(r("AutoAddNonInventoriedItems"))

                Me.ColorDayOff = CBool(r("ColorDayOff"))
                Me.ColorTimeOff = CBool(r("ColorTimeOff"))
                Me.AutoAddNonInventoriedItems = CInt(r("AutoAddNonInventoriedItems"))
                Me.ValidateLogin = "" & r("ValidateLogin")
                Me.SchedulingProvider = "" & r("SchedulingProvider")

                Me.MarkupType = Val("" & r("MarkupType"))
                Me.TimeOffColor = Val("" & r("TimeOffColor"))
                Me.CompanyNameDefault = CInt(r("CompanyNameDefault"))
                Me.AutoMarkupNonInventoriedPartsMarkupPercentage = Val("" & r("AutoMarkupNonInventoriedPartsMarkupPercentage"))

                ' CStr on DBNull raises, unlike the "" & form used for the other text columns, so
                ' a null PrintReceipts or ProcessCreditCards value stops the rest of the load.
                Me.PrintReceipts = CStr(r("PrintReceipts"))
                Me.ProcessCreditCards = CStr(r("ProcessCreditCards"))
                Me.ShopMaterialsName = "" & r("ShopMaterialsName")


                Me.InvoiceFooter = "" & r("InvoiceFooter")
                Me.EstimateFooter = "" & r("EstimateFooter")
                ' Val followed by an explicit CInt, so "2.7" becomes 3 and empty text becomes 0.
                Me.InvoiceType = CInt(Val("" & r("InvoiceType")))
                Me.AllowViewPrintHours = CBool(r("AllowViewPrintHours"))

                Me.Logo1 = "" & r("Logo1")
                Me.Logo2 = "" & r("Logo2")
                ' An empty or null description falls back to a fixed thank-you message, so this
                ' property is never empty after a complete load.
                If "" & r("CustomerPaymentDescription") = "" Then
                    Me.CustomerPaymentDescription = "Thank you for your payment!"
                Else
                    Me.CustomerPaymentDescription = "" & r("CustomerPaymentDescription")
                End If
                Me.CurrentPayReceiptNumber = Val("" & r("CurrentPayReceiptNumber"))
                Me.CurrentReturnNumber = Val("" & r("CurrentReturnNumber"))
                Me.AutoCreateSalesTickets = CBool(r("AutoCreateSalesTickets"))
                Me.AutoSizeColumns = CBool(r("AutoSizeColumns"))

                Me.SMSSuffix1 = "" & r("SMSSuffix1")
                Me.SMSCarrier1 = "" & r("SMSCarrier1")
                Me.Mgr1CellPhoneNumber = "" & r("Mgr1CellPhoneNumber")
                Me.DefaultApptInterval = Val("" & r("DefaultApptInterval"))

                Me.PaymentReceiptFooter = "" & r("PaymentReceiptFooter")
                Me.ReturnFooter = "" & r("ReturnFooter")
                Me.EmailUserName = "" & r("EmailUserName")
                Me.EmailOutgoingPortNumber = "" & r("EmailOutgoingPortNumber")
                Me.WarrantyMonths = Val("" & r("WarrantyMonths"))
                Me.WarrantyRunTime = Val("" & r("WarrantyRunTime"))

                ' These columns may be null. The IsDBNull guard leaves the field at its previous
                ' value, False on a fresh instance, instead of letting CBool raise and abort the
                ' load.
                If Not IsDBNull(r("ImportLaborTax1")) Then
                    Me.ImportLaborTax1 = CBool(r("ImportLaborTax1"))
                End If
                If Not IsDBNull(r("ImportLaborTax2")) Then
                    Me.ImportLaborTax2 = CBool(r("ImportLaborTax2"))
                End If
                Me.ImportLaborChoice = "" & r("ImportLaborChoice")

                ' The percentage column feeds ShopMaterialsCost, while
                ' ShopMaterialsPercentageAmount comes from its own column on the next line.
                Me.ShopMaterialsCost = Val("" & r("ShopMaterialsCostPercentage"))
                Me.ShopMaterialsPercentageAmount = Val("" & r("ShopMaterialsPercentageAmount"))
                If Not IsDBNull(r("UseShopMaterials")) Then
                    Me.UseShopMaterials = CBool(r("UseShopMaterials"))
                End If
                If Not IsDBNull(r("ShopMaterialsTax1")) Then
                    Me.ShopMaterialsTax1 = CBool(r("ShopMaterialsTax1"))
                End If
                If Not IsDBNull(r("ShopMaterialsTax2")) Then
                    Me.ShopMaterialsTax2 = CBool(r("ShopMaterialsTax2"))
                End If
                Me.DayOffColor = Val("" & r("DayOffColor"))
                Me.OvertimeHours = "" & r("OvertimeHours")
                ' Last assignment in the row. If it is reached, every field above was filled from
                ' this row.
                Me.UseSSN = CBool(r("UseSSN"))
            Next
        Catch ex As Exception
            ' Errors are logged with the assembly and method names and then swallowed, so callers
            ' cannot tell a partial load from a full one by exceptions. They can only tell from
            ' the field values.
            Dim ErrLogging As New ErrorLogging
            Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim MethodName As String = MethodBase.GetCurrentMethod().Name
            ErrLogging.LogError(AssemblyName, MethodName, ex.Message)
        End Try
    End Sub

#End Region
  
#Region "Write"

    ''' <summary>
    ''' Uses the connectionString argument, not the stored field, so it can target a database other
    ''' than the one this instance was loaded from. Apostrophes in the name are doubled, so
    ''' "Bob's.png" is written as 'Bob''s.png'.
    ''' </summary>
    Public Sub WriteMainImage(ByVal imageName As String, ByVal connectionString As String)

        ' The UPDATE has no WHERE clause and changes MainImageName on every row of SettingsMain,
        ' which matches the single-row layout the loader expects.
        Dim SQL As String = "Update SettingsMain SET MainImageName='" & Replace(imageName, "'", "''") & "'"

        Dim RunSql As New RunSql(connectionString)

        RunSql.RunQuery(SQL, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & MethodBase.GetCurrentMethod().Name)

    End Sub

#Region "Increment Order Numbers"

    ''' <summary>
    ''' Maps a document-type name to its counter. It returns the cached counter plus one and writes
    ''' that value to the database. For example, with CurrentInvoiceNumber at 41, passing "Invoice"
    ''' stores 42 and returns 42.
    ''' </summary>
    Public Function GetOrderNumberAndIncrement(ByVal orderReportType As String) As Integer

        Dim OrderNumber As Integer = 0

        ' Names must match exactly as written: "Estimate", "Invoice", "Partial Payment",
        ' "PurchaseOrder" or "SalesTickets". Any other text skips every branch, writes nothing and
        ' returns 0.
        If orderReportType = "Estimate" Then
            ' The field is not incremented in memory. A second call on the same instance, without
            ' calling GetInfo in between, computes and returns the same number again.
            OrderNumber = Me.CurrentEstimateNumber + 1
            Me.IncrementOrderNumber("CurrentEstimateNumber", OrderNumber)
        ElseIf orderReportType = "Invoice" Then
            OrderNumber = Me.CurrentInvoiceNumber + 1
            Me.IncrementOrderNumber("CurrentInvoiceNumber", OrderNumber)
        ElseIf orderReportType = "Partial Payment" Then
            OrderNumber = Me.CurrentPartialPaymentNumber + 1
            Me.IncrementOrderNumber("CurrentPartialPaymentNumber", OrderNumber)
        ElseIf orderReportType = "PurchaseOrder" Then
            OrderNumber = Me.CurrentPurchaseOrderNumber + 1
            Me.IncrementOrderNumber("CurrentPurchaseOrderNumber", OrderNumber)
        ElseIf orderReportType = "SalesTickets" Then
            OrderNumber = Me.CurrentSalesTicketNumber + 1
            Me.IncrementOrderNumber("CurrentSalesTicketNumber", OrderNumber)
        End If

        ' A return value of 0 signals an unrecognised document type, since a matched branch always
        ' returns at least 1 when the counter is non-negative.
        Return OrderNumber

    End Function

    ''' <summary>
    ''' Same mapping as the string overload, keyed by the integer values of Enums.OrderReportTypes.
    ''' A value outside the five handled members returns 0 and leaves the database untouched.
    ''' </summary>
    Public Function GetOrderNumberAndIncrement(ByVal orderReportType As Integer) As Integer

        Dim OrderNumber As Integer = 0
        Dim EnumsI As New renveNix.Enums

        If orderReportType = Enums.OrderReportTypes.Estimate Then
            OrderNumber = Me.CurrentEstimateNumber + 1
            Me.IncrementOrderNumber("CurrentEstimateNumber", OrderNumber)
        ElseIf orderReportType = Enums.OrderReportTypes.Invoice Then
            OrderNumber = Me.CurrentInvoiceNumber + 1
            Me.IncrementOrderNumber("CurrentInvoiceNumber", OrderNumber)
        ElseIf orderReportType = Enums.OrderReportTypes.PartialPayment Then
            OrderNumber = Me.CurrentPartialPaymentNumber + 1
            Me.IncrementOrderNumber("CurrentPartialPaymentNumber", OrderNumber)
        ElseIf orderReportType = Enums.OrderReportTypes.PurchaseOrder Then
            OrderNumber = Me.CurrentPurchaseOrderNumber + 1
            Me.IncrementOrderNumber("CurrentPurchaseOrderNumber", OrderNumber)
        ElseIf orderReportType = Enums.OrderReportTypes.SalesTicket Then
            OrderNumber = Me.CurrentSalesTicketNumber + 1
            Me.IncrementOrderNumber("CurrentSalesTicketNumber", OrderNumber)
        End If

        Return OrderNumber

    End Function

    ''' <summary>
    ''' Sets one counter column to the given number on every SettingsMain row. The column name goes
    ''' into the SQL unquoted, so it must be a real column name exactly as the table defines it.
    ''' </summary>
    Public Sub IncrementOrderNumber(ByVal fieldName As String, ByVal newOrderNumber As Integer)

        ' For example, fieldName "CurrentEstimateNumber" with newOrderNumber 7 produces "Update
        ' SettingsMain SET CurrentEstimateNumber = 7". The number is written as plain digits, not
        ' as quoted text.
        Dim SQL As String = "Update SettingsMain SET " & fieldName & " = " & CStr(newOrderNumber)

        Dim RunSql As New RunSql(ConnectionString)

        RunSql.RunQuery(SQL, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & MethodBase.GetCurrentMethod().Name)

    End Sub

#End Region

    ''' <summary>
    ''' Writes one text value to the Settings2 table rather than to SettingsMain. The value is
    ''' quoted with apostrophes doubled, and the column name goes in as given.
    ''' </summary>
    Public Sub WriteSettings2Setting(ByVal fieldName As String, ByVal value As String)
        ' With no WHERE clause every Settings2 row takes the value. For example, value "O'Brien"
        ' is sent as 'O''Brien'.
        Dim SQL As String = "Update Settings2 SET " & fieldName & " = '" & Replace(value, "'", "''") & "'"
        Dim RunSql As New RunSql(ConnectionString)
        RunSql.RunQuery(SQL, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Quotes the value as text even when the column is numeric, which leaves the conversion to the
    ''' database. The cached field is not refreshed.
    ''' </summary>
    Public Sub WriteSettingsMainSetting(ByVal fieldName As String, ByVal value As String)
        Dim SQL As String = "Update SettingsMain SET " & fieldName & " = '" & Replace(value, "'", "''") & "'"
        Dim RunSql As New RunSql(ConnectionString)
        RunSql.RunQuery(SQL, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Writes the business-details screen's values in one UPDATE so they change together. The
    ''' fields of this instance still hold the old values until GetInfo runs.
    ''' </summary>
    Public Sub WriteMainSettings(ByVal businessName1 As String, ByVal street1 As String, ByVal city1 As String, _
                                 ByVal state1 As String, ByVal postalCode1 As String, ByVal phone1 As String, _
                                 ByVal email1 As String, ByVal smtp1 As String, ByVal workdayStartTime1 As String, _
                                 ByVal workdayEndTime1 As String, ByVal workdayLength1 As Integer, _
                                 ByVal emailPassword1 As String, ByVal roundingDecimalPlaces1 As Integer, ByVal autoBackupLocation1 As String, _
                                 ByVal culture1 As String, ByVal logo1_1 As String, ByVal logo2_1 As String)

        ' Each text value has its apostrophes doubled and is wrapped in quotes. The pieces are
        ' joined with commas, and the last one (Logo2) has no trailing comma, so the SET list
        ' stays valid.
        Dim SQL As String = "Update SettingsMain SET "
        SQL = SQL & "BusinessName='" & Replace(businessName1, "'", "''") & "', "
        SQL = SQL & "Street='" & Replace(street1, "'", "''") & "', "
        SQL = SQL & "City='" & Replace(city1, "'", "''") & "', "
        SQL = SQL & "State='" & Replace(state1, "'", "''") & "', "
        SQL = SQL & "PostalCode='" & Replace(postalCode1, "'", "''") & "', "
        SQL = SQL & "Phone='" & Replace(phone1, "'", "''") & "', "
        SQL = SQL & "EmailAddress='" & Replace(email1, "'", "''") & "', "
        SQL = SQL & "SMTPHost='" & Replace(smtp1, "'", "''") & "', "
        SQL = SQL & "WorkdayStartTime='" & Replace(workdayStartTime1, "'", "''") & "', "
        SQL = SQL & "WorkdayEndTime='" & Replace(workdayEndTime1, "'", "''") & "', "
        ' The two Integer arguments are inserted unquoted through CStr. A workday length of 10
        ' therefore becomes WorkdayLength=10.
        SQL = SQL & "WorkdayLength=" & CStr(workdayLength1) & ","
        SQL = SQL & "EmailPassword='" & Replace(emailPassword1, "'", "''") & "', "
        SQL = SQL & "RoundingDecimalPlaces=" & CStr(roundingDecimalPlaces1) & ","
        SQL = SQL & "AutoBackupLocation='" & Replace(autoBackupLocation1, "'", "''") & "',"
        SQL = SQL & "Culture='" & Replace(culture1, "'", "''") & "',"
        SQL = SQL & "Logo1='" & Replace(logo1_1, "'", "''") & "',"
        SQL = SQL & "Logo2='" & Replace(logo2_1, "'", "''") & "'"

        Dim RunSql As New RunSql(ConnectionString)

        RunSql.RunQuery(SQL, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & MethodBase.GetCurrentMethod().Name)

    End Sub

    ''' <summary>
    ''' Updates a single SettingsMain column with a quoted text value, building the same statement
    ''' shape as WriteSettingsMainSetting.
    ''' </summary>
    Public Sub WriteItem(ByVal fieldName As String, ByVal value As String)

        Dim SQL As String = "Update SettingsMain SET "
        SQL = SQL & "" & fieldName & "='" & Replace(value, "'", "''") & "' "

        Dim RunSql As New RunSql(ConnectionString)

        RunSql.RunQuery(SQL, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & MethodBase.GetCurrentMethod().Name)

    End Sub

    Public Sub WriteSettingsAppSettings()
    End Sub

#End Region

#Region "Email"

    ''' <summary>
    ''' Joins the cached address parts for printing. For example, City "Springfield", State "IL" and
    ''' PostalCode "62701" give "Springfield, IL 62701". With all parts empty the result is ", "
    ''' followed by a space.
    ''' </summary>
    Public Function GetCityStatePostalCode() As String
        Dim cityStatePostalCode As String = String.Empty
        cityStatePostalCode = Me.City & ", " & Me.State & " " & Me.PostalCode
        Return cityStatePostalCode
    End Function

    ''' <summary>
    ''' Returns True only when host, address, user name and password are all non-blank after
    ''' trimming, so whitespace-only values count as missing. The port number is not checked.
    ''' </summary>
    Public Function PassEmailSettingsCheck() As Boolean

        Dim Result As Boolean = False

        ' And evaluates all four operands, so any of these fields left as Nothing, for example
        ' after a load that stopped early, makes Trim raise. Trim is never skipped by
        ' short-circuiting.
        If Me.SMTPHost.Trim <> String.Empty And _
            Me.EmailAddress.Trim <> String.Empty And _
            Me.EmailUserName.Trim <> String.Empty And _
            Me.EmailPassword.Trim <> String.Empty Then
            Result = True
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Has no As clause, so it returns Object and the caller receives a boxed Boolean. It checks
    ''' the same fields as PassEmailSettingsCheck without trimming, and it adds the port check.
    ''' </summary>
    Private Function PassEmailValidations()

        Dim Result As Object = True

        If Me.EmailAddress = String.Empty Then
            Result = False
        ElseIf Me.EmailPassword = String.Empty Then
            Result = False
        ElseIf Me.EmailUserName = String.Empty Then
            Result = False
        ElseIf CDbl(Me.EmailOutgoingPortNumber) = 0 Then
            Result = False
        ElseIf Me.SMTPHost = String.Empty Then
            Result = False
        End If

        Return Result

    End Function

#End Region

#Region "InitializeSettings"

    ''' <summary>
    ''' Inserts one starter row with blank text fields, zero tax rates, two rounding places, default
    ''' tax names and an 8:00 AM to 6:00 PM workday. No existing row is checked for first. If extra
    ''' rows are created, the updates above change all of them and the loader keeps whichever row it
    ''' reads last.
    ''' </summary>
    Public Sub InitializeSettings()

        Dim SqlIns As String = String.Empty

        SqlIns = "Insert into SettingsMain ("
        SqlIns = SqlIns & "BusinessName, "
        SqlIns = SqlIns & "Street, "
        SqlIns = SqlIns & "City, "
        SqlIns = SqlIns & "State, "
        SqlIns = SqlIns & "PostalCode, "
        SqlIns = SqlIns & "Phone, "
        SqlIns = SqlIns & "Fax, "
        SqlIns = SqlIns & "EmailAddress, "
        SqlIns = SqlIns & "Website, "
        SqlIns = SqlIns & "Tax1Rate, "
        SqlIns = SqlIns & "Tax2Rate, "
        SqlIns = SqlIns & "SecondTaxApplyOnFirstTax, "
        SqlIns = SqlIns & "RoundingDecimalPlaces, "
        SqlIns = SqlIns & "TwoLevelsTaxation, "
        SqlIns = SqlIns & "Tax1Name, "
        SqlIns = SqlIns & "Tax2Name, "
        SqlIns = SqlIns & "WorkdayStartTime,"
        SqlIns = SqlIns & "WorkdayEndTime,"
        SqlIns = SqlIns & "TaxationType,"
        SqlIns = SqlIns & "RoundedCorners,"
        SqlIns = SqlIns & "GradientBackground"
        ' The values below follow the column list in order, one value per column. The comments
        ' mark the numeric slots, and any added column needs a value at the same position.
        SqlIns = SqlIns & ")VALUES ("
        SqlIns = SqlIns & "'',"
        SqlIns = SqlIns & "'',"
        SqlIns = SqlIns & "'',"
        SqlIns = SqlIns & "'',"
        SqlIns = SqlIns & "'',"
        SqlIns = SqlIns & "'',"
        SqlIns = SqlIns & "'',"
        SqlIns = SqlIns & "'',"
        SqlIns = SqlIns & "'',"
        SqlIns = SqlIns & "0,"  'TAx1Rate
        SqlIns = SqlIns & "0,"  'Tax2Rate
        SqlIns = SqlIns & "0,"  'SecondTaxApplyOnFirstTax
        ' Two decimal places is the starting rounding precision; the loader reads it back through
        ' Val.
        SqlIns = SqlIns & "2,"  'RoundingDecimalPlaces
        SqlIns = SqlIns & "0,"  'TwoLevelsTaxation
        SqlIns = SqlIns & "'Tax1',"
        SqlIns = SqlIns & "'Tax2',"
        SqlIns = SqlIns & "'8:00 AM',"
        SqlIns = SqlIns & "'6:00 PM',"
        ' The last three values are TaxationType 0 (header tax rates, per the field's note),
        ' RoundedCorners on and GradientBackground on.
        SqlIns = SqlIns & "0,"
        SqlIns = SqlIns & "1,"
        SqlIns = SqlIns & "1"
        SqlIns = SqlIns & ")"

        Dim RunSql As New RunSql(ConnectionString)

        RunSql.RunQuery(SqlIns, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & MethodBase.GetCurrentMethod().Name)

    End Sub

#End Region

    ''' <summary>
    ''' Updates only the BusinessName column on every SettingsMain row. The BusinessName field of
    ''' this instance stays unchanged until GetInfo reloads it.
    ''' </summary>
    Public Sub WriteBusinessName(ByVal businessName_1 As String)

        Dim SQL As String = "Update SettingsMain SET "
        SQL = SQL & "BusinessName='" & Replace(businessName_1, "'", "''") & "' "

        Dim RunSql As New RunSql(ConnectionString)
        RunSql.RunQuery(SQL, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & MethodBase.GetCurrentMethod().Name)

    End Sub


End Class
