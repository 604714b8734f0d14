' Builds and shows a payment receipt for one order in a ReportViewer by staging rows in a scratch
' database table. On load the form calls the drop routine for rptPaymentReceipt, recreates the
' table, and writes blank bitmaps for logos that fail validation. It then reads the order header
' and its parts and labor lines, and inserts one table row per line item; each row carries the
' full header, the totals and the logo paths. Only after those inserts does the typed table
' adapter fill the report's dataset over the same connection string, so the order of steps in the
' Load handler matters. The order ID and connection come from the constructor, and the logo paths,
' order type and app initials come from PublicVars.
Option Explicit On

Imports System.Data
Imports Microsoft.Reporting.WinForms

Public Class PaymentReceipt
    ''' <summary>
    ''' Helper instance: ValidateImage decides whether a configured logo path is usable, and
    ''' FormatForOrderReport normalizes header fields read from the order row.
    ''' </summary>
    Dim ReportProcs As New ReportProcs

    ''' <summary>
    ''' Holds the SELECT text of whichever query UpdaterptPaymentReceipt is running; each query
    ''' overwrites it just before use.
    ''' </summary>
    Dim strSQL As String

    Dim strComBusinessName As String
    Dim strComStreet As String
    Dim strComCityStateZip As String
    Dim strComPhone As String
    Dim strComFax As String
    Dim strComEmail As String
    Dim strVIN As String
    Dim strMileage As String
    Dim strReportType As String
    ''' <summary>
    ''' Written to the Notes column of every inserted row; SqlText turns a Nothing value into an
    ''' empty quoted literal.
    ''' </summary>
    Dim strNotes As String
    Dim strFooterText As String
    ''' <summary>
    ''' Both tax names are set from the order header in UpdaterptPaymentReceipt and read directly by
    ''' WriteReportInfo, so they must be filled before any item row is inserted.
    ''' </summary>
    Dim strTaxName1 As String
    Dim strTaxName2 As String
    Dim strPaid As String

    ''' <summary>
    ''' Set by CreateBlankImage1/2 after their bitmap is saved; UpdaterptPaymentReceipt reads them
    ''' to choose between the temporary bitmap path and the configured logo path.
    ''' </summary>
    Dim booCreatedBlankImage1 As Boolean
    Dim booCreatedBlankImage2 As Boolean

    ''' <summary>
    ''' Used for settings, order queries, table DDL, inserts and the table adapter, so the report
    ''' reads the same database the rows were written to.
    ''' </summary>
    Dim ConnectionString As String
    ''' <summary>
    ''' Concatenated straight into the SELECT statements; being an Integer, it contributes only
    ''' digits and an optional sign.
    ''' </summary>
    Dim OrderID As Integer

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Besides storing the connection and order, this overwrites the global PublicVars.AppInitials,
    ''' which GetIcon later uses to build the icon file name.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classOrderID As Integer)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

        ConnectionString = classConnectionString
        PublicVars.AppInitials = classAppInitials
        OrderID = classOrderID

    End Sub

#End Region

    Private Sub PaymentReceipt_FormClosing(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                    Handles Me.FormClosing
    End Sub

    Private Sub PaymentReceipt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetIcon()

        ' The staged rows hold logo file paths rather than image bytes, and the viewer only loads
        ' images from such paths when external images are enabled.
        ReportViewer1.LocalReport.EnableExternalImages = True

        'header/footer variables
        booCreatedBlankImage1 = False
        ' Reset on every load so a blank image from an earlier opening is not assumed to exist.
        booCreatedBlankImage2 = False

        ' Maps the Escape key to btnClose, so Escape closes the form through btnClose_Click.
        CancelButton = btnClose

        'drop rpt table if it exists
        Dim RunFuncs As New renveNix.DBGetSetCommon(ConnectionString)
        ' This must come before CreateTables, whose CREATE TABLE runs without any existence check.
        RunFuncs.PublicDropTable("rptPaymentReceipt")

        'create rpt table if it does not exist
        CreateTables()

        PauseTime(0)

        'if image does not validate, create a blank one.
        If ReportProcs.ValidateImage(PublicVars.strPublicLogo1) = False Then
            ' Must run before UpdaterptPaymentReceipt, which reads booCreatedBlankImage1 when
            ' choosing the logo path.
            CreateBlankImage1()
        End If
        If ReportProcs.ValidateImage(PublicVars.strPublicLogo2) = False Then
            CreateBlankImage2()
        End If

        ' Writes every report row; it has to precede Fill, or the adapter reads an empty table.
        UpdaterptPaymentReceipt()

        PauseTime(1)

        ' Setting the connection at run time makes Fill read the scratch table from the database
        ' just written to.
        rptPaymentReceiptTableAdapter.Connection.ConnectionString = ConnectionString
        rptPaymentReceiptTableAdapter.Fill(SYSAFENAppsDataSet.rptPaymentReceipt)

        ' Renders again with the freshly filled dataset.
        ReportViewer1.RefreshReport()

    End Sub
    Private Sub GetIcon()
        Try
            ' The relative name resolves against the current working directory; for example,
            ' initials "ABC" give "ABC.ico". Any failure is swallowed and the form keeps its
            ' default icon.
            Me.Icon = New System.Drawing.Icon(PublicVars.AppInitials & ".ico")
        Catch ex As Exception
            'Do nothing
        End Try
    End Sub
    ''' <summary>
    ''' Writes a 230 by 180 all-white bitmap to a fixed path for use in place of the first logo,
    ''' then flags that it did so.
    ''' </summary>
    Private Sub CreateBlankImage1()
        'find image or create blank one
        Dim myBitmap As New Bitmap(230, 180)
        Dim myGraphics As Graphics = Graphics.FromImage(myBitmap)
        Dim solidRed As New SolidBrush(Color.Red)
        Dim solidBlue As New SolidBrush(Color.Blue)
        Dim solidGreen As New SolidBrush(Color.Green)
        Dim solidWhite As New SolidBrush(Color.White)
        Dim blackPen As New Pen(Color.Black, 2)

        ' Painting the whole canvas white matters because a new Bitmap starts with transparent
        ' pixels.
        myGraphics.FillRectangle(solidWhite, 0, 0, 230, 180)
        ' The c:\SYSAFENApps folder must already exist. Otherwise Save throws, and with no
        ' handler here the error escapes the Load event.
        myBitmap.Save("c:\SYSAFENApps\tmpLogo1.bmp")
        myGraphics.Dispose()
        myBitmap.Dispose()
        solidRed.Dispose()
        solidBlue.Dispose()
        solidGreen.Dispose()
        solidWhite.Dispose()
        blackPen.Dispose()

        ' Set last, so it is True only when Save returned without throwing.
        booCreatedBlankImage1 = True
    End Sub

    ''' <summary>
    ''' Same steps as CreateBlankImage1 for the second logo, written to tmpLogo2.bmp in the same
    ''' folder, which must already exist.
    ''' </summary>
    Private Sub CreateBlankImage2()
        'find image or create blank one
        Dim myBitmap As New Bitmap(230, 180)
        Dim myGraphics As Graphics = Graphics.FromImage(myBitmap)
        Dim solidRed As New SolidBrush(Color.Red)
        Dim solidBlue As New SolidBrush(Color.Blue)
        Dim solidGreen As New SolidBrush(Color.Green)
        Dim solidWhite As New SolidBrush(Color.White)
        Dim blackPen As New Pen(Color.Black, 2)

        myGraphics.FillRectangle(solidWhite, 0, 0, 230, 180)
        myBitmap.Save("c:\SYSAFENApps\tmpLogo2.bmp")
        myGraphics.Dispose()
        myBitmap.Dispose()
        solidRed.Dispose()
        solidBlue.Dispose()
        solidGreen.Dispose()
        solidWhite.Dispose()
        blackPen.Dispose()

        booCreatedBlankImage2 = True
    End Sub

    ''' <summary>
    ''' Reads business settings and the order header, then inserts one scratch row per parts line
    ''' and per labor line, each repeating the header and totals. Each of the three queries has its
    ''' own handler that logs the error and continues, so a failure leaves earlier rows and values
    ''' in place.
    ''' </summary>
    Private Sub UpdaterptPaymentReceipt()
        Dim dblTotalLabor As Double
        Dim dblTotalParts As Double
        Dim dblTax1Total As Double
        Dim dblTax2Total As Double
        Dim dblTotal As Double

        Dim datDatePrinted As Date

        Dim intOrderNumber As Integer

        Dim strTaxSplitLabel1 As String = String.Empty
        Dim strTaxSplitLabel2 As String = String.Empty
        ' These temporary paths must match the ones CreateBlankImage1 and CreateBlankImage2 save
        ' to.
        Dim strLogo1 As String = If(booCreatedBlankImage1, "c:\SYSAFENApps\tmpLogo1.bmp", PublicVars.strPublicLogo1)
        Dim strLogo2 As String = If(booCreatedBlankImage2, "c:\SYSAFENApps\tmpLogo2.bmp", PublicVars.strPublicLogo2)

        Dim sdfGetSettings As New renveNix.DBGetSetSettings(ConnectionString)

        Dim i As Integer

        Dim strBusinessName As String
        Dim strCompanyAddr1 As String
        Dim strCompanyAddr2 As String
        Dim strBusinessPhone As String
        Dim strBusinessEmail As String
        Dim strBusinessWebsite As String
        Dim strCustomerNameBill As String
        Dim strCustomerStreet As String
        Dim strCustomerCityStatePostal As String
        Dim strCustomerEmail As String
        Dim strCustomerPhone As String
        Dim strFax As String
        Dim strPaid As String
        Dim strItemCode As String
        Dim strFooter As String

        'get settings from table
        strBusinessName = ""
        strCompanyAddr1 = ""
        strCompanyAddr2 = ""
        strBusinessPhone = ""
        strBusinessEmail = ""
        strBusinessWebsite = ""
        strCustomerNameBill = ""
        strCustomerStreet = ""
        strCustomerCityStatePostal = ""
        strCustomerEmail = ""
        Dim strBusinessZip As String = ""
        strFax = ""
        strCustomerPhone = ""
        strPaid = ""
        strFooter = ""

        'get the invoice footer
        If IsDBNull(sdfGetSettings.PaymentReceiptFooter) = True Then
            strFooter = ""
        Else
            strFooter = sdfGetSettings.PaymentReceiptFooter
        End If

        'build the company address
        strBusinessName = sdfGetSettings.BusinessName
        strCompanyAddr1 = sdfGetSettings.Street
        ' City "Springfield", State "IL" and PostalCode "62701" give "Springfield, IL 62701";
        ' empty parts still leave the comma and spaces behind.
        strCompanyAddr2 = sdfGetSettings.City & ", " & sdfGetSettings.State & " " & sdfGetSettings.PostalCode
        strBusinessPhone = sdfGetSettings.Phone
        strBusinessEmail = sdfGetSettings.EmailAddress

        ' One header row is expected for the order.
        strSQL = "select * from EstimatesInvoicesMain where OrderID=" & OrderID

        Try
            Dim recMainData As New renveNix.GetData(ConnectionString)
            Dim dsMainData As New DataSet
            dsMainData = recMainData.ReadData(strSQL)

            ' If several rows come back, each pass overwrites the values, so the last row wins;
            ' with no rows, totals stay 0, names stay empty and the order number stays 0.
            For Each drMainData As DataRow In dsMainData.Tables(0).Rows
                ' Concatenating with "" turns a DBNull into an empty string, so Val returns 0
                ' instead of throwing; Val reads leading digits, e.g. "1042" gives 1042 and
                ' "12.50x" gives 12.5.
                i = Val("" & drMainData.Item("OrderNumber"))
                intOrderNumber = i
                strTaxName1 = ReportProcs.FormatForOrderReport(drMainData.Item("Tax1Name"))
                strTaxName2 = ReportProcs.FormatForOrderReport(drMainData.Item("Tax2Name"))
                strFooterText = "" & drMainData.Item("Footer")

                If strCustomerNameBill.Trim = "" Then
                    strCustomerNameBill = ReportProcs.FormatForOrderReport(drMainData.Item("CustomerName"))
                End If

                strCustomerNameBill = ReportProcs.FormatForOrderReport(drMainData.Item("CustomerName"))
                strCustomerStreet = ReportProcs.FormatForOrderReport(drMainData.Item("CustomerStreet"))
                strCustomerCityStatePostal = ReportProcs.FormatForOrderReport(drMainData.Item("CustomerCityStatePostalCode"))
                strCustomerEmail = ReportProcs.FormatForOrderReport("" & drMainData.Item("CustomerEmail"))

                ' These header totals are copied unchanged into every item row written below.
                dblTotalLabor = Val("" & drMainData.Item("TTLLabor"))
                dblTotalParts = Val("" & drMainData.Item("TTLParts"))
                dblTax1Total = Val("" & drMainData.Item("TTLTax1"))
                dblTax2Total = Val("" & drMainData.Item("TTLTax2"))
                dblTotal = Val("" & drMainData.Item("TTLTotal"))
            Next
        Catch ex As Exception
            ' Errors are logged with the assembly and method name and then swallowed; the item
            ' queries still run using whatever header values were read before the failure.
            Dim errlog As New renveNix.ErrorLogging
            Dim tmpAsm As String = System.Reflection.Assembly.GetExecutingAssembly().GetName.Name
            Dim tmpMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            errlog.LogError(tmpAsm, tmpMethod, ex.Message)
        End Try

        'add parts items to report
        strItemCode = ""
        ' ItemType 5 selects the parts lines; each becomes its own report row.
        strSQL = "select * from OrdersItems where ItemType=5 and OrderID=" & OrderID

        PauseTime(0)

        Try
            Dim recOrderItems As New renveNix.GetData(ConnectionString)
            Dim dsOrderItems As New DataSet
            dsOrderItems = recOrderItems.ReadData(strSQL)

            ' One insert per item: header, totals and logo paths repeat in every row, while code,
            ' name, prices and quantity come from the current item. Empty strings and zeros fill
            ' the remaining arguments.
            For Each drOrderItems As DataRow In dsOrderItems.Tables(0).Rows
                'Add row to report table
                WriteReportInfo("Parts", OrderID, datDatePrinted, intOrderNumber, strBusinessName, strCompanyAddr1, strCompanyAddr2, strBusinessPhone, strBusinessEmail, strBusinessWebsite, strCustomerNameBill, strCustomerStreet, strCustomerCityStatePostal, strCustomerEmail, "", "", "", "", strTaxName1, strTaxName2, dblTotalLabor, dblTotalParts, 0, 0, 0, dblTax1Total, dblTax2Total, dblTotal, "", strPaid, strFooter, "" & drOrderItems.Item("ItemCode"), "" & drOrderItems.Item("ItemName"), Val("" & drOrderItems.Item("TotalPrice")), Val("" & drOrderItems.Item("SinglePrice")), Val("" & drOrderItems.Item("Qty")), strLogo1, strLogo2)
            Next
        Catch ex As Exception
            Dim errlog As New renveNix.ErrorLogging
            Dim tmpAsm As String = System.Reflection.Assembly.GetExecutingAssembly().GetName.Name
            Dim tmpMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            errlog.LogError(tmpAsm, tmpMethod, ex.Message)
        End Try

        'add labor items to report
        strItemCode = ""
        ' ItemType 10 selects labor lines; they are inserted after all parts rows, so they receive
        ' higher autoincrement IDs.
        strSQL = "select * from OrdersItems where ItemType=10 and OrderID=" & OrderID

        PauseTime(0)

        Try
            Dim recOrderItemsSvc As New renveNix.GetData(ConnectionString)
            Dim dsOrderItemsSvc As New DataSet
            dsOrderItemsSvc = recOrderItemsSvc.ReadData(strSQL)

            For Each drOrderItemsSvc As DataRow In dsOrderItemsSvc.Tables(0).Rows
                'Add row to report table
                WriteReportInfo("Labor", OrderID, datDatePrinted, intOrderNumber, strBusinessName, strCompanyAddr1, strCompanyAddr2, strBusinessPhone, strBusinessEmail, strBusinessWebsite, strCustomerNameBill, strCustomerStreet, strCustomerCityStatePostal, strCustomerEmail, "", "", "", "", strTaxName1, strTaxName2, dblTotalLabor, dblTotalParts, 0, 0, 0, dblTax1Total, dblTax2Total, dblTotal, "", strPaid, strFooter, "" & drOrderItemsSvc.Item("ItemCode"), "" & drOrderItemsSvc.Item("ItemName"), Val("" & drOrderItemsSvc.Item("TotalPrice")), Val("" & drOrderItemsSvc.Item("SinglePrice")), Val("" & drOrderItemsSvc.Item("Qty")), strLogo1, strLogo2)
            Next
        Catch ex As Exception
            ' Labor rows inserted before a failure stay in the table and still appear in the
            ' report.
            Dim errlog As New renveNix.ErrorLogging
            Dim tmpAsm As String = System.Reflection.Assembly.GetExecutingAssembly().GetName.Name
            Dim tmpMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            errlog.LogError(tmpAsm, tmpMethod, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a '...' literal, e.g. O'Brien becomes
    ''' O''Brien; Nothing becomes an empty string so later concatenation has a value.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Builds one INSERT naming 29 columns; the column list and the value list are matched by
    ''' position, so a new column needs an entry at the same place in both. The ID column is left
    ''' out because the database numbers it. Only parameters that appear in the value list reach the
    ''' table.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal ItemType As String, ByVal OrderID As Integer, ByVal DatePrinted As DateTime, ByVal OrderNumber As Integer, ByVal BusinessName As String, ByVal BusinessStreet As String, ByVal BusinessCityStatePostalCode As String, ByVal BusinessPhoneFax As String, ByVal BusinessEmailAddress As String, ByVal BusinessWebsite As String, ByVal CustomerName As String, ByVal CustomerStreet As String, ByVal CustomerCityStatePostalCode As String, ByVal CustomerEmail As String, ByVal YearMakeModel As String, ByVal VIN As String, ByVal License As String, ByVal Mileage As String, ByVal Tax1Name As String, ByVal Tax2Name As String, ByVal TTLLabor As Double, ByVal TTLParts As Double, ByVal TTLSublets As Double, ByVal TTLFuelOil As Double, ByVal TTLMiscItems As Double, ByVal TTLTax1 As Double, ByVal TTLTax2 As Double, ByVal TTLTTL As Double, ByVal Symptoms As String, ByVal PaidText As String, ByVal Footer As String, ByVal ItemCode As String, ByVal ItemName As String, ByVal TTLTotal As Double, ByVal SinglePrice As Double, ByVal Qty As Double, ByVal Logo1 As String, ByVal Logo2 As String)

        Dim strInsertSQL As String = "Insert into rptPaymentReceipt("
        strInsertSQL = strInsertSQL & "OrderNumber, "
        strInsertSQL = strInsertSQL & "BusinessName, "
        strInsertSQL = strInsertSQL & "BusinessStreet, "
        strInsertSQL = strInsertSQL & "BusinessCityStatePostalCode, "
        strInsertSQL = strInsertSQL & "BusinessPhoneFax, "
        strInsertSQL = strInsertSQL & "BusinessEmailAddress, "
        strInsertSQL = strInsertSQL & "BusinessWebsite, "
        strInsertSQL = strInsertSQL & "CustomerName, "
        strInsertSQL = strInsertSQL & "CustomerStreet, "
        strInsertSQL = strInsertSQL & "CustomerCityStatePostalCode, "
        strInsertSQL = strInsertSQL & "CustomerEmail, "
        strInsertSQL = strInsertSQL & "Tax1Name, "
        strInsertSQL = strInsertSQL & "Tax2Name, "
        strInsertSQL = strInsertSQL & "TTLServices, "
        strInsertSQL = strInsertSQL & "TTLProducts, "
        strInsertSQL = strInsertSQL & "TTLTax1, "
        strInsertSQL = strInsertSQL & "TTLTax2, "
        strInsertSQL = strInsertSQL & "TTLTTL, "
        strInsertSQL = strInsertSQL & "PaidText, "
        strInsertSQL = strInsertSQL & "Footer, "
        strInsertSQL = strInsertSQL & "ItemCode, "
        strInsertSQL = strInsertSQL & "ItemName, "
        strInsertSQL = strInsertSQL & "TotalPrice, "
        strInsertSQL = strInsertSQL & "SinglePrice, "
        strInsertSQL = strInsertSQL & "Qty, "
        strInsertSQL = strInsertSQL & "Notes, "
        strInsertSQL = strInsertSQL & "OrderType, "
        strInsertSQL = strInsertSQL & "Logo1, "
        strInsertSQL = strInsertSQL & "Logo2 "
        ' The value list below must keep the same order as the column names above.
        strInsertSQL = strInsertSQL & ") Values ( "
        strInsertSQL = strInsertSQL & "" & OrderNumber & ","
        strInsertSQL = strInsertSQL & "'" & SqlText(BusinessName) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(BusinessStreet) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(BusinessCityStatePostalCode) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(BusinessPhoneFax) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(BusinessEmailAddress) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(BusinessWebsite) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(CustomerName) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(CustomerStreet) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(CustomerCityStatePostalCode) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(CustomerEmail) & "',"
        ' These use the fields set by UpdaterptPaymentReceipt, not the Tax1Name and Tax2Name
        ' parameters.
        strInsertSQL = strInsertSQL & "'" & SqlText(strTaxName1) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(strTaxName2) & "',"
        ' TTLLabor lands in TTLServices and TTLParts in TTLProducts; these totals are sent as
        ' quoted text formatted with the current culture.
        strInsertSQL = strInsertSQL & "'" & TTLLabor & "',"
        strInsertSQL = strInsertSQL & "'" & TTLParts & "',"
        strInsertSQL = strInsertSQL & "'" & TTLTax1 & "',"
        strInsertSQL = strInsertSQL & "'" & TTLTax2 & "',"
        strInsertSQL = strInsertSQL & "'" & TTLTTL & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(PaidText) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(Footer) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(ItemCode) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(ItemName) & "',"
        ' Line amounts go in unquoted and formatted with InvariantCulture, so the decimal
        ' separator is always a period, e.g. 1234.5, and a comma never splits one value into two.
        strInsertSQL = strInsertSQL & "" & TTLTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        strInsertSQL = strInsertSQL & "" & SinglePrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        strInsertSQL = strInsertSQL & "" & Qty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        strInsertSQL = strInsertSQL & "'" & SqlText(strNotes) & "',"
        ' The order type comes from the global PublicVars.strPublicOrderType, not from the order
        ' row.
        strInsertSQL = strInsertSQL & "'" & SqlText(PublicVars.strPublicOrderType) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(Logo1) & "',"
        strInsertSQL = strInsertSQL & "'" & SqlText(Logo2) & "'"
        strInsertSQL = strInsertSQL & ")"

        ' Here RunQuery gets an empty second argument, while CreateTables passes the form caption
        ' and method name.
        Dim rsData As New renveNix.RunSql(ConnectionString)
        rsData.RunQuery(strInsertSQL, "")
    End Sub
    ''' <summary>
    ''' Creates the scratch table in Jet/Access SQL (AUTOINCREMENT, longtext, long). Column sizes
    ''' bound what the inserts can carry: most text is 50 characters, tax names 15 and order type
    ''' 20, while footer, notes and logo paths are longtext. Column order here need not match the
    ''' INSERT, which names its columns.
    ''' </summary>
    Sub CreateTables()
        'Purpose:   Use RunSql class to create temporary rpt db table

        'Inputs:    none
        'Returns:   nothing
        'Warnings:  None
        'History:   01/05/2006 - Created

        Dim strTableSQL As String = "CREATE TABLE rptPaymentReceipt ("
        strTableSQL = strTableSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strTableSQL = strTableSQL & "BusinessName varchar(50),"
        strTableSQL = strTableSQL & "BusinessStreet varchar(50),"
        strTableSQL = strTableSQL & "BusinessCityStatePostalCode varchar(50),"
        strTableSQL = strTableSQL & "BusinessPhoneFax varchar(50),"
        strTableSQL = strTableSQL & "BusinessEmailAddress varchar(50),"
        strTableSQL = strTableSQL & "BusinessWebsite varchar(50),"
        strTableSQL = strTableSQL & "CustomerName varchar(50),"
        strTableSQL = strTableSQL & "CustomerStreet varchar(50),"
        strTableSQL = strTableSQL & "CustomerCityStatePostalCode varchar(50),"
        strTableSQL = strTableSQL & "CustomerEmail varchar(50),"
        strTableSQL = strTableSQL & "TTLProducts double,"
        ' Jet column names are not case-sensitive, so TTlServices matches the TTLServices used in
        ' the INSERT.
        strTableSQL = strTableSQL & "TTlServices double,"
        strTableSQL = strTableSQL & "TTLTax1 double,"
        strTableSQL = strTableSQL & "TTLTax2 double,"
        strTableSQL = strTableSQL & "TTLTTL double,"
        strTableSQL = strTableSQL & "PaidText varchar(50),"
        strTableSQL = strTableSQL & "Tax1Name varchar(15),"
        strTableSQL = strTableSQL & "Tax2Name varchar(15),"
        strTableSQL = strTableSQL & "Footer longtext,"
        strTableSQL = strTableSQL & "OrderNumber long,"
        strTableSQL = strTableSQL & "Qty double,"
        strTableSQL = strTableSQL & "ItemCode varchar(50),"
        strTableSQL = strTableSQL & "ItemName varchar(50),"
        strTableSQL = strTableSQL & "SinglePrice double,"
        strTableSQL = strTableSQL & "TotalPrice double,"
        strTableSQL = strTableSQL & "Notes longtext,"
        strTableSQL = strTableSQL & "OrderType varchar(20),"
        strTableSQL = strTableSQL & "Logo1 longtext,"
        strTableSQL = strTableSQL & "Logo2 longtext)"

        Dim rsData As New renveNix.RunSql(ConnectionString)
        rsData.RunQuery(strTableSQL, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Also reached by pressing Escape, because Load sets CancelButton to this button.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
