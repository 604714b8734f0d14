''' <summary>
''' Builds a sales report on a form. The caller passes a connection string, app initials, a report
''' kind and, optionally, a date range. On Run Report the form drops and recreates the rptSales
''' table, fills it and shows it in the report viewer. PopulateTable reads the SalesMain headers in
''' the picked date range. PopulateTable2 then reads each header's SalesItems, filtered by item type
''' for the report kind, and WriteSalesRpt inserts one rptSales row per item, with the order number
''' from GetOrderNumber and a customer name lookup. The shared strSQL field is rewritten at each
''' step, so each query runs before the next step replaces it.
''' </summary>
Public Class Sales

    Dim intReportNumber As Integer
    ''' <summary>
    ''' Shared by PopulateTable, PopulateTable2 and GetOrderNumber. Each of them reads its own query
    ''' result before calling the next method, which overwrites this text.
    ''' </summary>
    Dim strSQL As String
    Dim TranslateDates As New renveNix.TranslateDates

    Dim ConnectionString As String
    ''' <summary>
    ''' Holds a ReportNames value. In practice it only changes the item type filter chosen in
    ''' PopulateTable2.
    ''' </summary>
    Dim ReportName As Integer

    ''' <summary>
    ''' These dates only seed the date pickers in Sales_Load. The queries read the pickers, so the
    ''' user's later changes win.
    ''' </summary>
    Dim StartDate As Date
    Dim EndDate As Date

    ''' <summary>
    ''' Without a range, both dates default to the current date and time, so the form opens on a
    ''' single day, today.
    ''' </summary>
    Sub New(ByVal classConnectionString As String, _
ByVal classAppInitials As String, _
ByVal classReportName As Integer)

        ConnectionString = classConnectionString
        InitializeComponent()
        StartDate = Date.Now
        EndDate = Date.Now
        ' Stored in the shared PublicVars so that GetIcon can build the icon file name from it.
        PublicVars.AppInitials = classAppInitials
        ReportName = classReportName
    End Sub

    Sub New(ByVal classConnectionString As String, _
ByVal classAppInitials As String, _
ByVal classReportName As Integer, _
ByVal classStartDate As Date, _
ByVal classEndDate As Date)

        ConnectionString = classConnectionString
        InitializeComponent()
        PublicVars.AppInitials = classAppInitials
        ReportName = classReportName
        StartDate = classStartDate
        EndDate = classEndDate
    End Sub

    Private Sub Sales_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Sales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetIcon()

        ' Makes the Escape key press btnClose, whose handler closes the form.
        Me.CancelButton = btnClose

        dtStartDate.Value = StartDate
        dtEndDate.Value = EndDate

    End Sub
    Private Sub GetIcon()
        Try
            ' The file name is relative, so it is looked up from the process's current directory.
            ' If the file is missing or unreadable, the exception is swallowed and the form keeps
            ' its default icon.
            Me.Icon = New Icon(PublicVars.AppInitials & ".ico")

        Catch ex As Exception

        End Try
    End Sub
    Private Sub PopulateTable()

        strSQL = ""

        Dim X As New renveNix.Enums

        If ReportName = ReportNames.PartsSales Then
            ' Every report kind reads the same SalesMain rows; the kind only matters later, in
            ' PopulateTable2. One day is added to the end date so sales timed during the end day
            ' still fall inside. Picking 1 March to 5 March makes 6 March the upper bound, so a
            ' sale at 15:00 on 5 March is included.
            strSQL = "select * from SalesMain where  DateOfSale between #" & _
        TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# and #" & _
        TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & _
        "# order by DateOfSale"
        ElseIf ReportName = ReportNames.ServicesSales Then
            strSQL = "select * from SalesMain where  DateOfSale between #" & _
        TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# and #" & _
        TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & _
        "# order by DateOfSale"
        ElseIf ReportName = ReportNames.SubletsSales Then
            strSQL = "select * from SalesMain where  DateOfSale between #" & _
        TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# and #" & _
        TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & _
        "# order by DateOfSale"
        ElseIf ReportName = ReportNames.MiscItemsSales Then
            strSQL = "select * from SalesMain where  DateOfSale between #" & _
        TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# and #" & _
        TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & _
        "# order by DateOfSale"
        ElseIf ReportName = ReportNames.FuelOilSales Then
            strSQL = "select * from SalesMain where  DateOfSale between #" & _
        TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# and #" & _
        TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & _
        "# order by DateOfSale"
        Else
            strSQL = "select * from SalesMain where  DateOfSale between #" & _
        TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# and #" & _
        TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & _
        "# order by DateOfSale"
        End If


        ' If ReadData throws or returns no table, the error is logged and rptSales stays empty for
        ' this run.
        Try
            Dim DW As New renveNix.GetData(ConnectionString)
            Dim Ds As New DataSet

            Ds = DW.ReadData(strSQL)

            For Each DR As DataRow In Ds.Tables(0).Rows

                ' Concatenating with "" turns a DBNull ID or OrderID into an empty string, which
                ' Val reads as 0. GrossProfit is written with the invariant culture because Val
                ' only accepts a period as the decimal separator. Under a comma culture, 12,5
                ' would otherwise come back as 12.
                PopulateTable2(Val("" & DR("ID")), CDate(DR("DateOfSale")), Val("" & DR("OrderID")), CInt(DR("TransactionType")), CInt(DR("CustomerID")), Val(Convert.ToString(DR("GrossProfit"), Globalization.CultureInfo.InvariantCulture)))
            Next

        Catch Ex As Exception
            LogError(Me.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name & ": " & Ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Turns one sale header into report rows, one per matching SalesItems line. Each row carries
    ''' the header's date, order number, customer name and gross profit, so the sale's whole gross
    ''' profit repeats on every item row.
    ''' </summary>
    Private Sub PopulateTable2(ByVal ID As Integer, ByVal DateOfSale As Date, ByVal OrderID As Integer, ByVal TransactionType As Integer, ByVal CustomerID As Integer, ByVal Gross As Double)

        strSQL = ""
        
        Dim CustomerInfo As renveNix.DBGetSetCustomers
        Dim X As New renveNix.Enums

        ' AllSales and any unrecognised report kind take every item of the sale. The other kinds
        ' add an ItemType filter from ItemTypes.
        If ReportName = ReportNames.AllSales Then
            strSQL = "select * from SalesItems where SalesID=" & ID
        ElseIf ReportName = ReportNames.PartsSales Then
            strSQL = "select * from SalesItems where ItemType=" & ItemTypes.Parts & " and SalesID=" & ID

        ElseIf ReportName = ReportNames.SubletsSales Then
            strSQL = "select * from SalesItems where ItemType=" & ItemTypes.Sublets & " and SalesID=" & ID

        ElseIf ReportName = ReportNames.ServicesSales Then
            strSQL = "select * from SalesItems where ItemType=" & ItemTypes.Labor & " and SalesID=" & ID

        ElseIf ReportName = ReportNames.MiscItemsSales Then
            strSQL = "select * from SalesItems where ItemType=" & ItemTypes.MiscItems & " and SalesID=" & ID

        ElseIf ReportName = ReportNames.FuelOilSales Then
            strSQL = "select * from SalesItems where ItemType=" & ItemTypes.FuelOil & " and SalesID=" & ID
        Else
            strSQL = "select * from SalesItems where SalesID=" & ID
        End If


' The customer is looked up once per sale, before the item query, so all its rows share one name.
' This sits outside the Try, so a failure here reaches PopulateTable's catch, which logs it and
' stops processing the remaining sales.
CustomerInfo = New renveNix.DBGetSetCustomers(ConnectionString)
CustomerInfo.GetInfo(CustomerID)
        Try
            Dim DW As New renveNix.GetData(ConnectionString)
            Dim Ds As New DataSet

            Ds = DW.ReadData(strSQL)

            For Each DR As DataRow In Ds.Tables(0).Rows

                ' GetOrderNumber runs one query per item row and overwrites strSQL. The item query
                ' has already been read into Ds, so the loop is unaffected.
                WriteSalesRpt(DateOfSale, GetOrderNumber(OrderID, TransactionType), CustomerInfo.FullName, DR("ItemCode"), DR("ItemName"), CInt(DR("Qty")), CDbl(DR("SinglePrice")), CDbl(DR("TotalPrice")), CDbl(DR("Tax1")), CDbl(DR("Tax2")), Gross)
            Next

        Catch Ex As Exception
            LogError(Me.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name & ": " & Ex.Message & " ")
        End Try

    End Sub
    ''' <summary>
    ''' Builds one literal INSERT into rptSales. Text values have their single quotes doubled, so a
    ''' product named Bolt's kit is written as 'Bolt''s kit' and stays one quoted literal.
    ''' </summary>
    Private Sub WriteSalesRpt(ByVal SalesDate As Date, ByVal OrderNumber As Integer, ByVal Customer As String, ByVal ItemCode As String, ByVal Product As String, ByVal Qty As Integer, ByVal PerItem As Double, ByVal TTLPrice As Double, ByVal Tax1 As Double, ByVal Tax2 As Double, ByVal Gross As Double)

        Dim strSQL As String

        strSQL = "Insert into rptSales ("
        strSQL = strSQL & "SalesDate, "
        strSQL = strSQL & "Customer, "
        strSQL = strSQL & "ItemCode, "
        strSQL = strSQL & "Product, "
        strSQL = strSQL & "Qty, "
        strSQL = strSQL & "PerItem, "
        strSQL = strSQL & "TTLPrice, "
        strSQL = strSQL & "Tax1, "
        strSQL = strSQL & "Tax2, "
        strSQL = strSQL & "GrossProfit, "
        strSQL = strSQL & "OrderNumber "
        strSQL = strSQL & ") Values ( "

        strSQL = strSQL & "'" & TranslateDates.MakeUSDate(SalesDate) & "',"
        strSQL = strSQL & "'" & Replace(Customer, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(ItemCode, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(Product, "'", "''") & "',"
        strSQL = strSQL & "" & Qty & ","
        ' Numbers use the invariant culture so the decimal separator is always a period. Under a
        ' comma culture, 2.5 would otherwise print as 2,5 and split into two values in the list.
        strSQL = strSQL & "" & PerItem.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & TTLPrice.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & Tax1.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & Tax2.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & Gross.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & OrderNumber & ""
        strSQL = strSQL & ")"

        Dim W As New renveNix.RunSql(ConnectionString)
        ' The second argument is a caller label made of the form caption and this method's name.
        W.RunQuery(strSQL, Me.Text & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' The column names must match those WriteSalesRpt inserts and those the rptSales table adapter
    ''' reads back. The Run Report handler drops the table before calling this, so the CREATE never
    ''' meets an existing rptSales.
    ''' </summary>
    Public Sub CreateTables()
        
        Dim strSQL As String
        strSQL = "CREATE TABLE rptSales ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "[SalesDate] datetime,"
        strSQL = strSQL & "[Customer] varchar(50),"
        strSQL = strSQL & "[OrderNumber] long,"
        strSQL = strSQL & "[ItemCode] varchar(50),"
        strSQL = strSQL & "[Product] varchar(50),"
        strSQL = strSQL & "[Qty] long,"
        strSQL = strSQL & "[PerItem] double,"
        strSQL = strSQL & "[TTLPrice] double,"
        strSQL = strSQL & "[SalesPrice] double,"
        strSQL = strSQL & "[Tax1] double,"
        strSQL = strSQL & "[Tax2] double,"
        strSQL = strSQL & "[GrossProfit] double,"
        strSQL = strSQL & "[NetProfit] double)"

        Dim W As New renveNix.RunSql(ConnectionString)
        W.RunQuery(strSQL, Me.Text & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    Private Sub PopulateSalesByCustomer()

        ' Index 0 is always the "All Customers" entry. Customers follow from index 1 in SortName
        ' order, each stored as a VDPair of ID and full name.
        cmbCustomer.Items.Clear()

        Try
            strSQL = "select ID, FullName, LastName from CustomersMain order by SortName"

            Dim DBConn As New OleDb.OleDbConnection(ConnectionString)
            DBConn.Open()
            Dim cmd As New OleDb.OleDbCommand(strSQL, DBConn)

            Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader

            cmbCustomer.Items.Add("All Customers")

            While dr.Read

                ' CStr on a DBNull FullName throws, which ends the loop and is logged. The list
                ' keeps the entries added before that row.
                cmbCustomer.Items.Add(New VDPair(dr("ID"), CStr(dr("FullName"))))

            End While

            dr.Close()
            DBConn.Close()

        Catch Ex As Exception
            LogError(Me.Name & ": : " & Ex.Message & " ")

        End Try
    End Sub

    Private Sub btnRunReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

      
    End Sub
    Private Function GetOrderNumber(ByVal OrderID As Integer, ByVal TransactionType As Integer) As Integer

        ' Stays 0 when the order is not found or the query fails. If several rows match the ID,
        ' the last one's number is returned.
        Dim RetVal As Integer = 0

        strSQL = "select ID, OrderNumber from OrdersMain where ID=" & OrderID

        Try
            Dim DW As New renveNix.GetData(ConnectionString)
            Dim Ds As New DataSet

            Ds = DW.ReadData(strSQL)

            For Each DR As DataRow In Ds.Tables(0).Rows

                RetVal = Val("" & DR("OrderNumber"))

            Next

        Catch Ex As Exception
            LogError(Me.Name & ": " & Reflection.MethodInfo.GetCurrentMethod.Name & ": " & Ex.Message & " ")

        End Try

        Return RetVal

    End Function

    ''' <summary>
    ''' The order matters. Dropping rptSales removes rows from an earlier run, the table is
    ''' recreated before PopulateTable inserts into it, and the adapter is filled and the viewer
    ''' refreshed only after all inserts.
    ''' </summary>
    Private Sub btnRunReport_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunReport.Click

        Dim DBGSC As New renveNix.DBGetSetCommon(ConnectionString)
        DBGSC.PublicDropTable("rptSales")

        'Call function to ensure tables are available
        CreateTables()

        PopulateTable()

        ' This pause runs after the inserts and before the adapter reads rptSales back.
        PauseTime(1)

        ' The adapter is pointed at the same connection string, so it reads from the database the
        ' rows were just written to.
        Me.rptSalesTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptSalesTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptSales)

        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub dtStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtStartDate.ValueChanged

    End Sub

    Private Sub lblStartDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStartDate.Click

    End Sub

    Private Sub dtEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtEndDate.ValueChanged

    End Sub

    Private Sub lblEndDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEndDate.Click

    End Sub

    Private Sub lblCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCustomer.Click

    End Sub

    Private Sub cmbCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectedIndexChanged
        
    End Sub
End Class
