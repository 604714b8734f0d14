' Builds and shows a printable estimate or invoice for the order whose ID is in intPublicOrderID.
' On load it drops and recreates six rptInvoiceAll staging tables. UpdateRptInvoiceAll then copies
' settings, the order header, symptoms and OrdersItems lines into those tables through the
' WriteReportInfo helpers, each of which builds INSERT text for RunSQL. Next the typed table
' adapter loads the main row, and three SubreportProcessing handlers re-read the parts, labor and
' symptoms tables while the viewer renders. Staging has to finish before RefreshReport, and
' because the tables are shared by name, each run replaces the previous run's rows.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports renveNix.sysafenFuncs

''' <summary>
''' Form-level fields carry values between the lookup steps of UpdateRptInvoiceAll and its single
''' WriteReportInfoMain call. Each query in the form opens and closes its own OleDbConnection built
''' from strPublicConnectionString.
''' </summary>
Public Class frmRptEstimateInvoiceFlorida
    ''' <summary>
    ''' In this form, ReportProcs supplies image validation, field formatting and the payment-type
    ''' lookup, while DBGetSet supplies the table drops and the SettingsMain reads.
    ''' </summary>
    Private ReportProcs As New ReportProcs
    Private DBGetSet As New DBGetSet
    Private strSQL As String
    ''' <summary>
    ''' Copied from the global intPublicOrderID at load. The header, symptom, item and OrdersMain
    ''' queries all filter by it, and OrdersMain matches it against its ID column.
    ''' </summary>
    Private intOrderID As Integer
    Private strComBusinessName As String
    Private strComStreet As String
    Private strComCityStateZip As String
    Private strComPhone As String
    Private strComFax As String
    Private strComEmail As String
    Private strReportType As String
    Private strNotes As String
    Private strFooterText As String
    ''' <summary>
    ''' Tax labels come from the order header's Tax1Name and Tax2Name columns, passed through
    ''' FormatForOrderReport. They are written to rptInvoiceAllMain columns declared nvarchar(15).
    ''' </summary>
    Private strTaxName1 As String
    Private strTaxName2 As String
    Private strPaid As String
    Private ds As DataSet
    Private ds2 As DataSet
    Private ds3 As DataSet
    Private ds4 As DataSet
    Private ds5 As DataSet
    Private ds6 As DataSet
    Dim cn As OleDbConnection
    Dim cmd As OleDbCommand
    Dim cmd2 As OleDbCommand
    Dim dr As OleDbDataReader
    Private cb As OleDbCommandBuilder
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
    ''' Totals read from the order header through Val, so a null or non-numeric column becomes 0
    ''' instead of raising.
    ''' </summary>
    Private dblTTLLabor As Double
    Private dblTTLParts As Double
    Private dblTTLSublets As Double
    Private dblTTLFuelOil As Double
    Private dblTTLMiscItems As Double
    Private dblTTLJobPacks As Double
    ''' <summary>
    ''' Sum of the non-labor, non-parts categories. Whether shop materials are included depends on
    ''' strPublicReportType; see the calculation in UpdateRptInvoiceAll.
    ''' </summary>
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
    Private strPaymentType As String
    ''' <summary>
    ''' Taken from the header's PrintDate column. The staging row does not use it; it carries the
    ''' separate DatePrinted text that GetDatePrinted produces.
    ''' </summary>
    Private dtPrintDate As DateTime
    Private intOrderNumber As Integer
    Private intWarrantyRunTime As Integer
    Private intWarrantyMonths As Integer
    ''' <summary>
    ''' Set by CreateBlankImage1 and CreateBlankImage2 when a configured logo fails validation.
    ''' UpdateRptInvoiceAll reads them to choose the temporary bitmap path over strPublicLogo1 or
    ''' strPublicLogo2.
    ''' </summary>
    Private booCreatedBlankImage1 As Boolean
    Private booCreatedBlankImage2 As Boolean

    Private Sub frmRptEstimateInvoiceFlorida_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears anything the viewer already holds before the staging tables it reads from are
        ' rebuilt.
        ReportViewer1.Clear()
        ' The flags are reset on every load, so a blank image made for an earlier display is not
        ' assumed unless the check below creates it again.
        booCreatedBlankImage1 = False
        booCreatedBlankImage2 = False
        ' Pressing Esc now triggers btnClose, which closes the form.
        CancelButton = btnClose
        intOrderID = intPublicOrderID
        ' Dropping all six staging tables before CreateTables lets each CREATE statement start
        ' from nothing, so rows from an earlier print cannot mix into this one.
        DBGetSet.PublicDropTable("rptInvoiceAllMain")
        DBGetSet.PublicDropTable("rptInvoiceAllSymptoms")
        DBGetSet.PublicDropTable("rptInvoiceAllParts")
        DBGetSet.PublicDropTable("rptInvoiceAllLabor")
        DBGetSet.PublicDropTable("rptInvoiceAllOther")
        DBGetSet.PublicDropTable("rptInvoiceAllJobPacks")
        CreateTables()
        ' Runs after the tables are recreated and before the first insert. The second call below
        ' likewise sits between the inserts and the adapter Fill.
        PauseTime(1)
        ' A logo path that fails ValidateImage is swapped for a white bitmap, so the report's
        ' external image has a file to load. The flag that CreateBlankImage1 sets makes
        ' UpdateRptInvoiceAll store the temporary path in place of strPublicLogo1.
        If ReportProcs.ValidateImage(strPublicLogo1) = False Then
            CreateBlankImage1()
        End If
        If ReportProcs.ValidateImage(strPublicLogo2) = False Then
            CreateBlankImage2()
        End If
        ' Must run after CreateTables and after both image checks, because it inserts into the new
        ' tables and reads the booCreatedBlankImage flags.
        UpdateRptInvoiceAll()
        PauseTime(1)
        ' Logo1Location and Logo2Location hold file paths, and a LocalReport only loads images
        ' from such paths when external images are enabled.
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' The typed adapter is pointed at the database where the staging tables were just built.
        ' Only then does it fill the main dataset table with the row that WriteReportInfoMain
        ' inserted.
        Me.rptInvoiceAllMainTableAdapter.Connection.ConnectionString = strPublicConnectionString
        Me.rptInvoiceAllMainTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptInvoiceAllMain)
        ' Each of the three handlers runs on every SubreportProcessing event and adds its own
        ' named data source. Every subreport is therefore offered all three staging tables and
        ' binds to the one whose name it declares.
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, New SubreportProcessingEventHandler(AddressOf SetSub1DataSource)
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, New SubreportProcessingEventHandler(AddressOf SetSub2DataSource)
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, New SubreportProcessingEventHandler(AddressOf SetSub4DataSource)
        ' Rendering starts here. This is when the SubreportProcessing handlers fire and read the
        ' staging tables filled above.
        Me.ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Fills a 230 by 180 bitmap with white and saves it under a fixed path in c:\SYSAFENApps; that
    ''' folder must exist for Save to succeed. The flag set at the end tells UpdateRptInvoiceAll to
    ''' point Logo1Location at this file.
    ''' </summary>
    Private Sub CreateBlankImage1()
        Dim bmpLogo As Bitmap
        Dim pnRed As New Pen(Color.Black, 2)
        bmpLogo = New Bitmap(230, 180)
        Dim g As Graphics = Graphics.FromImage(bmpLogo)
        Dim br1 As New SolidBrush(Color.Red)
        Dim br2 As New SolidBrush(Color.Blue)
        Dim br3 As New SolidBrush(Color.Green)
        Dim brWhite As New SolidBrush(Color.White)
        g.FillRectangle(brWhite, 0, 0, 230, 180)
        bmpLogo.Save("c:\SYSAFENApps\tmpLogo1.bmp")
        g.Dispose()
        bmpLogo.Dispose()
        pnRed.Dispose()
        br1.Dispose()
        br2.Dispose()
        br3.Dispose()
        brWhite.Dispose()
        booCreatedBlankImage1 = True
    End Sub
    ''' <summary>
    ''' Produces the same white 230 by 180 bitmap as CreateBlankImage1, saved as tmpLogo2.bmp and
    ''' flagged through booCreatedBlankImage2 for the second logo slot.
    ''' </summary>
    Private Sub CreateBlankImage2()
        Dim bmpLogo As Bitmap
        Dim pnRed As New Pen(Color.Black, 2)
        bmpLogo = New Bitmap(230, 180)
        Dim g As Graphics = Graphics.FromImage(bmpLogo)
        Dim br1 As New SolidBrush(Color.Red)
        Dim br2 As New SolidBrush(Color.Blue)
        Dim br3 As New SolidBrush(Color.Green)
        Dim brWhite As New SolidBrush(Color.White)

        g.FillRectangle(brWhite, 0, 0, 230, 180)
        bmpLogo.Save("c:\SYSAFENApps\tmpLogo2.bmp")
        booCreatedBlankImage2 = True
    End Sub
    ''' <summary>
    ''' Gathers everything the report prints and writes it into the staging tables. The order is
    ''' settings, the order header, symptoms, the main row, and then the line items by category.
    ''' Each query sits in its own Try, so a failure is logged through renveNix.ErrorLogging and the
    ''' method carries on with the values it already has. That part of the report is then left blank
    ''' or at earlier values.
    ''' </summary>
    Private Sub UpdateRptInvoiceAll()
        Dim intNextNumber As Integer
        Dim strDatePrinted As String = String.Empty
        ' Any order type other than "Invoice" reads the estimate counter from SettingsMain.
        If strPublicOrderType = "Invoice" Then
            intNextNumber = DBGetSet.GetNumberSetting("SettingsMain", "CurrentInvoiceNumber")
        Else
            intNextNumber = DBGetSet.GetNumberSetting("SettingsMain", "CurrentEstimateNumber")
        End If
        ' String fields are cleared, so a failed or missing lookup prints as blanks. Numeric
        ' totals, tax names and notes are not cleared here and keep their previous values, which
        ' are 0 or Nothing on a new form instance.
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
        Dim strLogoLocation1 As String = ""
        Dim strLogoLocation2 As String = ""
        ' A DBNull footer setting becomes an empty string. GetStringSetting is called twice per
        ' branch: once for the null test and once for the value.
        If strPublicOrderType = "Invoice" Then
            If IsDBNull(DBGetSet.GetStringSetting("SettingsMain", "InvoiceFooter")) Then
                strFooter = ""
            Else
                strFooter = CType(DBGetSet.GetStringSetting("SettingsMain", "InvoiceFooter"), String)
            End If
        Else
            If IsDBNull(DBGetSet.GetStringSetting("SettingsMain", "EstimateFooter")) Then
                strFooter = ""
            Else
                strFooter = CType(DBGetSet.GetStringSetting("SettingsMain", "EstimateFooter"), String)
            End If
        End If
        Try
            Dim strSQL As String
            ' Only the first SettingsMain row feeds the business block; with no row the fields
            ' stay blank. Prefixing "" to each Item turns DBNull into an empty string instead of
            ' raising.
            strSQL = "select BusinessName, Street, City, State, PostalCode, Phone, EmailAddress, Logo1, Logo2 from SettingsMain"
            Dim objConnection As New OleDbConnection(strPublicConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
            If (objDataReader.Read()) Then
                strBusinessName = "" & objDataReader.Item("BusinessName")
                strBusinessStreet = "" & objDataReader.Item("Street")
                ' City, State and PostalCode are joined as "Springfield, FL 32000". If all three
                ' are null, the result is just the comma and spaces.
                strBusinessCityStatePostalCode = "" & objDataReader.Item("City") & ", " & objDataReader.Item("State") & " " & objDataReader.Item("PostalCode")
                ' Only the Phone column feeds strBusinessPhoneFax.
                strBusinessPhoneFax = "" & objDataReader.Item("Phone")
                strBusinessEmailAddress = "" & objDataReader.Item("EmailAddress")
                ' The logo paths read here are replaced below by the blank-image check, which
                ' picks either the temporary file or strPublicLogo1 and strPublicLogo2.
                strLogoLocation1 = "" & objDataReader.Item("Logo1")
                strLogoLocation2 = "" & objDataReader.Item("Logo2")
            End If
            objDataReader.Close()
            objConnection.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
        Dim strWarrantyInfo As String
        strWarrantyInfo = String.Empty
        strSQL = "SELECT * from SettingsMain"
        Try
            Dim objData As New GetData
            Dim dsData As New DataSet
            dsData = objData.ReadData(strSQL)
            ' Every SettingsMain row is visited and the last one sets the warranty values. Val
            ' turns a null or non-numeric column into 0.
            For Each dr As DataRow In dsData.Tables(0).Rows
                intWarrantyRunTime = CType(Val("" & dr.Item("WarrantyRunTime")), Integer)
                intWarrantyMonths = CType(Val("" & dr.Item("WarrantyMonths")), Integer)
                ' With WarrantyMonths 12 and WarrantyRunTime 12000, this builds "Warranty of
                ' 12months/ 12000miles on all parts and labor unless otherwise specified." If the
                ' query fails, strWarrantyInfo stays empty.
                strWarrantyInfo = "Warranty of " & intWarrantyMonths & "months/ " & intWarrantyRunTime & "miles on all parts and labor unless otherwise specified."
            Next
        Catch ex As Exception
            Dim objErrorLogging As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorLogging.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
        ' The temporary bitmap path wins whenever CreateBlankImage1 ran during this load.
        ' Otherwise the global logo path is used unchanged.
        If booCreatedBlankImage1 Then
            strLogoLocation1 = "c:\SYSAFENApps\tmpLogo1.bmp"
        Else
            strLogoLocation1 = strPublicLogo1
        End If
        If booCreatedBlankImage2 Then
            strLogoLocation2 = "c:\SYSAFENApps\tmpLogo2.bmp"
        Else
            strLogoLocation2 = strPublicLogo2
        End If
        Try
            Dim strSQL As String
            ' Estimates read EstimatesMain and jump past the invoice choice to the shared reader
            ' code. Invoices read OpenInvoicesMain when booPublicOpenInvoice is set, and
            ' InvoicesMain otherwise. All three tables must expose the column names read below.
            If strPublicOrderType = "Estimate" Then
                strSQL = "select * from EstimatesMain where OrderID=" & intOrderID
                GoTo GetData
            End If
            If booPublicOpenInvoice Then
                strSQL = "select * from OpenInvoicesMain where OrderID=" & intOrderID
            Else
                strSQL = "select * from InvoicesMain where OrderID=" & intOrderID
            End If
GetData:    Dim objConnection As New OleDbConnection(strPublicConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
            ' With no header row, the customer and equipment fields stay blank, and the totals
            ' keep the values they held before this call.
            If (objDataReader.Read()) Then
                ' GetDatePrinted may fill an empty DatePrinted from OrdersMain and, for invoices,
                ' write that date back.
                strDatePrinted = GetDatePrinted("" & objDataReader.Item("DatePrinted"), intOrderID)
                ' PrintDate and OrderNumber are converted without a null check. A DBNull or
                ' non-numeric value raises here and jumps to the Catch, so every field after it
                ' keeps its cleared or earlier value.
                dtPrintDate = objDataReader.Item("PrintDate")
                intOrderNumber = "" & objDataReader.Item("OrderNumber")
                strTaxName1 = ReportProcs.FormatForOrderReport("" & objDataReader.Item("Tax1Name"))
                strTaxName2 = ReportProcs.FormatForOrderReport("" & objDataReader.Item("Tax2Name"))
                strFooterText = "" & objDataReader.Item("Footer")
                strCustomerName = ReportProcs.FormatForOrderReport("" & objDataReader.Item("CustomerName"))
                strCustomerStreet = ReportProcs.FormatForOrderReport("" & objDataReader.Item("CustomerStreet"))
                strCustomerCityStatePostalCode = ReportProcs.FormatForOrderReport("" & objDataReader.Item("CustomerCityStatePostalCode"))
                strCustomerEmail = ReportProcs.FormatForOrderReport("" & objDataReader.Item("CustomerEmail"))
                strCustomerPhone = ReportProcs.FormatForOrderReport("" & objDataReader.Item("CustomerPhone"))
                strEmployeeName = "" & objDataReader.Item("EmployeeName")
                strEquipmentName = ReportProcs.FormatForOrderReport("" & objDataReader.Item("EquipmentName"))
                ' The label is joined before formatting, so an empty EIN still gives "EIN:".
                ' TagNumber and Odometer work the same way.
                strEIN = ReportProcs.FormatForOrderReport("EIN:" & objDataReader.Item("EIN"))
                strTagNumber = ReportProcs.FormatForOrderReport("TagNumber:" & objDataReader.Item("TagNumber"))
                strRunTimeCurrent = ReportProcs.FormatForOrderReport("Odometer: " & objDataReader.Item("RunTimeCurrent"))
                dblTTLLabor = Val("" & objDataReader.Item("TTLLabor"))
                dblTTLParts = Val("" & objDataReader.Item("TTLParts"))
                dblTTLSublets = Val("" & objDataReader.Item("TTLSublets"))
                dblTTLFuelOil = Val("" & objDataReader.Item("TTLFuelOil"))
                dblTTLMiscItems = Val("" & objDataReader.Item("TTLMisc"))
                dblTTLJobPacks = Val("" & objDataReader.Item("TTLJobPacks"))
                dblTTLShopMats = Val("" & objDataReader.Item("TTLShopMats"))
                dblTTLFees = Val("" & objDataReader.Item("TTLFees"))
                ' With sublets 10, fuel/oil 5, misc 2, job packs 20 and shop mats 3, "Normal"
                ' gives 40 and any other report type gives 37. Fees are never part of this sum.
                If strPublicReportType = "Normal" Then
                    dblTTLOther = dblTTLSublets + dblTTLFuelOil + dblTTLMiscItems + dblTTLJobPacks + dblTTLShopMats
                Else
                    dblTTLOther = dblTTLSublets + dblTTLFuelOil + dblTTLMiscItems + dblTTLJobPacks
                End If
                dblTTLTax1 = Val("" & objDataReader.Item("TTLTax1"))
                dblTTLTax2 = Val("" & objDataReader.Item("TTLTax2"))
                dblTTLTotal = Val("" & objDataReader.Item("TTLTotal"))
                ' Val keeps only a leading number, so the stored text is numeric. A PaidText that
                ' does not start with a digit yields "0".
                strPaidText = "" & Val("" & objDataReader.Item("PaidText"))
                ' The note text is added only when OrdersMain marks the order with PrintNotes.
                ' Otherwise only the bare label "Notes:" prints.
                If PrintNotes(intOrderID) = True Then
                    strNotes = "Notes: " & objDataReader.Item("Notes")
                Else
                    strNotes = "Notes:"
                End If
            End If
            objDataReader.Close()
            objConnection.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
        ' strSymptoms is cleared and passed on empty. Symptom text reaches the report as
        ' rptInvoiceAllSymptoms rows instead: one per non-null OrdersSymptoms row, in reader
        ' order.
        strSymptoms = ""
        Try
            Dim strSQL As String
            strSQL = "select * from OrdersSymptoms where OrderID=" & intOrderID
            Dim objConnection As New OleDbConnection(strPublicConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
            While objDataReader.Read()
                If IsDBNull(objDataReader.Item("Symptom")) Then
                Else
                    WriteReportInfoSymptoms("" & objDataReader.Item("Symptom"))
                End If
            End While
            objDataReader.Close()
            objConnection.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
        ' The payment type is looked up only when strPublicReportType is "Invoice"; otherwise it
        ' is blank. The IntendedPaymentMethod column it lands in is nvarchar(10).
        If strPublicReportType = "Invoice" Then
            Dim objReportProcs As New ReportProcs
            strPaymentType = objReportProcs.GetPaymentType(intOrderID)
        Else
            strPaymentType = ""
        End If
        ' Writes the one rptInvoiceAllMain row that the main dataset is filled from. It runs
        ' before the item queries, so a failure there still leaves the header row in place. The
        ' EstInvHeader1 setting is read inline with CStr, outside any Try, so an exception from
        ' that read stops the method here.
        WriteReportInfoMain( _
            strDatePrinted, _
            intOrderNumber, _
            strBusinessName, _
            strBusinessStreet, _
            strBusinessCityStatePostalCode, _
            strBusinessPhoneFax, _
            strBusinessEmailAddress, _
            strBusinessWebsite, _
            strCustomerName, _
            strCustomerStreet, _
            strCustomerCityStatePostalCode, _
            strCustomerEmail, _
            strCustomerPhone, _
            strEmployeeName, _
            strEquipmentName, _
            strEIN, _
            strTagNumber, _
            strRunTimeCurrent, _
            strTaxName1, _
            strTaxName2, _
            dblTTLLabor, _
            dblTTLParts, _
            dblTTLSublets, _
            dblTTLFuelOil, _
            dblTTLMiscItems, _
            dblTTLOther, _
            dblTTLShopMats, _
            dblTTLFees, _
            dblTTLTax1, _
            dblTTLTax2, _
            dblTTLTotal, _
            strSymptoms, _
            strPaidText, _
            strFooter, _
            dblTTLTotal, _
            strNotes, _
            strPublicOrderType, _
            CStr(DBGetSet.GetStringSetting("SettingsMain", "EstInvHeader1")), _
            strWarrantyInfo, _
            strPaymentType, _
            strLogoLocation1, _
            strLogoLocation2)
        ' Each part's quantity is the sum of the ten location columns. For example, 2 at
        ' Loc1PartQty and 3 at Loc4PartQty with the rest 0 gives 5. That sum is stored as the
        ' line's Qty.
        Try
            Dim intQty As Integer
            intQty = 0
            Dim strSQL As String
            strSQL = "select * from OrdersItems where ItemType='Parts' and OrderID=" & intOrderID
            Dim objConnection As New OleDbConnection(strPublicConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
            While objDataReader.Read()
                intQty = objDataReader.Item("Loc1PartQty") + _
                    objDataReader.Item("Loc2PartQty") + _
                    objDataReader.Item("Loc3PartQty") + _
                    objDataReader.Item("Loc4PartQty") + _
                    objDataReader.Item("Loc5PartQty") + _
                    objDataReader.Item("Loc6PartQty") + _
                    objDataReader.Item("Loc7PartQty") + _
                    objDataReader.Item("Loc8PartQty") + _
                    objDataReader.Item("Loc9PartQty") + _
                    objDataReader.Item("Loc10PartQty")
                WriteReportInfoParts( _
                    objDataReader.Item("ItemCode"), _
                    objDataReader.Item("ItemName"), _
                    Val("" & objDataReader.Item("SinglePrice")), _
                    Val("" & objDataReader.Item("TotalPrice")), _
                    intQty)
            End While
            objDataReader.Close()
            objConnection.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
        ' Labor lines carry their LaborHours into the numeric(18,2) column of rptInvoiceAllLabor.
        Try
            Dim strSQL As String
            strSQL = "select * from OrdersItems where ItemType='Labor' and OrderID=" & intOrderID
            Dim objConnection As New OleDbConnection(strPublicConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
            While objDataReader.Read()
                WriteReportInfoLabor( _
                    objDataReader.Item("ItemCode"), _
                    objDataReader.Item("ItemName"), _
                    Val("" & objDataReader.Item("SinglePrice")), _
                    Val("" & objDataReader.Item("TotalPrice")), _
                    Val("" & objDataReader.Item("LaborHours")))
            End While
            objDataReader.Close()
            objConnection.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
        ' Sublets are written to rptInvoiceAllLabor with LaborHours fixed at 1, so they print
        ' among the labor lines rather than the parts.
        Try
            Dim strSQL As String
            strSQL = "select * from OrdersItems where ItemType='Sublets' and OrderID=" & intOrderID
            Dim objConnection As New OleDbConnection(strPublicConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
            While objDataReader.Read()
                WriteReportInfoLabor( _
                    "" & objDataReader.Item("ItemCode"), _
                    "" & objDataReader.Item("ItemName"), _
                    Val("" & objDataReader.Item("SinglePrice")), _
                    Val("" & objDataReader.Item("TotalPrice")), _
                    1)
            End While
            objDataReader.Close()
            objConnection.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
        ' Fuel/oil lines go to rptInvoiceAllParts using their own Qty column. Assigning Val's
        ' Double to an Integer rounds it with banker's rounding, so 1.5 becomes 2 and 2.5 also
        ' becomes 2.
        Try
            Dim intQty As Integer = 0
            Dim strSQL As String
            strSQL = "select * from OrdersItems where ItemType='FuelOil' and OrderID=" & intOrderID
            Dim objConnection As New OleDbConnection(strPublicConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
            While objDataReader.Read()
                intQty = Val("" & objDataReader.Item("Qty"))
                WriteReportInfoParts( _
                    "" & objDataReader.Item("ItemCode"), _
                    "" & objDataReader.Item("ItemName"), _
                    Val("" & objDataReader.Item("SinglePrice")), _
                    Val("" & objDataReader.Item("TotalPrice")), _
                    intQty)
            End While
            objDataReader.Close()
            objConnection.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
        ' Misc items follow the fuel/oil path: same parts table, same Qty rounding.
        Try
            Dim strSQL As String
            strSQL = "select * from OrdersItems where ItemType='MiscItems' and OrderID=" & intOrderID
            Dim objConnection As New OleDbConnection(strPublicConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
            While objDataReader.Read()
                Dim intQty As Integer
                intQty = Val("" & objDataReader.Item("Qty"))
                WriteReportInfoParts( _
                    "" & objDataReader.Item("ItemCode"), _
                    "" & objDataReader.Item("ItemName"), _
                    Val("" & objDataReader.Item("SinglePrice")), _
                    Val("" & objDataReader.Item("TotalPrice")), _
                    intQty)
            End While
            objDataReader.Close()
            objConnection.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
        ' Job pack lines land in rptInvoiceAllParts with a quantity of 1.
        Try
            Dim strSQL As String
            strSQL = "select * from OrdersItems where ItemType='JobPacks' and OrderID=" & intOrderID
            Dim objConnection As New OleDbConnection(strPublicConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
            While objDataReader.Read()
                WriteReportInfoParts( _
                    "" & objDataReader.Item("ItemCode"), _
                    "" & objDataReader.Item("ItemName"), _
                    Val("" & objDataReader.Item("SinglePrice")), _
                    Val("" & objDataReader.Item("TotalPrice")), _
                    1)
            End While
            objDataReader.Close()
            objConnection.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
        ' Shop materials are staged only when strPublicInvoiceReportType is "Normal". This is a
        ' different global from the strPublicReportType used for dblTTLOther. The lines go to
        ' rptInvoiceAllOther tagged "ShopMats".
        If strPublicInvoiceReportType = "Normal" Then
            Try
                Dim intQty As Integer = 0
                Dim strSQL As String
                strSQL = "select * from OrdersItems where ItemType='ShopMats' and OrderID=" & intOrderID
                Dim objConnection As New OleDbConnection(strPublicConnectionString)
                objConnection.Open()
                Dim objCommand As New OleDbCommand(strSQL, objConnection)
                Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
                While objDataReader.Read()
                    intQty = Val("" & objDataReader.Item("Qty"))
                    WriteReportInfoOther( _
                        "ShopMats", _
                        "" & objDataReader.Item("ItemCode"), _
                        "" & objDataReader.Item("ItemName"), _
                        Val("" & objDataReader.Item("SinglePrice")), _
                        Val("" & objDataReader.Item("TotalPrice")), _
                        intQty)
                End While
                objDataReader.Close()
                objConnection.Close()
            Catch ex As Exception
                Dim objErrorlog As New renveNix.ErrorLogging
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
                objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' On the first print an empty DatePrinted is replaced by the order's closed date, and for
    ''' invoices that date is written back to InvoicesMain so later prints show the same date. If
    ''' GetDateInvoiceClosed returns an empty string, the printed date stays empty.
    ''' </summary>
    Private Function GetDatePrinted(ByVal DatePrinted As String, ByVal OrderID As Integer) As String
        Dim strReturnValue As String
        strReturnValue = DatePrinted
        ' Only an empty DatePrinted triggers the lookup. A stored value is returned as it is, with
        ' no database write.
        If DatePrinted = "" Then
            Dim dtValue As DateTime
            Dim strClosed As String = GetDateInvoiceClosed(OrderID)
            If strClosed <> "" Then
                dtValue = strClosed
                strReturnValue = dtValue
                If strPublicOrderType = "Invoice" Then
                    Dim strSQL As String
                    ' Only InvoicesMain is updated. An estimate gets the closed date for this
                    ' print alone, and its stored DatePrinted stays empty.
                    strSQL = "Update InvoicesMain SET DatePrinted='" & strClosed & "' where OrderID=" & OrderID
                    RunSQL(strSQL, Me.Name.ToString + ": " + System.Reflection.MethodBase.GetCurrentMethod.Name)
                End If
            End If
        End If
        Return strReturnValue
    End Function
    ''' <summary>
    ''' Returns ClosedDateTime as short-date text, and a missing OrdersMain row yields today's date.
    ''' A null ClosedDateTime makes CDate raise, so the error is logged and the empty string comes
    ''' back; GetDatePrinted treats that as no date.
    ''' </summary>
    Private Function GetDateInvoiceClosed(ByVal OrderID As Integer) As String
        Dim dtReturnValue As String
        dtReturnValue = String.Empty
        Try
            Dim strSQL As String
            strSQL = "select ID, ClosedDateTime from OrdersMain where ID=" & OrderID
            Dim objConnection As New OleDbConnection(strPublicConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
            If (objDataReader.Read()) Then
                dtReturnValue = CDate(objDataReader.Item("ClosedDateTime")).ToShortDateString
            Else
                dtReturnValue = Date.Now.ToShortDateString
            End If
            objDataReader.Close()
            objConnection.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
        Return dtReturnValue
    End Function
    ''' <summary>
    ''' The result starts as False and becomes True only when the OrdersMain row exists and its
    ''' PrintNotes value compares equal to True. A missing row, a null, or a logged error leaves it
    ''' False.
    ''' </summary>
    Private Function PrintNotes(ByVal OrderID As Integer) As Object
        PrintNotes = False
        Try
            Dim strSQL As String
            strSQL = "select ID, PrintNotes from OrdersMain where ID=" & OrderID
            Dim objConnection As New OleDbConnection(strPublicConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
            If (objDataReader.Read()) Then
                If IsDBNull(objDataReader.Item("PrintNotes")) Then
                Else
                    If objDataReader.Item("PrintNotes") = True Then
                        PrintNotes = True
                    End If
                End If
            End If
            objDataReader.Close()
            objConnection.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Overwrites the customer name, email, street and city line from CustomersMain. With no
    ''' matching row the fields keep their current values, and the phone is not touched.
    ''' </summary>
    Private Sub GetCustomerInfo(ByVal CustomerID As Integer)
        Try
            Dim strSQL As String
            strSQL = "select * from CustomersMain where ID=" & CustomerID
            Dim cn As New OleDbConnection(strPublicConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)
            Dim dr As OleDbDataReader = cmd.ExecuteReader()
            If (dr.Read()) Then
                strCustomerName = ReportProcs.FormatForOrderReport("" & dr.Item("FullName"))
                strCustomerEmail = ReportProcs.FormatForOrderReport("" & dr.Item("Email"))
                strCustomerStreet = ReportProcs.FormatForOrderReport("" & dr.Item("Street"))
                strCustomerCityStatePostalCode = ReportProcs.FormatForOrderReport("" & dr.Item("City") & ", " & dr.Item("State") & " " & dr.Item("PostalCode"))
            End If
            dr.Close()
            cn.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the equipment name, EIN and tag from CustomersVehicles, reading the plate from
    ''' TagNumberPlate. Labels are prefixed before formatting, as in UpdateRptInvoiceAll.
    ''' </summary>
    Private Sub GetVehicleInfo(ByVal VehicleID As Integer)
        Try
            Dim strSQL As String
            strSQL = "select * from CustomersVehicles where ID=" & VehicleID
            Dim cn As New OleDbConnection(strPublicConnectionString)
            cn.Open()
            Dim cmd As New OleDbCommand(strSQL, cn)
            Dim dr As OleDbDataReader = cmd.ExecuteReader()
            If (dr.Read()) Then
                strEquipmentName = ReportProcs.FormatForOrderReport("" & dr.Item("EquipmentName"))
                strEIN = ReportProcs.FormatForOrderReport("EIN:" & dr.Item("EIN"))
                strTagNumber = ReportProcs.FormatForOrderReport("TagNumber:" & dr.Item("TagNumberPlate"))
            End If
            dr.Close()
            cn.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the form fields from live OrdersMain data rather than a stored header. The print date
    ''' is now, tax names and footer come from SettingsMain, and customer and vehicle details are
    ''' fetched by their IDs. The paid text is fixed at "Not Paid". Totals are assigned without Val,
    ''' so they need non-null numeric columns.
    ''' </summary>
    Private Sub PopulateForOpenInvoicePrint()
        Dim strSQL As String
        Try
            strSQL = "select * from OrdersMain where ID=" & intOrderID
            Dim objConnection As New OleDbConnection(strPublicConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            Dim objDataReader As OleDbDataReader = objCommand.ExecuteReader()
            If (objDataReader.Read()) Then
                dtPrintDate = Date.Now
                intOrderNumber = "" & objDataReader.Item("OrderNumber")
                strTaxName1 = ReportProcs.FormatForOrderReport("" & DBGetSet.GetStringSetting("SettingsMain", "Tax1Name"))
                strTaxName2 = ReportProcs.FormatForOrderReport("" & DBGetSet.GetStringSetting("Settingsmain", "Tax2Name"))
                strFooterText = CStr(DBGetSet.GetStringSetting("SettingsMain", "InvoiceFooter"))
                Call GetCustomerInfo(objDataReader.Item("CustomerID"))
                Call GetVehicleInfo(objDataReader.Item("VehicleID"))
                strRunTimeCurrent = ReportProcs.FormatForOrderReport("Odometer:" & objDataReader.Item("VehicleRunTimeCurrentCurrent"))
                dblTTLLabor = objDataReader.Item("TotalLabor")
                dblTTLParts = objDataReader.Item("TotalParts")
                dblTTLSublets = objDataReader.Item("TotalSublets")
                dblTTLFuelOil = objDataReader.Item("TotalFuelOil")
                dblTTLMiscItems = objDataReader.Item("TotalMiscItems")
                dblTTLTax1 = objDataReader.Item("TotalTax1")
                dblTTLTax2 = objDataReader.Item("TotalTax2")
                dblTTLTotal = objDataReader.Item("TotalTotal")
                strPaidText = "Not Paid"
                ' Empty notes print as the bare label "Notes:", matching the PrintNotes-off case
                ' in UpdateRptInvoiceAll.
                If objDataReader.Item("Notes") <> "" Then
                    strNotes = "Notes: " & objDataReader.Item("Notes")
                Else
                    strNotes = "Notes:"
                End If
            End If
            objDataReader.Close()
            objConnection.Close()
        Catch ex As Exception
            Dim objErrorlog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString
            objErrorlog.LogError(strAssemblyName, strLocation, ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal; for example, it's
    ''' becomes it''s. Nothing or an empty string comes back unchanged, and joining Nothing into the
    ''' statement adds no characters.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        If String.IsNullOrEmpty(Value) Then Return Value
        Return Value.Replace("'", "''")
    End Function
    Private Sub WriteReportInfoMain( _
                ByVal DatePrinted As String, _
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
        ' A non-blank employee name gets a "Tech: " prefix, while a blank one stays blank so no
        ' bare label prints. Trim is called on the argument, so callers pass "" rather than
        ' Nothing.
        If EmployeeName.Trim() <> "" Then
            EmployeeName = "Tech: " & EmployeeName
        End If
        ' When the setting equals that exact literal text, an empty header is stored instead.
        If EstInvHeader1 = "Estimate/Invoice Header 1" Then
            EstInvHeader1 = ""
        End If
        Dim strSQL As String
        ' The column list and the VALUES list must stay in the same order. A new field has to be
        ' added to both lists and, if it is a new column, to CreateTables as well.
        strSQL = "Insert into rptInvoiceAllMain("
        strSQL = strSQL & "DatePrinted, "
        strSQL = strSQL & "OrderNumber, "
        strSQL = strSQL & "BusinessName, "
        strSQL = strSQL & "BusinessStreet, "
        strSQL = strSQL & "BusinessCityStatePostalCode, "
        strSQL = strSQL & "BusinessPhoneFax, "
        strSQL = strSQL & "BusinessEmailAddress, "
        strSQL = strSQL & "BusinessWebsite, "
        strSQL = strSQL & "CustomerName, "
        strSQL = strSQL & "CustomerStreet, "
        strSQL = strSQL & "CustomerCityStatePostalCode, "
        strSQL = strSQL & "CustomerEmail, "
        strSQL = strSQL & "CustomerPhone, "
        strSQL = strSQL & "EmployeeName, "
        strSQL = strSQL & "EquipmentName, "
        strSQL = strSQL & "EIN, "
        strSQL = strSQL & "TagNumber, "
        strSQL = strSQL & "RunTimeCurrent, "
        strSQL = strSQL & "Tax1Name, "
        strSQL = strSQL & "Tax2Name, "
        strSQL = strSQL & "TTLLabor, "
        strSQL = strSQL & "TTLParts, "
        strSQL = strSQL & "TTLSublets, "
        strSQL = strSQL & "TTLFuelOil, "
        strSQL = strSQL & "TTLMiscItems, "
        strSQL = strSQL & "TTLOther, "
        strSQL = strSQL & "TTLShopMats, "
        strSQL = strSQL & "TTLFees, "
        strSQL = strSQL & "TTLTax1, "
        strSQL = strSQL & "TTLTax2, "
        strSQL = strSQL & "TTLTTL, "
        strSQL = strSQL & "PaidText, "
        strSQL = strSQL & "Footer, "
        strSQL = strSQL & "Notes, "
        strSQL = strSQL & "OrderType, "
        strSQL = strSQL & "EstInvHeader1, "
        strSQL = strSQL & "WarrantyInfo, "
        strSQL = strSQL & "IntendedPaymentMethod, "
        strSQL = strSQL & "Logo1Location, "
        strSQL = strSQL & "Logo2Location "
        strSQL = strSQL & ") Values ( "
        ' Text values are quoted after passing through SqlText. OrderNumber goes in bare as a
        ' number.
        strSQL = strSQL & "'" & SqlText(DatePrinted) & "',"
        strSQL = strSQL & "" & OrderNumber & ","
        strSQL = strSQL & "'" & SqlText(BusinessName) & "',"
        strSQL = strSQL & "'" & SqlText(BusinessStreet) & "',"
        strSQL = strSQL & "'" & SqlText(BusinessCityStatePostalCode) & "',"
        strSQL = strSQL & "'" & SqlText(BusinessPhoneFax) & "',"
        strSQL = strSQL & "'" & SqlText(BusinessEmailAddress) & "',"
        strSQL = strSQL & "'" & SqlText(BusinessWebsite) & "',"
        strSQL = strSQL & "'" & SqlText(CustomerName) & "',"
        strSQL = strSQL & "'" & SqlText(CustomerStreet) & "',"
        strSQL = strSQL & "'" & SqlText(CustomerCityStatePostalCode) & "',"
        strSQL = strSQL & "'" & SqlText(CustomerEmail) & "',"
        strSQL = strSQL & "'" & SqlText(CustomerPhone) & "',"
        strSQL = strSQL & "'" & SqlText(EmployeeName) & "',"
        strSQL = strSQL & "'" & SqlText(EquipmentName) & "',"
        strSQL = strSQL & "'" & SqlText(EIN) & "',"
        strSQL = strSQL & "'" & SqlText(TagNumber) & "',"
        strSQL = strSQL & "'" & SqlText(RunTimeCurrent) & "',"
        strSQL = strSQL & "'" & SqlText(Tax1Name) & "',"
        strSQL = strSQL & "'" & SqlText(Tax2Name) & "',"
        ' Totals are written as quoted text built from each Double's string form. The database
        ' converts that text into the money columns.
        strSQL = strSQL & "'" & TTLLabor & "',"
        strSQL = strSQL & "'" & TTLParts & "',"
        strSQL = strSQL & "'" & TTLSublets & "',"
        strSQL = strSQL & "'" & TTLFuelOil & "',"
        strSQL = strSQL & "'" & TTLMiscItems & "',"
        strSQL = strSQL & "'" & TTLOther & "',"
        strSQL = strSQL & "'" & TTLShopSupplies & "',"
        strSQL = strSQL & "'" & TTLFees & "',"
        strSQL = strSQL & "'" & TTLTax1 & "',"
        strSQL = strSQL & "'" & TTLTax2 & "',"
        strSQL = strSQL & "'" & TTLTTL & "',"
        strSQL = strSQL & "'" & SqlText(PaidText) & "',"
        strSQL = strSQL & "'" & SqlText(Footer) & "',"
        strSQL = strSQL & "'" & SqlText(Notes) & "',"
        strSQL = strSQL & "'" & SqlText(OrderType) & "',"
        strSQL = strSQL & "'" & SqlText(EstInvHeader1) & "',"
        strSQL = strSQL & "'" & SqlText(WarrantyInfo) & "',"
        strSQL = strSQL & "'" & SqlText(IntendedPaymentMethod) & "',"
        strSQL = strSQL & "'" & SqlText(LogoLocation1) & "',"
        strSQL = strSQL & "'" & SqlText(LogoLocation2) & "')"

        ' The second argument joins the form's Name and this method's name with a colon, and
        ' RunSQL receives it along with the statement.
        RunSQL(strSQL, Me.Name.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Inserts one line into rptInvoiceAllParts. ItemName receives "code-name": code "F12" and name
    ''' "Oil filter" give "F12-Oil filter". The result is cut to 300 characters to fit the
    ''' nvarchar(300) column. Prices and Qty go in unquoted as numbers.
    ''' </summary>
    Private Sub WriteReportInfoParts( _
                ByVal ItemCode As String, _
                ByVal ItemName As String, _
                ByVal SinglePrice As Double, _
                ByVal ExtendedPrice As Double, _
                ByVal Qty As Integer)
        Dim strItemDesc As String
        strItemDesc = ItemCode & "-" & ItemName
        If strItemDesc.Length > 300 Then strItemDesc = strItemDesc.Substring(0, 300)
        Dim strSQL As String
        strSQL = "Insert into rptInvoiceAllParts("
        strSQL = strSQL & "ItemCode, "
        strSQL = strSQL & "ItemName, "
        strSQL = strSQL & "SinglePrice, "
        strSQL = strSQL & "ExtendedPrice, "
        strSQL = strSQL & "Qty "
        strSQL = strSQL & ") Values ( "
        strSQL = strSQL & "'" & SqlText(ItemCode) & "',"
        strSQL = strSQL & "'" & SqlText(strItemDesc) & "',"
        strSQL = strSQL & "" & SinglePrice & ","
        strSQL = strSQL & "" & ExtendedPrice & ","
        strSQL = strSQL & "" & Qty & ""
        strSQL = strSQL & ")"
        RunSQL(strSQL, Me.Name.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Works like WriteReportInfoParts, but the last value goes to LaborHours in
    ''' rptInvoiceAllLabor. Sublets also pass through here with 1 hour.
    ''' </summary>
    Private Sub WriteReportInfoLabor( _
                ByVal ItemCode As String, _
                ByVal ItemName As String, _
                ByVal SinglePrice As Double, _
                ByVal ExtendedPrice As Double, _
                ByVal LaborHours As Double)
        Dim strItemDesc As String
        strItemDesc = ItemCode & "-" & ItemName
        If strItemDesc.Length > 300 Then strItemDesc = strItemDesc.Substring(0, 300)
        Dim strSQL As String
        strSQL = "Insert into rptInvoiceAllLabor("
        strSQL = strSQL & "ItemCode, "
        strSQL = strSQL & "ItemName, "
        strSQL = strSQL & "SinglePrice, "
        strSQL = strSQL & "ExtendedPrice, "
        strSQL = strSQL & "LaborHours "
        strSQL = strSQL & ") Values ( "
        strSQL = strSQL & "'" & SqlText(ItemCode) & "',"
        strSQL = strSQL & "'" & SqlText(strItemDesc) & "',"
        strSQL = strSQL & "" & SinglePrice & ","
        strSQL = strSQL & "" & ExtendedPrice & ","
        strSQL = strSQL & "" & LaborHours & ""
        strSQL = strSQL & ")"
        RunSQL(strSQL, Me.Name.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Works like WriteReportInfoParts, writing to rptInvoiceAllOther. Only the ShopMats block
    ''' calls it.
    ''' </summary>
    Private Sub WriteReportInfoOther( _
                ByVal ItemType As String, _
                ByVal ItemCode As String, _
                ByVal ItemName As String, _
                ByVal SinglePrice As Double, _
                ByVal ExtendedPrice As Double, _
                ByVal Qty As Integer)
        Dim strItemDesc As String
        strItemDesc = ItemCode & "-" & ItemName
        If strItemDesc.Length > 300 Then strItemDesc = strItemDesc.Substring(0, 300)
        Dim strSQL As String
        strSQL = "Insert into rptInvoiceAllOther("
        strSQL = strSQL & "ItemCode, "
        strSQL = strSQL & "ItemName, "
        strSQL = strSQL & "SinglePrice, "
        strSQL = strSQL & "ExtendedPrice, "
        strSQL = strSQL & "Qty "
        strSQL = strSQL & ") Values ( "
        strSQL = strSQL & "'" & SqlText(ItemCode) & "',"
        strSQL = strSQL & "'" & SqlText(strItemDesc) & "',"
        strSQL = strSQL & "" & SinglePrice & ","
        strSQL = strSQL & "" & ExtendedPrice & ","
        strSQL = strSQL & "" & Qty & ""
        strSQL = strSQL & ")"
        RunSQL(strSQL, Me.Name.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Inserts one symptom row. The Symptom column is ntext, so no length cut is applied here.
    ''' </summary>
    Private Sub WriteReportInfoSymptoms( _
                ByVal Symptom As String)
        Dim strSQL As String
        strSQL = "Insert into rptInvoiceAllSymptoms("
        strSQL = strSQL & "Symptom "
        strSQL = strSQL & ") Values ( "
        strSQL = strSQL & "'" & SqlText(Symptom) & "'"
        strSQL = strSQL & ")"
        RunSQL(strSQL, Me.Name.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Creates the six staging tables using Access/Jet DDL, where AUTOINCREMENT supplies the key.
    ''' Column names must match the INSERT statements and the fields the report and subreports bind
    ''' to. Load drops the tables first, so these CREATE statements do not meet an existing table.
    ''' </summary>
    Sub CreateTables()
        Dim strSQL As String
        strSQL = "CREATE TABLE rptInvoiceAllMain ("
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
        ' RunTimeCurrentOut is not in WriteReportInfoMain's column list, so it stays null in the
        ' staged row.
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
        ' Tax labels longer than 15 characters and payment types longer than 10 exceed the widths
        ' declared here.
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
        RunSQL(strSQL, Me.Name.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name)
        strSQL = "CREATE TABLE rptInvoiceAllParts ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        ' Qty and LaborHours are numeric(18,2), although the parts, other and labor writers pass
        ' whole-number quantities for Qty.
        strSQL = strSQL & "Qty numeric(18,2),"
        strSQL = strSQL & "ItemCode nvarchar(50),"
        strSQL = strSQL & "ItemName nvarchar(300),"
        strSQL = strSQL & "SinglePrice money,"
        strSQL = strSQL & "ExtendedPrice money"
        strSQL = strSQL & ")"
        RunSQL(strSQL, Me.Name.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name)
        strSQL = "CREATE TABLE rptInvoiceAllLabor ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "LaborHours numeric(18,2),"
        strSQL = strSQL & "ItemCode nvarchar(50),"
        strSQL = strSQL & "ItemName nvarchar(300),"
        strSQL = strSQL & "SinglePrice money,"
        strSQL = strSQL & "ExtendedPrice money"
        strSQL = strSQL & ")"
        RunSQL(strSQL, Me.Name.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name)
        strSQL = "CREATE TABLE rptInvoiceAllOther ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "Qty numeric(18,2),"
        strSQL = strSQL & "ItemCode nvarchar(50),"
        strSQL = strSQL & "ItemName nvarchar(300),"
        strSQL = strSQL & "ItemType nvarchar(50),"
        strSQL = strSQL & "SinglePrice money,"
        strSQL = strSQL & "ExtendedPrice money"
        strSQL = strSQL & ")"
        RunSQL(strSQL, Me.Name.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name)
        strSQL = "CREATE TABLE rptInvoiceAllJobPacks ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "Qty numeric(18,2),"
        strSQL = strSQL & "ItemCode nvarchar(50),"
        strSQL = strSQL & "ItemName nvarchar(300),"
        strSQL = strSQL & "ItemType nvarchar(50),"
        strSQL = strSQL & "SinglePrice money,"
        strSQL = strSQL & "ExtendedPrice money"
        strSQL = strSQL & ")"
        RunSQL(strSQL, Me.Name.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name)
        strSQL = "CREATE TABLE rptInvoiceAllSymptoms ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "Symptom ntext"
        strSQL = strSQL & ")"
        RunSQL(strSQL, Me.Name.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Also reached through the Esc key, because Load sets this button as CancelButton.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each call reads the whole rptInvoiceAllParts table into a new DataSet and registers it as
    ''' "oledb_rptInvoiceAllParts". That name must match the dataset name declared in the subreport
    ''' definition, or the subreport finds no rows under it.
    ''' </summary>
    Public Sub SetSub1DataSource(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Dim strSQL As String
        strSQL = "SELECT * from rptInvoiceAllParts"
        Using adapter As New OleDbDataAdapter(strSQL, strPublicConnectionString)
            Using tsourceTable As New DataSet()
                adapter.Fill(tsourceTable, "rptInvoiceAllParts")
                Dim datasource As New ReportDataSource("oledb_rptInvoiceAllParts", tsourceTable.Tables("rptInvoiceAllParts"))
                e.DataSources.Add(datasource)
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Same pattern for labor and sublet lines, registered under "oledb_rptInvoiceAllLabor".
    ''' </summary>
    Public Sub SetSub2DataSource(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Dim strSQL As String
        strSQL = "SELECT * from rptInvoiceAllLabor"
        Using adapter As New OleDbDataAdapter(strSQL, strPublicConnectionString)
            Using tsourceTable As New DataSet()
                adapter.Fill(tsourceTable, "rptInvoiceAllLabor")
                Dim datasource As New ReportDataSource("oledb_rptInvoiceAllLabor", tsourceTable.Tables("rptInvoiceAllLabor"))
                e.DataSources.Add(datasource)
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Same pattern for symptom rows, registered under "oledb_rptInvoiceAllSymptoms". The rows come
    ''' from WriteReportInfoSymptoms, one per non-null OrdersSymptoms entry.
    ''' </summary>
    Public Sub SetSub4DataSource(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Dim strSQL As String
        strSQL = "SELECT * from rptInvoiceAllSymptoms"
        Using adapter As New OleDbDataAdapter(strSQL, strPublicConnectionString)
            Using tsourceTable As New DataSet()
                adapter.Fill(tsourceTable, "rptInvoiceAllSymptoms")
                Dim datasource As New ReportDataSource("oledb_rptInvoiceAllSymptoms", tsourceTable.Tables("rptInvoiceAllSymptoms"))
                e.DataSources.Add(datasource)
            End Using
        End Using
    End Sub
End Class
