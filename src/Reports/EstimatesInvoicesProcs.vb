' Builds the flat report tables that estimate and invoice reports read from, and fills them for
' the single order held in PublicVars.intPublicOrderID. CreateTables defines one header table and
' five line-item tables. UpdateRptInvoiceAll reads settings, the order's header row, symptoms,
' fees and each item type, keeps the header values in the class fields, and hands everything to
' the WriteReportInfo procedures, each of which inserts one row. PublicVars also decides the
' report kind, which invoice table is read and the logo paths, so it must be set before
' UpdateRptInvoiceAll runs. Calling CreateBlankImage1 or CreateBlankImage2 beforehand makes that
' run use a generated white bitmap as the logo, and any failed read is logged while the run
' continues with the values already set.
Imports renveNix

Friend Class EstimatesInvoicesProcs
    ''' <summary>
    ''' Set once by the constructor and used for every GetData read and every RunSql command in this
    ''' class.
    ''' </summary>
    Private ConnectionString As String
    ''' <summary>
    ''' Helper whose FormatForOrderReport and RemoveComma are applied to header text before that
    ''' text is stored in the fields below.
    ''' </summary>
    Private ReportProcs As ReportProcs = New ReportProcs
    ''' <summary>
    ''' Header values for the report being built. UpdateRptInvoiceAll overwrites them on each call
    ''' and passes them to WriteReportInfoMain, so after a call they hold the last order processed.
    ''' </summary>
    Private strBusinessName As String
    Private strBusinessStreet As String
    Private strBusinessCityStatePostalCode As String
    Private strBusinessPhoneFax As String
    Private strBusinessEmailAddress As String
    Private strBusinessWebsite As String
    Private strCustomerName As String
    Private strCustomerStreet As String
    Private strCustomerCityStatePostalCode As String
    Private strCustomerEmail As String
    Private strCustomerPhone As String
    Private strEquipmentName As String
    Private strEmployeeName As String
    Private strEIN As String
    Private strTagNumber As String
    Private strRunTimeCurrent As String
    Private strSymptoms As String
    ''' <summary>
    ''' Totals are read from the order row with Val, so empty or non-numeric text becomes 0.
    ''' dblTTLOther is derived rather than read, and dblTTLFees can be replaced by the sum of the
    ''' order's OrdersFees rows.
    ''' </summary>
    Private dblTTLLabor As Double
    Private dblTTLParts As Double
    Private dblTTLSublets As Double
    Private dblTTLFuelOil As Double
    Private dblTTLMiscItems As Double
    Private dblTTLJobPacks As Double
    Private dblTTLOther As Double
    Private dblTTLTax1 As Double
    Private dblTTLTax2 As Double
    Private dblTTLTotal As Double
    Private dblTTLShopMats As Double
    Private dblTTLFees As Double
    Private strPaidText As String
    Private strFooter As String
    Private strLogo1Location As String
    Private strLogo2Location As String
    Private dtPrintDate As Date
    Private intOrderNumber As Integer
    Private strComBusinessName As String
    Private strComStreet As String
    Private strComCityStateZip As String
    Private strComPhone As String
    Private strComFax As String
    Private strComEmail As String
    Private strReportType As String
    Private strNotes As String
    Private strFooterText As String
    Private strTaxName1 As String
    Private strTaxName2 As String
    Private strPaid As String
    ''' <summary>
    ''' CreateBlankImage1 and CreateBlankImage2 set these to True after a successful save, and this
    ''' class never sets them back to False. Once set, every later report built by this instance
    ''' uses the generated bitmap for that logo.
    ''' </summary>
    Public booCreatedBlankImage1 As Boolean
    Public booCreatedBlankImage2 As Boolean

    ''' <summary>
    ''' AppInitials goes into the shared PublicVars rather than into this instance, so the most
    ''' recently constructed instance decides its value for every reader of PublicVars.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        ConnectionString = classConnectionString
        PublicVars.AppInitials = classAppInitials
    End Sub
    ''' <summary>
    ''' Creates the six report tables, one CREATE TABLE statement each, all through a single RunSql
    ''' instance. Each table has an auto-numbered ID key. No line-item table has a column that links
    ''' its rows to a row of rptInvoiceAllMain.
    ''' </summary>
    Public Sub CreateTables()
        'This procedure will create all of the tables needed for holding report information

        Dim RunSql As RunSql
        Dim strSql As String

        ' Text columns in the header table hold at most 50 characters, except Tax1Name and
        ' Tax2Name (15), IntendedPaymentMethod (10), and the longtext columns for footer, notes,
        ' warranty text and logo paths.
        strSql = "CREATE TABLE rptInvoiceAllMain ("
        strSql = strSql & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSql = strSql & "DatePrinted varchar(50),"
        strSql = strSql & "BusinessName varchar(50),"
        strSql = strSql & "BusinessStreet varchar(50),"
        strSql = strSql & "BusinessCityStatePostalCode varchar(50),"
        strSql = strSql & "BusinessPhoneFax varchar(50),"
        strSql = strSql & "BusinessEmailAddress varchar(50),"
        strSql = strSql & "BusinessWebsite varchar(50),"
        strSql = strSql & "CustomerName varchar(50),"
        strSql = strSql & "CustomerStreet varchar(50),"
        strSql = strSql & "CustomerCityStatePostalCode varchar(50),"
        strSql = strSql & "CustomerEmail varchar(50),"
        strSql = strSql & "CustomerPhone varchar(50),"
        strSql = strSql & "EmployeeName varchar(50),"
        strSql = strSql & "EquipmentName varchar(50),"
        strSql = strSql & "EIN varchar(50),"
        strSql = strSql & "TagNumber varchar(50),"
        strSql = strSql & "RunTimePrevious varchar(50),"
        strSql = strSql & "RunTimeCurrent varchar(50),"
        strSql = strSql & "TTLLabor double,"
        strSql = strSql & "TTLParts double,"
        strSql = strSql & "TTLSublets double,"
        strSql = strSql & "TTLFuelOil double,"
        strSql = strSql & "TTLMiscItems double,"
        strSql = strSql & "TTLOther double,"
        strSql = strSql & "TTLShopMats double,"
        strSql = strSql & "TTLFees double,"
        strSql = strSql & "TTLTax1 double,"
        strSql = strSql & "TTLTax2 double,"
        strSql = strSql & "TTLTTL double,"
        strSql = strSql & "PaidText varchar(50),"
        strSql = strSql & "Tax1Name varchar(15),"
        strSql = strSql & "Tax2Name varchar(15),"
        strSql = strSql & "Footer longtext,"
        strSql = strSql & "OrderNumber int,"
        strSql = strSql & "Notes longtext,"
        strSql = strSql & "EstInvHeader1 varchar(50),"
        strSql = strSql & "OrderType varchar(50),"
        strSql = strSql & "WarrantyInfo longtext,"
        strSql = strSql & "IntendedPaymentMethod varchar(10),"
        strSql = strSql & "Logo1Location longtext,"
        strSql = strSql & "Logo2Location longtext)"
        ' The RunSql created here is reused for the five tables below. Each RunQuery call also
        ' receives the class and method name as its second argument.
        RunSql = New renveNix.RunSql(ConnectionString)
        RunSql.RunQuery(strSql, "EstimatesInvoicesProcs:" & Reflection.MethodBase.GetCurrentMethod.Name)

        ' The parts and labor tables have the same shape, except that labor stores LaborHours
        ' where parts store Qty.
        strSql = "CREATE TABLE rptInvoiceAllParts ("
        strSql = strSql & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSql = strSql & "Qty double,"
        strSql = strSql & "ItemCode varchar(50),"
        strSql = strSql & "ItemName longtext,"
        strSql = strSql & "SinglePrice double,"
        strSql = strSql & "ExtendedPrice double"
        strSql = strSql & ")"
        RunSql.RunQuery(strSql, "EstimatesInvoicesProcs:" & Reflection.MethodBase.GetCurrentMethod.Name)

        strSql = "CREATE TABLE rptInvoiceAllLabor ("
        strSql = strSql & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSql = strSql & "LaborHours double,"
        strSql = strSql & "ItemCode varchar(50),"
        strSql = strSql & "ItemName longtext,"
        strSql = strSql & "SinglePrice double,"
        strSql = strSql & "ExtendedPrice double"
        strSql = strSql & ")"
        RunSql.RunQuery(strSql, "EstimatesInvoicesProcs:" & Reflection.MethodBase.GetCurrentMethod.Name)

        ' The ItemType column lets several item kinds share this table. WriteReportInfoOther
        ' writes only to rptInvoiceAllOther, and that includes job packs.
        strSql = "CREATE TABLE rptInvoiceAllOther ("
        strSql = strSql & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSql = strSql & "Qty double,"
        strSql = strSql & "ItemCode varchar(50),"
        strSql = strSql & "ItemName longtext,"
        strSql = strSql & "ItemType long,"
        strSql = strSql & "SinglePrice double,"
        strSql = strSql & "ExtendedPrice double"
        strSql = strSql & ")"
        RunSql.RunQuery(strSql, "EstimatesInvoicesProcs:" & Reflection.MethodBase.GetCurrentMethod.Name)

        strSql = "CREATE TABLE rptInvoiceAllJobPacks ("
        strSql = strSql & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSql = strSql & "Qty double,"
        strSql = strSql & "ItemCode varchar(50),"
        strSql = strSql & "ItemName longtext,"
        strSql = strSql & "ItemType long,"
        strSql = strSql & "SinglePrice double,"
        strSql = strSql & "ExtendedPrice double"
        strSql = strSql & ")"
        RunSql.RunQuery(strSql, "EstimatesInvoicesProcs:" & Reflection.MethodBase.GetCurrentMethod.Name)

        ' Holds one row per symptom text, with no length cap because the column is longtext.
        strSql = "CREATE TABLE rptInvoiceAllSymptoms ("
        strSql = strSql & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSql = strSql & "Symptom longtext"
        strSql = strSql & ")"
        RunSql.RunQuery(strSql, "EstimatesInvoicesProcs:" & Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' Gathers everything one report needs for the order in PublicVars.intPublicOrderID and writes
    ''' it as one header row plus line-item rows. The steps run in a fixed order. Header data, the
    ''' fee override and the paid flag come first, so WriteReportInfoMain sees final values. Parts,
    ''' labor and the other item kinds follow. The California placeholders come last because they
    ''' depend on the row counts gathered while items are written.
    ''' </summary>
    Public Sub UpdateRptInvoiceAll()
        ' This local hides the field of the same name. Only the local is assigned and passed to
        ' WriteReportInfoMain.
        Dim strReportType As String

        Dim strDatePrinted As String = String.Empty

        Dim enums As Enums

        Dim intCurrentEstimateInvoiceNumber As Integer
        enums = New Enums

        'This procedure will get the items associated with the current order and
        'update the tables used by the reports

        Dim dbGetSet As DBGetSetSettings = New DBGetSetSettings(Me.ConnectionString)

        ' Order type 10 selects the invoice counter, and any other value selects the estimate
        ' counter.
        If PublicVars.strPublicEstimateInvoiceOrderType = 10 Then
            intCurrentEstimateInvoiceNumber = dbGetSet.CurrentInvoiceNumber
        Else
            intCurrentEstimateInvoiceNumber = dbGetSet.CurrentEstimateNumber
        End If

        ' Header text is reset so that a missing settings or order row leaves empty values rather
        ' than the previous order's. strEmployeeName, the totals, the tax names, intOrderNumber
        ' and strNotes are not reset here, so they keep their earlier values until an order row
        ' replaces them.
        Me.strBusinessName = ""
        Me.strBusinessStreet = ""
        Me.strBusinessCityStatePostalCode = ""
        Me.strBusinessPhoneFax = ""
        Me.strBusinessEmailAddress = ""
        Me.strBusinessWebsite = ""
        Me.strCustomerName = ""
        Me.strCustomerStreet = ""
        Me.strCustomerCityStatePostalCode = ""
        Me.strCustomerEmail = ""
        Me.strCustomerPhone = ""
        Me.strEquipmentName = ""
        Me.strEIN = ""
        Me.strTagNumber = ""
        Me.strRunTimeCurrent = ""
        Me.strPaidText = ""
        Me.strFooter = ""

        ' The logo locals may receive the SettingsMain values below, but both branches of each
        ' logo choice further down replace them.
        Dim strLogo1 As String = ""
        Dim strLogo2 As String = ""
        ' The invoice footer setting is used only for the Invoice report name, and every other
        ' name takes the estimate footer. A DBNull footer becomes empty text so the insert always
        ' receives a string.
        If PublicVars.PublicReportName = ReportNames.Invoice Then
            ' This is for Invoice Reports

            If IsDBNull(dbGetSet.InvoiceFooter) Then
                Me.strFooter = ""
            Else
                Me.strFooter = dbGetSet.InvoiceFooter
            End If
        Else
            'This is for Estimate Reports

            If IsDBNull(dbGetSet.EstimateFooter) Then
                Me.strFooter = ""
            Else
                Me.strFooter = dbGetSet.EstimateFooter
            End If
        End If
        Dim strSql As String

        ' The business details come from SettingsMain. If the table has several rows the last one
        ' wins, and if it has none the fields stay empty from the reset above.
        strSql = "select BusinessName, Street, City, State, PostalCode, Phone, EmailAddress, Logo1, Logo2 from SettingsMain"
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Prefixing "" makes VB's & operator turn DBNull into empty text instead of
                ' throwing, and most column reads in this class follow this pattern.
                Me.strBusinessName = "" & dr("BusinessName")
                Me.strBusinessStreet = "" & dr("Street")
                ' City, state and postal code are joined as, for example, Town, ST 12345 and then
                ' passed through RemoveComma. When all three are empty, the joined text is a comma
                ' followed by two spaces before that call.
                Me.strBusinessCityStatePostalCode = "" & dr("City") & ", " & dr("State") & " " & dr("PostalCode")
                Me.strBusinessCityStatePostalCode = ReportProcs.RemoveComma(Me.strBusinessCityStatePostalCode)
                Me.strBusinessPhoneFax = "" & dr("Phone")
                Me.strBusinessEmailAddress = "" & dr("EmailAddress")
                strLogo1 = "" & dr("Logo1")
                strLogo2 = "" & dr("Logo2")


            Next
        Catch ex As Exception
            ' A failed read is logged here, and processing carries on with whatever fields were
            ' already set.
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try

        ' A generated blank bitmap takes priority. Otherwise the path comes from
        ' PublicVars.strPublicLogo1, so the Logo1 value read from SettingsMain never reaches the
        ' report.
        If booCreatedBlankImage1 = True Then
            strLogo1 = "c:\SYSAFENApps\tmpLogo1.bmp"
        Else
            strLogo1 = PublicVars.strPublicLogo1
        End If


        ' Logo2 follows the same rule, using booCreatedBlankImage2 and PublicVars.strPublicLogo2.
        If booCreatedBlankImage2 = True Then
            strLogo2 = "c:\SYSAFENApps\tmpLogo2.bmp"
        Else
            strLogo2 = PublicVars.strPublicLogo2
        End If
        ' Estimates read EstimatesMain, and every other report name reads an invoice table:
        ' OpenInvoicesMain when booPublicOpenInvoice is True, InvoicesMain otherwise. The order ID
        ' is appended to the SQL as a bare number.
        If PublicVars.PublicReportName = ReportNames.Estimate Then
            strSql = "select * from EstimatesMain where OrderID=" & PublicVars.intPublicOrderID

        Else
            If PublicVars.booPublicOpenInvoice = True Then
                strSql = "select * from OpenInvoicesMain where OrderID=" & PublicVars.intPublicOrderID
            Else
                strSql = "select * from InvoicesMain where OrderID=" & PublicVars.intPublicOrderID

            End If
        End If
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' When DatePrinted is empty this also writes the closed date back to InvoicesMain,
                ' whichever table the row was read from. If no closed date can be read, the
                ' printed date stays empty.
                strDatePrinted = GetDatePrinted("" & dr("DatePrinted"), PublicVars.intPublicOrderID)

                ' Any conversion that throws inside this loop, such as a DBNull PrintDate or an
                ' empty OrderNumber, ends the loop and is logged. Fields assigned before that
                ' point keep their new values, and later fields keep their old ones.
                dtPrintDate = dr("PrintDate")
                ' The column is turned into text and then converted to Integer on assignment. For
                ' example, 1042 gives 1042, while empty text throws.
                intOrderNumber = "" & dr("OrderNumber")
                strTaxName1 = ReportProcs.FormatForOrderReport("" & dr("Tax1Name"))
                strTaxName2 = ReportProcs.FormatForOrderReport("" & dr("Tax2Name"))
                strFooterText = "" & dr("Footer")

                ' The customer details are taken from the copy stored on the order row, not from
                ' CustomersMain.
                Me.strCustomerName = ReportProcs.FormatForOrderReport("" & dr("CustomerName"))
                Me.strCustomerStreet = ReportProcs.FormatForOrderReport("" & dr("CustomerStreet"))
                Me.strCustomerCityStatePostalCode = ReportProcs.FormatForOrderReport("" & dr("CustomerCityStatePostalCode"))
                Me.strCustomerCityStatePostalCode = ReportProcs.RemoveComma(Me.strCustomerCityStatePostalCode)
                Me.strCustomerEmail = ReportProcs.FormatForOrderReport("" & dr("CustomerEmail"))
                Me.strCustomerPhone = ReportProcs.FormatForOrderReport("" & dr("CustomerPhone"))
                Me.strEmployeeName = "" & dr("EmployeeName")


                Me.strEquipmentName = ReportProcs.FormatForOrderReport("" & dr("EquipmentName"))
                ' The label is added before formatting, so a DBNull EIN hands FormatForOrderReport
                ' the text EIN: with nothing after it. TagNumber and Odometer work the same way.
                Me.strEIN = ReportProcs.FormatForOrderReport("EIN:" & dr("EIN"))
                Me.strTagNumber = ReportProcs.FormatForOrderReport("TagNumber:" & dr("TagNumber"))
                Me.strRunTimeCurrent = ReportProcs.FormatForOrderReport("Odometer:" & dr("RunTimeCurrent"))
                ' Val reads the leading number of the text, always using a period as the decimal
                ' separator, and returns 0 for empty text. For example, 125.50 gives 125.5, while
                ' 1,250.00 stops at the comma and gives 1.
                Me.dblTTLLabor = Val("" & dr("TTLLabor"))
                Me.dblTTLParts = Val("" & dr("TTLParts"))
                Me.dblTTLSublets = Val("" & dr("TTLSublets"))
                Me.dblTTLFuelOil = Val("" & dr("TTLFuelOil"))
                ' The misc total is read from the TTLMisc column but stored under the TTLMiscItems
                ' name that the report table uses.
                Me.dblTTLMiscItems = Val("" & dr("TTLMisc"))
                Me.dblTTLJobPacks = Val("" & dr("TTLJobPacks"))
                dblTTLShopMats = Val("" & dr("TTLShopMats"))
                dblTTLFees = Val("" & dr("TTLFees"))
                ' The other total adds sublets, fuel/oil, misc and job packs, but not shop
                ' materials or fees. For example, 100 + 20 + 5.5 + 0 gives 125.5.
                Me.dblTTLOther = Me.dblTTLSublets + Me.dblTTLFuelOil + Me.dblTTLMiscItems + Me.dblTTLJobPacks
                Me.dblTTLTax1 = Val("" & dr("TTLTax1"))
                Me.dblTTLTax2 = Val("" & dr("TTLTax2"))
                Me.dblTTLTotal = Val("" & dr("TTLTotal"))
                ' PrintNotes runs one OrdersMain query per order row. When it returns False, only
                ' the bare label is written. When it returns True and Notes is DBNull, the &
                ' operator leaves the label with a trailing space.
                If PrintNotes(PublicVars.intPublicOrderID) = True Then
                    strNotes = "Notes: " & dr("Notes") 'Retrieve or set Notes from the invoice info.
                Else
                    strNotes = "Notes:" 'Retrieve or set Notes from the invoice info.
                End If


            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try


        ' Symptoms are inserted one row at a time into rptInvoiceAllSymptoms rather than being
        ' joined into strSymptoms, which stays empty. DBNull symptoms are skipped.
        Me.strSymptoms = ""
        strSql = "select * from OrdersSymptoms where OrderID=" & PublicVars.intPublicOrderID
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows
                If Not (IsDBNull(dr("Symptom"))) Then
                    WriteReportInfoSymptoms("" & dr("Symptom"))
                End If

            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try
        ' The sum of OrdersFees replaces the order row's TTLFees only when fee rows exist. SUM
        ' over no rows yields NULL, so the earlier value is kept. For example, fees of 15 and 7.5
        ' give 22.5.
        strSql = "select sum(Amount) as SumFees from OrdersFees where OrderID=" & PublicVars.intPublicOrderID
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows
                If Not (IsDBNull(dr("SumFees"))) Then
                    Me.dblTTLFees = Val("" & dr("SumFees"))
                End If

            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try
        ' The word Paid is written only when OrdersMain marks the order as closed.
        If IsPaid(PublicVars.intPublicOrderID) = True Then
            Me.strPaidText = "Paid"
        Else
            Me.strPaidText = String.Empty
        End If


        ' The OrderType column receives Invoice only for the Invoice report name, and Estimate for
        ' every other name.
        If PublicVars.PublicReportName = ReportNames.Invoice Then
            strReportType = "Invoice"
        Else
            strReportType = "Estimate"
        End If
        ' Writes the single header row before any line items. dblTTLTotal is passed both as TTLTTL
        ' and as TTLTotal, and the header text is read from the settings at this point through
        ' dbGetSet.EstInvHeader1.
        WriteReportInfoMain(strDatePrinted, intOrderNumber, Me.strBusinessName, Me.strBusinessStreet, Me.strBusinessCityStatePostalCode, Me.strBusinessPhoneFax, Me.strBusinessEmailAddress, Me.strBusinessWebsite, Me.strCustomerName, Me.strCustomerStreet, Me.strCustomerCityStatePostalCode, Me.strCustomerEmail, Me.strCustomerPhone, Me.strEmployeeName, Me.strEquipmentName, Me.strEIN, Me.strTagNumber, Me.strRunTimeCurrent, strTaxName1, strTaxName2, Me.dblTTLLabor, Me.dblTTLParts, Me.dblTTLSublets, Me.dblTTLFuelOil, Me.dblTTLMiscItems, Me.dblTTLOther, dblTTLShopMats, dblTTLFees, Me.dblTTLTax1, Me.dblTTLTax2, Me.dblTTLTotal, strSymptoms, Me.strPaidText, Me.strFooter, Me.dblTTLTotal, strNotes, strReportType, dbGetSet.EstInvHeader1, strLogo1, strLogo2)

        'Now continue to write the line items to the table

        Dim intPartQty As Integer = 0


        ' Parts are item type 5. Each row's quantity is the sum of ten location quantity columns.
        ' That sum is a Double, and assigning it to an Integer uses banker's rounding, so 2.5
        ' becomes 2 and 3.5 becomes 4.
        strSql = "select * from OrdersItems where ItemType=5 and OrderID=" & PublicVars.intPublicOrderID
        ' Counts the part rows written. The count is used only by the California check at the end.
        Dim intTotalParts As Integer = 0
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            ' The name passed to the writer is ItemName, a space, then ExtendedDescription, so an
            ' item without a description ends with a trailing space.
            For Each dr As DataRow In ds.Tables(0).Rows
                'Total up the parts qty

                intPartQty = Val("" & dr("Loc1PartQty")) + Val("" & dr("Loc2PartQty")) + Val("" & dr("Loc3PartQty")) + Val("" & dr("Loc4PartQty")) + Val("" & dr("Loc5PartQty")) + Val("" & dr("Loc6PartQty")) + Val("" & dr("Loc7PartQty")) + Val("" & dr("Loc8PartQty")) + Val("" & dr("Loc9PartQty")) + Val("" & dr("Loc10PartQty"))
                ' ItemCode is prefixed with "" like the other item types, so a null code is
                ' written as empty text.
                WriteReportInfoParts("" & dr("ItemCode"), dr("ItemName") & " " & dr("ExtendedDescription"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), intPartQty)
                intTotalParts = intTotalParts + 1

            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try

        Dim intTotalLabor As Integer = 0

        ' Labor is item type 10. LaborHours is passed on as a Double without rounding, and
        ' intTotalLabor counts the rows for the California check.
        strSql = "select * from OrdersItems where ItemType=10 and OrderID=" & PublicVars.intPublicOrderID
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows

                WriteReportInfoLabor("" & dr("ItemCode"), dr("ItemName") & " " & dr("ExtendedDescription"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), Val("" & dr("LaborHours")))
                intTotalLabor = intTotalLabor + 1

            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try

        ' Item types 15, 30, 25, 20 and 35 all go to rptInvoiceAllOther, each tagged with an
        ' ItemTypes value, and all of them add to totalOther. Sublets are always written with
        ' quantity 1.
        strSql = "select * from OrdersItems where ItemType=15 and OrderID=" & PublicVars.intPublicOrderID
        Dim totalOther As Integer = 0
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows

                WriteReportInfoOther(ItemTypes.Sublets, "" & dr("ItemCode"), "" & dr("ItemName") & " " & dr("ExtendedDescription"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), 1)
                totalOther = totalOther + 1

            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try
        '
        strSql = "select * from OrdersItems where ItemType=30 and OrderID=" & PublicVars.intPublicOrderID
        ' intQty is shared by the fuel/oil, misc and shop-material loops. It is reassigned from
        ' each row before use, so no value carries over between rows, and fractional quantities
        ' are rounded when assigned.
        Dim intQty As Integer = 0
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows

                intQty = Val("" & dr("Qty"))
                WriteReportInfoOther(ItemTypes.FuelOil, "" & dr("ItemCode"), "" & dr("ItemName") & " " & dr("ExtendedDescription"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), intQty)
                totalOther = totalOther + 1

            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try

        '
        strSql = "select * from OrdersItems where ItemType=25 and OrderID=" & PublicVars.intPublicOrderID
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Misc items use the Qty column like fuel/oil, and ItemName plus
                ' ExtendedDescription as the name.
                intQty = Val(dr("Qty"))
                WriteReportInfoOther(ItemTypes.MiscItems, "" & dr("ItemCode"), "" & dr("ItemName") & " " & dr("ExtendedDescription"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), intQty)
                totalOther = totalOther + 1

            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try
        '
        strSql = "select * from OrdersItems where ItemType=20 and OrderID=" & PublicVars.intPublicOrderID
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Job packs are written with quantity 1, and their name omits ExtendedDescription.
                WriteReportInfoOther(ItemTypes.JobPacks, "" & dr("ItemCode"), "" & dr("ItemName"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), 1)

                totalOther = totalOther + 1
            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try
        '
        strSql = "select * from OrdersItems where ItemType=35 and OrderID=" & PublicVars.intPublicOrderID
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows
                intQty = Val("" & dr("Qty"))
                ' Shop materials take their quantity from Qty, and their name omits
                ' ExtendedDescription.
                WriteReportInfoOther(ItemTypes.ShopMats, "" & dr("ItemCode"), "" & dr("ItemName"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), intQty)

                totalOther = totalOther + 1
            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try
        '


        If dbGetSet.InvoiceType = EstimateInvoiceReportTypes.California Then
            ' For the California invoice type, each section that got no rows receives one blank
            ' row with zero prices and quantity. Because the writers prepend the code and a
            ' hyphen, the blank row's ItemName is stored as a single hyphen, and the blank other
            ' row has item type 0. Other invoice types write nothing extra.
            If intTotalParts = 0 Then
                WriteReportInfoParts("", "", 0, 0, 0)
            End If
            If intTotalLabor = 0 Then
                WriteReportInfoLabor("", "", 0, 0, 0)

            End If
            If totalOther = 0 Then
                WriteReportInfoOther(0, "", "", 0, 0, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Treats an order as paid when OrdersMain has a row with that ID and Closed set to true. An
    ''' empty result or a failed read gives False.
    ''' </summary>
    Private Function IsPaid(ByVal orderID As Integer) As Boolean

        Dim booPaid As Boolean = False

        Dim strSql As String
        strSql = "select ID from OrdersMain where ID=" & orderID & " and Closed=true"


        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            If ds.Tables(0).Rows.Count > 0 Then
                booPaid = True

            End If
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try

        Return booPaid

    End Function
    ''' <summary>
    ''' Returns the stored printed date unchanged when it is non-empty. Otherwise it asks
    ''' GetDateInvoiceClosed for a date. A non-empty result is returned after a round trip through
    ''' Date, and it is also saved so that later calls find it. When no date is available, the
    ''' result stays empty.
    ''' </summary>
    Public Function GetDatePrinted(ByVal DatePrinted As String, ByVal OrderID As Integer) As String
        Dim strDateNotPrinted As String

        strDateNotPrinted = DatePrinted

        If strDateNotPrinted = "" Then
            'Get invoice closed date

            Dim strClosed As String = GetDateInvoiceClosed(OrderID)
            If strClosed <> "" Then
                ' CDate parses and CStr formats using the current culture. A short-date string
                ' comes back in the same short-date form because the value has no time part.
                Dim dtClosed As Date = CDate(strClosed)
                strDateNotPrinted = CStr(dtClosed)
                Dim strSql As String
                ' The update stores strClosed, the short-date text, as a quoted string literal on
                ' the row matching OrderID.
                strSql = "Update InvoicesMain " & _
                    "SET " & _
                     "DatePrinted='" & strClosed & "' " & _
                    "where OrderID=" & OrderID

                Dim RunSql As RunSql = New renveNix.RunSql(ConnectionString)
                RunSql.RunQuery(strSql, "EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name)
            End If

        End If

        Return strDateNotPrinted
    End Function
    ''' <summary>
    ''' Returns the order's ClosedDateTime as short-date text. If the OrdersMain row exists but
    ''' ClosedDateTime is DBNull, the result is empty. If no OrdersMain row exists, today's date is
    ''' returned. A failed read also returns empty text.
    ''' </summary>
    Public Function GetDateInvoiceClosed(ByVal OrderID As Integer) As String
        Dim strDate As String = String.Empty

        Dim strSql As String = "select ID, ClosedDateTime from OrdersMain where ID=" & OrderID
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    If Not IsDBNull(dr("ClosedDateTime")) Then strDate = CDate(dr("ClosedDateTime")).ToShortDateString
                Next
            Else
                strDate = Now.ToShortDateString
            End If


        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try

        Return strDate
    End Function
    ''' <summary>
    ''' Declared without a return type, so it returns an Object holding a Boolean, which the caller
    ''' compares with = True. The result is True only when a row has PrintNotes set to True. DBNull,
    ''' False, no row or a failed read all give False.
    ''' </summary>
    Public Function PrintNotes(ByVal OrderID As Integer)
        Dim booVal As Object = False
        Dim strSql As String = String.Empty
        strSql = "select ID, PrintNotes from OrdersMain where ID=" & OrderID
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' The DBNull check has to come first, because comparing DBNull with True throws an
                ' InvalidCastException.
                If Not IsDBNull(dr("PrintNotes")) Then
                    If dr("PrintNotes") = True Then
                        booVal = True
                    End If
                End If

            Next

        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try
        Return booVal
    End Function


    ''' <summary>
    ''' Fills the customer fields from CustomersMain, and unlike UpdateRptInvoiceAll it does not
    ''' apply RemoveComma to the city line. UpdateRptInvoiceAll clears these fields at its start and
    ''' refills them from the order row, so values set here do not reach the rows it writes.
    ''' </summary>
    Public Sub GetCustomerInfo(ByVal CustomerID As Integer)
        Dim strSql As String = String.Empty
        strSql = "select * from CustomersMain where ID=" & CustomerID
        Try
            Dim GetData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows
                strCustomerName = ReportProcs.FormatForOrderReport("" & dr("FullName"))
                strCustomerEmail = ReportProcs.FormatForOrderReport("" & dr("Email"))
                strCustomerStreet = ReportProcs.FormatForOrderReport("" & dr("Street"))
                strCustomerCityStatePostalCode = ReportProcs.FormatForOrderReport("" & dr("City") & ", " & dr("State") & " " & dr("PostalCode"))

            Next

        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try

    End Sub
    ''' <summary>
    ''' For example, Joe's Garage becomes Joe''s Garage. A Nothing value becomes empty text, so the
    ''' caller still writes '' rather than failing on a null reference.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        'Double the single quotes so the value stays inside its SQL string literal
        If Value Is Nothing Then
            Return ""
        End If
        Return Value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Builds one INSERT into rptInvoiceAllMain from its arguments. Text values pass through
    ''' SqlText inside single quotes, and the order number goes in as a bare integer. The totals are
    ''' converted from Double to text with the default conversion, placed inside quotes, and left
    ''' for the database to convert.
    ''' </summary>
    Private Sub WriteReportInfoMain(ByVal DatePrinted As String, ByVal OrderNumber As Integer, ByVal BusinessName As String, ByVal BusinessStreet As String, ByVal BusinessCityStatePostalCode As String, ByVal BusinessPhoneFax As String, ByVal BusinessEmailAddress As String, ByVal BusinessWebsite As String, ByVal CustomerName As String, ByVal CustomerStreet As String, ByVal CustomerCityStatePostalCode As String, ByVal CustomerEmail As String, ByVal CustomerPhone As String, ByVal EmployeeName As String, ByVal EquipmentName As String, ByVal EIN As String, ByVal TagNumber As String, ByVal RunTimeCurrent As String, ByVal Tax1Name As String, ByVal Tax2Name As String, ByVal TTLLabor As Double, ByVal TTLParts As Double, ByVal TTLSublets As Double, ByVal TTLFuelOil As Double, ByVal TTLMiscItems As Double, ByVal TTLOther As Double, ByVal TTLShopMats As Double, ByVal TTLFees As Double, ByVal TTLTax1 As Double, ByVal TTLTax2 As Double, ByVal TTLTTL As Double, ByVal Symptoms As String, ByVal PaidText As String, ByVal Footer As String, ByVal TTLTotal As Double, ByVal Notes As String, ByVal OrderType As String, ByVal EstInvHeader1 As String, ByVal LogoLocation1 As String, ByVal LogoLocation2 As String)
        ' The Tech: label is added only when a name exists, so an order without an employee writes
        ' empty text.
        If EmployeeName <> "" Then
            EmployeeName = "Tech: " & EmployeeName
        End If
        ' When the header setting equals the literal text Estimate/Invoice Header 1, an empty
        ' header is written instead.
        If EstInvHeader1 = "Estimate/Invoice Header 1" Then
            EstInvHeader1 = ""
        End If

        Dim RunSql As RunSql
        Dim strSql As String

        ' The column list and the values list must keep the same order and count, so adding a
        ' column means adding it in both places.
        strSql = "Insert into rptInvoiceAllMain("
        strSql = strSql & "DatePrinted, "
        strSql = strSql & "OrderNumber, "
        strSql = strSql & "BusinessName, "
        strSql = strSql & "BusinessStreet, "
        strSql = strSql & "BusinessCityStatePostalCode, "
        strSql = strSql & "BusinessPhoneFax, "
        strSql = strSql & "BusinessEmailAddress, "
        strSql = strSql & "BusinessWebsite, "
        strSql = strSql & "CustomerName, "
        strSql = strSql & "CustomerStreet, "
        strSql = strSql & "CustomerCityStatePostalCode, "
        strSql = strSql & "CustomerEmail, "
        strSql = strSql & "CustomerPhone, "
        strSql = strSql & "EmployeeName, "
        strSql = strSql & "EquipmentName, "
        strSql = strSql & "EIN, "
        strSql = strSql & "TagNumber, "
        strSql = strSql & "RunTimeCurrent, "
        strSql = strSql & "Tax1Name, "
        strSql = strSql & "Tax2Name, "
        strSql = strSql & "TTLLabor, "
        strSql = strSql & "TTLParts, "
        strSql = strSql & "TTLSublets, "
        strSql = strSql & "TTLFuelOil, "
        strSql = strSql & "TTLMiscItems, "
        strSql = strSql & "TTLOther, "
        strSql = strSql & "TTLShopMats, "
        strSql = strSql & "TTLFees, "
        strSql = strSql & "TTLTax1, "
        strSql = strSql & "TTLTax2, "
        strSql = strSql & "TTLTTL, "
        strSql = strSql & "PaidText, "
        strSql = strSql & "Footer, "
        strSql = strSql & "Notes, "
        strSql = strSql & "OrderType, "
        strSql = strSql & "EstInvHeader1, "
        strSql = strSql & "Logo1Location, "
        strSql = strSql & "Logo2Location "
        strSql = strSql & ") Values ( "
        strSql = strSql & "'" & SqlText(DatePrinted) & "',"
        strSql = strSql & "" & OrderNumber & ","
        strSql = strSql & "'" & SqlText(BusinessName) & "',"
        strSql = strSql & "'" & SqlText(BusinessStreet) & "',"
        strSql = strSql & "'" & SqlText(BusinessCityStatePostalCode) & "',"
        strSql = strSql & "'" & SqlText(BusinessPhoneFax) & "',"
        strSql = strSql & "'" & SqlText(BusinessEmailAddress) & "',"
        strSql = strSql & "'" & SqlText(BusinessWebsite) & "',"
        strSql = strSql & "'" & SqlText(CustomerName) & "',"
        strSql = strSql & "'" & SqlText(CustomerStreet) & "',"
        strSql = strSql & "'" & SqlText(CustomerCityStatePostalCode) & "',"
        strSql = strSql & "'" & SqlText(CustomerEmail) & "',"
        strSql = strSql & "'" & SqlText(CustomerPhone) & "',"
        strSql = strSql & "'" & SqlText(EmployeeName) & "',"
        strSql = strSql & "'" & SqlText(EquipmentName) & "',"
        strSql = strSql & "'" & SqlText(EIN) & "',"
        strSql = strSql & "'" & SqlText(TagNumber) & "',"
        strSql = strSql & "'" & SqlText(RunTimeCurrent) & "',"
        strSql = strSql & "'" & SqlText(Tax1Name) & "',"
        strSql = strSql & "'" & SqlText(Tax2Name) & "',"
        strSql = strSql & "'" & TTLLabor & "',"
        strSql = strSql & "'" & TTLParts & "',"
        strSql = strSql & "'" & TTLSublets & "',"
        strSql = strSql & "'" & TTLFuelOil & "',"
        strSql = strSql & "'" & TTLMiscItems & "',"
        strSql = strSql & "'" & TTLOther & "',"
        strSql = strSql & "'" & TTLShopMats & "',"
        strSql = strSql & "'" & TTLFees & "',"
        strSql = strSql & "'" & TTLTax1 & "',"
        strSql = strSql & "'" & TTLTax2 & "',"
        strSql = strSql & "'" & TTLTTL & "',"
        strSql = strSql & "'" & SqlText(PaidText) & "',"
        strSql = strSql & "'" & SqlText(Footer) & "',"
        strSql = strSql & "'" & SqlText(Notes) & "',"
        strSql = strSql & "'" & SqlText(OrderType) & "',"
        strSql = strSql & "'" & SqlText(EstInvHeader1) & "',"
        strSql = strSql & "'" & SqlText(LogoLocation1) & "',"
        strSql = strSql & "'" & SqlText(LogoLocation2) & "')"

        RunSql = New renveNix.RunSql(ConnectionString)
        RunSql.RunQuery(strSql, "EstimatesInvoicesProcs:" & Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' Inserts one part row. The ItemName column stores the code, a hyphen and the name, cut to 300
    ''' characters. For example, code P1 with a 400-character name is stored as P1- followed by the
    ''' first 297 characters of the name.
    ''' </summary>
    Private Sub WriteReportInfoParts(ByVal ItemCode As String, ByVal ItemName As String, ByVal SinglePrice As Double, ByVal ExtendedPrice As Double, ByVal Qty As Integer)
        Dim RunSql As RunSql
        Dim strSql As String
        Dim strValue As String
        strValue = ItemCode & "-" & ItemName
        If strValue.Length > 300 Then
            strValue = strValue.Substring(0, 300)
        End If

        strSql = "Insert into rptInvoiceAllParts("
        strSql = strSql & "ItemCode, "
        strSql = strSql & "ItemName, "
        strSql = strSql & "SinglePrice, "
        strSql = strSql & "ExtendedPrice, "
        strSql = strSql & "Qty "
        strSql = strSql & ") Values ( "
        strSql = strSql & "'" & SqlText(ItemCode) & "',"
        strSql = strSql & "'" & SqlText(strValue) & "',"
        ' InvariantCulture keeps a period as the decimal separator, so 12.5 is written as 12.5
        ' even where the culture writes 12,5, which would otherwise be read as two separate values
        ' in the list.
        strSql = strSql & "" & SinglePrice.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSql = strSql & "" & ExtendedPrice.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        ' Qty is an Integer, so it has no decimal separator and needs no culture handling.
        strSql = strSql & "" & Qty & ""
        strSql = strSql & ")"
        RunSql = New renveNix.RunSql(ConnectionString)
        RunSql.RunQuery(strSql, "EstimatesInvoicesProcs:" & Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' Inserts one labor row using the same 300-character code-hyphen-name rule as parts, with
    ''' LaborHours written in invariant format like the prices.
    ''' </summary>
    Private Sub WriteReportInfoLabor(ByVal ItemCode As String, ByVal ItemName As String, ByVal SinglePrice As Double, ByVal ExtendedPrice As Double, ByVal LaborHours As Double)
        Dim RunSql As RunSql
        Dim strSql As String
        Dim strValue As String
        strValue = ItemCode & "-" & ItemName
        If strValue.Length > 300 Then
            strValue = strValue.Substring(0, 300)
        End If

        strSql = "Insert into rptInvoiceAllLabor("
        strSql = strSql & "ItemCode, "
        strSql = strSql & "ItemName, "
        strSql = strSql & "SinglePrice, "
        strSql = strSql & "ExtendedPrice, "
        strSql = strSql & "LaborHours "
        strSql = strSql & ") Values ( "
        strSql = strSql & "'" & SqlText(ItemCode) & "',"
        strSql = strSql & "'" & SqlText(strValue) & "',"
        strSql = strSql & "" & SinglePrice.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSql = strSql & "" & ExtendedPrice.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSql = strSql & "" & LaborHours.ToString(Globalization.CultureInfo.InvariantCulture) & ""
        strSql = strSql & ")"
        RunSql = New renveNix.RunSql(ConnectionString)
        RunSql.RunQuery(strSql, "EstimatesInvoicesProcs:" & Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' Inserts one row into rptInvoiceAllOther for any of the five other item kinds, tagged with
    ''' ItemType as a bare integer. The California placeholder passes 0 here.
    ''' </summary>
    Private Sub WriteReportInfoOther(ByVal ItemType As Integer, ByVal ItemCode As String, ByVal ItemName As String, ByVal SinglePrice As Double, ByVal ExtendedPrice As Double, ByVal Qty As Integer)
        Dim RunSql As RunSql
        Dim strSql As String
        'Truncate the ItemName
        Dim strValue As String
        strValue = ItemCode & "-" & ItemName
        If strValue.Length > 300 Then
            strValue = strValue.Substring(0, 300)
        End If


        strSql = "Insert into rptInvoiceAllOther("
        strSql = strSql & "ItemCode, "
        strSql = strSql & "ItemName, "
        strSql = strSql & "ItemType, "
        strSql = strSql & "SinglePrice, "
        strSql = strSql & "ExtendedPrice, "
        strSql = strSql & "Qty "
        strSql = strSql & ") Values ( "
        strSql = strSql & "'" & SqlText(ItemCode) & "',"
        strSql = strSql & "'" & SqlText(strValue) & "',"
        strSql = strSql & "" & ItemType & ","
        strSql = strSql & "" & SinglePrice.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSql = strSql & "" & ExtendedPrice.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSql = strSql & "" & Qty & ""
        strSql = strSql & ")"
        RunSql = New renveNix.RunSql(ConnectionString)
        RunSql.RunQuery(strSql, "EstimatesInvoicesProcs:" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Inserts one symptom as escaped text with no truncation, since the column is longtext.
    ''' </summary>
    Private Sub WriteReportInfoSymptoms(ByVal Symptom As String)
        Dim RunSql As RunSql
        Dim strSql As String

        strSql = "Insert into rptInvoiceAllSymptoms("
        strSql = strSql & "Symptom "
        strSql = strSql & ") Values ( "
        strSql = strSql & "'" & SqlText(Symptom) & "'"
        strSql = strSql & ")"
        RunSql = New renveNix.RunSql(ConnectionString)
        RunSql.RunQuery(strSql, "EstimatesInvoicesProcs:" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Saves a 230x180 white bitmap to a fixed path and then sets the flag that makes
    ''' UpdateRptInvoiceAll use it as Logo1. The flag is set only after Save succeeds, so a missing
    ''' c:\SYSAFENApps folder leaves it False.
    ''' </summary>
    Public Sub CreateBlankImage1()
        'Create a blank image
        ' Create a new Bitmap object
        Dim bmpOut As New Bitmap(230, 180)

        ' Let's create a Graphics object from it
        Dim g As Graphics = Graphics.FromImage(bmpOut)

        ' Set up a couple of Brush objects
        Dim fillBrush As New SolidBrush(Color.Red)
        Dim drawBrush As New SolidBrush(Color.Blue)
        Dim drawBrush2 As New SolidBrush(Color.Green)
        Dim clrBrush As New SolidBrush(Color.White)

        ' Grab a Pen object
        Dim outlinePen As New Pen(Color.Black, 2)

        ' Let's fill the whole image with white
        Try
            ' A new Bitmap starts fully transparent, so this fill is what makes the saved image
            ' opaque white across all 230 by 180 pixels.
            g.FillRectangle(clrBrush, 0, 0, 230, 180)

            ' Save replaces any file already at that path.
            bmpOut.Save("c:\SYSAFENApps\tmpLogo1.bmp")
        Finally
            ' The Finally block disposes the pen, brushes, graphics and bitmap whether or not Save
            ' throws, releasing their GDI+ handles before any exception reaches the caller.
            outlinePen.Dispose()
            clrBrush.Dispose()
            drawBrush2.Dispose()
            drawBrush.Dispose()
            fillBrush.Dispose()
            g.Dispose()
            bmpOut.Dispose()
        End Try
        booCreatedBlankImage1 = True
    End Sub
    ''' <summary>
    ''' Does for Logo2 what CreateBlankImage1 does for Logo1, using its own fixed file and
    ''' booCreatedBlankImage2. If Save throws, the drawing objects are still disposed and the flag
    ''' stays unchanged.
    ''' </summary>
    Public Sub CreateBlankImage2()
        'Create a blank image
        ' Create a new Bitmap object
        Dim bmpOut As New Bitmap(230, 180)

        ' Let's create a Graphics object from it
        Dim g As Graphics = Graphics.FromImage(bmpOut)

        ' Set up a couple of Brush objects
        Dim fillBrush As New SolidBrush(Color.Red)
        Dim drawBrush As New SolidBrush(Color.Blue)
        Dim drawBrush2 As New SolidBrush(Color.Green)
        Dim clrBrush As New SolidBrush(Color.White)

        ' Grab a Pen object
        Dim outlinePen As New Pen(Color.Black, 2)

        ' Let's fill the whole image with white
        Try
            ' Fills the whole transparent bitmap with white, as in CreateBlankImage1.
            g.FillRectangle(clrBrush, 0, 0, 230, 180)

            ' Replaces any earlier Logo2 bitmap at this path.
            bmpOut.Save("c:\SYSAFENApps\tmpLogo2.bmp")
        Finally
            outlinePen.Dispose()
            clrBrush.Dispose()
            drawBrush2.Dispose()
            drawBrush.Dispose()
            fillBrush.Dispose()
            g.Dispose()
            bmpOut.Dispose()
        End Try
        ' This line is reached only after Save returns without an exception. From then on,
        ' UpdateRptInvoiceAll uses this file for Logo2 instead of PublicVars.strPublicLogo2.
        booCreatedBlankImage2 = True
    End Sub

End Class
