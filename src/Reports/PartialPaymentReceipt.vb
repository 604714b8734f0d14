Imports renveNix

Public Class PartialPaymentReceipt

  Dim intInvoiceNumber As Integer
  Dim dtDateOfSale As Date
  Dim dblTotalInvoiceAmount As Double
  Dim ConnectionString As String
  Dim ReceivablesPaymentID As Integer

  Private Sub PartialPaymentReceipt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

  End Sub

  Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classReceivablesPaymentID As Integer)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    'Store passed in variables
    Me.ConnectionString = classConnectionString
    AppInitials = classAppInitials
    Me.ReceivablesPaymentID = classReceivablesPaymentID

  End Sub

  Private Sub frmPartialPaymentReceipt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    Dim EstimatesInvoices As New EstimatesInvoicesProcs(ConnectionString, AppInitials)
    Dim Reports As New ReportProcs

    GetIcon()
    Me.CancelButton = Me.btnClose

    ' These flags are shared through the class, so they are reset here. Otherwise a flag left by
    ' an earlier receipt would carry over into this one.
    ReportProcs.CreatedBlankImage1 = False
    ReportProcs.CreatedBlankImage2 = False
    Dim dbSettings As New DBGetSetSettings(ConnectionString)

    'Set Logos
    If Reports.ValidateImage(dbSettings.Logo1) = False Then
      Reports.CreateBlankImage1()
    End If
    If Reports.ValidateImage(dbSettings.Logo2) = False Then
      Reports.CreateBlankImage2()
    End If

    ' This lets the report load the logo images from outside the report file.
    ReportViewer1.LocalReport.EnableExternalImages = True

    ' The report table is dropped, created again and refilled on every load, so it holds only the
    ' rows for this payment.
    Dim dbData As New DBGetSetCommon(ConnectionString)
    'Drop the table
    dbData.PublicDropTable("rptPartialPaymentReceipt")

    'Create rptPartialPaymentReceipt Table
    CreateTables()

    PauseTime(1)

    UpdateData()

    PauseTime(1)

    ' This points the adapter at the database passed to this form, the same one the rows were just
    ' written to.
    rptPartialPaymentReceiptTableAdapter.Connection.ConnectionString = ConnectionString
    ' The report reads this dataset table, so the fill has to come after the table is rebuilt and
    ' the rows are written. ClearBeforeFill drops any rows left in the dataset from before.
    Me.rptPartialPaymentReceiptTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptPartialPaymentReceipt)

    ReportViewer1.RefreshReport()

    ReportViewer1.RefreshReport()

  End Sub
  Private Sub GetIcon()
    'Set Icon
    Try
      ' The icon file is looked for by app initials in the working folder. If it is missing or
      ' invalid, the default icon stays.
      Me.Icon = New System.Drawing.Icon(AppInitials & ".ico")
    Catch ex As Exception
    End Try

  End Sub

  ''' <summary>
  ''' Each matching ReceivablesMain row becomes one receipt row. If nothing matches, the table stays
  ''' empty and the receipt has no data.
  ''' </summary>
  Private Sub UpdateData()

    'Reads the matching receivables entries and writes them out to the rptPartialPaymentReceipt table.

    Dim dbCustomers As New DBGetSetCustomers(ConnectionString)
    Dim dbSettings As New DBGetSetSettings(ConnectionString)
    Dim dbOrdersMain As New DBGetSetOrdersMain(ConnectionString)

    Dim strCompanyName As String    'Look up Company name
    Dim strCompanyStreet As String  'Look up Company Street
    Dim strCompanyCityStatePostal As String 'Look up Company CSP
    Dim strCustomerName As String   'Look up Customer name
    Dim strCustomerStreet As String 'Look up Customer street
    Dim strCustomerCityStatePostal As String 'Look up Customer CSP
    Dim dtPaymentDate As Date
    Dim dblTotalAmountRemaining As Double

    Dim intReportNumber As Integer


    'Get all entries with no debit amount and which match the ID passed in

    Dim strSQL As String = "select * from ReceivablesMain where DebitAmount=0 and ID=" & ReceivablesPaymentID

    Dim dbReceivablesMain As New DBGetSetReceivablesMain(ConnectionString)

    ' Any failure logs the error and stops the loop. Rows already inserted stay in the table.
    Try
      '' returns the data from the datasource as a DataSet object
      Dim dReadData As New GetData(ConnectionString)
      Dim dsData As New DataSet
      'Get the dataset for the desired records
      dsData = dReadData.ReadData(strSQL)
      'Loop through each record in the dataset
      For Each dr As DataRow In dsData.Tables(0).Rows

        'Get the appropriate info to reunite all the info for the record from the orders and customers tables
        dbOrdersMain.GetInfoByID(Val("" & dr("RefID")))
        ' CustomerID comes from the order loaded on the line above, so the two lookups must stay
        ' in this order.
        dbCustomers.GetInfo(dbOrdersMain.CustomerID)
        ' This sets intInvoiceNumber at form level, and the insert below reads it. It must run
        ' before WriteReportInfo for each row.
        GetInvoiceInfo(Val("" & dr("RefID")))

        dblTotalAmountRemaining = dbOrdersMain.TotalTotal - Val("" & dr("CreditAmount"))

        ' The balance written to the receipt is the one returned here for the order in RefID.
        dblTotalAmountRemaining = dbReceivablesMain.GetTotalRemaining(Val("" & dr("RefID")))

        'Populate Company info
        strCompanyName = dbSettings.BusinessName
        strCompanyStreet = dbSettings.Street
        ' Builds "City, State Postal", e.g. Springfield, IL and 62701 give "Springfield, IL
        ' 62701".
        strCompanyCityStatePostal = dbSettings.City & ", " & dbSettings.State & " " & dbSettings.PostalCode

        'Populate Customer info
        strCustomerName = dbCustomers.FullName
        strCustomerStreet = dbCustomers.Street
        strCustomerCityStatePostal = dbCustomers.City & ", " & dbCustomers.State & " " & dbCustomers.PostalCode

        'Get Report number
        intReportNumber = dbSettings.GetOrderNumberAndIncrement(15)

        dtPaymentDate = dr("DateTimeStamp")

        'Document information to report format
        WriteReportInfo(strCompanyName, strCompanyStreet, strCompanyCityStatePostal, strCustomerName, strCustomerStreet, strCustomerCityStatePostal, _
                        intInvoiceNumber, dbOrdersMain.CreationDateTime, dr("DateTimeStamp"), dbOrdersMain.TotalTotal, Val("" & dr("CreditAmount")), dblTotalAmountRemaining, _
                        intReportNumber, dbSettings.Logo1, dbSettings.Logo2)

      Next

    Catch ex As Exception
      Dim LogError As New ErrorLogging
      Dim App As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
      Dim Method As String = Reflection.MethodInfo.GetCurrentMethod.Name

      LogError.LogError(App, Method, ex.Message)
    End Try

  End Sub

  ''' <summary>
  ''' Loads the invoice number, sale date and total for one order into the form-level fields. If
  ''' more than one row comes back, the last one wins.
  ''' </summary>
  Private Sub GetInvoiceInfo(ByVal OrderID As Integer)
    Dim strSQL As String = String.Empty

    strSQL = "select * from OrdersMain where ID=" & OrderID

    Try
      '' returns the data from the datasource as a DataSet object
      Dim dReadData As New GetData(ConnectionString)
      Dim dsData As New DataSet
      'Get the dataset for the desired records
      dsData = dReadData.ReadData(strSQL)

      For Each dr As DataRow In dsData.Tables(0).Rows

        ' If no order row matches, these fields keep their earlier values. A blank OrderNumber
        ' cannot convert to Integer, so it throws; the error is logged and raised again, and the
        ' caller writes no receipt row.
        intInvoiceNumber = "" & dr("OrderNumber")
        dtDateOfSale = "" & dr("CreationDateTime")
        dblTotalInvoiceAmount = Val("" & dr("TotalTotal"))
      Next

    Catch ex As Exception
      modLogFile.LogError(Me.Name & ": " & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
      Throw
    End Try
  End Sub

  ''' <summary>
  ''' Inserts one receipt row into rptPartialPaymentReceipt.
  ''' </summary>
  Private Sub WriteReportInfo(ByVal CompanyName As String, _
                              ByVal CompanyStreet As String, _
                              ByVal CompanyCityStatePostal As String, _
                              ByVal CustomerName As String, _
                              ByVal CustomerStreet As String, _
                              ByVal CustomerCityStatePostal As String, _
                              ByVal invoiceNumber As Integer, _
                              ByVal Saledate As Date, _
                              ByVal PaymentDate As Date, _
                              ByVal TTLInvoiceAmount As Double, _
                              ByVal TTLPaymentAmount As Double, _
                              ByVal TTLAmountRemaining As Double, _
                              ByVal ReportNumber As Integer, _
                              ByVal Logo1 As String, _
                              ByVal Logo2 As String)

    'Write report information to table.
    Dim strSQL As String = "Insert into rptPartialPaymentReceipt("
    strSQL = strSQL & "CompanyName, "
    strSQL = strSQL & "CompanyStreet, "
    strSQL = strSQL & "CompanyCityStatePostal, "
    strSQL = strSQL & "CustomerName, "
    strSQL = strSQL & "CustomerStreet, "
    strSQL = strSQL & "CustomerCityStatePostal, "
    strSQL = strSQL & "InvoiceNumber, "
    strSQL = strSQL & "SaleDate, "
    strSQL = strSQL & "PaymentDate, "
    strSQL = strSQL & "TTLInvoiceAmount, "
    strSQL = strSQL & "TTLPaymentAmount, "
    strSQL = strSQL & "TTLAmountRemaining, "
    strSQL = strSQL & "ReportNumber, "
    strSQL = strSQL & "Logo1, "
    strSQL = strSQL & "Logo2 "
    strSQL &= ") Values ( "
    ' Single quotes are doubled so text stays inside the SQL literal, e.g. Joe's Shop is written
    ' as 'Joe''s Shop'.
    strSQL = strSQL & "'" & Replace(CompanyName, "'", "''") & "',"
    strSQL = strSQL & "'" & Replace(CompanyStreet, "'", "''") & "',"
    strSQL = strSQL & "'" & Replace(CompanyCityStatePostal, "'", "''") & "',"
    strSQL = strSQL & "'" & Replace(CustomerName, "'", "''") & "',"
    strSQL = strSQL & "'" & Replace(CustomerStreet, "'", "''") & "',"
    strSQL = strSQL & "'" & Replace(CustomerCityStatePostal, "'", "''") & "',"
    strSQL = strSQL & "" & invoiceNumber & ","
    ' Dates are turned into text in the current culture's format, and amounts in the invariant
    ' format, when joined into the SQL.
    strSQL = strSQL & "'" & Saledate & "',"
    strSQL = strSQL & "'" & PaymentDate & "',"
    strSQL = strSQL & "" & TTLInvoiceAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
    strSQL = strSQL & "" & TTLPaymentAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
    strSQL = strSQL & "" & TTLAmountRemaining.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
    strSQL = strSQL & "" & ReportNumber & ","
    strSQL = strSQL & "'" & Replace(Logo1, "'", "''") & "',"
    strSQL = strSQL & "'" & Replace(Logo2, "'", "''") & "'"

    strSQL &= ")"

    Dim dData As New RunSql(ConnectionString)
    dData.RunQuery(strSQL, String.Empty)
  End Sub

  Sub CreateTables()

    'Create rptPartialPaymentReceipt Table
    Dim strSQL As String = "CREATE TABLE rptPartialPaymentReceipt ("
    ' Column names and types must match the dataset's rptPartialPaymentReceipt table that the
    ' adapter fills. The types are Access-style SQL.
    strSQL &= "[ID] AUTOINCREMENT PRIMARY KEY,"
    strSQL &= "CompanyName nvarchar(100),"
    strSQL &= "CompanyStreet nvarchar(100),"
    strSQL &= "CompanyCityStatePostal nvarchar(100),"
    strSQL &= "CustomerName nvarchar(50),"
    strSQL &= "CustomerStreet nvarchar(100),"
    strSQL &= "CustomerCityStatePostal nvarchar(100),"
    strSQL &= "InvoiceNumber long,"
    strSQL &= "SaleDate datetime,"
    strSQL &= "PaymentDate datetime,"
    strSQL &= "TTLInvoiceAmount double,"
    strSQL &= "TTLPaymentAmount double,"
    strSQL &= "TTLAmountRemaining double,"
    strSQL &= "ReportNumber long,"
    strSQL &= "Logo1 longtext,"
    strSQL &= "Logo2 longtext"
    strSQL &= ")"

    Dim dData As New RunSql(ConnectionString)
    dData.RunQuery(strSQL, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

  End Sub
  Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    'Close form
    Me.Close()
  End Sub

End Class
