''' <summary>
''' A Windows form that produces a customer statement: the user picks a customer and, unless the
''' form was opened for all transactions, one order reference, then runs the report. Each run drops
''' and recreates the scratch table rptCustomerStatement. UpdateData then reads the customer's
''' receivables rows in the chosen date range and writes one report row per transaction into that
''' table. Finally the table adapter fills the dataset and the report viewer refreshes. The
''' combo-box handlers set the shared state CustomerID and RefID. UpdateData computes TotalBalance
''' before any row is written, and every inserted row carries that same value.
''' </summary>
Public Class CustomerStatement

    ''' <summary>
    ''' Set from the selected customer item and reset to 0 when the selection can't be read; it is
    ''' concatenated straight into the SQL of PopulateReferenceIDCombo and UpdateData.
    ''' </summary>
    Private CustomerID As Integer
    Private ConnectionString As String
    ''' <summary>
    ''' When True, the reference picker is hidden and UpdateData adds no RefID filter, so the
    ''' statement spans all of the customer's orders.
    ''' </summary>
    Private AllCustomerTransactions As Boolean
    ''' <summary>
    ''' Value of the selected reference item; it only affects the query when AllCustomerTransactions
    ''' is False.
    ''' </summary>
    Private RefID As Integer
    ''' <summary>
    ''' Sum of debits minus sum of credits over the rows UpdateData selects; it is stored as the
    ''' Balance of every report row rather than as a per-row running figure.
    ''' </summary>
    Private TotalBalance As Double

    ''' <summary>
    ''' The app initials go into the shared PublicVars.AppInitials, which GetIcon later reads to
    ''' build the icon file name.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classAllCustomerTransactions As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        PublicVars.AppInitials = classAppInitials
        AllCustomerTransactions = classAllCustomerTransactions
        TotalBalance = 0

    End Sub

    Private Sub CustomerStatement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Escape now triggers btnClose and closes the form.
        Me.CancelButton = btnClose
        GetIcon()

        ' The reference picker is only needed for a single-order statement.
        If Not (AllCustomerTransactions) Then
            cmbReferenceID.Visible = True
            lblReferenceID.Visible = True
        Else
            cmbReferenceID.Visible = False
            lblReferenceID.Visible = False
        End If

        Dim db As New renveNix.DBGetSetCommon(ConnectionString)
        ' Removes any scratch table left by an earlier run; btnRunReport_Click drops and recreates
        ' it again before each report.
        db.PublicDropTable("rptCustomerStatement")

        Call PopulateCombos()

    End Sub

    Private Sub PopulateCombos()
        Dim MySQL As String
        Dim MyDataSet As DataSet
        Dim GetData As renveNix.GetData
        ' Customers are ordered by SortName but shown by FullName. Each item is a VDPair carrying
        ' the ID, which cmbCustomer_SelectedIndexChanged reads back.
        MySQL = "select ID, FullName from CustomersMain order by SortName"

        Try
            GetData = New renveNix.GetData(ConnectionString)
            MyDataSet = New DataSet
            ' On any failure the error is logged and the combo keeps whatever items were added
            ' before it.
            MyDataSet = GetData.ReadData(MySQL)
            For Each MyDataRow As DataRow In MyDataSet.Tables(0).Rows
                cmbCustomer.Items.Add(New VDPair(MyDataRow("ID"), CStr(MyDataRow("FullName"))))
            Next
        Catch ex As Exception
            LogError(Me.Name & ": " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try

    End Sub

    ''' <summary>
    ''' Lists each distinct receivables RefID that joins to an order of the current CustomerID. The
    ''' combo is cleared first, so switching customers doesn't pile up old entries.
    ''' </summary>
    Private Sub PopulateReferenceIDCombo()
        Dim MySQL As String
        Dim MyDataSet As DataSet
        Dim GetData As renveNix.GetData

        cmbReferenceID.Items.Clear()
        MySQL = String.Empty

        MySQL = "select distinct(ReceivablesMain.RefID), OrdersMain.OrderNumber, OrdersMain.ID "
        MySQL += "from(ReceivablesMain) "
        MySQL += "inner join OrdersMain "
        MySQL += "on ReceivablesMain.RefID=OrdersMain.ID "
        MySQL += "where "
        MySQL += "OrdersMain.CustomerID = " & CustomerID & " "
        MySQL += "order by ReceivablesMain.RefID"

        Try
            GetData = New renveNix.GetData(ConnectionString)
            MyDataSet = New DataSet
            MyDataSet = GetData.ReadData(MySQL)
            For Each MyDataRow As DataRow In MyDataSet.Tables(0).Rows
                ' The item value is the RefID, but the visible text is the order number;
                ' UpdateData and btnRunReport_Click read the visible text.
                cmbReferenceID.Items.Add(New VDPair(MyDataRow("RefID"), CStr(MyDataRow("OrderNumber"))))
            Next
        Catch ex As Exception
            LogError(Me.Name & ": " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try

    End Sub


    ''' <summary>
    ''' Loads "&lt;AppInitials&gt;.ico" by relative path; if the file is missing or unreadable, the
    ''' exception is swallowed and the form keeps its default icon.
    ''' </summary>
    Private Sub GetIcon()

        Try
            Me.Icon = New Icon(PublicVars.AppInitials & ".ico")
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Builds a single query and runs it twice. The first pass only totals debits and credits into
    ''' TotalBalance. The second pass inserts each row into rptCustomerStatement through
    ''' WriteReportInfo, using the business and customer details loaded here.
    ''' </summary>
    Private Sub UpdateData()
        Dim BusinessCityStateZip As String
        Dim CustomerCityStateZip As String
        Dim CustomerInfo As renveNix.DBGetSetCustomers
        Dim Settings As renveNix.DBGetSetSettings

        Dim MyDataSet As DataSet
        Dim GetData As renveNix.GetData
        Dim MySQL As String
        Dim ReceivablesMainClass As renveNix.DBGetSetReceivablesMain
        Dim InitialAmount As Double
        Dim TranslateDates As New renveNix.TranslateDates

        Dim Balance As Double
        Dim RunningBalance As Double
        Dim DebitBalance As Double
        Dim CreditBalance As Double

        Settings = New renveNix.DBGetSetSettings(ConnectionString)
        Settings.GetInfo()
        CustomerInfo = New renveNix.DBGetSetCustomers(ConnectionString)
        CustomerInfo.GetInfo(CustomerID)
        ' Parts are joined with single spaces, e.g. City "Springfield", State "IL", PostalCode
        ' "62701" give "Springfield IL 62701".
        CustomerCityStateZip = CustomerInfo.City & " " & _
                                CustomerInfo.State & " " & _
                                CustomerInfo.PostalCode
        BusinessCityStateZip = Settings.City & " " & _
                               Settings.State & " " & _
                               Settings.PostalCode


        MySQL = String.Empty

        MySQL = "select ReceivablesMain.DateTimeStamp, "
        MySQL += "ReceivablesMain.[TransactionType],"
        MySQL += "ReceivablesMain.[RefID],"
        MySQL += "ReceivablesMain.[DebitAmount], "
        MySQL += "ReceivablesMain.[CreditAmount], "
        MySQL += "ReceivablesMain.[Description] "
        MySQL += "from(ReceivablesMain) "
        MySQL += "inner join OrdersMain "
        MySQL += "on ReceivablesMain.RefID=OrdersMain.ID "
        MySQL += "where "
        ' Each optional clause ends in "and " so the date clause that follows always completes the
        ' WHERE.
        MySQL += "OrdersMain.CustomerID = " & CustomerID & " and "
        If Not (AllCustomerTransactions) Then
            MySQL += "RefID=" & RefID & " and "
        End If
        ' The end date gets one extra day so transactions later on the chosen end day still match.
        ' For example, 1 Mar to 31 Mar queries between 1 Mar and 1 Apr; BETWEEN is inclusive, so a
        ' row stamped exactly at midnight on 1 Apr is included too.
        MySQL += "ReceivablesMain.DateTimeStamp between #" & _
                 TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# and #" & _
                 TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & "# "


        ReceivablesMainClass = New renveNix.DBGetSetReceivablesMain(ConnectionString)
        InitialAmount = ReceivablesMainClass.GetInitialAmount(CInt(Val(cmbReferenceID.Text)))
        Balance = InitialAmount
        RunningBalance = 0
        ' Totals start at zero for every run.
        CreditBalance = 0
        DebitBalance = 0
        Try
            GetData = New renveNix.GetData(ConnectionString)
            MyDataSet = New DataSet
            MyDataSet = GetData.ReadData(MySQL)
            For Each MyDataRow As DataRow In MyDataSet.Tables(0).Rows
                ' Prefixing "" turns a DBNull amount into an empty string, which Val reads as 0,
                ' so null amounts add nothing.
                CreditBalance += Val("" & MyDataRow("CreditAmount"))
                DebitBalance += Val("" & MyDataRow("DebitAmount"))
            Next
        Catch ex As Exception
            ' If the read fails part way, TotalBalance below uses whatever was summed up to that
            ' point.
            LogError(Me.Name & ": " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try
        ' Example: debits 500 and 200 with one credit of 300 give TotalBalance 400.
        TotalBalance = DebitBalance - CreditBalance

        Try
            GetData = New renveNix.GetData(ConnectionString)
            MyDataSet = New DataSet
            ' Same SQL as the first pass, so the rows written match the rows totalled.
            MyDataSet = GetData.ReadData(MySQL)
            For Each MyDataRow As DataRow In MyDataSet.Tables(0).Rows
                WriteReportInfo(Settings.BusinessName, _
                                Settings.Street, _
                                BusinessCityStateZip, _
                                CustomerInfo.FullName, _
                                CustomerInfo.Street, _
                                CustomerCityStateZip, _
                                CustomerInfo.AccountNumber, _
                                CDate(MyDataRow("DateTimeStamp")), _
                                GetTransactionType(CInt(Val("" & MyDataRow("TransactionType")))), _
                                GetOrderID(CInt(Val("" & MyDataRow("RefID")))), _
                                CStr("" & MyDataRow("Description")), _
                                Val("" & MyDataRow("DebitAmount")), _
                                Val("" & MyDataRow("CreditAmount")), _
                                TotalBalance)
            Next
        Catch ex As Exception
            LogError(Me.Name & ": " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try
    End Sub

    Private Sub UpdateData2()

    End Sub

    ''' <summary>
    ''' Maps three ReceivablesTransactionTypes values to short labels; any other value yields an
    ''' empty string.
    ''' </summary>
    Private Function GetTransactionType(ByVal transactionType As Integer) As String

        Dim FlagTransactionType As String = String.Empty
        If transactionType = ReceivablesTransactionTypes.PartialPaymentInvoice Then
            FlagTransactionType = "Invoice"
        ElseIf transactionType = ReceivablesTransactionTypes.PartialPaymentSalesTicket Then
            FlagTransactionType = "SalesTicket"
        ElseIf transactionType = ReceivablesTransactionTypes.PaymentOnAmountOutstanding Then
            FlagTransactionType = "OnOutstanding"
        End If
        Return FlagTransactionType

    End Function

    ''' <summary>
    ''' Returns the OrderNumber of the order whose ID equals refID. It returns 0 when no row matches
    ''' or the query fails. If several rows come back, the last one wins, and Val keeps only the
    ''' leading digits of a non-numeric number.
    ''' </summary>
    Private Function GetOrderID(ByVal refID As Integer) As Integer

        Dim MyOrderID As Integer = 0
        Dim SQL As String = "select OrderNumber from OrdersMain where ID=" & refID

        Try
            Dim MyDataSet As DataSet
            Dim GetData As renveNix.GetData
            GetData = New renveNix.GetData(ConnectionString)
            MyDataSet = New DataSet
            MyDataSet = GetData.ReadData(SQL)
            For Each MyDataRow As DataRow In MyDataSet.Tables(0).Rows
                MyOrderID = CInt(Val("" & MyDataRow("OrderNumber")))
            Next
        Catch ex As Exception
            LogError(Me.Name & ": " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")

        End Try

        Return MyOrderID

    End Function

    ''' <summary>
    ''' Inserts one statement row. Text values have single quotes doubled so they stay inside their
    ''' literals, e.g. O'Brien becomes O''Brien.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal BusinessName As String, _
                                ByVal BusinessStreet As String, _
                                ByVal BusinessCityStatePostalCode As String, _
                                ByVal FullName As String, _
                                ByVal Street As String, _
                                ByVal CityStatePostalCode As String, _
                                ByVal AccountNumber As String, _
                                ByVal DateTimeStamp As Date, _
                                ByVal TransactionType As String, _
                                ByVal OrderID As Integer, _
                                ByVal Description As String, _
                                ByVal DebitAmount As Double, _
                                ByVal CreditAmount As Double, _
                                ByVal Balance As Double)

        Dim MySql As String
        Dim RunIt As renveNix.RunSql

        MySql = "Insert into rptCustomerStatement("
        MySql += "BusinessName, "
        MySql += "BusinessStreet, "
        MySql += "BusinessCityStatePostalCode, "
        MySql += "FullName, "
        MySql += "Street, "
        MySql += "CityStatePostalCode, "
        MySql += "AccountNumber, "
        MySql += "DateTimeStamp, "
        MySql += "TransactionType, "
        MySql += "OrderID, "
        MySql += "Description, "
        MySql += "DebitAmount, "
        MySql += "CreditAmount, "
        MySql += "Balance "
        MySql += ") Values ( "
        MySql += "'" & Replace(BusinessName, "'", "''") & "',"
        MySql += "'" & Replace(BusinessStreet, "'", "''") & "',"
        MySql += "'" & Replace(BusinessCityStatePostalCode, "'", "''") & "',"
        MySql += "'" & Replace(FullName, "'", "''") & "',"
        MySql += "'" & Replace(Street, "'", "''") & "',"
        MySql += "'" & Replace(CityStatePostalCode, "'", "''") & "',"
        MySql += "'" & Replace(AccountNumber, "'", "''") & "',"
        ' The date is turned into text by the default conversion, so its format follows the
        ' current culture settings.
        MySql += "'" & DateTimeStamp & "',"
        MySql += "'" & Replace(TransactionType, "'", "''") & "',"
        MySql += "" & OrderID & ","
        MySql += "'" & Replace(Description, "'", "''") & "',"
        MySql += "" & DebitAmount & ","
        MySql += "" & CreditAmount & ","
        MySql += "" & Balance & ""
        MySql += ")"

        RunIt = New renveNix.RunSql(ConnectionString)
        ' Unlike CreateTables, this call passes an empty second argument.
        RunIt.RunQuery(MySql, "")

    End Sub

    ''' <summary>
    ''' Defines the columns in the same order WriteReportInfo inserts them; ID is auto-numbered. The
    ''' call fails if the table already exists, which is why callers drop it first.
    ''' </summary>
    Public Sub CreateTables()
        Dim MySQL As String
        Dim RunIt As renveNix.RunSql

        MySQL = "CREATE TABLE rptCustomerStatement ("
        MySQL += "[ID] AUTOINCREMENT PRIMARY KEY,"
        MySQL += "BusinessName nvarchar(100),"
        MySQL += "BusinessStreet nvarchar(150),"
        MySQL += "BusinessCityStatePostalCode nvarchar(150),"
        MySQL += "FullName nvarchar(100),"
        MySQL += "Street nvarchar(150),"
        MySQL += "CityStatePostalCode nvarchar(150),"
        MySQL += "AccountNumber nvarchar(50),"
        MySQL += "DateTimeStamp datetime,"
        MySQL += "TransactionType nvarchar(100),"
        MySQL += "OrderID nvarchar(100),"
        MySQL += "Description nvarchar(200),"
        MySQL += "DebitAmount double,"
        MySQL += "CreditAmount double,"
        MySQL += "Balance double"
        MySQL += ")"


        RunIt = New renveNix.RunSql(ConnectionString)
        ' The second argument tags the call with the form caption and this method's name.
        RunIt.RunQuery(MySQL, _
                       Me.Text & ":" & _
                       System.Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A selection that isn't a VDPair, or whose value won't convert, leaves CustomerID at 0;
    ''' btnRunReport_Click then asks for a customer. The reference list is only refreshed for IDs
    ''' above zero.
    ''' </summary>
    Private Sub cmbCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectedIndexChanged
        Try
            CustomerID = CInt(CType(cmbCustomer.SelectedItem, VDPair).Value)
            If CustomerID > 0 Then
                PopulateReferenceIDCombo()
            End If

        Catch ex As Exception
            CustomerID = 0
        End Try
    End Sub

    Private Sub btnRunReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunReport.Click
        ReportViewer1.Clear()
        Dim db As New renveNix.DBGetSetCommon(ConnectionString)
        ' The table is dropped and recreated before validation, so a run rejected below still
        ' leaves an empty table behind.
        db.PublicDropTable("rptCustomerStatement")

        CreateTables()
        Dim ut As New renveNix.Utils
        If CustomerID < 1 Then
            MsgBox("Please choose a customer.")
            Exit Sub
        End If

        ' Val reads the leading digits of the displayed order number; empty or non-numeric text
        ' gives 0 and stops the run.
        If Not (AllCustomerTransactions) And Val(cmbReferenceID.Text) = 0 Then
            MsgBox("Please choose a transaction.")

            Exit Sub
        End If

        UpdateData()
        PauseTime(0)
        ' The adapter is pointed at the runtime connection string before Fill, so it reads the
        ' table UpdateData just wrote.
        rptCustomerStatementTableAdapter.Connection.ConnectionString = ConnectionString
        rptCustomerStatementTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptCustomerStatement)
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub cmbReferenceID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReferenceID.SelectedIndexChanged
        Try
            ' A failed cast or conversion resets RefID to 0.
            RefID = CInt(CType(cmbReferenceID.SelectedItem, VDPair).Value)
        Catch ex As Exception
            RefID = 0
        End Try
    End Sub
End Class
