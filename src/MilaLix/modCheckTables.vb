' Runs a fixed list of per-table steps against one database: CheckAllTables stores the connection
' string it receives and then calls each public step once. A step writes its table's name into the
' shared strTableName field, passes that name to CreateTable, and then makes one helper call per
' column, choosing the helper by the kind of column and giving TextField an extra number. A few
' steps also call DropField, ChangeNumericScale or ChangeDataTypeToNumeric on a column that
' another call in the same step names. Each step wraps its calls in its own Try, so an exception
' ends only the rest of that step and is handed to LogError, and the next step still runs.
Option Explicit On
Option Strict On

''' <summary>
''' Steps are run from nowhere else in this module but CheckAllTables, so a new table needs both a
''' new step and a call added there, while a new column needs only one more helper call inside its
''' table's step, after that step's CreateTable call. Every step is Public, so other code can also
''' run a single table's step by itself; afterwards strTableName holds that table's name.
''' </summary>
Public Module modCheckTables

    ''' <summary>
    ''' Written as the first statement of every step and read by each helper call that follows it.
    ''' Being Private and module-level, it keeps its value between steps, so after a step ends it
    ''' still holds that step's table name; a new step that left out its own assignment would hand
    ''' its columns to whichever table ran before it. The Catch blocks never read it, because the
    ''' log text is built from the running Sub's name instead.
    ''' </summary>
    Private strTableName As String
    ''' <summary>
    ''' The smallest shape of the pattern every other step repeats: set the name, call CreateTable,
    ''' then the column calls in written order. If CreateTable throws here, neither AppointmentID
    ''' nor ServiceName is passed on, and the logged text becomes "modCheckTables:
    ''' AppointmentsServices: " followed by the exception's message and one trailing space.
    ''' </summary>
    Public Sub AppointmentsServices()
        Try
            strTableName = "AppointmentsServices"
            CreateTable(strTableName)
            NumericField(strTableName, "AppointmentID")
            TextField(strTableName, "ServiceName", 50)
        Catch ex As Exception
            ' GetCurrentMethod().Name returns the name of the Sub whose Catch is running, so this
            ' line can be copied unchanged into every step and each still logs under its own Sub
            ' name. Only ex.Message goes into the text; the exception's type, stack trace and
            ' inner exceptions are dropped, and nothing is rethrown, so a caller of the step sees
            ' it return normally whether or not a call failed.
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Makes the same six calls, in the same order, as CustomerNotes further down, whose table name
    ''' lacks the s after Customer; a column change meant for both tables has to be written into
    ''' both steps, since neither calls the other. DateEntered is also passed to DateField by
    ''' DepartmentsMain.
    ''' </summary>
    Public Sub CustomersNotes()
        Try
            strTableName = "CustomersNotes"
            CreateTable(strTableName)
            DateField(strTableName, "DateEntered")
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "Subject", 50)
            MemoField(strTableName, "Details")
            ' DropField is called on NoteType immediately before NumericField names NoteType
            ' again, and the pair runs on every run of this step, not only the first. The same
            ' DropField-then-field order is used in CustomerNotes, in PurchaseOrdersMain for
            ' InvoiceNumber and in RemindersMain for ReminderType; in each case the field call
            ' comes right after, so swapping the two lines would leave DropField as the last call
            ' for that column.
            DropField(strTableName, "NoteType")
            NumericField(strTableName, "NoteType")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' The largest customer step. Most TextField calls here pass 50; FullName and SortName pass
    ''' 100, CityStateZip passes 150, and AgeGroup and SkinType pass 20. The blank lines only group
    ''' the calls visually: they all run in written order inside one Try, so an exception in an
    ''' early group leaves every later group of this step uncalled for that run.
    ''' </summary>
    Public Sub CustomersMain()
        Try
            strTableName = "CustomersMain"
            CreateTable(strTableName)
            NumericField(strTableName, "ItemType")
            TextField(strTableName, "CompanyName", 50)
            TextField(strTableName, "FirstName", 50)
            TextField(strTableName, "LastName", 50)
            TextField(strTableName, "FullName", 100)
            TextField(strTableName, "Category", 50)
            TextField(strTableName, "HomePhone", 50)
            TextField(strTableName, "WorkPhone", 50)
            TextField(strTableName, "CellPhone", 50)
            TextField(strTableName, "Pager", 50)
            TextField(strTableName, "ContactPhone", 50)
            TextField(strTableName, "Street", 50)
            TextField(strTableName, "Street2", 50)
            TextField(strTableName, "Street3", 50)
            TextField(strTableName, "City", 50)
            TextField(strTableName, "State", 50)
            TextField(strTableName, "PostalCode", 50)
            TextField(strTableName, "Email", 50)
            DateField(strTableName, "FirstVisit")
            DateField(strTableName, "Birthday")
            DateField(strTableName, "Anniversary")
            DateField(strTableName, "SpecialDay")
            ' Payments and BillChargeLimit are the only CurrencyField calls in this step; the
            ' discount and loyalty columns further down go through NumericField instead.
            CurrencyField(strTableName, "Payments")
            MemoField(strTableName, "Comments")
            TextField(strTableName, "CityStateZip", 150)
            TextField(strTableName, "ReferredBy", 50)
            TextField(strTableName, "TaxID", 50)
            ' PartsMarkup and LaborRate are passed to TextField with 50 rather than to a numeric
            ' helper, unlike PartsDiscount, LaborDiscount and OtherDiscount below, which go
            ' through NumericField.
            TextField(strTableName, "PartsMarkup", 50)
            TextField(strTableName, "LaborRate", 50)
            BooleanField(strTableName, "TaxExempt")
            MemoField(strTableName, "Website")
            TextField(strTableName, "AccountNumber", 50)
            TextField(strTableName, "BillName", 50)
            TextField(strTableName, "BillStreet", 50)
            TextField(strTableName, "BillCity", 50)
            TextField(strTableName, "BillState", 50)
            TextField(strTableName, "BillPostalCode", 50)
            CurrencyField(strTableName, "BillChargeLimit")
            TextField(strTableName, "BillAttention", 50)
            TextField(strTableName, "BillTerms", 50)
            TextField(strTableName, "TaxExemptID", 50)
            TextField(strTableName, "Terms", 50)
            ' EnableOnline, LID, Password and LastLogin sit together here; LastLogin goes through
            ' TextField with 50, not DateField, unlike FirstVisit, Birthday and the other dates in
            ' this step.
            BooleanField(strTableName, "EnableOnline")
            TextField(strTableName, "LID", 50)
            TextField(strTableName, "Password", 50)
            TextField(strTableName, "LastLogin", 50)
            NumericField(strTableName, "PreferredEmployeeID")
            NumericField(strTableName, "PartsDiscount")
            NumericField(strTableName, "LaborDiscount")
            NumericField(strTableName, "OtherDiscount")
            MemoField(strTableName, "ImageName")

            TextField(strTableName, "Gender", 50)
            BooleanField(strTableName, "EnableApptMessage")
            MemoField(strTableName, "ApptMessage")
            NumericField(strTableName, "LoyaltyPoints")

            ' Three more image columns follow the earlier ImageName; all four go through
            ' MemoField, as every ImageName call in this module does, and none through BLOBField,
            ' which only ImagesMain uses.
            MemoField(strTableName, "ImageNameMain")
            MemoField(strTableName, "ImageNameBefore")
            MemoField(strTableName, "ImageNameAfter")
            BooleanField(strTableName, "EnableCustomerApptMsg")
            MemoField(strTableName, "CustomerApptMessage")

            TextField(strTableName, "AgeGroup", 20)
            TextField(strTableName, "SkinType", 20)
            DateField(strTableName, "FirstVisit")
            DateField(strTableName, "LastVisit")
            NumericField(strTableName, "IdentificationNumber")
            BooleanField(strTableName, "UseBillingInformation")
            BooleanField(strTableName, "CompanyNameDefault")
            TextField(strTableName, "SortName", 100)

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Identical calls to CustomersNotes, including the DropField and NumericField pair on
    ''' NoteType; the two steps differ only in the table name and in when CheckAllTables reaches
    ''' them, this one running right after CustomersMain.
    ''' </summary>
    Public Sub CustomerNotes()
        Try
            strTableName = "CustomerNotes"
            CreateTable(strTableName)
            DateField(strTableName, "DateEntered")
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "Subject", 50)
            MemoField(strTableName, "Details")
            DropField(strTableName, "NoteType")
            NumericField(strTableName, "NoteType")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Equipment step whose calls mix identifiers, descriptive text, run times, dates, operator and
    ''' location columns and custom fields. EquipType here and in EquipmentMakesModels goes through
    ''' NumericField, and Make and Model pass 50 to TextField in both of those steps and in
    ''' FleetVehiclesMain.
    ''' </summary>
    Public Sub EquipmentMain()
        Try
            strTableName = "EquipmentMain"
            CreateTable(strTableName)
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "EquipmentName", 250)
            TextField(strTableName, "EquipmentNumber", 20)
            TextField(strTableName, "EquipmentYear", 50)
            TextField(strTableName, "TagNumber", 50)
            TextField(strTableName, "Make", 50)
            TextField(strTableName, "Model", 50)
            TextField(strTableName, "ManufactureDate", 50)
            MemoField(strTableName, "Notes")
            TextField(strTableName, "BodyType", 50)
            TextField(strTableName, "Engine", 50)
            ' RunTimePrevious and RunTimeCurrent go through NumericDecimalField here, while
            ' FuelLogMain passes the same two names to NumericField and EstimatesMain,
            ' InvoicesMain and OpenInvoicesMain pass RunTimeCurrent to NumericField, so columns
            ' sharing these names are made by two different helpers.
            NumericDecimalField(strTableName, "RunTimePrevious")
            NumericDecimalField(strTableName, "RunTimeCurrent")
            TextField(strTableName, "EIN", 50)
            MemoField(strTableName, "Notes")
            ' The six DateField calls from RegistrationDate to CustomDate, and the four
            ' CustomField1 to CustomField4 TextField calls with 50 further down, match the calls
            ' of the same names in FleetVehiclesMain.
            DateField(strTableName, "RegistrationDate")
            DateField(strTableName, "TransactionDate")
            DateField(strTableName, "InspectionDate")
            DateField(strTableName, "EmissionsDate")
            DateField(strTableName, "InsuranceDate")
            DateField(strTableName, "CustomDate")

            TextField(strTableName, "EquipmentName", 50)
            NumericField(strTableName, "EquipType")
            TextField(strTableName, "OwnershipType", 50)
            TextField(strTableName, "UnitNumber", 50)
            NumericField(strTableName, "PrimaryOperatorID")
            TextField(strTableName, "Location", 50)
            TextField(strTableName, "Department", 50)
            TextField(strTableName, "Category", 50)
            TextField(strTableName, "Transmission", 50)
            TextField(strTableName, "Color", 50)
            TextField(strTableName, "GVW", 50)
            TextField(strTableName, "Brakes", 50)
            TextField(strTableName, "Steering", 50)
            ' TirePressureFront and TirePressureRear pass 5 to TextField, the smallest number
            ' given to TextField anywhere in this module.
            TextField(strTableName, "TirePressureFront", 5)
            TextField(strTableName, "TirePressureRear", 5)
            BooleanField(strTableName, "AirConditioning")
            DateField(strTableName, "CustomDate")
            TextField(strTableName, "CustomField1", 50)
            TextField(strTableName, "CustomField2", 50)
            TextField(strTableName, "CustomField3", 50)
            TextField(strTableName, "CustomField4", 50)
            MemoField(strTableName, "ImageName")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Two calls only: a DateEntered date and a DepartmentName text with 50. The Department columns
    ''' in EmployeesMain and FleetVehiclesMain are TextField calls with 50 as well.
    ''' </summary>
    Public Sub DepartmentsMain()
        Try
            strTableName = "DepartmentsMain"
            CreateTable(strTableName)
            DateField(strTableName, "DateEntered")
            TextField(strTableName, "DepartmentName", 50)
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Keyed by an OrderID NumericField, the same column name that the order item, deposit, symptom
    ''' and fee steps pass.
    ''' </summary>
    Public Sub EmployeesComments()
        Try
            strTableName = "EmployeesComments"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            MemoField(strTableName, "TechComments")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Employee step that mixes contact, login, pay, two weekly schedules, operator licence and
    ''' emergency-contact columns. Both commission columns are made by NumericField and then passed
    ''' straight to ChangeNumericScale, while RegularPay, OvertimePay and Salary get NumericField
    ''' alone.
    ''' </summary>
    Public Sub EmployeesMain()
        Try
            strTableName = "EmployeesMain"
            CreateTable(strTableName)
            TextField(strTableName, "FirstName", 50)
            TextField(strTableName, "MiddleInitial", 50)
            TextField(strTableName, "LastName", 50)
            TextField(strTableName, "FullName", 50)
            TextField(strTableName, "Address", 50)
            TextField(strTableName, "City", 50)
            TextField(strTableName, "State", 50)
            TextField(strTableName, "PostalCode", 50)
            TextField(strTableName, "Category", 50)
            MemoField(strTableName, "FullAddress")
            TextField(strTableName, "HomePhone", 50)
            TextField(strTableName, "CellPhone", 50)
            TextField(strTableName, "Email", 50)
            BooleanField(strTableName, "EnableOnline")
            ' ChangeNumericScale comes after a call naming the same column in every step that uses
            ' it, here immediately after NumericField. The same pairing covers TipsMain Amount,
            ' ItemsMain EstimatedLaborHours, OrdersItems LaborHours, both SalesMain commissions,
            ' SettingsMain Tax1Rate and JobPacksMain LaborHours; moving ChangeNumericScale above
            ' its field call would make it the first call to name that column in that run.
            NumericField(strTableName, "ServiceCommission")
            ChangeNumericScale(strTableName, "ServiceCommission")
            NumericField(strTableName, "ProductCommission")
            ChangeNumericScale(strTableName, "ProductCommission")
            MemoField(strTableName, "ImageName")
            TextField(strTableName, "Password", 50)
            TextField(strTableName, "TechPassword", 50)
            TextField(strTableName, "LoginID", 50)
            TextField(strTableName, "SocialSecurityNumber", 50)
            TextField(strTableName, "PIN", 50)
            TextField(strTableName, "XChargeMerchantID", 50)
            BooleanField(strTableName, "Inactive")
            DateField(strTableName, "BirthDate")
            DateField(strTableName, "HireDate")
            DateField(strTableName, "TerminationDate")
            DateField(strTableName, "LastReviewDate")
            NumericField(strTableName, "RegularPay")
            NumericField(strTableName, "OvertimePay")
            NumericField(strTableName, "Salary")
            TextField(strTableName, "PayPeriod", 50)
            TextField(strTableName, "PayType", 50)
            TextField(strTableName, "Status", 50)
            TextField(strTableName, "Department", 50)
            NumericField(strTableName, "NotebookSortOrder")
            BooleanField(strTableName, "IncludeInApptNotebook")
            ' Each weekday gets the same three calls, a BooleanField for Work and TextField with
            ' 10 for StartTime and EndTime, giving 7 × 3 = 21 calls from Sunday through Saturday.
            ' EmployeesSchedules repeats these 21 calls for its own table, and the block below
            ' repeats them again with Online inserted into every name.
            BooleanField(strTableName, "SundayWork")
            TextField(strTableName, "SundayStartTime", 10)
            TextField(strTableName, "SundayEndTime", 10)
            BooleanField(strTableName, "MondayWork")
            TextField(strTableName, "MondayStartTime", 10)
            TextField(strTableName, "MondayEndTime", 10)
            BooleanField(strTableName, "TuesdayWork")
            TextField(strTableName, "TuesdayStartTime", 10)
            TextField(strTableName, "TuesdayEndTime", 10)
            BooleanField(strTableName, "WednesdayWork")
            TextField(strTableName, "WednesdayStartTime", 10)
            TextField(strTableName, "WednesdayEndTime", 10)
            BooleanField(strTableName, "ThursdayWork")
            TextField(strTableName, "ThursdayStartTime", 10)
            TextField(strTableName, "ThursdayEndTime", 10)
            BooleanField(strTableName, "FridayWork")
            TextField(strTableName, "FridayStartTime", 10)
            TextField(strTableName, "FridayEndTime", 10)
            BooleanField(strTableName, "SaturdayWork")
            TextField(strTableName, "SaturdayStartTime", 10)
            TextField(strTableName, "SaturdayEndTime", 10)

            ' Online copy of the weekday block: another 21 calls, Sunday to Saturday, each name
            ' carrying Online after the day, with the same helpers and the same 10 for the time
            ' columns. The regular block, this block and EmployeesSchedules are separate lists, so
            ' keeping their shapes alike means editing all three.
            BooleanField(strTableName, "SundayOnlineWork")
            TextField(strTableName, "SundayOnlineStartTime", 10)
            TextField(strTableName, "SundayOnlineEndTime", 10)
            BooleanField(strTableName, "MondayOnlineWork")
            TextField(strTableName, "MondayOnlineStartTime", 10)
            TextField(strTableName, "MondayOnlineEndTime", 10)
            BooleanField(strTableName, "TuesdayOnlineWork")
            TextField(strTableName, "TuesdayOnlineStartTime", 10)
            TextField(strTableName, "TuesdayOnlineEndTime", 10)
            BooleanField(strTableName, "WednesdayOnlineWork")
            TextField(strTableName, "WednesdayOnlineStartTime", 10)
            TextField(strTableName, "WednesdayOnlineEndTime", 10)
            BooleanField(strTableName, "ThursdayOnlineWork")
            TextField(strTableName, "ThursdayOnlineStartTime", 10)
            TextField(strTableName, "ThursdayOnlineEndTime", 10)
            BooleanField(strTableName, "FridayOnlineWork")
            TextField(strTableName, "FridayOnlineStartTime", 10)
            TextField(strTableName, "FridayOnlineEndTime", 10)
            BooleanField(strTableName, "SaturdayOnlineWork")
            TextField(strTableName, "SaturdayOnlineStartTime", 10)
            TextField(strTableName, "SaturdayOnlineEndTime", 10)

            BooleanField(strTableName, "EnableOnline")

            TextField(strTableName, "Location", 50)

            ' The operator and emergency-contact calls end the step; the two contact names pass
            ' 75, their phones 50, and LicenseRenewalDate is the only date among them.
            TextField(strTableName, "JobTitle", 50)
            BooleanField(strTableName, "EquipmentOperator")
            TextField(strTableName, "LicenseNumber", 50)
            TextField(strTableName, "OperatorClass", 50)
            DateField(strTableName, "LicenseRenewalDate")
            TextField(strTableName, "EmergencyContact1Name", 75)
            TextField(strTableName, "EmergencyContact1Phone", 50)
            TextField(strTableName, "EmergencyContact2Name", 75)
            TextField(strTableName, "EmergencyContact2Phone", 50)
            BooleanField(strTableName, "BoothRenter")
            TextField(strTableName, "PaymoverAccountToken", 250)
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' EstimatesSymptoms, InvoicesSymptoms and SymptomsMain all pass SymptomName to TextField with
    ''' 50, while OrdersSymptoms instead keeps a Symptom column through MemoField beside an OrderID.
    ''' </summary>
    Public Sub EstimatesSymptoms()
        Try
            strTableName = "EstimatesSymptoms"
            CreateTable(strTableName)
            TextField(strTableName, "SymptomName", 50)
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' The same 13 calls, in the same order and with the same TextField numbers, make up
    ''' InvoicesItems, OpenInvoicesItems and EstimatesInvoicesItems; only the table name differs
    ''' among the four steps, and none calls another, so a column change has to be copied into each.
    ''' </summary>
    Public Sub EstimatesItems()
        Try
            strTableName = "EstimatesItems"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            NumericField(strTableName, "EstimatesInvoicesID")
            NumericField(strTableName, "ItemType")
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "Qty")
            NumericField(strTableName, "LaborHours")
            CurrencyField(strTableName, "SinglePrice")
            CurrencyField(strTableName, "TotalPrice")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
            MemoField(strTableName, "Comments")
            TextField(strTableName, "PartCondition", 50)
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Header step: order numbers, business and customer details as text, equipment identifiers,
    ''' eleven totals, a footer and a PrintNotes flag. After the blank line, the calls from
    ''' EstimatesInvoicesID to PartCondition repeat the EstimatesItems columns other than OrderID,
    ''' which this step already passed at its start, and the step ends with Upload, Uploaded and
    ''' Notes.
    ''' </summary>
    Public Sub EstimatesMain()
        Try
            strTableName = "EstimatesMain"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            NumericField(strTableName, "OrderType")
            NumericField(strTableName, "OrderNumber")
            ' DatePrinted is a TextField column with 25 alongside the PrintDate DateField column;
            ' InvoicesMain and OpenInvoicesMain pass the same pair, while InvoicesMainOpen and
            ' EstimatesInvoicesMain pass only PrintDate.
            TextField(strTableName, "DatePrinted", 25)
            DateField(strTableName, "PrintDate")
            TextField(strTableName, "Tax1Name", 50)
            TextField(strTableName, "Tax2Name", 50)
            TextField(strTableName, "BusinessName", 50)
            TextField(strTableName, "BusinessStreet", 50)
            TextField(strTableName, "BusinessCityStatePostalCode", 100)
            TextField(strTableName, "BusinessPhoneFax", 50)
            TextField(strTableName, "BusinessEmailAddress", 50)
            TextField(strTableName, "BusinessWebsite", 50)
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "CustomerName", 50)
            TextField(strTableName, "CustomerStreet", 50)
            TextField(strTableName, "CustomerCityStatePostalCode", 100)
            TextField(strTableName, "CustomerEmail", 50)
            TextField(strTableName, "CustomerPhone", 50)
            TextField(strTableName, "EmployeeName", 50)
            NumericField(strTableName, "EquipmentID")
            TextField(strTableName, "EquipmentName", 250)
            TextField(strTableName, "EIN", 50)
            TextField(strTableName, "TagNumber", 50)
            NumericField(strTableName, "RunTimeCurrent")
            ' Eleven CurrencyField totals, TTLLabor through TTLTotal. InvoicesMain and
            ' OpenInvoicesMain pass the same eleven in the same order, InvoicesMainOpen passes ten
            ' with no TTLFees, EstimatesInvoicesMain passes nine including TTLSale, and
            ' FleetMaintenanceMain passes seven including TTLDiscount.
            CurrencyField(strTableName, "TTLLabor")
            CurrencyField(strTableName, "TTLParts")
            CurrencyField(strTableName, "TTLSublets")
            CurrencyField(strTableName, "TTLFuelOil")
            CurrencyField(strTableName, "TTLMisc")
            CurrencyField(strTableName, "TTLJobPacks")
            CurrencyField(strTableName, "TTLShopMats")
            CurrencyField(strTableName, "TTLFees")
            CurrencyField(strTableName, "TTLTax1")
            CurrencyField(strTableName, "TTLTax2")
            CurrencyField(strTableName, "TTLTotal")
            TextField(strTableName, "PaidText", 20)
            MemoField(strTableName, "Footer")
            BooleanField(strTableName, "PrintNotes")

            ' From here to PartCondition each call matches EstimatesItems from EstimatesInvoicesID
            ' onward, name for name and TextField number for number, so this table is also given
            ' every one of those item column names.
            NumericField(strTableName, "EstimatesInvoicesID")
            NumericField(strTableName, "ItemType")
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "Qty")
            NumericField(strTableName, "LaborHours")
            CurrencyField(strTableName, "SinglePrice")
            CurrencyField(strTableName, "TotalPrice")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
            MemoField(strTableName, "Comments")
            TextField(strTableName, "PartCondition", 50)
            ' Upload and Uploaded are passed as a BooleanField pair here and in InvoicesMain,
            ' InvoicesMainOpen and ItemsMain; AppointmentsMain passes Uploaded alone.
            BooleanField(strTableName, "Upload")
            BooleanField(strTableName, "Uploaded")
            MemoField(strTableName, "Notes")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' One call after CreateTable: SymptomName with 50, the same as EstimatesSymptoms and
    ''' SymptomsMain.
    ''' </summary>
    Public Sub InvoicesSymptoms()
        Try
            strTableName = "InvoicesSymptoms"
            CreateTable(strTableName)
            TextField(strTableName, "SymptomName", 50)
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Second of the four identical item steps; see EstimatesItems for the shared list of 13 calls.
    ''' </summary>
    Public Sub InvoicesItems()
        Try
            strTableName = "InvoicesItems"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            NumericField(strTableName, "EstimatesInvoicesID")
            NumericField(strTableName, "ItemType")
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "Qty")
            NumericField(strTableName, "LaborHours")
            CurrencyField(strTableName, "SinglePrice")
            CurrencyField(strTableName, "TotalPrice")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
            MemoField(strTableName, "Comments")
            TextField(strTableName, "PartCondition", 50)
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Third of the four identical item steps, running right after InvoicesItems in CheckAllTables.
    ''' </summary>
    Public Sub OpenInvoicesItems()
        Try
            strTableName = "OpenInvoicesItems"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            NumericField(strTableName, "EstimatesInvoicesID")
            NumericField(strTableName, "ItemType")
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "Qty")
            NumericField(strTableName, "LaborHours")
            CurrencyField(strTableName, "SinglePrice")
            CurrencyField(strTableName, "TotalPrice")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
            MemoField(strTableName, "Comments")
            TextField(strTableName, "PartCondition", 50)
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Follows EstimatesMain call for call through the header and the eleven totals, but passes
    ''' Notes before the item columns instead of at the end of the step.
    ''' </summary>
    Public Sub InvoicesMain()
        Try
            strTableName = "InvoicesMain"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            NumericField(strTableName, "OrderType")
            NumericField(strTableName, "OrderNumber")
            TextField(strTableName, "DatePrinted", 25)
            DateField(strTableName, "PrintDate")
            TextField(strTableName, "Tax1Name", 50)
            TextField(strTableName, "Tax2Name", 50)
            TextField(strTableName, "BusinessName", 50)
            TextField(strTableName, "BusinessStreet", 50)
            TextField(strTableName, "BusinessCityStatePostalCode", 100)
            TextField(strTableName, "BusinessPhoneFax", 50)
            TextField(strTableName, "BusinessEmailAddress", 50)
            TextField(strTableName, "BusinessWebsite", 50)
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "CustomerName", 50)
            TextField(strTableName, "CustomerStreet", 50)
            TextField(strTableName, "CustomerCityStatePostalCode", 100)
            TextField(strTableName, "CustomerEmail", 50)
            TextField(strTableName, "CustomerPhone", 50)
            TextField(strTableName, "EmployeeName", 50)
            NumericField(strTableName, "EquipmentID")
            NumericField(strTableName, "EquipmentID")
            TextField(strTableName, "EquipmentName", 250)

            TextField(strTableName, "EIN", 50)
            TextField(strTableName, "TagNumber", 50)
            NumericField(strTableName, "RunTimeCurrent")
            CurrencyField(strTableName, "TTLLabor")
            CurrencyField(strTableName, "TTLParts")
            CurrencyField(strTableName, "TTLSublets")
            CurrencyField(strTableName, "TTLFuelOil")
            CurrencyField(strTableName, "TTLMisc")
            CurrencyField(strTableName, "TTLJobPacks")
            CurrencyField(strTableName, "TTLShopMats")
            CurrencyField(strTableName, "TTLFees")
            CurrencyField(strTableName, "TTLTax1")
            CurrencyField(strTableName, "TTLTax2")
            CurrencyField(strTableName, "TTLTotal")
            TextField(strTableName, "PaidText", 20)
            MemoField(strTableName, "Footer")
            BooleanField(strTableName, "PrintNotes")
            MemoField(strTableName, "Notes")
            NumericField(strTableName, "EstimatesInvoicesID")
            NumericField(strTableName, "ItemType")
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "Qty")
            NumericField(strTableName, "LaborHours")
            CurrencyField(strTableName, "SinglePrice")
            CurrencyField(strTableName, "TotalPrice")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
            MemoField(strTableName, "Comments")
            TextField(strTableName, "PartCondition", 50)
            BooleanField(strTableName, "Upload")
            BooleanField(strTableName, "Uploaded")
            TextField(strTableName, "EIN", 50)
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Among the calls that differ from InvoicesMain: EquipmentName passes 50 rather than 250,
    ''' ItemType goes through TextField with 50 rather than NumericField, and no Upload or Uploaded
    ''' call is made.
    ''' </summary>
    Public Sub OpenInvoicesMain()
        Try
            strTableName = "OpenInvoicesMain"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            NumericField(strTableName, "OrderType")
            NumericField(strTableName, "OrderNumber")
            TextField(strTableName, "DatePrinted", 25)
            DateField(strTableName, "PrintDate")
            TextField(strTableName, "Tax1Name", 50)
            TextField(strTableName, "Tax2Name", 50)
            TextField(strTableName, "BusinessName", 50)
            TextField(strTableName, "BusinessStreet", 50)
            TextField(strTableName, "BusinessCityStatePostalCode", 100)
            TextField(strTableName, "BusinessPhoneFax", 50)
            TextField(strTableName, "BusinessEmailAddress", 50)
            TextField(strTableName, "BusinessWebsite", 50)
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "CustomerName", 50)
            TextField(strTableName, "CustomerStreet", 50)
            TextField(strTableName, "CustomerCityStatePostalCode", 100)
            TextField(strTableName, "CustomerEmail", 50)
            TextField(strTableName, "CustomerPhone", 50)
            TextField(strTableName, "EmployeeName", 50)
            NumericField(strTableName, "EquipmentID")
            TextField(strTableName, "EquipmentName", 50)

            TextField(strTableName, "EIN", 50)
            TextField(strTableName, "TagNumber", 50)
            NumericField(strTableName, "RunTimeCurrent")
            CurrencyField(strTableName, "TTLLabor")
            CurrencyField(strTableName, "TTLParts")
            CurrencyField(strTableName, "TTLSublets")
            CurrencyField(strTableName, "TTLFuelOil")
            CurrencyField(strTableName, "TTLMisc")
            CurrencyField(strTableName, "TTLJobPacks")
            CurrencyField(strTableName, "TTLShopMats")
            CurrencyField(strTableName, "TTLFees")
            CurrencyField(strTableName, "TTLTax1")
            CurrencyField(strTableName, "TTLTax2")
            CurrencyField(strTableName, "TTLTotal")
            TextField(strTableName, "PaidText", 20)
            MemoField(strTableName, "Footer")
            BooleanField(strTableName, "PrintNotes")
            MemoField(strTableName, "Notes")
            NumericField(strTableName, "EstimatesInvoicesID")
            TextField(strTableName, "ItemType", 50)
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "Qty")
            NumericField(strTableName, "LaborHours")
            CurrencyField(strTableName, "SinglePrice")
            CurrencyField(strTableName, "TotalPrice")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
            MemoField(strTableName, "Comments")
            TextField(strTableName, "PartCondition", 50)

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Describes equipment with YearMakeModel, VIN, License and Mileage instead of EquipmentName,
    ''' EIN, TagNumber and RunTimeCurrent, and makes no DatePrinted, CustomerPhone, EmployeeName or
    ''' TTLFees call; like OpenInvoicesMain, it passes ItemType to TextField with 50.
    ''' </summary>
    Public Sub InvoicesMainOpen()
        Try
            strTableName = "InvoicesMainOpen"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            NumericField(strTableName, "OrderType")
            NumericField(strTableName, "OrderNumber")
            DateField(strTableName, "PrintDate")
            TextField(strTableName, "Tax1Name", 50)
            TextField(strTableName, "Tax2Name", 50)
            TextField(strTableName, "BusinessName", 50)
            TextField(strTableName, "BusinessStreet", 50)
            TextField(strTableName, "BusinessCityStatePostalCode", 100)
            TextField(strTableName, "BusinessPhoneFax", 50)
            TextField(strTableName, "BusinessEmailAddress", 50)
            TextField(strTableName, "BusinessWebsite", 50)
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "CustomerName", 50)
            TextField(strTableName, "CustomerStreet", 50)
            TextField(strTableName, "CustomerCityStatePostalCode", 100)
            TextField(strTableName, "CustomerEmail", 50)
            NumericField(strTableName, "EquipmentID")
            TextField(strTableName, "YearMakeModel", 50)
            TextField(strTableName, "VIN", 50)
            TextField(strTableName, "License", 50)
            NumericField(strTableName, "Mileage")
            CurrencyField(strTableName, "TTLLabor")
            CurrencyField(strTableName, "TTLParts")
            CurrencyField(strTableName, "TTLSublets")
            CurrencyField(strTableName, "TTLFuelOil")
            CurrencyField(strTableName, "TTLMisc")
            CurrencyField(strTableName, "TTLJobPacks")
            CurrencyField(strTableName, "TTLShopMats")
            CurrencyField(strTableName, "TTLTax1")
            CurrencyField(strTableName, "TTLTax2")
            CurrencyField(strTableName, "TTLTotal")
            TextField(strTableName, "PaidText", 20)
            MemoField(strTableName, "Footer")
            BooleanField(strTableName, "PrintNotes")
            MemoField(strTableName, "Notes")
            NumericField(strTableName, "EstimatesInvoicesID")
            TextField(strTableName, "ItemType", 50)
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "Qty")
            NumericField(strTableName, "LaborHours")
            CurrencyField(strTableName, "SinglePrice")
            CurrencyField(strTableName, "TotalPrice")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
            MemoField(strTableName, "Comments")
            TextField(strTableName, "PartCondition", 50)
            BooleanField(strTableName, "Upload")
            BooleanField(strTableName, "Uploaded")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' ExpirationAmount goes through NumericField here, whereas ItemsMain passes a column of the
    ''' same name to CurrencyField.
    ''' </summary>
    Public Sub GiftCertsMain()
        Try
            strTableName = "GiftCertsMain"
            CreateTable(strTableName)
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "GiftCertName", 50)
            TextField(strTableName, "Category", 50)
            NumericField(strTableName, "ExpirationAmount")
            TextField(strTableName, "ExpirationType", 50)
            ' ExpirationType is first passed to TextField with 50 and then to
            ' ChangeDataTypeToNumeric; EquipmentMaintenance and SettingsEquipmentMaintSched use
            ' the same two-call order for MaintType. ItemsMain also passes ExpirationType to
            ' TextField with 50 but never to ChangeDataTypeToNumeric, so the two steps handle that
            ' name differently.
            ChangeDataTypeToNumeric(strTableName, "ExpirationType")
            TextField(strTableName, "ServiceItemCode", 50)
            MemoField(strTableName, "Comments")
            CurrencyField(strTableName, "Price")
            CurrencyField(strTableName, "DollarAmount")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' GiftCertNumber is a NumericField while GiftCertItemCode is TextField with 50; TicketsMainID
    ''' is passed to NumericField here and again in TipsMain.
    ''' </summary>
    Public Sub GiftCerting()
        Try
            strTableName = "GiftCerting"
            CreateTable(strTableName)
            DateField(strTableName, "DatePurchased")
            TextField(strTableName, "GiftCertItemCode", 50)
            NumericField(strTableName, "GiftCertNumber")
            DateField(strTableName, "Expires")
            NumericField(strTableName, "CustomerID")
            NumericField(strTableName, "TicketsMainID")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Arrival, service and requested-employee columns; Amount here goes through NumericField with
    ''' no ChangeNumericScale, and Serviced is a BooleanField flag.
    ''' </summary>
    Public Sub WaitingListMain()
        Try
            strTableName = "WaitingListMain"
            CreateTable(strTableName)
            DateField(strTableName, "DateTimeEntered")
            DateField(strTableName, "DateTimeServiced")
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "CustomerName", 50)
            NumericField(strTableName, "EmployeeRequestedID")
            NumericField(strTableName, "ServiceID")
            TextField(strTableName, "ServiceName", 50)
            NumericField(strTableName, "Amount")
            BooleanField(strTableName, "Serviced")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Shares CustomerID, CustomerName with 50 and DateTimeServiced with WaitingListMain, but uses
    ''' DateTimeArrived where that step uses DateTimeEntered, and EmployeeID where it uses
    ''' EmployeeRequestedID.
    ''' </summary>
    Public Sub WaitingListInService()
        Try
            strTableName = "WaitingListInService"
            CreateTable(strTableName)
            DateField(strTableName, "DateTimeArrived")
            DateField(strTableName, "DateTimeServiced")
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "CustomerName", 50)
            NumericField(strTableName, "EmployeeID")
            BooleanField(strTableName, "ServiceID")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Amount here is NumericField followed by ChangeNumericScale, while OrdersDeposits and
    ''' OrdersFees pass their Amount to CurrencyField and TransactionsMain passes Amount to
    ''' NumericDecimalField, so the columns named Amount are made by three different kinds of call.
    ''' </summary>
    Public Sub TipsMain()
        Try
            strTableName = "TipsMain"
            CreateTable(strTableName)
            DateField(strTableName, "DatePurchased")
            NumericField(strTableName, "TicketsMainID")
            NumericField(strTableName, "EmployeeID")
            NumericField(strTableName, "CustomerID")
            NumericField(strTableName, "Amount")
            ChangeNumericScale(strTableName, "Amount")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Catalogue step gathering codes, pricing, sale dates, markups, stock per location, suppliers,
    ''' tax flags and scheduling columns. OnlineCustID, ItemCode2 and ServiceProductCode are passed
    ''' in this step and in no other.
    ''' </summary>
    Public Sub ItemsMain()
        Try
            strTableName = "ItemsMain"
            CreateTable(strTableName)

            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemCode2", 50)
            TextField(strTableName, "ItemName", 50)
            CurrencyField(strTableName, "ExpirationAmount")
            TextField(strTableName, "ExpirationType", 50)
            NumericField(strTableName, "ServiceProductCode")
            MemoField(strTableName, "Comments")
            CurrencyField(strTableName, "Price")
            CurrencyField(strTableName, "DollarAmount")
            TextField(strTableName, "OnlineCustID", 50)

            TextField(strTableName, "ItemCode", 50)
            NumericField(strTableName, "ItemType")
            TextField(strTableName, "Brand", 50)
            TextField(strTableName, "Category", 50)
            TextField(strTableName, "SubCategory", 50)
            MemoField(strTableName, "Comments")
            CurrencyField(strTableName, "Price")
            CurrencyField(strTableName, "NormalPrice")
            CurrencyField(strTableName, "SalePrice")
            DateField(strTableName, "SaleStartDate")
            DateField(strTableName, "SaleEndDate")
            DateField(strTableName, "DisplayOnline")
            NumericField(strTableName, "MinQty")
            ' MarkUp1Price to MarkUp5Price are five CurrencyField calls; their numbers 1 to 5 line
            ' up by name with the NumericField calls Markup1Percentage to Markup5Percentage near
            ' the end of this step and with Markup1Name to Markup5Name in SettingsMain.
            CurrencyField(strTableName, "MarkUp1Price")
            CurrencyField(strTableName, "MarkUp2Price")
            CurrencyField(strTableName, "MarkUp3Price")
            CurrencyField(strTableName, "MarkUp4Price")
            CurrencyField(strTableName, "MarkUp5Price")
            NumericField(strTableName, "Quantity")
            NumericField(strTableName, "StockLevel")
            NumericField(strTableName, "ReorderQty")
            MemoField(strTableName, "VendorID")
            NumericField(strTableName, "SupplierID")
            NumericField(strTableName, "SupplierID2")
            NumericField(strTableName, "SupplierID3")
            NumericField(strTableName, "SupplierID4")
            NumericField(strTableName, "SupplierID5")
            MemoField(strTableName, "ImageName")
            TextField(strTableName, "AppliesToMake", 50)
            BooleanField(strTableName, "Tax1")
            BooleanField(strTableName, "Tax2")
            CurrencyField(strTableName, "CoreCharge")

            ' Ten location groups, Loc1 to Loc10, of three calls each give 10 × 3 = 30 calls: a
            ' shelf TextField with 50 and two NumericField quantities. The numbers 1 to 10 line up
            ' by name with Loc1PartQty to Loc10PartQty in OrdersItems and PartLoc1 to PartLoc10 in
            ' SettingsMain, so an eleventh location would need calls added in all three steps.
            TextField(strTableName, "Loc1Shelf", 50)
            NumericField(strTableName, "Loc1QtyOnHand")
            NumericField(strTableName, "Loc1QtyBackOrdered")

            TextField(strTableName, "Loc2Shelf", 50)
            NumericField(strTableName, "Loc2QtyOnHand")
            NumericField(strTableName, "Loc2QtyBackOrdered")

            TextField(strTableName, "Loc3Shelf", 50)
            NumericField(strTableName, "Loc3QtyOnHand")
            NumericField(strTableName, "Loc3QtyBackOrdered")

            TextField(strTableName, "Loc4Shelf", 50)
            NumericField(strTableName, "Loc4QtyOnHand")
            NumericField(strTableName, "Loc4QtyBackOrdered")

            TextField(strTableName, "Loc5Shelf", 50)
            NumericField(strTableName, "Loc5QtyOnHand")
            NumericField(strTableName, "Loc5QtyBackOrdered")

            TextField(strTableName, "Loc6Shelf", 50)
            NumericField(strTableName, "Loc6QtyOnHand")
            NumericField(strTableName, "Loc6QtyBackOrdered")

            TextField(strTableName, "Loc7Shelf", 50)
            NumericField(strTableName, "Loc7QtyOnHand")
            NumericField(strTableName, "Loc7QtyBackOrdered")

            TextField(strTableName, "Loc8Shelf", 50)
            NumericField(strTableName, "Loc8QtyOnHand")
            NumericField(strTableName, "Loc8QtyBackOrdered")

            TextField(strTableName, "Loc9Shelf", 50)
            NumericField(strTableName, "Loc9QtyOnHand")
            NumericField(strTableName, "Loc9QtyBackOrdered")

            TextField(strTableName, "Loc10Shelf", 50)
            NumericField(strTableName, "Loc10QtyOnHand")
            NumericField(strTableName, "Loc10QtyBackOrdered")

            ' TotalQtyOhv, TotalQtyBo and TotalBackOrdered are plain NumericField columns; nothing
            ' in this module computes them from the per-location columns above.
            NumericField(strTableName, "TotalQtyOhv")
            NumericField(strTableName, "TotalQtyBo")
            NumericField(strTableName, "TotalBackOrdered")
            NumericField(strTableName, "LastPurchaseDate")
            CurrencyField(strTableName, "Cost")
            MemoField(strTableName, "Notes")
            NumericField(strTableName, "EstimatedLaborHours")
            ChangeNumericScale(strTableName, "EstimatedLaborHours")
            NumericField(strTableName, "AppointmentsColor")
            NumericField(strTableName, "OnlineDuration")
            BooleanField(strTableName, "Upload")
            BooleanField(strTableName, "Uploaded")
            NumericField(strTableName, "CategoryID")
            NumericField(strTableName, "Markup1Percentage")
            NumericField(strTableName, "Markup2Percentage")
            NumericField(strTableName, "Markup3Percentage")
            NumericField(strTableName, "Markup4Percentage")
            NumericField(strTableName, "Markup5Percentage")
            TextField(strTableName, "ItemSize", 50)

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Three calls: Make and Model as TextField with 50 and EquipType as NumericField, the same
    ''' helpers and numbers EquipmentMain uses for those names.
    ''' </summary>
    Public Sub EquipmentMakesModels()
        Try
            strTableName = "EquipmentMakesModels"
            CreateTable(strTableName)
            TextField(strTableName, "Make", 50)
            TextField(strTableName, "Model", 50)
            NumericField(strTableName, "EquipType")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' LastPing is a DateField and UsersLoggedIn a NumericField; LoginID passes 50 to TextField, as
    ''' it does in EmployeesMain, SecuritySettings, RemindersMain and ModuleArguments.
    ''' </summary>
    Public Sub LiveLogins()
        Try
            strTableName = "LiveLogins"
            CreateTable(strTableName)
            DateField(strTableName, "LastPing")
            TextField(strTableName, "LoginID", 50)
            TextField(strTableName, "MachineName", 50)
            NumericField(strTableName, "UsersLoggedIn")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' AppliedToBill goes through NumericField, while Amount goes through CurrencyField.
    ''' </summary>
    Public Sub OrdersDeposits()
        Try
            strTableName = "OrdersDeposits"
            CreateTable(strTableName)
            DateField(strTableName, "DateTimeAdded")
            NumericField(strTableName, "OrderID")
            CurrencyField(strTableName, "Amount")
            NumericField(strTableName, "AppliedToBill")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' LaborHours is made by NumericField near the top but is passed to ChangeNumericScale only at
    ''' the end, after CurrencyField Cost. Every call in between runs first, so an exception in any
    ''' of them skips the scaling for that run.
    ''' </summary>
    Public Sub OrdersItems()
        Try
            strTableName = "OrdersItems"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            ' The customer's move of a vehicle's history (Customers frmViewHistoryMove) sets it.
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "ItemType")
            NumericField(strTableName, "LaborHours")
            CurrencyField(strTableName, "SinglePrice")
            CurrencyField(strTableName, "TotalPrice")
            MemoField(strTableName, "Comments")
            TextField(strTableName, "PartCondition", 50)
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
            NumericField(strTableName, "NonInventoriedPart")
            NumericField(strTableName, "Qty")
            ' Loc1PartQty to Loc10PartQty give ten NumericField calls, one per location number
            ' used by ItemsMain's stock groups.
            NumericField(strTableName, "Loc1PartQty")
            NumericField(strTableName, "Loc2PartQty")
            NumericField(strTableName, "Loc3PartQty")
            NumericField(strTableName, "Loc4PartQty")
            NumericField(strTableName, "Loc5PartQty")
            NumericField(strTableName, "Loc6PartQty")
            NumericField(strTableName, "Loc7PartQty")
            NumericField(strTableName, "Loc8PartQty")
            NumericField(strTableName, "Loc9PartQty")
            NumericField(strTableName, "Loc10PartQty")
            NumericField(strTableName, "OrderClosed")
            DateField(strTableName, "DateClosed")
            CurrencyField(strTableName, "Cost")
            ChangeNumericScale(strTableName, "LaborHours")
            MemoField(strTableName, "ExtendedDescription")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Links by name to JobID, CustomerID, EquipmentID, Employee1ID and Employee2ID, all
    ''' NumericField. Its twelve CurrencyField totals, TotalCost through TotalTotal, use the prefix
    ''' Total where the printed header tables use TTL.
    ''' </summary>
    Public Sub OrdersMain()
        Try
            strTableName = "OrdersMain"
            CreateTable(strTableName)
            DateField(strTableName, "CreationDateTime")
            NumericField(strTableName, "JobID")
            NumericField(strTableName, "CustomerID")
            NumericField(strTableName, "EquipmentID")
            NumericField(strTableName, "EquipmentRuntimePrevious")
            NumericField(strTableName, "EquipmentRuntimeCurrent")
            CurrencyField(strTableName, "TotalCost")
            CurrencyField(strTableName, "TotalLabor")
            CurrencyField(strTableName, "TotalParts")
            CurrencyField(strTableName, "TotalSublets")
            CurrencyField(strTableName, "TotalJobPacks")
            CurrencyField(strTableName, "TotalMiscItems")
            CurrencyField(strTableName, "TotalFuelOil")
            CurrencyField(strTableName, "TotalShopMats")
            CurrencyField(strTableName, "TotalFees")
            BooleanField(strTableName, "PrintNotes")
            MemoField(strTableName, "Notes")
            NumericField(strTableName, "Employee1ID")
            NumericField(strTableName, "Employee2ID")
            NumericField(strTableName, "OrderType")
            BooleanField(strTableName, "Closed")
            CurrencyField(strTableName, "TotalTax1")
            CurrencyField(strTableName, "TotalTax2")
            CurrencyField(strTableName, "TotalTotal")
            TextField(strTableName, "RepairStatus", 50)
            MemoField(strTableName, "RepairStatusComments")
            NumericField(strTableName, "OrderNumber")
            TextField(strTableName, "MiscItemName", 50)
            NumericField(strTableName, "LoyaltyPointsRedeemed")
            BooleanField(strTableName, "QuickBooksSynchronized")
            BooleanField(strTableName, "Removed")
            DateField(strTableName, "ClosedDateTime")
            BooleanField(strTableName, "EquipmentGivenDirectlyToCustomer")
            BooleanField(strTableName, "ReturnReplacedParts")
            BooleanField(strTableName, "CallWhenWorkComplete")
            TextField(strTableName, "EquipmentName", 50)
            ' The in, due and done moments each get two DateField columns, a Date and a Time, so
            ' six DateField calls cover three moments; AppointmentsMain likewise passes StartDate
            ' and StartTime to DateField as two columns.
            DateField(strTableName, "EquipmentInDate")
            DateField(strTableName, "EquipmentInTime")
            DateField(strTableName, "EquipmentDueDate")
            DateField(strTableName, "EquipmentDueTime")
            DateField(strTableName, "EquipmentDoneDate")
            DateField(strTableName, "EquipmentDoneTime")
            BooleanField(strTableName, "Scheduled")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Two calls: an OrderID NumericField and a Symptom MemoField, with no text number to limit the
    ''' symptom.
    ''' </summary>
    Public Sub OrdersSymptoms()
        Try
            strTableName = "OrdersSymptoms"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            MemoField(strTableName, "Symptom")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Differs from the PostCards step further down: this one passes Category and eight
    ''' MarketingTextLine calls, while PostCards has no Category, ten lines and a Footer; all of
    ''' their text calls pass 50.
    ''' </summary>
    Public Sub PostCardsMain()
        Try
            strTableName = "PostCardsMain"
            CreateTable(strTableName)

            TextField(strTableName, "PostCardName", 50)
            TextField(strTableName, "Category", 50)
            TextField(strTableName, "Heading", 50)
            TextField(strTableName, "SubHeading", 50)
            TextField(strTableName, "DateRange", 50)
            TextField(strTableName, "MarketingTextLine1", 50)
            TextField(strTableName, "MarketingTextLine2", 50)
            TextField(strTableName, "MarketingTextLine3", 50)
            TextField(strTableName, "MarketingTextLine4", 50)
            TextField(strTableName, "MarketingTextLine5", 50)
            TextField(strTableName, "MarketingTextLine6", 50)
            TextField(strTableName, "MarketingTextLine7", 50)
            TextField(strTableName, "MarketingTextLine8", 50)

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' PurchaseOrderMainID is the link column by name; Qty and QtyReceived are both NumericField,
    ''' and the money columns are cost-based, SingleCost and TotalCost, rather than prices.
    ''' </summary>
    Public Sub PurchaseOrdersItems()
        Try
            strTableName = "PurchaseOrdersItems"
            CreateTable(strTableName)
            NumericField(strTableName, "PurchaseOrderMainID")
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "Qty")
            NumericField(strTableName, "QtyReceived")
            CurrencyField(strTableName, "SingleCost")
            CurrencyField(strTableName, "TotalCost")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    Public Sub PurchaseOrdersMain()
        Try
            strTableName = "PurchaseOrdersMain"
            CreateTable(strTableName)
            TextField(strTableName, "OrderTitle", 250)
            DateField(strTableName, "PODate")
            NumericField(strTableName, "SupplierID")
            NumericField(strTableName, "PONumber")
            ' Follows the same DropField-then-NumericField order described for NoteType in
            ' CustomersNotes, here for InvoiceNumber.
            DropField(strTableName, "InvoiceNumber")
            NumericField(strTableName, "InvoiceNumber")
            DateField(strTableName, "InvoiceDate")
            CurrencyField(strTableName, "SubTotal")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
            CurrencyField(strTableName, "Total")
            DateField(strTableName, "DeliverBy")
            TextField(strTableName, "ShipVia", 50)
            TextField(strTableName, "FOB", 50)
            ' ShipTo and BillTo each get six TextField calls with matching numbers: Name, Street
            ' and City pass 100, State and PostalCode pass 20, Phone passes 50.
            TextField(strTableName, "ShipToName", 100)
            TextField(strTableName, "ShipToStreet", 100)
            TextField(strTableName, "ShipToCity", 100)
            TextField(strTableName, "ShipToState", 20)
            TextField(strTableName, "ShipToPostalCode", 20)
            TextField(strTableName, "ShipToPhone", 50)
            TextField(strTableName, "BillToName", 100)
            TextField(strTableName, "BillToStreet", 100)
            TextField(strTableName, "BillToCity", 100)
            TextField(strTableName, "BillToState", 20)
            TextField(strTableName, "BillToPostalCode", 20)
            TextField(strTableName, "BillToPhone", 50)
            TextField(strTableName, "Status", 10)
            TextField(strTableName, "SubmittedByEmployeeID", 100)
            DateField(strTableName, "DateSubmitted")
            TextField(strTableName, "ApprovedByEmployeeID", 100)
            DateField(strTableName, "DateApproved")
            MemoField(strTableName, "Notes")
            TextField(strTableName, "Reference", 250)
            TextField(strTableName, "AccountNumber", 50)
            MemoField(strTableName, "Instructions")
            TextField(strTableName, "Terms", 50)
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' DebitAmount and CreditAmount are separate CurrencyField columns, with TransactionType and
    ''' RefID as NumericField beside them.
    ''' </summary>
    Public Sub ReceivablesMain()
        Try
            strTableName = "ReceivablesMain"
            CreateTable(strTableName)
            DateField(strTableName, "DateTimeStamp")
            NumericField(strTableName, "TransactionType")
            NumericField(strTableName, "RefID")
            NumericField(strTableName, "JobID")
            CurrencyField(strTableName, "DebitAmount")
            CurrencyField(strTableName, "CreditAmount")
            TextField(strTableName, "Description", 250)
            BooleanField(strTableName, "Closed")
            BooleanField(strTableName, "QuickBooksSynchronized")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Carries both cost and price per line, SingleCost and TotalCost beside SinglePrice and
    ''' TotalPrice, where EstimatesItems and its three copies pass only prices; SalesID is the link
    ''' column by name.
    ''' </summary>
    Public Sub SalesItems()
        Try
            strTableName = "SalesItems"
            CreateTable(strTableName)
            NumericField(strTableName, "SalesID")
            NumericField(strTableName, "ItemType")
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "Qty")
            CurrencyField(strTableName, "SingleCost")
            CurrencyField(strTableName, "SinglePrice")
            CurrencyField(strTableName, "TotalCost")
            CurrencyField(strTableName, "TotalPrice")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
            NumericField(strTableName, "LaborHours")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Payment is split across CreditCardAmount, CashAmount and CheckAmount as CurrencyField
    ''' columns, with PaymentType and CreditCardType as TextField with 50.
    ''' </summary>
    Public Sub SalesMain()
        Try
            strTableName = "SalesMain"
            CreateTable(strTableName)
            DateField(strTableName, "DateOfSale")
            NumericField(strTableName, "CustomerID")
            NumericField(strTableName, "OrderID")
            NumericField(strTableName, "EmployeeID1")
            NumericField(strTableName, "EmployeeID2")
            NumericField(strTableName, "EquipmentID")
            NumericField(strTableName, "TotalLaborHours")
            CurrencyField(strTableName, "TotalCost")
            TextField(strTableName, "PaymentType", 50)
            CurrencyField(strTableName, "TotalTax1")
            CurrencyField(strTableName, "TotalTax2")
            CurrencyField(strTableName, "TotalAmount")
            CurrencyField(strTableName, "TotalAmountWithTax")
            TextField(strTableName, "CreditCardType", 50)
            CurrencyField(strTableName, "CreditCardAmount")
            CurrencyField(strTableName, "CashAmount")
            CurrencyField(strTableName, "CheckAmount")
            CurrencyField(strTableName, "GrossProfit")
            CurrencyField(strTableName, "NetProfit")
            NumericField(strTableName, "TransactionType")
            MemoField(strTableName, "Comments")
            NumericField(strTableName, "Employee1Commission")
            ' Each employee commission is NumericField followed at once by ChangeNumericScale, the
            ' same pairing EmployeesMain uses for its commission columns.
            ChangeNumericScale(strTableName, "Employee1Commission")
            NumericField(strTableName, "Employee2Commission")
            ChangeNumericScale(strTableName, "Employee2Commission")
            BooleanField(strTableName, "QuickBooksSynchronized")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Apart from TechnicianID (NumericField) and LoginID (TextField with 50), every call here is a
    ''' BooleanField. There are 27 View and Modify pairs, 17 before ReportsRun and 10 after
    ''' ClientIDView, plus six single flags, so 60 BooleanField calls in all.
    ''' </summary>
    Public Sub SecuritySettings()
        Try
            strTableName = "SecuritySettings"
            CreateTable(strTableName)
            NumericField(strTableName, "TechnicianID")

            TextField(strTableName, "LoginID", 50)

            BooleanField(strTableName, "EstimatesView")
            BooleanField(strTableName, "EstimatesModify")

            BooleanField(strTableName, "RepairOrdersView")
            BooleanField(strTableName, "RepairOrdersModify")

            BooleanField(strTableName, "InvoicesView")
            BooleanField(strTableName, "InvoicesModify")

            BooleanField(strTableName, "CustomersView")
            BooleanField(strTableName, "CustomersModify")

            BooleanField(strTableName, "EmployeesView")
            BooleanField(strTableName, "EmployeesModify")

            BooleanField(strTableName, "LaborView")
            BooleanField(strTableName, "LaborModify")

            BooleanField(strTableName, "PartsView")
            BooleanField(strTableName, "PartsModify")

            BooleanField(strTableName, "SuppliersView")
            BooleanField(strTableName, "SuppliersModify")

            BooleanField(strTableName, "SubletsView")
            BooleanField(strTableName, "SubletsModify")

            BooleanField(strTableName, "MiscItemsView")
            BooleanField(strTableName, "MiscItemsModify")

            BooleanField(strTableName, "FuelOilView")
            BooleanField(strTableName, "FuelOilModify")

            BooleanField(strTableName, "BaysView")
            BooleanField(strTableName, "BaysModify")

            BooleanField(strTableName, "JobPacksView")
            BooleanField(strTableName, "JobPacksModify")


            BooleanField(strTableName, "PurchaseOrdersView")
            BooleanField(strTableName, "PurchaseOrdersModify")

            BooleanField(strTableName, "ExpensesView")
            BooleanField(strTableName, "ExpensesModify")

            BooleanField(strTableName, "SalesTicketsView")
            BooleanField(strTableName, "SalesTicketsModify")

            BooleanField(strTableName, "SchedulingView")
            BooleanField(strTableName, "SchedulingModify")

            BooleanField(strTableName, "ReportsRun")
            BooleanField(strTableName, "WebsiteModify")
            ' Security reads JobPacks (not JobPacksView) for the Job Packs module.
            BooleanField(strTableName, "JobPacks")

            ' The salon edition's module access form keeps these rights as well.
            BooleanField(strTableName, "ClientIDView")

            BooleanField(strTableName, "PackagesView")
            BooleanField(strTableName, "PackagesModify")

            BooleanField(strTableName, "TanApptsView")
            BooleanField(strTableName, "TanApptsModify")

            BooleanField(strTableName, "TanSvcesView")
            BooleanField(strTableName, "TanSvcesModify")

            BooleanField(strTableName, "TanPkgsView")
            BooleanField(strTableName, "TanPkgsModify")

            BooleanField(strTableName, "TanBedsView")
            BooleanField(strTableName, "TanBedsModify")

            BooleanField(strTableName, "ResourcesView")
            BooleanField(strTableName, "ResourcesModify")

            BooleanField(strTableName, "ResourcesApptsView")
            BooleanField(strTableName, "ResourcesApptsModify")

            BooleanField(strTableName, "GiftCertsView")
            BooleanField(strTableName, "GiftCertsModify")

            BooleanField(strTableName, "MarketingView")
            BooleanField(strTableName, "MarketingModify")

            BooleanField(strTableName, "OnlineView")
            BooleanField(strTableName, "OnlineModify")

            BooleanField(strTableName, "FinancialReportsView")
            BooleanField(strTableName, "OtherReportsView")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Color is a NumericField, like the colour columns in ServicePackagesMain, ItemsMain and
    ''' AppointmentsMain.
    ''' </summary>
    Public Sub ServiceCategoriesMain()
        Try
            strTableName = "ServiceCategoriesMain"
            CreateTable(strTableName)
            TextField(strTableName, "CategoryName", 50)
            NumericField(strTableName, "Color")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Two NumericField calls, ServicePackageID and ServiceID; LaborPackagesContents has the same
    ''' shape with LaborPackageID.
    ''' </summary>
    Public Sub ServicePackagesContents()
        Try
            strTableName = "ServicePackagesContents"
            CreateTable(strTableName)
            NumericField(strTableName, "ServicePackageID")
            NumericField(strTableName, "ServiceID")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' AppointmentsSsColor, AppointmentsBaColor and AppointmentsFoColor are NumericField, as are
    ''' Duration and OnlineDuration; SaleStartDate and SaleEndDate match the DateField calls of the
    ''' same names in ItemsMain.
    ''' </summary>
    Public Sub ServicePackagesMain()
        Try
            strTableName = "ServicePackagesMain"
            CreateTable(strTableName)
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            TextField(strTableName, "Category", 50)
            NumericField(strTableName, "ServiceID")
            NumericField(strTableName, "Duration")
            CurrencyField(strTableName, "Price")
            CurrencyField(strTableName, "SalePrice")
            CurrencyField(strTableName, "NormalPrice")
            TextField(strTableName, "CurrentPricingType", 20)
            MemoField(strTableName, "Notes")
            BooleanField(strTableName, "Tax1")
            BooleanField(strTableName, "Tax2")
            NumericField(strTableName, "AppointmentsSsColor")
            NumericField(strTableName, "AppointmentsBaColor")
            NumericField(strTableName, "AppointmentsFoColor")
            TextField(strTableName, "AppID", 50)
            TextField(strTableName, "CurrentPricingType", 50)
            NumericField(strTableName, "OnlineDuration")
            DateField(strTableName, "SaleStartDate")
            DateField(strTableName, "SaleEndDate")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Each of the 17 calls in this step is a MemoField, with the column names passed exactly as
    ''' written; no TextField number or other helper appears here.
    ''' </summary>
    Public Sub Settings2()
        Try
            strTableName = "Settings2"
            CreateTable(strTableName)
            MemoField(strTableName, "D1")
            MemoField(strTableName, "E2")
            MemoField(strTableName, "GD1")
            MemoField(strTableName, "LD")
            MemoField(strTableName, "LD1")
            MemoField(strTableName, "LD2")
            MemoField(strTableName, "LD3")
            MemoField(strTableName, "LD4")
            MemoField(strTableName, "UC")
            MemoField(strTableName, "XT")
            MemoField(strTableName, "XT2")
            MemoField(strTableName, "XT3")
            MemoField(strTableName, "XT4")
            MemoField(strTableName, "XT5")
            MemoField(strTableName, "G5817")
            MemoField(strTableName, "LD5")
            MemoField(strTableName, "XT6")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' The settings step makes the most calls in the module and mixes business details, taxes,
    ''' email, running numbers, footers, part locations, payroll, scheduling and shop-materials
    ''' options, all inside one Try, so an exception early on skips a long tail of columns for that
    ''' run.
    ''' </summary>
    Public Sub SettingsMain()
        Try
            strTableName = "SettingsMain"
            CreateTable(strTableName)
            TextField(strTableName, "BusinessName", 50)
            TextField(strTableName, "Street", 50)
            TextField(strTableName, "City", 50)
            TextField(strTableName, "State", 50)
            TextField(strTableName, "PostalCode", 50)
            TextField(strTableName, "Phone", 50)
            TextField(strTableName, "Fax", 50)
            TextField(strTableName, "EmailAddress", 50)
            TextField(strTableName, "Website", 50)
            MemoField(strTableName, "Logo1")
            MemoField(strTableName, "Logo2")
            BooleanField(strTableName, "SecondTaxApplyOnFirstTax")
            BooleanField(strTableName, "TwoLevelsTaxation")
            TextField(strTableName, "Tax1Name", 50)
            ' Tax1Rate and Tax2Rate both go through NumericDecimalField, but only Tax1Rate is
            ' passed to ChangeNumericScale later in the step, after WorkdayLength, so the two
            ' rates are not handled alike.
            NumericDecimalField(strTableName, "Tax1Rate")
            TextField(strTableName, "Tax2Name", 50)
            NumericDecimalField(strTableName, "Tax2Rate")
            MemoField(strTableName, "XChargeTransactionFolder")
            TextField(strTableName, "XChargeServerIPAddress", 20)
            TextField(strTableName, "XChargeEnableForBoothRenters", 20)
            BooleanField(strTableName, "DatePrintDMY")
            TextField(strTableName, "SMTPHost", 50)
            TextField(strTableName, "EmailPassword", 50)
            TextField(strTableName, "EmailFromAddress", 50)
            TextField(strTableName, "EmailUserName", 50)
            BooleanField(strTableName, "EmailRequiresAuthentication")
            NumericField(strTableName, "RoundingDecimalPlaces")
            MemoField(strTableName, "MainImageName")
            ' WorkdayStartTime and WorkdayEndTime pass 50 to TextField, while the employee start
            ' and end times pass 10.
            TextField(strTableName, "WorkdayStartTime", 50)
            TextField(strTableName, "WorkdayEndTime", 50)
            BooleanField(strTableName, "ProcessCreditCards")
            NumericField(strTableName, "WorkdayLength")
            ChangeNumericScale(strTableName, "Tax1Rate")
            BooleanField(strTableName, "PrintReceipts")
            BooleanField(strTableName, "PrePopulateCustomerLists")
            MemoField(strTableName, "AutoBackupLocation")
            TextField(strTableName, "XChargePath", 350)
            TextField(strTableName, "Culture", 10)
            NumericField(strTableName, "TaxationType")
            TextField(strTableName, "Markup1Name", 50)
            TextField(strTableName, "Markup2Name", 50)
            TextField(strTableName, "Markup3Name", 50)
            TextField(strTableName, "Markup4Name", 50)
            TextField(strTableName, "Markup5Name", 50)
            ' Five named labour rates, each a TextField name with 50 followed by a CurrencyField
            ' per-hour amount, give 5 × 2 = 10 calls; Markup1Name to Markup5Name above are names
            ' only, with no amount column in this step.
            TextField(strTableName, "LaborRate1Name", 50)
            CurrencyField(strTableName, "LaborRate1PerHourAmt")
            TextField(strTableName, "LaborRate2Name", 50)
            CurrencyField(strTableName, "LaborRate2PerHourAmt")
            TextField(strTableName, "LaborRate3Name", 50)
            CurrencyField(strTableName, "LaborRate3PerHourAmt")
            TextField(strTableName, "LaborRate4Name", 50)
            CurrencyField(strTableName, "LaborRate4PerHourAmt")
            TextField(strTableName, "LaborRate5Name", 50)
            CurrencyField(strTableName, "LaborRate5PerHourAmt")
            MemoField(strTableName, "EstimateFooter")
            MemoField(strTableName, "RepairOrderFooter")
            MemoField(strTableName, "InvoiceFooter")
            MemoField(strTableName, "ReceiptFooter")
            MemoField(strTableName, "PaymentReceiptFooter")
            MemoField(strTableName, "ReturnFooter")
            MemoField(strTableName, "CustomerStatementFooter")
            BooleanField(strTableName, "PrintReceipts")
            BooleanField(strTableName, "PrintInvoices")
            BooleanField(strTableName, "UseCategories")
            TextField(strTableName, "EstInvHeader1", 50)
            TextField(strTableName, "EstInvHeader2", 50)
            TextField(strTableName, "EstInvHeader3", 50)
            BooleanField(strTableName, "PrintPartCondition")
            ' Seven running-number columns, CurrentEstimateNumber to CurrentPurchaseOrderNumber,
            ' are NumericField; CurrentPayReceiptNumber and CurrentReturnNumber near the end of
            ' the step are two more of the same kind, for nine in all.
            NumericField(strTableName, "CurrentEstimateNumber")
            NumericField(strTableName, "CurrentPartialPaymentNumber")
            NumericField(strTableName, "CurrentRepairOrderNumber")
            NumericField(strTableName, "CurrentInvoiceNumber")
            NumericField(strTableName, "CurrentSalesTicketNumber")
            NumericField(strTableName, "CurrentCustomerStatementNumber")
            NumericField(strTableName, "CurrentPurchaseOrderNumber")
            BooleanField(strTableName, "EnableOnlineRepairHistory")
            BooleanField(strTableName, "EnableOnlineRepairStatus")
            BooleanField(strTableName, "PrintPartNumbers")
            MemoField(strTableName, "RepairOrderMessage2")
            TextField(strTableName, "PrimaryPartsLocation", 50)
            MemoField(strTableName, "PaymentReceiptMessage")
            MemoField(strTableName, "CurrentPayReceiptMessage")
            ' PartLoc1 to PartLoc10 are ten TextField calls with 50, numbered to match the Loc
            ' groups in ItemsMain and OrdersItems.
            TextField(strTableName, "PartLoc1", 50)
            TextField(strTableName, "PartLoc2", 50)
            TextField(strTableName, "PartLoc3", 50)
            TextField(strTableName, "PartLoc4", 50)
            TextField(strTableName, "PartLoc5", 50)
            TextField(strTableName, "PartLoc6", 50)
            TextField(strTableName, "PartLoc7", 50)
            TextField(strTableName, "PartLoc8", 50)
            TextField(strTableName, "PartLoc9", 50)
            TextField(strTableName, "PartLoc10", 50)
            TextField(strTableName, "GSTTPS", 50)
            BooleanField(strTableName, "PhoneNumOnOrders")
            BooleanField(strTableName, "LaborEstimating")
            BooleanField(strTableName, "ProcessCreditCards")
            BooleanField(strTableName, "QuickBooksExport")
            BooleanField(strTableName, "UpdateInventory")
            MemoField(strTableName, "ValidateLogin")
            MemoField(strTableName, "AdminPassword")
            DateField(strTableName, "AdminPasswordLastUpdated")
            BooleanField(strTableName, "RoundedCorners")
            BooleanField(strTableName, "GradientBackground")
            NumericField(strTableName, "TimeOffColor")
            BooleanField(strTableName, "UseEmployeeSchedule")
            TextField(strTableName, "SchedulingProvider", 20)
            BooleanField(strTableName, "UseSSN")
            BooleanField(strTableName, "PayPeriodOverTime")
            TextField(strTableName, "RoundingType", 50)
            TextField(strTableName, "OvertimeHours", 10)
            BooleanField(strTableName, "AllowViewPrintHours")
            TextField(strTableName, "AppointmentReminderMessageSubject", 250)
            MemoField(strTableName, "AppointmentReminderMessageBody")
            TextField(strTableName, "MarkupType", 15)
            BooleanField(strTableName, "ColorDayOff")
            BooleanField(strTableName, "ColorTimeOff")
            BooleanField(strTableName, "ImportLaborTax1")
            BooleanField(strTableName, "ImportLaborTax2")
            TextField(strTableName, "ImportLaborChoice", 20)
            TextField(strTableName, "ImportLaborFileLocation", 250)
            BooleanField(strTableName, "AutoMarkupNonInventoriedParts")
            NumericDecimalField(strTableName, "AutoMarkupNonInventoriedPartsMarkupPercentage")
            BooleanField(strTableName, "DoNotPrePopulatePartsLists")
            BooleanField(strTableName, "AutoAddNonInventoriedItems")
            NumericField(strTableName, "DailyWeeklyOvertimeHours")
            ' The shop-materials group passes one flag, a name with 250, a price and a cost as
            ' CurrencyField, two percentages as NumericDecimalField and two tax flags.
            BooleanField(strTableName, "UseShopMaterials")
            TextField(strTableName, "ShopMaterialsName", 250)
            CurrencyField(strTableName, "ShopMaterialsPrice")
            CurrencyField(strTableName, "ShopMaterialsCost")
            NumericDecimalField(strTableName, "ShopMaterialsPercentageAmount")
            NumericDecimalField(strTableName, "ShopMaterialsCostPercentage")
            BooleanField(strTableName, "ShopMaterialsTax1")
            BooleanField(strTableName, "ShopMaterialsTax2")
            BooleanField(strTableName, "CompanyNameDefault")
            NumericField(strTableName, "GenericEquipmentEINNumber")
            NumericField(strTableName, "GenericEquipmentTagNumber")
            NumericField(strTableName, "InvoiceType")
            NumericField(strTableName, "WarrantyMonths")
            NumericField(strTableName, "WarrantyRunTime")
            TextField(strTableName, "CustomerPaymentDescription", 100)
            NumericField(strTableName, "CurrentPayReceiptNumber")
            NumericField(strTableName, "CurrentReturnNumber")
            BooleanField(strTableName, "AutoCreateSalesTickets")
            BooleanField(strTableName, "AutoSizeColumns")
            TextField(strTableName, "SMSSuffix1", 50)
            TextField(strTableName, "SMSCarrier1", 50)
            TextField(strTableName, "Mgr1CellPhoneNumber", 50)
            NumericField(strTableName, "DefaultApptInterval")
            TextField(strTableName, "EmailUserName", 50)
            NumericField(strTableName, "EmailOutgoingPortNumber")
            NumericField(strTableName, "DayOffColor")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' One TextField with 50 for StatusName; OrdersMain's RepairStatus is a TextField with 50 as
    ''' well.
    ''' </summary>
    Public Sub SettingsRepairStatus()
        Try
            strTableName = "SettingsRepairStatus"
            CreateTable(strTableName)
            TextField(strTableName, "StatusName", 50)
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' CreditLimit and NetTerms are TextField calls with 10, not numeric or currency calls. Tax1
    ''' and Tax2 here are BooleanField flags, as in ItemsMain and ServicePackagesMain, whereas the
    ''' order and item steps pass Tax1 and Tax2 to CurrencyField.
    ''' </summary>
    Public Sub SuppliersMain()
        Try
            strTableName = "SuppliersMain"
            CreateTable(strTableName)
            TextField(strTableName, "CompanyName", 100)
            TextField(strTableName, "Address", 100)
            TextField(strTableName, "City", 50)
            TextField(strTableName, "State", 50)
            TextField(strTableName, "PostalCode", 50)
            TextField(strTableName, "ContactFirstName", 50)
            TextField(strTableName, "ContactLastName", 50)
            TextField(strTableName, "ContactEmail", 50)
            TextField(strTableName, "Phone1", 50)
            TextField(strTableName, "Phone2", 50)
            TextField(strTableName, "Fax", 50)
            TextField(strTableName, "CreditLimit", 10)
            TextField(strTableName, "NetTerms", 10)
            TextField(strTableName, "AccountNumber", 50)
            MemoField(strTableName, "Comments")
            MemoField(strTableName, "ImageName")
            TextField(strTableName, "AppID", 50)
            TextField(strTableName, "Website", 100)
            BooleanField(strTableName, "Tax1")
            BooleanField(strTableName, "Tax2")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' SymptomName with 50 plus a Detail memo and an AppID TextField with 50.
    ''' </summary>
    Public Sub SymptomsMain()
        Try
            strTableName = "SymptomsMain"
            CreateTable(strTableName)
            TextField(strTableName, "SymptomName", 50)
            MemoField(strTableName, "Detail")
            TextField(strTableName, "AppID", 50)
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Odometer is a NumericField; YearMakeModel passes 150 and YearMakeModelUnitNumber 200, while
    ''' the other vehicle text calls pass 10 or 50.
    ''' </summary>
    Public Sub FleetVehiclesMain()
        Try
            strTableName = "FleetVehiclesMain"
            CreateTable(strTableName)
            TextField(strTableName, "VIN", 50)
            TextField(strTableName, "VehicleYear", 10)
            TextField(strTableName, "Make", 50)
            TextField(strTableName, "Model", 50)
            TextField(strTableName, "YearMakeModel", 150)
            TextField(strTableName, "YearMakeModelUnitNumber", 200)
            TextField(strTableName, "BodyType", 50)
            NumericField(strTableName, "Odometer")
            TextField(strTableName, "OwnershipType", 50)
            TextField(strTableName, "TagNumber", 50)
            TextField(strTableName, "UnitNumber", 50)
            NumericField(strTableName, "PrimaryOperatorID")
            TextField(strTableName, "Location", 50)
            TextField(strTableName, "Department", 50)
            TextField(strTableName, "Category", 50)
            DateField(strTableName, "RegistrationDate")
            DateField(strTableName, "TransactionDate")
            DateField(strTableName, "InspectionDate")
            DateField(strTableName, "EmissionsDate")
            DateField(strTableName, "InsuranceDate")
            DateField(strTableName, "CustomDate")
            TextField(strTableName, "CustomField1", 50)
            TextField(strTableName, "CustomField2", 50)
            TextField(strTableName, "CustomField3", 50)
            TextField(strTableName, "CustomField4", 50)
            MemoField(strTableName, "Notes")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Two NumericField calls, EmployeeID and ServiceID; SsEmployeesServiceExclusions below makes
    ''' the same two calls for its own table name.
    ''' </summary>
    Public Sub EmployeesServiceExclusions()
        Try
            strTableName = "EmployeesServiceExclusions"
            CreateTable(strTableName)
            NumericField(strTableName, "EmployeeID")
            NumericField(strTableName, "ServiceID")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Same two calls as EmployeesServiceExclusions, differing only in the table name.
    ''' </summary>
    Public Sub SsEmployeesServiceExclusions()
        Try
            strTableName = "SsEmployeesServiceExclusions"
            CreateTable(strTableName)
            NumericField(strTableName, "EmployeeID")
            NumericField(strTableName, "ServiceID")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' FuelAmount, DriverID and both run times are NumericField; Grade passes 20, Brand 50 and
    ''' Dealer 75 to TextField.
    ''' </summary>
    Public Sub FuelLogMain()
        Try
            strTableName = "FuelLogMain"
            CreateTable(strTableName)
            NumericField(strTableName, "EquipmentID")
            DateField(strTableName, "DateFueled")
            NumericField(strTableName, "FuelAmount")
            NumericField(strTableName, "DriverID")
            TextField(strTableName, "Grade", 20)
            TextField(strTableName, "Brand", 50)
            TextField(strTableName, "Dealer", 75)
            NumericField(strTableName, "RunTimePrevious")
            NumericField(strTableName, "RunTimeCurrent")
            MemoField(strTableName, "Notes")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' VehicleID is the link column by name; the seven TTL totals include TTLDiscount, and
    ''' Warrantied and Closed are BooleanField flags.
    ''' </summary>
    Public Sub FleetMaintenanceMain()
        Try
            strTableName = "FleetMaintenanceMain"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderNumber")
            NumericField(strTableName, "VehicleID")
            DateField(strTableName, "DateStarted")
            DateField(strTableName, "DateCompleted")
            TextField(strTableName, "ServicedBy", 75)
            TextField(strTableName, "Description", 250)
            MemoField(strTableName, "Details")
            CurrencyField(strTableName, "TTLLabor")
            CurrencyField(strTableName, "TTLParts")
            CurrencyField(strTableName, "TTLMisc")
            CurrencyField(strTableName, "TTLDiscount")
            CurrencyField(strTableName, "TTLTax1")
            CurrencyField(strTableName, "TTLTax2")
            CurrencyField(strTableName, "TTLTotal")
            BooleanField(strTableName, "Warrantied")
            BooleanField(strTableName, "Closed")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' FleetMaintenanceMainID is the link column by name; Warrantied is passed per line here as
    ''' well as on the main table, and SupplierID is a NumericField.
    ''' </summary>
    Public Sub FleetMaintenanceItems()
        Try
            strTableName = "FleetMaintenanceItems"
            CreateTable(strTableName)
            NumericField(strTableName, "FleetMaintenanceMainID")
            NumericField(strTableName, "ItemType")
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "LaborHours")

            NumericField(strTableName, "Qty")
            CurrencyField(strTableName, "SinglePrice")
            CurrencyField(strTableName, "TotalPrice")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")

            MemoField(strTableName, "Notes")

            BooleanField(strTableName, "Warrantied")
            NumericField(strTableName, "SupplierID")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Several calls here differ from the other printed header steps: CustomerName passes 100 and
    ''' CustomerCityStatePostalCode 255, PaidText passes 50 rather than 20, PrintNotes goes through
    ''' MemoField rather than BooleanField, and InvoiceID is passed only here.
    ''' </summary>
    Public Sub EstimatesInvoicesMain()
        Try
            strTableName = "EstimatesInvoicesMain"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            NumericField(strTableName, "OrderType")
            NumericField(strTableName, "OrderNumber")
            DateField(strTableName, "PrintDate")

            TextField(strTableName, "BusinessName", 50)
            TextField(strTableName, "BusinessStreet", 50)
            TextField(strTableName, "BusinessCityStatePostalCode", 100)
            TextField(strTableName, "BusinessPhoneFax", 50)
            TextField(strTableName, "BusinessEmailAddress", 50)
            TextField(strTableName, "BusinessWebsite", 50)
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "CustomerName", 100)
            TextField(strTableName, "CustomerStreet", 50)
            TextField(strTableName, "CustomerCityStatePostalCode", 255)
            TextField(strTableName, "CustomerEmail", 50)
            TextField(strTableName, "BusinessWebsite", 50)

            NumericField(strTableName, "EquipmentID")
            TextField(strTableName, "YearMakeModel", 50)
            TextField(strTableName, "VIN", 50)
            TextField(strTableName, "License", 50)
            NumericField(strTableName, "Mileage")

            CurrencyField(strTableName, "TTLLabor")
            CurrencyField(strTableName, "TTLParts")
            CurrencyField(strTableName, "TTLSublets")
            CurrencyField(strTableName, "TTLFuelOil")
            CurrencyField(strTableName, "TTLMisc")
            CurrencyField(strTableName, "TTLSale")
            CurrencyField(strTableName, "TTLTax1")
            CurrencyField(strTableName, "TTLTax2")
            CurrencyField(strTableName, "TTLTotal")
            MemoField(strTableName, "Footer")
            TextField(strTableName, "Tax1Name", 50)
            TextField(strTableName, "Tax2Name", 50)
            TextField(strTableName, "PaidText", 50)
            MemoField(strTableName, "PrintNotes")
            TextField(strTableName, "AppID", 50)
            NumericField(strTableName, "EstimatesInvoicesID")
            NumericField(strTableName, "InvoiceID")
            NumericField(strTableName, "ItemType")
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "Qty")
            NumericField(strTableName, "LaborHours")
            CurrencyField(strTableName, "SinglePrice")
            CurrencyField(strTableName, "TotalPrice")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
            MemoField(strTableName, "Comments")
            TextField(strTableName, "PartCondition", 50)

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Fourth of the four identical item steps; its 13 calls match EstimatesItems.
    ''' </summary>
    Public Sub EstimatesInvoicesItems()
        Try
            strTableName = "EstimatesInvoicesItems"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            NumericField(strTableName, "EstimatesInvoicesID")
            NumericField(strTableName, "ItemType")
            TextField(strTableName, "ItemCode", 50)
            TextField(strTableName, "ItemName", 50)
            NumericField(strTableName, "Qty")
            NumericField(strTableName, "LaborHours")
            CurrencyField(strTableName, "SinglePrice")
            CurrencyField(strTableName, "TotalPrice")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
            MemoField(strTableName, "Comments")
            TextField(strTableName, "PartCondition", 50)

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' LaborHours is NumericField then ChangeNumericScale; prices, taxable amounts and costs of
    ''' labour and parts are all CurrencyField.
    ''' </summary>
    Public Sub JobPacksMain()
        Try
            strTableName = "JobPacksMain"
            CreateTable(strTableName)
            TextField(strTableName, "JobPackCode", 50)
            TextField(strTableName, "JobPackName", 50)
            NumericField(strTableName, "CategoryID")
            TextField(strTableName, "SubCategory", 50)
            MemoField(strTableName, "Notes")
            NumericField(strTableName, "LaborHours")
            ChangeNumericScale(strTableName, "LaborHours")
            CurrencyField(strTableName, "Price")
            CurrencyField(strTableName, "Tax1TaxableAmount")
            CurrencyField(strTableName, "Tax2TaxableAmount")
            CurrencyField(strTableName, "CostOfLabor")
            CurrencyField(strTableName, "CostOfParts")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Four NumericField calls; JobPackMainID with ItemType and ItemID is the shape by which
    ''' contents refer to items by type and id.
    ''' </summary>
    Public Sub JobPacksContents()
        Try
            strTableName = "JobPacksContents"
            CreateTable(strTableName)
            NumericField(strTableName, "JobPackMainID")
            NumericField(strTableName, "ItemType")
            NumericField(strTableName, "ItemID")
            NumericField(strTableName, "Quantity")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' NoteType here goes through TextField with 50, while CustomersNotes, CustomerNotes and
    ''' NotesMain pass NoteType to NumericField.
    ''' </summary>
    Public Sub EmployeePersonnelNotes()
        Try
            strTableName = "EmployeePersonnelNotes"
            CreateTable(strTableName)
            NumericField(strTableName, "EmployeeID")
            TextField(strTableName, "NoteType", 50)
            DateField(strTableName, "NoteDate")
            TextField(strTableName, "Subject", 250)
            MemoField(strTableName, "Details")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub


    ''' <summary>
    ''' Ten MarketingTextLine calls and a Footer, all TextField with 50; compare PostCardsMain,
    ''' which has eight lines and a Category.
    ''' </summary>
    Public Sub PostCards()
        Try
            strTableName = "PostCards"
            CreateTable(strTableName)
            TextField(strTableName, "PostCardName", 50)
            TextField(strTableName, "Heading", 50)
            TextField(strTableName, "SubHeading", 50)
            TextField(strTableName, "DateRange", 50)
            TextField(strTableName, "MarketingTextLine1", 50)
            TextField(strTableName, "MarketingTextLine2", 50)
            TextField(strTableName, "MarketingTextLine3", 50)
            TextField(strTableName, "MarketingTextLine4", 50)
            TextField(strTableName, "MarketingTextLine5", 50)
            TextField(strTableName, "MarketingTextLine6", 50)
            TextField(strTableName, "MarketingTextLine7", 50)
            TextField(strTableName, "MarketingTextLine8", 50)
            TextField(strTableName, "MarketingTextLine9", 50)
            TextField(strTableName, "MarketingTextLine10", 50)
            TextField(strTableName, "Footer", 50)
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' NotebookSortOrder is a NumericField here, in EmployeesMain and in AppointmentProviders.
    ''' </summary>
    Public Sub BaysMain()
        Try
            strTableName = "BaysMain"
            CreateTable(strTableName)
            TextField(strTableName, "BayName", 50)
            MemoField(strTableName, "Notes")
            NumericField(strTableName, "NotebookSortOrder")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub


    ''' <summary>
    ''' OrdersItemsID is the same column name TimeTransactions passes; AuthorizedAmount is a
    ''' CurrencyField and the description passes 250.
    ''' </summary>
    Public Sub Authorizations()
        Try
            strTableName = "Authorizations"
            CreateTable(strTableName)
            NumericField(strTableName, "OrderID")
            NumericField(strTableName, "OrdersItemsID")
            TextField(strTableName, "AuthorizedServiceDescription", 250)
            CurrencyField(strTableName, "AuthorizedAmount")
            TextField(strTableName, "ApprovedBy", 50)
            TextField(strTableName, "ApprovalMethod", 50)
            NumericField(strTableName, "EmployeeID")
            DateField(strTableName, "DateApproved")
            MemoField(strTableName, "Notes")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Months and run-time intervals each have a last and next value; MaintType follows the
    ''' TextField-then-ChangeDataTypeToNumeric order described in GiftCertsMain.
    ''' </summary>
    Public Sub EquipmentMaintenance()
        Try
            strTableName = "EquipmentMaintenance"
            CreateTable(strTableName)
            NumericField(strTableName, "ServiceID")
            NumericField(strTableName, "MonthsInterval")
            DateField(strTableName, "LastDate")
            DateField(strTableName, "NextDate")
            NumericField(strTableName, "RunTimeInterval")
            NumericField(strTableName, "LastRunTimeIn")
            NumericField(strTableName, "NextRunTimeIn")
            NumericField(strTableName, "EquipmentID")
            TextField(strTableName, "MaintType", 50)
            ChangeDataTypeToNumeric(strTableName, "MaintType")
            NumericField(strTableName, "OrderID")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Same MaintType two-call order as EquipmentMaintenance, with ServiceName added as TextField
    ''' with 50.
    ''' </summary>
    Public Sub SettingsEquipmentMaintSched()
        Try
            strTableName = "SettingsEquipmentMaintSched"
            CreateTable(strTableName)
            NumericField(strTableName, "ServiceID")
            TextField(strTableName, "ServiceName", 50)
            NumericField(strTableName, "MonthsInterval")
            NumericField(strTableName, "RunTimeInterval")
            TextField(strTableName, "MaintType", 50)
            ChangeDataTypeToNumeric(strTableName, "MaintType")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' RefID here passes 50 to TextField, while ReceivablesMain, JobsMain, ImagesMain, TasksMain
    ''' and NotesMain pass RefID to NumericField.
    ''' </summary>
    Public Sub AppointmentsMain()
        Try
            strTableName = "AppointmentsMain"
            CreateTable(strTableName)
            DateField(strTableName, "StartDate")
            DateField(strTableName, "StartTime")
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "CustomerName", 100)
            TextField(strTableName, "Phone", 50)
            NumericField(strTableName, "EmployeeID")
            TextField(strTableName, "EmployeeName", 100)
            NumericField(strTableName, "CellColor")
            NumericField(strTableName, "Length")
            BooleanField(strTableName, "CheckedOut")
            NumericField(strTableName, "SalesTicketsMainID")
            BooleanField(strTableName, "CustomerInService")
            BooleanField(strTableName, "CustomerArrived")
            BooleanField(strTableName, "Deleted")
            BooleanField(strTableName, "NoShow")
            TextField(strTableName, "ContactPhone", 50)
            NumericField(strTableName, "AppointmentType")
            BooleanField(strTableName, "SentReminderEmail")
            BooleanField(strTableName, "Ticketed")
            BooleanField(strTableName, "Scheduled")
            NumericField(strTableName, "RecurringID")
            NumericField(strTableName, "ServiceCategoryID")
            TextField(strTableName, "RefID", 50)
            TextField(strTableName, "Subject", 50)
            MemoField(strTableName, "Details")
            ' Five service slots, each a NumericField ID and a TextField name with 50, give 5 × 2
            ' = 10 calls.
            NumericField(strTableName, "Service1ID")
            TextField(strTableName, "Service1Name", 50)
            NumericField(strTableName, "Service2ID")
            TextField(strTableName, "Service2Name", 50)
            NumericField(strTableName, "Service3ID")
            TextField(strTableName, "Service3Name", 50)
            NumericField(strTableName, "Service4ID")
            TextField(strTableName, "Service4Name", 50)
            NumericField(strTableName, "Service5ID")
            TextField(strTableName, "Service5Name", 50)
            ' AlarmWindowText passes 50; the five Alarm flags that follow are BooleanField.
            TextField(strTableName, "AlarmWindowText", 50)
            BooleanField(strTableName, "AlarmIsArmed")
            BooleanField(strTableName, "AlarmReminder")
            BooleanField(strTableName, "AlarmAllowOpen")
            BooleanField(strTableName, "AlarmAllowSnooze")
            BooleanField(strTableName, "AlarmWasDismissed")
            BooleanField(strTableName, "Uploaded")
            NumericField(strTableName, "WaitingListID")
            MemoField(strTableName, "ServiceDescription")
            MemoField(strTableName, "Notes")
            NumericField(strTableName, "EquipmentID")
            BooleanField(strTableName, "SalesItemCreated")
            BooleanField(strTableName, "SimpleAppointment")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Hours and Minutes are separate NumericField columns beside TimeIn and TimeOut dates;
    ''' ReferenceID and ReferenceType are the same pair ExpensesMain passes.
    ''' </summary>
    Public Sub TimeTransactions()
        Try
            strTableName = "TimeTransactions"
            CreateTable(strTableName)
            DateField(strTableName, "TransactionDate")
            NumericField(strTableName, "EmployeeID")
            DateField(strTableName, "TimeIn")
            DateField(strTableName, "TimeOut")
            NumericField(strTableName, "Hours")
            NumericField(strTableName, "Minutes")
            BooleanField(strTableName, "AdminModified")
            MemoField(strTableName, "Notes")
            MemoField(strTableName, "EmployeeNotes")

            NumericField(strTableName, "OrdersMainID")
            NumericField(strTableName, "OrdersItemsID")

            NumericField(strTableName, "ReferenceID")
            NumericField(strTableName, "ReferenceType")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub


    ''' <summary>
    ''' The shortest table step, with OrderID as its one column call.
    ''' </summary>
    Public Sub OrdersTimeTransactionsMain()
        Try
            strTableName = "OrdersTimeTransactionsMain"
            CreateTable(strTableName)

            NumericField(strTableName, "OrderID")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try

    End Sub


    ''' <summary>
    ''' ItemID goes through TextField with 50 rather than NumericField; the Se variant below makes
    ''' the same two calls.
    ''' </summary>
    Public Sub OrdersTimeTransactionsItems()
        Try

            strTableName = "OrdersTimeTransactionsItems"
            CreateTable(strTableName)
            TextField(strTableName, "ItemID", 50)
            NumericField(strTableName, "Minutes")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Same two calls as OrdersTimeTransactionsItems, differing only in the table name.
    ''' </summary>
    Public Sub OrdersTimeTransactionsItemsSe()
        Try
            strTableName = "OrdersTimeTransactionsItemsSe"
            CreateTable(strTableName)
            TextField(strTableName, "ItemID", 50)
            NumericField(strTableName, "Minutes")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' ExpenseName passes 150 and AmountPaid is a CurrencyField; JobID matches the JobID columns in
    ''' OrdersMain and ReceivablesMain.
    ''' </summary>
    Public Sub ExpensesMain()
        Try
            strTableName = "ExpensesMain"
            CreateTable(strTableName)
            DateField(strTableName, "DatePaid")
            TextField(strTableName, "Category", 50)
            TextField(strTableName, "ExpenseName", 150)
            CurrencyField(strTableName, "AmountPaid")
            MemoField(strTableName, "Notes")
            NumericField(strTableName, "JobID")
            NumericField(strTableName, "ReferenceID")
            NumericField(strTableName, "ReferenceType")


        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    Public Sub RemindersMain()
        Try
            strTableName = "RemindersMain"
            CreateTable(strTableName)
            ' Same DropField-then-NumericField order as in CustomersNotes, here for ReminderType.
            DropField(strTableName, "ReminderType")
            NumericField(strTableName, "ReminderType")
            NumericField(strTableName, "DisplayType")
            NumericField(strTableName, "RecurrenceType")
            NumericField(strTableName, "RecipientID")
            NumericField(strTableName, "ReferenceID")
            DateField(strTableName, "DateTimeToRemind")
            TextField(strTableName, "Subject", 150)
            MemoField(strTableName, "Detail")
            BooleanField(strTableName, "Dismissed")
            TextField(strTableName, "LoginID", 50)

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' FeeType passes 20; Amount, Tax1 and Tax2 are CurrencyField.
    ''' </summary>
    Public Sub OrdersFees()
        Try
            strTableName = "OrdersFees"
            CreateTable(strTableName)
            DateField(strTableName, "DateTimeAdded")
            NumericField(strTableName, "OrderID")
            TextField(strTableName, "FeeType", 20)
            CurrencyField(strTableName, "Amount")
            CurrencyField(strTableName, "Tax1")
            CurrencyField(strTableName, "Tax2")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    Public Sub ModuleArguments()
        Try
            strTableName = "ModuleArguments"
            CreateTable(strTableName)
            TextField(strTableName, "LoginID", 50)
            BooleanField(strTableName, "ValidateLogin")
            TextField(strTableName, "ServerPath", 200)
            NumericField(strTableName, "ReportName")
            TextField(strTableName, "ReportType", 50)
            MemoField(strTableName, "ConnectionString")
            BooleanField(strTableName, "OpenInvoice")
            TextField(strTableName, "CalledFrom", 50)
            NumericField(strTableName, "OrderID")
            NumericField(strTableName, "ApplicationName")
            TextField(strTableName, "LoadForm", 50)
            MemoField(strTableName, "FormText")
            ' Option1 to Option3 come in three forms, text with 50, Numeric and Boolean, giving 3
            ' × 3 = 9 calls; all six Numeric and Boolean option columns go through NumericField.
            TextField(strTableName, "Option1", 50)
            TextField(strTableName, "Option2", 50)
            TextField(strTableName, "Option3", 50)
            NumericField(strTableName, "Option1Numeric")
            NumericField(strTableName, "Option2Numeric")
            NumericField(strTableName, "Option3Numeric")
            NumericField(strTableName, "Option1Boolean")
            NumericField(strTableName, "Option2Boolean")
            NumericField(strTableName, "Option3Boolean")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' The Sub is named PartAppliesTo but writes "PartsAppliesTo" into strTableName, so CreateTable
    ''' and the column calls get PartsAppliesTo while a failure is logged as "modCheckTables:
    ''' PartAppliesTo: ".
    ''' </summary>
    Public Sub PartAppliesTo()
        Try
            strTableName = "PartsAppliesTo"
            CreateTable(strTableName)
            NumericField(strTableName, "PartID")
            TextField(strTableName, "Make", 50)
            TextField(strTableName, "Model", 50)

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Amount here goes through NumericDecimalField, with TransactionType and ReferenceID as
    ''' NumericField.
    ''' </summary>
    Public Sub TransactionsMain()
        Try
            strTableName = "TransactionsMain"
            CreateTable(strTableName)
            DateField(strTableName, "DateTimeStamp")
            NumericField(strTableName, "ReferenceID")
            NumericField(strTableName, "TransactionType")
            NumericDecimalField(strTableName, "Amount")
            MemoField(strTableName, "Notes")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Same two-column shape as ServicePackagesContents, with LaborPackageID in place of
    ''' ServicePackageID.
    ''' </summary>
    Public Sub LaborPackagesContents()
        Try
            strTableName = "LaborPackagesContents"
            CreateTable(strTableName)
            NumericField(strTableName, "LaborPackageID")
            NumericField(strTableName, "ServiceID")

        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' DateCreated, CustomerID and a TypeOfRecur TextField with 50; AppointmentsMain passes a
    ''' RecurringID NumericField.
    ''' </summary>
    Public Sub RecurringAppointments()
        Try
            strTableName = "RecurringAppointments"
            CreateTable(strTableName)
            DateField(strTableName, "DateCreated")
            NumericField(strTableName, "CustomerID")
            TextField(strTableName, "TypeOfRecur", 50)


        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' JobsMain and TasksMain share RefID and the five calls from StartDate to ProjectedLaborTime,
    ''' with the same helpers.
    ''' </summary>
    Public Sub JobsMain()
        Try
            strTableName = "JobsMain"
            CreateTable(strTableName)
            TextField(strTableName, "JobName", 150)
            NumericField(strTableName, "JobType")
            NumericField(strTableName, "RefID")
            NumericField(strTableName, "EquipmentID")
            DateField(strTableName, "StartDate")
            DateField(strTableName, "CompletionDate")
            BooleanField(strTableName, "Complete")
            CurrencyField(strTableName, "ProjectedCost")
            CurrencyField(strTableName, "ProjectedLaborTime")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Two calls: ToolName with 150 and a Notes memo.
    ''' </summary>
    Public Sub HandToolsMain()
        Try
            strTableName = "HandToolsMain"
            CreateTable(strTableName)
            TextField(strTableName, "ToolName", 150)
            MemoField(strTableName, "Notes")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' ImageType and RefID are NumericField; Location passes 150 to TextField.
    ''' </summary>
    Public Sub ImagesMain()
        Try
            strTableName = "ImagesMain"
            CreateTable(strTableName)
            NumericField(strTableName, "ImageType")
            NumericField(strTableName, "RefID")
            TextField(strTableName, "Location", 150)
            TextField(strTableName, "ImageTitle", 50)
            MemoField(strTableName, "Notes")
            BooleanField(strTableName, "IsMainImage")
            ' The one BLOBField call in the module.
            BLOBField(strTableName, "StoredImage")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' TaskName with 150, Notes, TaskType and RefID, then the same five closing calls as JobsMain.
    ''' </summary>
    Public Sub TasksMain()
        Try
            strTableName = "TasksMain"
            CreateTable(strTableName)
            TextField(strTableName, "TaskName", 150)
            MemoField(strTableName, "Notes")
            NumericField(strTableName, "TaskType")
            NumericField(strTableName, "RefID")
            DateField(strTableName, "StartDate")
            DateField(strTableName, "CompletionDate")
            BooleanField(strTableName, "Complete")
            CurrencyField(strTableName, "ProjectedCost")
            CurrencyField(strTableName, "ProjectedLaborTime")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' NoteType and RefID are both NumericField beside a LastUpdatedDate date.
    ''' </summary>
    Public Sub NotesMain()
        Try
            strTableName = "NotesMain"
            CreateTable(strTableName)
            DateField(strTableName, "LastUpdatedDate")
            TextField(strTableName, "Subject", 50)
            MemoField(strTableName, "Details")
            NumericField(strTableName, "NoteType")
            NumericField(strTableName, "RefID")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' ToolTipNumber, Details and Disable, then five more BooleanField calls whose two-letter names
    ''' are passed as written.
    ''' </summary>
    Public Sub ToolTipsMain()
        Try
            strTableName = "ToolTipsMain"
            CreateTable(strTableName)
            NumericField(strTableName, "ToolTipNumber")
            MemoField(strTableName, "Details")
            BooleanField(strTableName, "Disable")
            BooleanField(strTableName, "sa")
            BooleanField(strTableName, "se")
            BooleanField(strTableName, "ss")
            BooleanField(strTableName, "vr")
            BooleanField(strTableName, "ba")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' EmployeeID, the same 21 weekday calls as EmployeesMain's regular block, then a Notes memo.
    ''' </summary>
    Public Sub EmployeesSchedules()
        Try
            strTableName = "EmployeesSchedules"
            CreateTable(strTableName)
            NumericField(strTableName, "EmployeeID")
            BooleanField(strTableName, "SundayWork")
            TextField(strTableName, "SundayStartTime", 10)
            TextField(strTableName, "SundayEndTime", 10)
            BooleanField(strTableName, "MondayWork")
            TextField(strTableName, "MondayStartTime", 10)
            TextField(strTableName, "MondayEndTime", 10)
            BooleanField(strTableName, "TuesdayWork")
            TextField(strTableName, "TuesdayStartTime", 10)
            TextField(strTableName, "TuesdayEndTime", 10)
            BooleanField(strTableName, "WednesdayWork")
            TextField(strTableName, "WednesdayStartTime", 10)
            TextField(strTableName, "WednesdayEndTime", 10)
            BooleanField(strTableName, "ThursdayWork")
            TextField(strTableName, "ThursdayStartTime", 10)
            TextField(strTableName, "ThursdayEndTime", 10)
            BooleanField(strTableName, "FridayWork")
            TextField(strTableName, "FridayStartTime", 10)
            TextField(strTableName, "FridayEndTime", 10)
            BooleanField(strTableName, "SaturdayWork")
            TextField(strTableName, "SaturdayStartTime", 10)
            TextField(strTableName, "SaturdayEndTime", 10)
            MemoField(strTableName, "Notes")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' The providers shown in the appointment notebook: an employee (ProviderType 5) or a resource,
    ''' found by ReferenceID, ordered by NotebookSortOrder.
    ''' </summary>
    Public Sub AppointmentProviders()
        ' ProviderName passes 100 to TextField; the other three columns are NumericField.
        Try
            strTableName = "AppointmentProviders"
            CreateTable(strTableName)
            TextField(strTableName, "ProviderName", 100)
            NumericField(strTableName, "ProviderType")
            NumericField(strTableName, "ReferenceID")
            NumericField(strTableName, "NotebookSortOrder")
        Catch ex As Exception
            LogError("modCheckTables: " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Runs every step above, in the order written, on the database that the connection string names. The
    ''' launchers call it at start, before their first read, so a new, empty database gets every table.
    ''' </summary>
    Public Sub CheckAllTables(ByVal connectionString As String)
        ' The connection string is stored before any step runs and is not checked here, so Nothing
        ' or any other value is kept as given.
        strPublicConnectionString = connectionString
        ' There are 81 step calls, each once; none of them is inside a Try here, but each step
        ' catches its own exceptions, so a failing table does not stop the later ones and
        ' CheckAllTables returns normally either way.
        AppointmentsServices()
        CustomersNotes()
        CustomersMain()
        CustomerNotes()
        EquipmentMain()
        DepartmentsMain()
        EmployeesComments()
        EmployeesMain()
        EstimatesSymptoms()
        EstimatesItems()
        EstimatesMain()
        InvoicesSymptoms()
        InvoicesItems()
        OpenInvoicesItems()
        InvoicesMain()
        OpenInvoicesMain()
        InvoicesMainOpen()
        GiftCertsMain()
        GiftCerting()
        WaitingListMain()
        WaitingListInService()
        TipsMain()
        ItemsMain()
        EquipmentMakesModels()
        LiveLogins()
        OrdersDeposits()
        OrdersItems()
        OrdersMain()
        OrdersSymptoms()
        PostCardsMain()
        PurchaseOrdersItems()
        PurchaseOrdersMain()
        ReceivablesMain()
        SalesItems()
        SalesMain()
        SecuritySettings()
        ServiceCategoriesMain()
        ServicePackagesContents()
        ServicePackagesMain()
        Settings2()
        SettingsMain()
        SettingsRepairStatus()
        SuppliersMain()
        SymptomsMain()
        FleetVehiclesMain()
        EmployeesServiceExclusions()
        SsEmployeesServiceExclusions()
        FuelLogMain()
        FleetMaintenanceMain()
        FleetMaintenanceItems()
        EstimatesInvoicesMain()
        EstimatesInvoicesItems()
        JobPacksMain()
        JobPacksContents()
        EmployeePersonnelNotes()
        PostCards()
        BaysMain()
        Authorizations()
        EquipmentMaintenance()
        SettingsEquipmentMaintSched()
        AppointmentsMain()
        TimeTransactions()
        OrdersTimeTransactionsMain()
        OrdersTimeTransactionsItems()
        OrdersTimeTransactionsItemsSe()
        ExpensesMain()
        RemindersMain()
        OrdersFees()
        ModuleArguments()
        PartAppliesTo()
        TransactionsMain()
        LaborPackagesContents()
        RecurringAppointments()
        JobsMain()
        HandToolsMain()
        ImagesMain()
        TasksMain()
        NotesMain()
        ToolTipsMain()
        EmployeesSchedules()
        ' Last step called; once it returns, strTableName holds "AppointmentProviders".
        AppointmentProviders()
    End Sub
End Module
