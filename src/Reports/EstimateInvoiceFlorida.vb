Imports Microsoft.Reporting.WinForms
Imports System.Data.OleDb

''' <summary>
''' A form that shows an estimate or invoice in a ReportViewer. Before rendering, it rebuilds a set
''' of staging tables named rptInvoiceAll* and fills them with data for one order. The report and
''' its subreports then read only those staging tables. This class also has its own routines that
''' gather data from the settings, order, symptom and item tables and insert it into the staging
''' tables with concatenated SQL.
''' </summary>
Public Class EstimateInvoiceFlorida
    ''' <summary>
    ''' Shared helper instance. It supplies ValidateImage and FormatForOrderReport, and every
    ''' customer and vehicle string passes through FormatForOrderReport before it is stored.
    ''' </summary>
    Private ReportProcs As New ReportProcs
    ''' <summary>
    ''' Class-level SQL text. Locals of the same name declared inside Try blocks hide it there.
    ''' UpdateRptInvoiceAll assigns the SettingsMain select to this field, and it is the value that
    ''' the Write routines and GetDatePrinted hand to RunQuery.
    ''' </summary>
    Private strSQL As String
    ''' <summary>
    ''' Order key copied from PublicVars in Load. Every order, symptom and item query concatenates
    ''' it directly into the WHERE clause.
    ''' </summary>
    Private intOrderID As Integer

    'Public info
    Private strComBusinessName As String
    Private strComStreet As String
    Private strComCityStateZip As String
    Private strComPhone As String
    Private strComFax As String
    Private strComEmail As String

    Private strReportType As String
    ''' <summary>
    ''' Holds the "Notes:" label, followed by the order's notes when they are allowed to print. It
    ''' is set by UpdateRptInvoiceAll or PopulateForOpenInvoicePrint.
    ''' </summary>
    Private strNotes As String
    ''' <summary>
    ''' Footer text read from the order row itself. It is kept apart from strFooter, which comes
    ''' from the invoice or estimate footer setting and is the one sent to the report.
    ''' </summary>
    Private strFooterText As String

    Private strTaxName1 As String
    Private strTaxName2 As String
    Private strPaid As String

    Private ds As DataSet
    Private ds2 As DataSet
    Private ds3 As DataSet
    Private ds4 As DataSet
    Private ds5 As DataSet
    Private ds6 As DataSet
    Private cn As OleDbConnection
    Private cmd As OleDbCommand
    Private cmd2 As OleDbCommand
    Private dr As OleDbDataReader
    Private cb As OleDbCommandBuilder

    ''' <summary>
    ''' Business header values, filled from the first SettingsMain row. strBusinessWebsite is reset
    ''' to empty and is not read from that query, so the report always receives an empty website.
    ''' </summary>
    Private strBusinessName As String
    Private strBusinessStreet As String
    Private strBusinessCityStatePostalCode As String
    Private strBusinessPhoneFax As String
    Private strBusinessEmailAddress As String
    Private strBusinessWebsite As String

    ''' <summary>
    ''' Customer and vehicle values, taken from the order row or, for open-invoice printing, from
    ''' CustomersMain and CustomersVehicles.
    ''' </summary>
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

    ''' <summary>
    ''' Reset to empty before the symptom loop. Each symptom becomes its own row in
    ''' rptInvoiceAllSymptoms instead of being appended here.
    ''' </summary>
    Private strSymptoms As String

    ''' <summary>
    ''' Money totals parsed from the order row with Val, so a null or non-numeric column becomes 0.
    ''' dblTTLOther is derived from several of them, not read.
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

    ''' <summary>
    ''' strPaidText and strFooter are cleared at the start of UpdateRptInvoiceAll so a failed query
    ''' leaves them blank rather than stale.
    ''' </summary>
    Private strPaidText As String
    Private strFooter As String

    ''' <summary>
    ''' UpdateRptInvoiceAll declares locals with these same names, so the logo paths it writes never
    ''' reach these fields.
    ''' </summary>
    Private strLogo1Location As String
    Private strLogo2Location As String
    Private strPaymentType As String

    Private dtPrintDate As DateTime
    Private intOrderNumber As Integer

    ''' <summary>
    ''' Warranty terms from SettingsMain, parsed with Val. The Double result is converted to
    ''' Integer, so 12.5 becomes 12 (round half to even).
    ''' </summary>
    Private intWarrantyRunTime As Integer
    Private intWarrantyMonths As Integer

    'Report variables
    Private booCreatedBlankImage1 As Boolean
    Private booCreatedBlankImage2 As Boolean

    ''' <summary>
    ''' Connection string given to the constructor. Every OleDb connection, adapter and helper in
    ''' this class is built from it.
    ''' </summary>
    Private ConnectionString As String

    ''' <summary>
    ''' Stores the connection string for this instance. It writes the app initials into the global
    ''' PublicVars.AppInitials, which Load later passes to EstimatesInvoicesProcs.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, _
                    ByVal classAppInitials As String)


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ConnectionString = classConnectionString
        PublicVars.AppInitials = classAppInitials

    End Sub
    ''' <summary>
    ''' Load prepares the data before showing anything. It drops and recreates the staging tables,
    ''' refills them for the current order, fills the main table adapter, registers the subreport
    ''' data handlers and only then refreshes the viewer. Changing this order would let the report
    ''' read empty or missing tables.
    ''' </summary>
    Private Sub frmRptEstimateInvoiceFlorida_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clears anything the viewer shows before the new data is loaded.
        ReportViewer1.Clear()

        ' Starts with no placeholder logos so that a previous run's flags cannot redirect the logo
        ' paths.
        booCreatedBlankImage1 = False
        booCreatedBlankImage2 = False

        'Set allow cancel to true
        Me.CancelButton = btnClose

        'Get order ID from Public Vars
        intOrderID = PublicVars.intPublicOrderID

        'Delete any existing records in Reports tables --------------------------------------------------
        Dim dbTables As New renveNix.DBGetSetCommon(ConnectionString)
        dbTables.PublicDropTable("rptInvoiceAllMain")
        dbTables.PublicDropTable("rptInvoiceAllSymptoms")
        dbTables.PublicDropTable("rptInvoiceAllParts")
        dbTables.PublicDropTable("rptInvoiceAllLabor")
        dbTables.PublicDropTable("rptInvoiceAllOther")
        dbTables.PublicDropTable("rptInvoiceAllJobPacks")

        'Create report tables
        Dim RptTables As New EstimatesInvoicesProcs(ConnectionString, PublicVars.AppInitials)
        RptTables.CreateTables()

        PauseTime(0L)

        'If logos don't exist then create temp files
        If Not ReportProcs.ValidateImage(PublicVars.strPublicLogo1) Then RptTables.CreateBlankImage1()
        If Not ReportProcs.ValidateImage(PublicVars.strPublicLogo2) Then RptTables.CreateBlankImage2()

        'Update the Temp table with latest information-------------------------------------------------------------
        RptTables.UpdateRptInvoiceAll()

        PauseTime(0L)

        ' Lets the local report load images from external locations, such as the logo file paths
        ' written into the main staging row.
        ReportViewer1.LocalReport.EnableExternalImages = True

        'Run the mainsql select statement and fill table-------------------------------------------------
        Me.rptInvoiceAllMainTableAdapter.Connection.ConnectionString = ConnectionString
        ' Loads rptInvoiceAllMain into the typed dataset bound to the main report.
        Me.rptInvoiceAllMainTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptInvoiceAllMain)

        'Set up data sources for subreports
        AddHandler Me.ReportViewer1.LocalReport.SubreportProcessing, AddressOf SetSub1DataSource
        AddHandler Me.ReportViewer1.LocalReport.SubreportProcessing, AddressOf SetSub2DataSource
        AddHandler Me.ReportViewer1.LocalReport.SubreportProcessing, AddressOf SetSub4DataSource

        'Run the report--------------------------------------------------------------------------
        Me.ReportViewer1.RefreshReport()

    End Sub
    ''' <summary>
    ''' Writes a 230 by 180 all-white bitmap to a fixed temp path to stand in for logo 1. There is
    ''' no Try here, so a failed Save (for example, a missing folder) reaches the caller and the
    ''' flag stays False.
    ''' </summary>
    Private Sub CreateBlankImage1()

        'Creates a blank image for LogoLocation1
        Dim TempImage1 As New Bitmap(230, 180)
        Dim ImageGraphic1 As Graphics = Graphics.FromImage(TempImage1)

        'Set up draw tools
        Dim x As New SolidBrush(Color.Red)
        Dim y As New SolidBrush(Color.Blue)
        Dim z As New SolidBrush(Color.Green)
        Dim t As New SolidBrush(Color.White)
        Dim p As New Pen(Color.Black, 2)

        'Fill blank
        ImageGraphic1.FillRectangle(t, 0, 0, 230, 180)
        TempImage1.Save("c:\SYSAFENApps\tmpLogo1.bmp")
        ' The Graphics object is disposed before the Bitmap it draws on. The brushes and pen are
        ' released in the same statement.
        ImageGraphic1.Dispose() : TempImage1.Dispose() : x.Dispose() : y.Dispose() : z.Dispose() : t.Dispose() : p.Dispose()
        ' Set only after the Save succeeds. UpdateRptInvoiceAll then uses the temp path for logo
        ' 1.
        booCreatedBlankImage1 = True

    End Sub
    ''' <summary>
    ''' Same as CreateBlankImage1, but for logo 2, with its own file and flag.
    ''' </summary>
    Private Sub CreateBlankImage2()
        'Creates a blank image for LogoLocation2
        Dim TempImage2 As New Bitmap(230, 180)
        Dim ImageGraphic2 As Graphics = Graphics.FromImage(TempImage2)

        'Set up draw tools
        Dim x As New SolidBrush(Color.Red)
        Dim y As New SolidBrush(Color.Blue)
        Dim z As New SolidBrush(Color.Green)
        Dim t As New SolidBrush(Color.White)
        Dim p As New Pen(Color.Black, 2)


        'Fill blank
        ImageGraphic2.FillRectangle(t, 0, 0, 230, 180)
        TempImage2.Save("c:\SYSAFENApps\tmpLogo2.bmp")
        ImageGraphic2.Dispose() : TempImage2.Dispose() : x.Dispose() : y.Dispose() : z.Dispose() : t.Dispose() : p.Dispose()
        booCreatedBlankImage2 = True


    End Sub
    ''' <summary>
    ''' Gathers everything for one order and writes it into the staging tables. It reads the footer
    ''' and business details from settings, the warranty terms, the order header row, the symptoms
    ''' and the payment type. It then inserts one main row and one row per item into the parts,
    ''' labor and other tables. Each query has its own Try block and logs failures, so one failed
    ''' section leaves its values blank or partial and the remaining sections still run.
    ''' </summary>
    Private Sub UpdateRptInvoiceAll()

        'Writes new record to the rptInvoiceAll Tables

        Dim strDatePrinted As String = String.Empty

        'Set up dbgetset to get ending estimate/invoice number
        Dim EndingNumbers As New renveNix.DBGetSetSettings(ConnectionString)
        Dim intInvoiceEstimateNumber As Integer
        ' Only the exact string "Invoice" selects invoice numbering. Every other order type,
        ' including "Estimate", uses the estimate counter.
        If PublicVars.strPublicOrderType = "Invoice" Then
            intInvoiceEstimateNumber = EndingNumbers.CurrentInvoiceNumber
        Else
            intInvoiceEstimateNumber = EndingNumbers.CurrentEstimateNumber
        End If

        'Public info
        strBusinessName = ""
        strBusinessStreet = ""
        strBusinessCityStatePostalCode = ""
        strBusinessPhoneFax = ""
        strBusinessEmailAddress = ""
        strBusinessWebsite = ""

        strCustomerName = ""
        strCustomerStreet = ""
        strCustomerCityStatePostalCode = ""
        strCustomerEmail = ""
        strCustomerPhone = ""
        strEquipmentName = ""
        strEmployeeName = ""
        strEIN = ""
        strTagNumber = ""
        strRunTimeCurrent = ""

        strPaidText = ""
        strFooter = ""

        Dim strLogo1Location As String = ""
        Dim strLogo2Location As String = ""

        'Get Footer
        If PublicVars.strPublicOrderType = "Invoice" Then
            If IsDBNull(EndingNumbers.InvoiceFooter) Then
                strFooter = ""
            Else
                strFooter = EndingNumbers.InvoiceFooter
            End If
        Else
            If IsDBNull(EndingNumbers.EstimateFooter) Then
                strFooter = ""
            Else
                strFooter = EndingNumbers.EstimateFooter
            End If
        End If

        'Get public business information
        Try
            ' Only the first SettingsMain row is read (single If dr.Read). Any other rows are
            ' ignored.
            Dim strSQL As String = "select BusinessName, Street, City, State, PostalCode, Phone, EmailAddress, Logo1, Logo2 from SettingsMain"

            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)

            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            If dr.Read Then
                ' Prefixing "" turns a DBNull column into an empty string, because VB's & treats
                ' DBNull as empty. This means no null check is needed per column.
                strBusinessName = "" & dr("BusinessName")
                strBusinessStreet = "" & dr("Street")
                ' Builds one address line. For example, City "Tampa", State "FL" and PostalCode
                ' "33601" give "Tampa, FL 33601". With State null, the result has two spaces after
                ' the comma.
                strBusinessCityStatePostalCode = "" & dr("City") & ", " & dr("State") & " " & dr("PostalCode")
                strBusinessPhoneFax = "" & dr("Phone")
                strBusinessEmailAddress = "" & dr("EmailAddress")

                ' These settings paths are read but overwritten unconditionally by the flag-based
                ' logo choice further down.
                strLogo1Location = "" & dr("Logo1")
                strLogo2Location = "" & dr("Logo2")
            End If
            dr.Close()
            cn.Close()

        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

        'Set Warranty information
        Dim WarrantyInfo As String = String.Empty
        Dim rst As DataSet
        ' No Dim here, so this assigns the class-level strSQL field rather than a local.
        strSQL = "SELECT * from SettingsMain"
        Try
            Dim clsData As New renveNix.GetData(ConnectionString)
            rst = New DataSet
            rst = clsData.ReadData(strSQL)

            ' Each row rebuilds WarrantyInfo, so with several SettingsMain rows the last row wins.
            ' With no rows, WarrantyInfo stays empty.
            For Each row As DataRow In rst.Tables(0).Rows
                intWarrantyRunTime = Val("" & row.Item("WarrantyRunTime"))
                intWarrantyMonths = Val("" & row.Item("WarrantyMonths"))
                ' With 12 months and 12000 run time, the text reads "Warranty of 12months/
                ' 12000miles on all parts and labor unless otherwise specified." The numbers are
                ' joined to the words exactly as built here.
                WarrantyInfo = "Warranty of " & intWarrantyMonths & "months/ " & intWarrantyRunTime & "miles on all parts and labor unless otherwise specified."
            Next row

        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

        'Create Logos
        If booCreatedBlankImage1 Then
            strLogo1Location = "c:\SYSAFENApps\tmpLogo1.bmp"
        Else
            strLogo1Location = PublicVars.strPublicLogo1
        End If

        If booCreatedBlankImage2 Then
            strLogo2Location = "c:\SYSAFENApps\tmpLogo2.bmp"
        Else
            strLogo2Location = PublicVars.strPublicLogo2
        End If

        Try
            'Setup Public Information
            Dim strSQL As String
            ' Picks the source table by order type. Estimates read EstimatesMain. Any other type
            ' reads OpenInvoicesMain when booPublicOpenInvoice is set, and InvoicesMain otherwise.
            If PublicVars.strPublicOrderType = "Estimate" Then
                strSQL = "select * from EstimatesMain where OrderID=" & intOrderID
            Else
                If PublicVars.booPublicOpenInvoice Then
                    strSQL = "select * from OpenInvoicesMain where OrderID=" & intOrderID
                Else
                    strSQL = "select * from InvoicesMain where OrderID=" & intOrderID
                End If
            End If

            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)

            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            If dr.Read Then
                ' A blank DatePrinted is replaced through GetDatePrinted with the order's closed
                ' date, or today's date if no closing record is found.
                strDatePrinted = GetDatePrinted("" & dr("DatePrinted"), intOrderID)
                ' PrintDate is assigned without a null check. A null value cannot convert to
                ' DateTime, so control jumps to the Catch and the remaining header and total
                ' fields keep their reset values.
                dtPrintDate = dr("PrintDate")
                ' The order number is converted from text to Integer, so an empty or non-numeric
                ' value also ends this block in the Catch.
                intOrderNumber = "" & dr("OrderNumber")
                strTaxName1 = ReportProcs.FormatForOrderReport("" & dr("Tax1Name"))
                strTaxName2 = ReportProcs.FormatForOrderReport("" & dr("Tax2Name"))
                strFooterText = "" & dr("Footer")

                strCustomerName = ReportProcs.FormatForOrderReport("" & dr("CustomerName"))
                strCustomerStreet = ReportProcs.FormatForOrderReport("" & dr("CustomerStreet"))
                strCustomerCityStatePostalCode = ReportProcs.FormatForOrderReport("" & dr("CustomerCityStatePostalCode"))
                strCustomerEmail = ReportProcs.FormatForOrderReport("" & dr("CustomerEmail"))
                strCustomerPhone = ReportProcs.FormatForOrderReport("" & dr("CustomerPhone"))
                strEmployeeName = "" & dr("EmployeeName")
                strEquipmentName = ReportProcs.FormatForOrderReport("" & dr("EquipmentName"))
                ' The label is joined to the value before formatting, so an empty EIN still prints
                ' as "EIN:". TagNumber and Odometer behave the same way.
                strEIN = ReportProcs.FormatForOrderReport("EIN:" & dr("EIN"))
                strTagNumber = ReportProcs.FormatForOrderReport("TagNumber:" & dr("TagNumber"))
                strRunTimeCurrent = ReportProcs.FormatForOrderReport("Odometer: " & dr("RunTimeCurrent"))

                dblTTLLabor = Val("" & dr("TTLLabor"))
                dblTTLParts = Val("" & dr("TTLParts"))
                dblTTLSublets = Val("" & dr("TTLSublets"))
                dblTTLFuelOil = Val("" & dr("TTLFuelOil"))
                dblTTLMiscItems = Val("" & dr("TTLMisc"))
                dblTTLJobPacks = Val("" & dr("TTLJobPacks"))
                dblTTLShopMats = Val("" & dr("TTLShopMats"))
                dblTTLFees = Val("" & dr("TTLFees"))
                ' In the "Normal" report type, shop materials are folded into the Other total. For
                ' example, sublets 50, fuel and oil 10, misc 5, job packs 0 and shop mats 8 give
                ' 73 under Normal and 65 otherwise.
                If PublicVars.strPublicReportType = "Normal" Then
                    dblTTLOther = dblTTLSublets + dblTTLFuelOil + dblTTLMiscItems + dblTTLJobPacks + dblTTLShopMats
                Else
                    dblTTLOther = dblTTLSublets + dblTTLFuelOil + dblTTLMiscItems + dblTTLJobPacks
                End If
                dblTTLTax1 = Val("" & dr("TTLTax1"))
                dblTTLTax2 = Val("" & dr("TTLTax2"))
                dblTTLTotal = Val("" & dr("TTLTotal"))

                ' PaidText goes through Val, so the stored text becomes a number string. For
                ' example, "1" stays "1", while a word such as "Paid" becomes "0".
                strPaidText = "" & Val("" & dr("PaidText"))
                ' PrintNotes reads the flag from OrdersMain on a separate connection. When the
                ' flag is False or missing, only the "Notes:" label is stored.
                If PrintNotes(intOrderID) = True Then
                    strNotes = "Notes: " & dr("Notes")
                Else
                    strNotes = "Notes:"
                End If
            End If
            dr.Close()
            cn.Close()
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

        'Add Symptoms--------------------------------------------------------------------------------------
        strSymptoms = ""

        Try
            Dim strSQL As String = "select * from OrdersSymptoms where OrderID=" & intOrderID

            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)

            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            ' Each non-null symptom is inserted as a separate row. Null symptoms are skipped, so
            ' an order with no symptoms leaves the symptom table empty.
            Do While dr.Read
                If Not IsDBNull(dr("Symptom")) Then
                    WriteReportInfoSymptoms("" & dr("Symptom"))
                End If

            Loop
            dr.Close()
            cn.Close()
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

        'Get Payment Type
        If PublicVars.strPublicReportType = "Invoice" Then
            Dim ReportProcs As New ReportProcs
            strPaymentType = ReportProcs.GetPaymentType(intOrderID)
        Else
            strPaymentType = ""
        End If

        ' Arguments are positional and must match WriteReportInfoMain's parameter order exactly.
        ' dblTTLTotal is passed both as TTLTTL and as TTLTotal, and the header text comes straight
        ' from the settings object.
        WriteReportInfoMain(strDatePrinted, intOrderNumber, strBusinessName, strBusinessStreet, strBusinessCityStatePostalCode, _
                            strBusinessPhoneFax, strBusinessEmailAddress, strBusinessWebsite, strCustomerName, _
                           strCustomerStreet, strCustomerCityStatePostalCode, strCustomerEmail, strCustomerPhone, _
                           strEmployeeName, strEquipmentName, strEIN, strTagNumber, strRunTimeCurrent, strTaxName1, _
                           strTaxName2, dblTTLLabor, dblTTLParts, dblTTLSublets, dblTTLFuelOil, dblTTLMiscItems, _
                           dblTTLOther, dblTTLShopMats, dblTTLFees, dblTTLTax1, dblTTLTax2, dblTTLTotal, _
                           strSymptoms, strPaidText, strFooter, dblTTLTotal, strNotes, PublicVars.strPublicOrderType, _
                           EndingNumbers.EstInvHeader1, WarrantyInfo, strPaymentType, strLogo1Location, strLogo2Location)

        'Add Parts
        Try
            Dim strSQL As String
            Dim intQty As Integer = 0

            strSQL = "select * from OrdersItems where ItemType='Parts' and OrderID=" & intOrderID
            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)

            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            ' Quantity is the sum of the ten per-location quantity columns. For example, 2, 0 and
            ' 1 at the first three locations and 0 elsewhere give 3. These are late-bound
            ' additions on Object values, so a null in any column raises an error, and the Catch
            ' skips the remaining part rows.
            Do While dr.Read
                intQty = dr("Loc1PartQty") + dr("Loc2PartQty") + dr("Loc3PartQty") + _
                         dr("Loc4PartQty") + dr("Loc5PartQty") + dr("Loc6PartQty") + _
                         dr("Loc7PartQty") + dr("Loc8PartQty") + dr("Loc9PartQty") + _
                         dr("Loc10PartQty")

                ' ItemCode and ItemName are passed without the "" prefix used elsewhere, so a null
                ' code or name cannot convert to String. That row and all later part rows fall
                ' into the Catch.
                WriteReportInfoParts(dr("ItemCode"), dr("ItemName"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), intQty)
            Loop
            dr.Close()
            cn.Close()
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

        'Add Labor
        Try
            Dim strSQL As String
            Dim strLaborHours As String = ""
            strSQL = "select * from OrdersItems where ItemType='Labor' and OrderID=" & intOrderID

            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)

            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            Do While dr.Read
                ' Labor rows carry their hours, parsed with Val (null gives 0), into the labor
                ' staging table.
                WriteReportInfoLabor(dr("ItemCode"), dr("ItemName"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), Val("" & dr("LaborHours")))
            Loop
            dr.Close()
            cn.Close()
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

        'Add Sublets
        Try
            Dim strSQL As String
            Dim strLaborHours As String = ""
            strSQL = "select * from OrdersItems where ItemType='Sublets' and OrderID=" & intOrderID

            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)

            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            Do While dr.Read
                ' Sublets are written into the labor staging table with a fixed hours value of 1,
                ' so they appear among the labor lines.
                WriteReportInfoLabor("" & dr("ItemCode"), "" & dr("ItemName"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), 1)
            Loop
            dr.Close()
            cn.Close()
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

        'Add Fuel-Oil
        Try
            Dim strSQL As String
            Dim dblQty As Integer
            Dim strLaborHours As String = ""
            strSQL = "select * from OrdersItems where ItemType='FuelOil' and OrderID=" & intOrderID

            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)

            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            Do While dr.Read
                ' dblQty is declared Integer, so a fractional quantity from Val is rounded half to
                ' even. For example, 2.5 becomes 2 and 3.5 becomes 4. Fuel and oil rows go into
                ' the parts staging table.
                dblQty = Val("" & dr("Qty"))
                WriteReportInfoParts("" & dr("ItemCode"), "" & dr("ItemName"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), dblQty)
            Loop
            dr.Close()
            cn.Close()
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

        'Add Other Items
        Try
            Dim strSQL As String
            Dim dblQty As Integer
            strSQL = "select * from OrdersItems where ItemType='MiscItems' and OrderID=" & intOrderID

            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)

            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            Do While dr.Read
                ' Misc items use the same Integer quantity rounding and are also added to the
                ' parts staging table.
                dblQty = Val("" & dr.Item("Qty"))
                WriteReportInfoParts("" & dr("ItemCode"), "" & dr("ItemName"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), dblQty)
            Loop
            dr.Close()
            cn.Close()
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

        'Add Job Pack Items
        Try
            Dim strSQL As String
            strSQL = "select * from OrdersItems where ItemType='JobPacks' and OrderID=" & intOrderID

            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)

            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            Do While dr.Read
                ' Job packs go into the parts staging table with quantity 1, not into
                ' rptInvoiceAllJobPacks.
                WriteReportInfoParts("" & dr("ItemCode"), "" & dr("ItemName"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), 1)
            Loop
            dr.Close()
            cn.Close()
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

        'Add Shop Supplies Items
        If PublicVars.strPublicInvoiceReportType = "Normal" Then
            Try
                Dim strSQL As String
                Dim dblQty As Integer
                Dim strLaborHours As String = ""
                strSQL = "select * from OrdersItems where ItemType='ShopMats' and OrderID=" & intOrderID

                Dim cn As New OleDbConnection(ConnectionString)
                cn.Open()
                Dim cmd As New OleDbCommand(strSQL, cn)

                Dim dr As OleDbDataReader
                dr = cmd.ExecuteReader

                Do While dr.Read
                    dblQty = Val("" & dr("Qty"))
                    ' Shop supply rows go into rptInvoiceAllOther under the type label "ShopMats".
                    ' Their quantity is rounded to Integer in the same way as fuel and oil.
                    WriteReportInfoOther("ShopMats", "" & dr("ItemCode"), "" & dr("ItemName"), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), dblQty)
                Loop
                dr.Close()
                cn.Close()
            Catch ex As Exception
                Dim LogError As New renveNix.ErrorLogging
                Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Returns the stored print date unchanged when it is non-empty. Otherwise it asks
    ''' GetDateInvoiceClosed for a date, passes it through CDate and back into the String result
    ''' using the current culture, and issues an update so later prints find a stored date.
    ''' </summary>
    Private Function GetDatePrinted(ByVal DatePrinted As String, ByVal OrderID As Integer) As String
        GetDatePrinted = DatePrinted
        Dim strClosed As String = ""
        ' The closed-date lookup runs only for a blank date. When it fails it returns an empty
        ' string, and the function then returns the original blank.
        If GetDatePrinted = "" Then strClosed = GetDateInvoiceClosed(OrderID)
        If strClosed <> "" Then
            GetDatePrinted = CDate(strClosed)
            Dim strUpdateSQL As String = "Update InvoicesMain SET DatePrinted='" & strClosed & "' where OrderID=" & OrderID
            Dim clsSave As New renveNix.RunSql(ConnectionString)
            clsSave.RunQuery(strSQL, Me.Name & ": " & System.Reflection.MethodBase.GetCurrentMethod().Name)
        End If
    End Function
    ''' <summary>
    ''' Returns the order's ClosedDateTime as a short date string, matched on OrdersMain.ID. With no
    ''' matching row it returns today's short date. A null ClosedDateTime makes CDate throw, and the
    ''' Catch leaves the empty string set on the first line.
    ''' </summary>
    Private Function GetDateInvoiceClosed(ByVal OrderID As Integer) As String
        GetDateInvoiceClosed = String.Empty
        Try
            Dim strSQL As String = "select ID, ClosedDateTime from OrdersMain where ID=" & OrderID
            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)
            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader
            If dr.Read Then
                GetDateInvoiceClosed = CDate(dr("ClosedDateTime")).ToShortDateString
            Else
                GetDateInvoiceClosed = Date.Now.ToShortDateString
            End If
            dr.Close()
            cn.Close()
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Returns True only when the OrdersMain row exists, PrintNotes is not null and it equals True.
    ''' A missing row, a null flag, False or any query error returns False.
    ''' </summary>
    Private Function PrintNotes(ByVal OrderID As Integer)
        PrintNotes = False
        Try
            Dim strSQL As String = "select ID, PrintNotes from OrdersMain where ID=" & OrderID
            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)
            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader
            If dr.Read Then
                If Not IsDBNull(dr("PrintNotes")) Then
                    If dr("PrintNotes") = True Then
                        PrintNotes = True
                    End If
                End If
            End If
            dr.Close()
            cn.Close()
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Replaces the customer name, email, street and city line with values from CustomersMain for
    ''' the given ID. The customer phone field is not touched here. If no row matches, the previous
    ''' values stay.
    ''' </summary>
    Private Sub GetCustomerInfo(ByVal CustomerID As Integer)
        Try
            Dim strSQL As String
            strSQL = "select * from CustomersMain where ID=" & CustomerID

            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)

            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            'Get company info
            If dr.Read Then
                strCustomerName = ReportProcs.FormatForOrderReport("" & dr("FullName"))
                strCustomerEmail = ReportProcs.FormatForOrderReport("" & dr("Email"))
                strCustomerStreet = ReportProcs.FormatForOrderReport("" & dr("Street"))
                strCustomerCityStatePostalCode = ReportProcs.FormatForOrderReport("" & dr("City") & ", " & dr("State") & " " & dr("PostalCode"))

            End If

            dr.Close()
            cn.Close()

        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Replaces the equipment name, EIN and tag number with values from CustomersVehicles. The tag
    ''' comes from the TagNumberPlate column, not from TagNumber as in the order tables.
    ''' </summary>
    Private Sub GetVehicleInfo(ByVal VehicleID As Integer)
        Try
            Dim strSQL As String
            strSQL = "select * from CustomersVehicles where ID=" & VehicleID

            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)

            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            'Get Customer Vehicle Info info
            If dr.Read Then
                strEquipmentName = ReportProcs.FormatForOrderReport("" & dr("EquipmentName"))
                strEIN = ReportProcs.FormatForOrderReport("EIN:" & dr("EIN"))
                strTagNumber = ReportProcs.FormatForOrderReport("TagNumber:" & dr("TagNumberPlate"))
            End If

            dr.Close()
            cn.Close()

        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the header fields for an order that is still open, reading OrdersMain plus the current
    ''' tax names and invoice footer from settings instead of a saved invoice row. The print date
    ''' becomes the current time and the paid text is fixed to "Not Paid".
    ''' </summary>
    Private Sub PopulateForOpenInvoicePrint()

        'Get Settings
        Dim EndingNumbers As New renveNix.DBGetSetSettings(ConnectionString)

        'Populate Public Info for estimate
        Try
            Dim strSQL As String
            strSQL = "select * from OrdersMain where ID=" & intOrderID
            Dim cn As New OleDbConnection(ConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)

            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader

            If dr.Read Then
                dtPrintDate = Date.Now
                intOrderNumber = "" & dr("OrderNumber")
                strTaxName1 = ReportProcs.FormatForOrderReport("" & EndingNumbers.Tax1Name)
                strTaxName2 = ReportProcs.FormatForOrderReport("" & EndingNumbers.Tax2Name)
                strFooterText = EndingNumbers.InvoiceFooter

                ' Both helpers open their own connections, so they run while this reader is still
                ' open. They overwrite the customer and vehicle fields in place.
                GetCustomerInfo(dr("CustomerID"))
                GetVehicleInfo(dr("VehicleID"))
                strRunTimeCurrent = ReportProcs.FormatForOrderReport("Odometer:" & dr("VehicleRunTimeCurrentCurrent"))

                ' The totals are assigned straight from the reader without Val, so a null total
                ' fails the conversion to Double. The rest of this block then falls into the
                ' Catch.
                dblTTLLabor = dr("TotalLabor")
                dblTTLParts = dr("TotalParts")
                dblTTLSublets = dr("TotalSublets")
                dblTTLFuelOil = dr("TotalFuelOil")
                dblTTLMiscItems = dr("TotalMiscItems")
                dblTTLTax1 = dr("TotalTax1")
                dblTTLTax2 = dr("TotalTax2")
                dblTTLTotal = dr("TotalTotal")

                strPaidText = "Not Paid"
                If dr("Notes") <> "" Then
                    strNotes = "Notes: " & dr("Notes")
                Else
                    strNotes = "Notes:"
                End If
            End If

            dr.Close()
            cn.Close()

        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim ThisAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sCurrentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(ThisAssembly, sCurrentMethod, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Builds one INSERT for rptInvoiceAllMain from the passed values. The forty column names and
    ''' the forty values must stay in the same order. Text values are wrapped in single quotes. The
    ''' totals are turned into text with CStr, which follows the current culture's decimal
    ''' separator, for example 12.5 becomes "12.5" under a period-decimal culture.
    ''' </summary>
    Private Sub WriteReportInfoMain(ByVal DatePrinted As String, _
                                    ByVal OrderNumber As Integer, _
                                    ByVal BusinessName As String, _
                                    ByVal BusinessStreet As String, _
                                    ByVal BusinessCityStatePostalCode As String, _
                                    ByVal BusinessPhoneFax As String, _
                                    ByVal BusinessEmailAddress As String, _
                                    ByVal BusinessWebsite As String, _
                                    ByVal CustomerName As String, _
                                    ByVal CustomerStreet As String, _
                                    ByVal CustomerCityStatePostalCode As String, _
                                    ByVal CustomerEmail As String, _
                                    ByVal CustomerPhone As String, _
                                    ByVal EmployeeName As String, _
                                    ByVal EquipmentName As String, _
                                    ByVal EIN As String, _
                                    ByVal TagNumber As String, _
                                    ByVal RunTimeCurrent As String, _
                                    ByVal Tax1Name As String, _
                                    ByVal Tax2Name As String, _
                                    ByVal TTLLabor As Double, _
                                    ByVal TTLParts As Double, _
                                    ByVal TTLSublets As Double, _
                                    ByVal TTLFuelOil As Double, _
                                    ByVal TTLMiscItems As Double, _
                                    ByVal TTLOther As Double, _
                                    ByVal TTLShopSupplies As Double, _
                                    ByVal TTLFees As Double, _
                                    ByVal TTLTax1 As Double, _
                                    ByVal TTLTax2 As Double, _
                                    ByVal TTLTTL As Double, _
                                    ByVal Symptoms As String, _
                                    ByVal PaidText As String, _
                                    ByVal Footer As String, _
                                    ByVal TTLTotal As Double, _
                                    ByVal Notes As String, _
                                    ByVal OrderType As String, _
                                    ByVal EstInvHeader1 As String, _
                                    ByVal WarrantyInfo As String, _
                                    ByVal IntendedPaymentMethod As String, _
                                    ByVal LogoLocation1 As String, _
                                    ByVal LogoLocation2 As String)

        ' The "Tech: " prefix is added only when a name is present, so a blank or whitespace-only
        ' employee name stays as is.
        If EmployeeName.Trim <> "" Then
            EmployeeName = "Tech: " & EmployeeName
        End If

        ' The header value that equals this literal is treated as unset and is sent to the report
        ' as empty.
        If EstInvHeader1 = "Estimate/Invoice Header 1" Then EstInvHeader1 = ""

        Dim strInCmd As String = "Insert into rptInvoiceAllMain("
        strInCmd = strInCmd & "DatePrinted, "
        strInCmd = strInCmd & "OrderNumber, "
        strInCmd = strInCmd & "BusinessName, "
        strInCmd = strInCmd & "BusinessStreet, "
        strInCmd = strInCmd & "BusinessCityStatePostalCode, "
        strInCmd = strInCmd & "BusinessPhoneFax, "
        strInCmd = strInCmd & "BusinessEmailAddress, "
        strInCmd = strInCmd & "BusinessWebsite, "
        strInCmd = strInCmd & "CustomerName, "
        strInCmd = strInCmd & "CustomerStreet, "
        strInCmd = strInCmd & "CustomerCityStatePostalCode, "
        strInCmd = strInCmd & "CustomerEmail, "
        strInCmd = strInCmd & "CustomerPhone, "
        strInCmd = strInCmd & "EmployeeName, "
        strInCmd = strInCmd & "EquipmentName, "
        strInCmd = strInCmd & "EIN, "
        strInCmd = strInCmd & "TagNumber, "
        strInCmd = strInCmd & "RunTimeCurrent, "
        strInCmd = strInCmd & "Tax1Name, "
        strInCmd = strInCmd & "Tax2Name, "
        strInCmd = strInCmd & "TTLLabor, "
        strInCmd = strInCmd & "TTLParts, "
        strInCmd = strInCmd & "TTLSublets, "
        strInCmd = strInCmd & "TTLFuelOil, "
        strInCmd = strInCmd & "TTLMiscItems, "
        strInCmd = strInCmd & "TTLOther, "
        strInCmd = strInCmd & "TTLShopMats, "
        strInCmd = strInCmd & "TTLFees, "
        strInCmd = strInCmd & "TTLTax1, "
        strInCmd = strInCmd & "TTLTax2, "
        strInCmd = strInCmd & "TTLTTL, "
        strInCmd = strInCmd & "PaidText, "
        strInCmd = strInCmd & "Footer, "
        strInCmd = strInCmd & "Notes, "
        strInCmd = strInCmd & "OrderType, "
        strInCmd = strInCmd & "EstInvHeader1, "
        strInCmd = strInCmd & "WarrantyInfo, "
        strInCmd = strInCmd & "IntendedPaymentMethod, "
        strInCmd = strInCmd & "Logo1Location, "
        strInCmd = strInCmd & "Logo2Location "
        strInCmd = strInCmd & ") Values ( "

        strInCmd = strInCmd & "'" & DatePrinted & "',"
        ' OrderNumber is the only value inserted without quotes, matching the int column created
        ' in CreateTables.
        strInCmd = strInCmd & "" & OrderNumber & ","
        strInCmd = strInCmd & "'" & BusinessName & "',"
        strInCmd = strInCmd & "'" & BusinessStreet & "',"
        strInCmd = strInCmd & "'" & BusinessCityStatePostalCode & "',"
        strInCmd = strInCmd & "'" & BusinessPhoneFax & "',"
        strInCmd = strInCmd & "'" & BusinessEmailAddress & "',"
        strInCmd = strInCmd & "'" & BusinessWebsite & "',"
        strInCmd = strInCmd & "'" & CustomerName & "',"
        strInCmd = strInCmd & "'" & CustomerStreet & "',"
        strInCmd = strInCmd & "'" & CustomerCityStatePostalCode & "',"
        strInCmd = strInCmd & "'" & CustomerEmail & "',"
        strInCmd = strInCmd & "'" & CustomerPhone & "',"
        strInCmd = strInCmd & "'" & EmployeeName & "',"
        strInCmd = strInCmd & "'" & EquipmentName & "',"
        strInCmd = strInCmd & "'" & EIN & "',"
        strInCmd = strInCmd & "'" & TagNumber & "',"
        strInCmd = strInCmd & "'" & RunTimeCurrent & "',"
        strInCmd = strInCmd & "'" & Tax1Name & "',"
        strInCmd = strInCmd & "'" & Tax2Name & "',"
        ' Totals are inserted as quoted text into money columns, which relies on the database
        ' converting the text back to a number.
        strInCmd = strInCmd & "'" & CStr(TTLLabor) & "',"
        strInCmd = strInCmd & "'" & CStr(TTLParts) & "',"
        strInCmd = strInCmd & "'" & CStr(TTLSublets) & "',"
        strInCmd = strInCmd & "'" & CStr(TTLFuelOil) & "',"
        strInCmd = strInCmd & "'" & CStr(TTLMiscItems) & "',"
        strInCmd = strInCmd & "'" & CStr(TTLOther) & "',"
        strInCmd = strInCmd & "'" & CStr(TTLShopSupplies) & "',"
        strInCmd = strInCmd & "'" & CStr(TTLFees) & "',"
        strInCmd = strInCmd & "'" & CStr(TTLTax1) & "',"
        strInCmd = strInCmd & "'" & CStr(TTLTax2) & "',"
        strInCmd = strInCmd & "'" & CStr(TTLTTL) & "',"
        strInCmd = strInCmd & "'" & PaidText & "',"
        strInCmd = strInCmd & "'" & Footer & "',"
        strInCmd = strInCmd & "'" & Notes & "',"
        strInCmd = strInCmd & "'" & OrderType & "',"
        strInCmd = strInCmd & "'" & EstInvHeader1 & "',"
        strInCmd = strInCmd & "'" & WarrantyInfo & "',"
        strInCmd = strInCmd & "'" & IntendedPaymentMethod & "',"
        strInCmd = strInCmd & "'" & LogoLocation1 & "',"
        strInCmd = strInCmd & "'" & LogoLocation2 & "')"

        'Insert Data
        Dim clsSave As New renveNix.RunSql(ConnectionString)
        clsSave.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub
    ''' <summary>
    ''' Inserts one row into rptInvoiceAllParts. The description is "code-name", for example "AB12"
    ''' and "Filter" give "AB12-Filter", and it is cut to 300 characters to fit the nvarchar(300)
    ''' ItemName column. Prices go in unquoted, converted with the current culture.
    ''' </summary>
    Private Sub WriteReportInfoParts(ByVal ItemCode As String, ByVal ItemName As String, ByVal SinglePrice As Double, _
                                    ByVal ExtendedPrice As Double, ByVal Qty As Integer)
        Dim strInCmd As String
        Dim strItemDesc As String
        strItemDesc = ItemCode & "-" & ItemName
        If strItemDesc.Length > 300 Then
            strItemDesc = strItemDesc.Substring(0, 300)
        End If

        strInCmd = "Insert into rptInvoiceAllParts("
        strInCmd = strInCmd & "ItemCode, "
        strInCmd = strInCmd & "ItemName, "
        strInCmd = strInCmd & "SinglePrice, "
        strInCmd = strInCmd & "ExtendedPrice, "
        strInCmd = strInCmd & "Qty "
        strInCmd = strInCmd & ") Values ( "

        strInCmd = strInCmd & "'" & ItemCode & "',"
        strInCmd = strInCmd & "'" & strItemDesc & "',"
        strInCmd = strInCmd & "" & SinglePrice & ","
        strInCmd = strInCmd & "" & ExtendedPrice & ","
        strInCmd = strInCmd & "" & Qty & ""
        strInCmd = strInCmd & ")"

        'Insert Data
        Dim clsSave As New renveNix.RunSql(ConnectionString)
        clsSave.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Same pattern for rptInvoiceAllLabor, with LaborHours in place of quantity. The hours land in
    ''' a numeric(18,2) column, so 1.25 keeps two decimals.
    ''' </summary>
    Private Sub WriteReportInfoLabor(ByVal ItemCode As String, ByVal ItemName As String, ByVal SinglePrice As Double, _
                                        ByVal ExtendedPrice As Double, ByVal LaborHours As Double)
        Dim strInCmd As String
        Dim strItemDesc As String
        strItemDesc = ItemCode & "-" & ItemName
        If strItemDesc.Length > 300 Then
            strItemDesc = strItemDesc.Substring(0, 300)
        End If

        strInCmd = "Insert into rptInvoiceAllLabor("
        strInCmd = strInCmd & "ItemCode, "
        strInCmd = strInCmd & "ItemName, "
        strInCmd = strInCmd & "SinglePrice, "
        strInCmd = strInCmd & "ExtendedPrice, "
        strInCmd = strInCmd & "LaborHours "
        strInCmd = strInCmd & ") Values ( "

        strInCmd = strInCmd & "'" & ItemCode & "',"
        strInCmd = strInCmd & "'" & strItemDesc & "',"
        strInCmd = strInCmd & "" & SinglePrice & ","
        strInCmd = strInCmd & "" & ExtendedPrice & ","
        strInCmd = strInCmd & "" & LaborHours & ""
        strInCmd = strInCmd & ")"

        'Insert Data
        Dim clsSave As New renveNix.RunSql(ConnectionString)
        clsSave.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Same pattern for rptInvoiceAllOther. The ItemType argument is not among the inserted
    ''' columns.
    ''' </summary>
    Private Sub WriteReportInfoOther(ByVal ItemType As String, ByVal ItemCode As String, ByVal ItemName As String, _
                                    ByVal SinglePrice As Double, ByVal ExtendedPrice As Double, ByVal Qty As Integer)
        Dim strInCmd As String
        Dim strItemDesc As String
        strItemDesc = ItemCode & "-" & ItemName
        If strItemDesc.Length > 300 Then
            strItemDesc = strItemDesc.Substring(0, 300)
        End If

        strInCmd = "Insert into rptInvoiceAllOther("
        strInCmd = strInCmd & "ItemCode, "
        strInCmd = strInCmd & "ItemName, "
        strInCmd = strInCmd & "SinglePrice, "
        strInCmd = strInCmd & "ExtendedPrice, "
        strInCmd = strInCmd & "Qty "
        strInCmd = strInCmd & ") Values ( "

        strInCmd = strInCmd & "'" & ItemCode & "',"
        strInCmd = strInCmd & "'" & strItemDesc & "',"
        strInCmd = strInCmd & "" & SinglePrice & ","
        strInCmd = strInCmd & "" & ExtendedPrice & ","
        strInCmd = strInCmd & "" & Qty & ""
        strInCmd = strInCmd & ")"

        'Insert Data
        Dim clsSave As New renveNix.RunSql(ConnectionString)
        clsSave.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Inserts one symptom as a quoted text value into the ntext Symptom column.
    ''' </summary>
    Private Sub WriteReportInfoSymptoms(ByVal Symptom As String)
        Dim strInCmd As String

        strInCmd = "Insert into rptInvoiceAllSymptoms("
        strInCmd = strInCmd & "Symptom "
        strInCmd = strInCmd & ") Values ( "

        strInCmd = strInCmd & "'" & Symptom & "'"
        strInCmd = strInCmd & ")"

        'Insert Data
        Dim clsSave As New renveNix.RunSql(ConnectionString)
        clsSave.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub
    ''' <summary>
    ''' Creates the six staging tables with Jet/Access DDL (AUTOINCREMENT primary keys). It expects
    ''' the tables to be absent, which is why Load drops them first. One RunSql instance runs every
    ''' statement in turn.
    ''' </summary>
    Public Sub CreateTables()
        Dim clsSave As renveNix.RunSql
        Dim strSQL As String

        'Create rptInvoiceAllMain
        strSQL = "CREATE TABLE rptInvoiceAllMain ("
        ' Each staging table gets an auto-increment ID. The report reads the rows back without any
        ' order or key filter, because the tables are rebuilt for one order at a time.
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "DatePrinted nvarchar(50),"
        strSQL = strSQL & "BusinessName nvarchar(50),"
        strSQL = strSQL & "BusinessStreet nvarchar(50),"
        strSQL = strSQL & "BusinessCityStatePostalCode nvarchar(50),"
        strSQL = strSQL & "BusinessPhoneFax nvarchar(50),"
        strSQL = strSQL & "BusinessEmailAddress nvarchar(50),"
        strSQL = strSQL & "BusinessWebsite nvarchar(50),"
        strSQL = strSQL & "CustomerName nvarchar(50),"
        strSQL = strSQL & "CustomerStreet nvarchar(50),"
        strSQL = strSQL & "CustomerCityStatePostalCode nvarchar(50),"
        strSQL = strSQL & "CustomerEmail nvarchar(50),"
        strSQL = strSQL & "CustomerPhone nvarchar(50),"
        strSQL = strSQL & "EmployeeName nvarchar(50),"
        strSQL = strSQL & "EquipmentName nvarchar(50),"
        strSQL = strSQL & "EIN nvarchar(50),"
        strSQL = strSQL & "TagNumber nvarchar(50),"
        strSQL = strSQL & "RunTimeCurrent nvarchar(50),"
        ' RunTimeCurrentOut is created here but is not written by the main insert, so it stays
        ' null.
        strSQL = strSQL & "RunTimeCurrentOut nvarchar(50),"
        strSQL = strSQL & "TTLLabor money,"
        strSQL = strSQL & "TTLParts money,"
        strSQL = strSQL & "TTLSublets money,"
        strSQL = strSQL & "TTLFuelOil money,"
        strSQL = strSQL & "TTLMiscItems money,"
        strSQL = strSQL & "TTLOther money,"
        strSQL = strSQL & "TTLShopMats money,"
        strSQL = strSQL & "TTLFees money,"
        strSQL = strSQL & "TTLTax1 money,"
        strSQL = strSQL & "TTLTax2 money,"
        strSQL = strSQL & "TTLTTL money,"
        strSQL = strSQL & "PaidText nvarchar(50),"
        ' Tax names are limited to 15 characters, the payment method to 10 and the order type to
        ' 20. Longer values must be kept within these widths for the insert to store them.
        strSQL = strSQL & "Tax1Name nvarchar(15),"
        strSQL = strSQL & "Tax2Name nvarchar(15),"
        strSQL = strSQL & "Footer ntext,"
        strSQL = strSQL & "OrderNumber int,"
        strSQL = strSQL & "Notes ntext,"
        strSQL = strSQL & "EstInvHeader1 nvarchar(50),"
        strSQL = strSQL & "OrderType nvarchar(20),"
        strSQL = strSQL & "WarrantyInfo nvarchar(500),"
        strSQL = strSQL & "IntendedPaymentMethod nvarchar(10),"
        strSQL = strSQL & "Logo1Location ntext,"
        strSQL = strSQL & "Logo2Location ntext)"
        clsSave = New renveNix.RunSql(ConnectionString)
        clsSave.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

        'Create rptInvoiceAllParts
        strSQL = "CREATE TABLE rptInvoiceAllParts ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        ' Qty is numeric(18,2) even though the inserts pass whole numbers, so quantities appear
        ' with two decimal places available.
        strSQL = strSQL & "Qty numeric(18,2),"
        strSQL = strSQL & "ItemCode nvarchar(50),"
        strSQL = strSQL & "ItemName nvarchar(300),"
        strSQL = strSQL & "SinglePrice money,"
        strSQL = strSQL & "ExtendedPrice money"
        strSQL = strSQL & ")"
        clsSave.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

        'Create rptInvoiceAllLabor
        strSQL = "CREATE TABLE rptInvoiceAllLabor ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "LaborHours numeric(18,2),"
        strSQL = strSQL & "ItemCode nvarchar(50),"
        strSQL = strSQL & "ItemName nvarchar(300),"
        strSQL = strSQL & "SinglePrice money,"
        strSQL = strSQL & "ExtendedPrice money"
        strSQL = strSQL & ")"
        clsSave.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

        'Create rptInvoiceAllOther
        strSQL = "CREATE TABLE rptInvoiceAllOther ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "Qty numeric(18,2),"
        strSQL = strSQL & "ItemCode nvarchar(50),"
        strSQL = strSQL & "ItemName nvarchar(300),"
        strSQL = strSQL & "ItemType nvarchar(50),"
        strSQL = strSQL & "SinglePrice money,"
        strSQL = strSQL & "ExtendedPrice money"
        strSQL = strSQL & ")"
        clsSave.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

        'Create rptInvoiceAllJobPacks
        strSQL = "CREATE TABLE rptInvoiceAllJobPacks ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "Qty numeric(18,2),"
        strSQL = strSQL & "ItemCode nvarchar(50),"
        strSQL = strSQL & "ItemName nvarchar(300),"
        strSQL = strSQL & "ItemType nvarchar(50),"
        strSQL = strSQL & "SinglePrice money,"
        strSQL = strSQL & "ExtendedPrice money"
        strSQL = strSQL & ")"
        clsSave.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

        'Create rptInvoiceAllSymptoms
        strSQL = "CREATE TABLE rptInvoiceAllSymptoms ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        ' Symptom uses ntext, so individual symptoms have no 300-character cap like the item
        ' descriptions.
        strSQL = strSQL & "Symptom ntext"
        strSQL = strSQL & ")"
        clsSave.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    ''' <summary>
    ''' Also reached through Escape, because Load sets this button as the form's CancelButton.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for every subreport during rendering. It reads the whole rptInvoiceAllParts table with
    ''' no filter, since that table holds only the current order's rows. The data source name must
    ''' match the dataset name in the subreport definition, or that subreport gets no data.
    ''' </summary>
    Public Sub SetSub1DataSource(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Dim strSQL As String = "SELECT * from rptInvoiceAllParts"

        Using adapter As _
           New OleDbDataAdapter(strSQL, ConnectionString)

            Using table As New DataSet()
                ' The table name passed to Fill is the key used on the next line to pull the
                ' filled DataTable back out of the DataSet.
                adapter.Fill(table, "rptInvoiceAllParts")
                Dim datasource As New _
                      ReportDataSource("oledb_rptInvoiceAllParts", _
                      table.Tables("rptInvoiceAllParts"))
                e.DataSources.Add(datasource)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Supplies rptInvoiceAllLabor to the labor subreport under the name
    ''' "oledb_rptInvoiceAllLabor". The sublet rows staged there appear alongside the labor lines.
    ''' </summary>
    Public Sub SetSub2DataSource(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Dim strSQL As String = "SELECT * from rptInvoiceAllLabor"

        Using adapter As _
           New OleDbDataAdapter(strSQL, ConnectionString)

            Using table As New DataSet()
                adapter.Fill(table, "rptInvoiceAllLabor")
                Dim datasource As New _
                      ReportDataSource("oledb_rptInvoiceAllLabor", _
                      table.Tables("rptInvoiceAllLabor"))
                e.DataSources.Add(datasource)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Supplies rptInvoiceAllSymptoms under the name "oledb_rptInvoiceAllSymptoms". When an order
    ''' has no symptoms, the subreport receives an empty table.
    ''' </summary>
    Public Sub SetSub4DataSource(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Dim strSQL As String = "SELECT * from rptInvoiceAllSymptoms"

        Using adapter As _
           New OleDbDataAdapter(strSQL, ConnectionString)

            Using table As New DataSet()
                adapter.Fill(table, "rptInvoiceAllSymptoms")
                Dim datasource As New _
                      ReportDataSource("oledb_rptInvoiceAllSymptoms", _
                      table.Tables("rptInvoiceAllSymptoms"))
                e.DataSources.Add(datasource)
            End Using
        End Using
    End Sub

End Class
