''' <summary>
''' A form that reports the order history of one vehicle over a date range. On load it fills a combo
''' box with every equipment tag number or EIN, depending on which radio button is checked. Running
''' the report rebuilds the rptVehicleHistory table from scratch, then points the table adapter at
''' that table and refreshes the viewer. PopulateTable resolves the combo text to the EquipmentID
''' field, reads the orders closed in the range, and writes one report row per order item through
''' GetOrderIDs2 and WriteRptData. Every query uses ConnectionString, which the constructor sets, so
''' the form must be built through that constructor.
''' </summary>
Public Class VehicleHistory

    Dim intReportNumber As Integer    ' What number report is this?
    ''' <summary>
    ''' Set by GetEquipmentID from the combo text, then read by both order queries in PopulateTable.
    ''' It is 0 when no equipment matches.
    ''' </summary>
    Dim EquipmentID As Integer
    Private ConnectionString As String
    ''' <summary>
    ''' Its MakeUSDate output is placed between # delimiters in the order queries.
    ''' </summary>
    Dim TranslateDates As New renveNix.TranslateDates
    Private Sub VehicleHistory_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    ''' <summary>
    ''' The connection string and app initials are stored here, so both are in place before Load
    ''' runs GetIcon and the first combo fill.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        ConnectionString = classConnectionString
        InitializeComponent()
        ' Kept in the shared PublicVars, where GetIcon uses it to build the icon file name.
        PublicVars.AppInitials = classAppInitials
    End Sub
    Private Sub VehicleHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose
        GetIcon()
        ' Checking this button can raise its CheckedChanged handler, which fills the combo before
        ' the explicit call below does the same.
        radTagNumbr.Checked = True
        PopulateEINOrLicPlate()
        ReportViewer1.Clear()
    End Sub
    Private Sub GetIcon()
        Try
            ' The file is named from the app initials, for example initials "AB" load "AB.ico"
            ' from the working folder. If it is missing or unreadable, the error is swallowed and
            ' the default icon stays.
            Me.Icon = New System.Drawing.Icon(PublicVars.AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PopulateEINOrLicPlate()
        ' Clearing first keeps entries from doubling, since several events can call this method in
        ' a row.
        cmbEINOrTagNumber.Items.Clear()
        ' If neither radio button is checked, the combo stays empty.
        If radTagNumbr.Checked = True Then
            Dim sql As String = "select ID, TagNumber from EquipmentMain order by TagNumber"
            Try
                Dim getData As New renveNix.GetData(ConnectionString)
                Dim dsEquipment As New DataSet
                dsEquipment = getData.ReadData(sql)
                For Each dr As DataRow In dsEquipment.Tables(0).Rows
                    ' Each entry pairs the equipment ID with the displayed text. GetEquipmentID
                    ' later matches on the text, not on this stored ID.
                    cmbEINOrTagNumber.Items.Add(New VDPair(dr("ID"), dr("TagNumber")))
                Next
            Catch ex As Exception
                ' A failed read is only logged, so the combo may be empty or only partly filled.
                LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
            End Try
        ElseIf radEIN.Checked = True Then
            Dim sql As String = "select ID, EIN from EquipmentMain order by EIN"
            Try
                Dim getData As New renveNix.GetData(ConnectionString)
                Dim dsEquipment As New DataSet
                dsEquipment = getData.ReadData(sql)
                For Each dr As DataRow In dsEquipment.Tables(0).Rows
                    cmbEINOrTagNumber.Items.Add(New VDPair(dr("ID"), dr("EIN")))
                Next
            Catch ex As Exception
                LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
            End Try
        End If
    End Sub
    Private Sub PopulateTable()
        ' This must run first, because both queries below filter on EquipmentID.
        GetEquipmentID()
        Dim dbGet As renveNix.DBGetSetCustomers
        Dim dbEmployees As renveNix.DBGetSetEmployees
        Dim dbEquipment As New renveNix.DBGetSetEquipment(ConnectionString)
        Dim lastID As Integer
        Dim sql As String
        Dim customerName As String = String.Empty
        Dim equipmentName As String = String.Empty
        MsgBox("here")
        '**********************************************************************
        sql = "select * from OrdersMain" _
        & " where ClosedDateTime >= #" & TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# and ClosedDateTime < #" & TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & "# and EquipmentID=" & EquipmentID
        ' The query above ends its range one day past the end date, so orders closed at any time
        ' on the end date are included. For example, 3/1 to 3/31 becomes #3/1# to #4/1#. Because
        ' the upper bound is exclusive, an order closed exactly at midnight on 4/1 is not counted.
        dbGet = New renveNix.DBGetSetCustomers(ConnectionString)
        Try
            Dim getData As New renveNix.GetData(ConnectionString)
            Dim dsOrders As New DataSet
            dsOrders = getData.ReadData(sql)
            For Each dr As DataRow In dsOrders.Tables(0).Rows
                ' Prefixing "" turns a null field into an empty string, which Val reads as 0
                ' instead of raising an error.
                dbGet.GetInfo(Val("" & dr("CustomerID")))
                customerName = dbGet.FullName
                equipmentName = "" & dr("EquipmentName")
            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        lastID = 0
        '**********************************************************************
        sql = "select * from OrdersMain" _
            & " where ClosedDateTime >= #" & TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# and ClosedDateTime < #" & TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & "# and EquipmentID=" & EquipmentID
        ' This pass reruns the same query. The customer name is looked up for each order.
        dbEmployees = New renveNix.DBGetSetEmployees(ConnectionString)
        Try
            Dim getData As New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' The lookups run once per order: equipment by its ID, customer by CustomerID, and
                ' employee by Employee1ID. Each result is read back through the object's name
                ' property.
                dbEquipment.GetInfoByID(Val("" & dr("EquipmentID")))
                dbGet.GetInfo(Val("" & dr("CustomerID")))
                dbEmployees.GetInfoByID(Val("" & dr("Employee1ID")))
                ' The order's totals and taxes are passed along, so they repeat on every item row
                ' of that order. For example, an order with three items gives three rows with the
                ' same TotalSale.
                GetOrderIDs2(dr("ID"), dr("CreationDateTime"), _
                dbEmployees.FullName, _
                Val("" & dr("OrderNumber")), _
                dbGet.FullName, _
                dbEquipment.EquipmentName, _
                Val("" & dr("TotalTotal")), _
                Val("" & dr("TotalTax1")), _
                Val("" & dr("TotalTax2")))
            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    Private Sub GetOrderIDs2(ByVal OrderID As Integer, ByVal creationDateTime As Date, _
    ByVal employeeName As String, _
    ByVal InvNumber As Integer, _
    ByVal customerName As String, _
    ByVal equipmentName As String, _
    ByVal totalTotal As Double, _
    ByVal totalTax As Double, _
    ByVal totalTax2 As Double)

        Dim sql As String = String.Empty
        ' Every item row of the order is read, and each one becomes one report row.
        sql = "select * from OrdersItems where OrderID=" & OrderID
        Try
            Dim getData As New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Gross and net profit are written as 0. GetTotalQty returns an Object that is
                ' turned into the Integer Qty parameter, so a fractional sum is rounded to a whole
                ' number.
                WriteRptData(creationDateTime, InvNumber, employeeName, customerName, _
                          equipmentName, totalTotal, dr("ItemName"), GetTotalQty(dr("ID")), _
                          Val("" & dr("TotalPrice")), totalTax, totalTax2, 0.0, 0.0)
            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub

    Private Sub WriteRptData(ByVal TransactionDate As Date, _
                             ByVal InvNumber As Integer, _
                             ByVal EmployeeName As String, _
                             ByVal CustomerName As String, _
                             ByVal YearMakeModel As String, _
                             ByVal TotalSale As Double, _
                             ByVal Itemname As String, _
                             ByVal Qty As Integer, _
                             ByVal SalesPrice As Double, _
                             ByVal Tax1 As Double, _
                             ByVal Tax2 As Double, _
                             ByVal GrossProfit As Double, _
                             ByVal NetProfit As Double)
        ' The column list and the value list must stay in the same order. Text values have their
        ' single quotes doubled so names such as O'Neil stay inside their literal.
        Dim sql As String = String.Empty
        sql = "Insert into rptVehicleHistory ("
        sql = sql & "TransactionDate, "
        sql = sql & "InvNumber, "
        sql = sql & "EmployeeName, "
        sql = sql & "CustomerName, "
        sql = sql & "YearMakeModel, "
        sql = sql & "TotalSale, "
        sql = sql & "ItemName, "
        sql = sql & "Qty, "
        sql = sql & "SalesPrice, "
        sql = sql & "Tax1, "
        sql = sql & "Tax2, "
        sql = sql & "GrossProfit, "
        sql = sql & "NetProfit "
        sql = sql & ") Values ( "
        ' The date is quoted in the current culture's default format, so the database must be able
        ' to parse that format.
        sql = sql & "'" & TransactionDate & "',"
        sql = sql & "" & InvNumber & ","
        sql = sql & "'" & Replace(EmployeeName, "'", "''") & "',"
        sql = sql & "'" & Replace(CustomerName, "'", "''") & "',"
        sql = sql & "'" & Replace(YearMakeModel, "'", "''") & "',"
        ' Invariant culture always writes a period as the decimal mark. For example, 12.5 stays
        ' "12.5", whereas a comma culture would give "12,5" and split it into two values.
        sql = sql & "" & TotalSale.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "'" & Replace(Itemname, "'", "''") & "',"
        sql = sql & "" & Qty & ","
        sql = sql & "" & SalesPrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "" & Tax1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "" & Tax2.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "" & GrossProfit.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "" & NetProfit.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
        sql = sql & ")"
        Dim runsql As New renveNix.RunSql(ConnectionString)
        ' The label passed along is the form title plus this method's name.
        runsql.RunQuery(sql, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' The schema must match the columns WriteRptData inserts and the table the adapter fills from.
    ''' The types (AUTOINCREMENT, long, double) follow Access-style SQL.
    ''' </summary>
    Public Sub CreateTables()
        Dim sql As String = String.Empty
        sql = "CREATE TABLE rptVehicleHistory ("
        sql = sql & "[ID] AUTOINCREMENT PRIMARY KEY,"
        sql = sql & "[TransactionDate] datetime,"
        sql = sql & "[InvNumber] long,"
        sql = sql & "[EmployeeName] varchar(75),"
        sql = sql & "[CustomerName] varchar(75),"
        sql = sql & "[YearMakeModel] varchar(50),"
        sql = sql & "[TotalSale] double,"
        sql = sql & "[ItemName] varchar(50),"
        sql = sql & "[Qty] long,"
        sql = sql & "[SalesPrice] double,"
        sql = sql & "[Tax1] double,"
        sql = sql & "[Tax2] double,"
        sql = sql & "[GrossProfit] double,"
        sql = sql & "[NetProfit] double"
        sql = sql & ")"
        Dim runsql As New renveNix.RunSql(ConnectionString)
        runsql.RunQuery(sql, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The lookup matches on the combo's displayed text. If several rows match, the last ID wins.
    ''' If none match or the read fails, EquipmentID is 0.
    ''' </summary>
    Private Sub GetEquipmentID()
        Dim sql As String = String.Empty
        ' The lookup column follows the radio button. Any state other than tag number falls to the
        ' EIN query.
        If radTagNumbr.Checked = True Then
            sql = "select ID from EquipmentMain where TagNumber='" & Replace(cmbEINOrTagNumber.Text, "'", "''") & "'"
        Else
            sql = "select ID from EquipmentMain where EIN='" & Replace(cmbEINOrTagNumber.Text, "'", "''") & "'"
        End If
        ' Resetting here means a failed read or a text with no match leaves 0, not the value from
        ' the previous run.
        EquipmentID = 0
        Try
            Dim getData As New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                EquipmentID = dr("ID")
            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' The sum of the item's ten location quantities. The result is 0 when no row matches or the
    ''' read fails. Val of an empty or null field counts as 0.
    ''' </summary>
    Private Function GetTotalQty(ByVal ItemID As Integer)
        Dim totalQty As Object = 0
        Dim sql As String = "select ID, Loc1PartQty, Loc2PartQty, Loc3PartQty, Loc4PartQty, Loc5PartQty, Loc6PartQty, Loc7PartQty, Loc8PartQty, Loc9PartQty, Loc10PartQty from OrdersItems where ID=" & ItemID

        Try
            Dim getData As New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(sql)
            ' The filter is on the item's ID, so the sum comes from the single matching row.
            For Each dr As DataRow In ds.Tables(0).Rows
                totalQty = Val("" & dr("Loc1PartQty")) + _
                            Val("" & dr("Loc2PartQty")) + _
                            Val("" & dr("Loc3PartQty")) + _
                            Val("" & dr("Loc4PartQty")) + _
                            Val("" & dr("Loc5PartQty")) + _
                            Val("" & dr("Loc6PartQty")) + _
                            Val("" & dr("Loc7PartQty")) + _
                            Val("" & dr("Loc8PartQty")) + _
                            Val("" & dr("Loc9PartQty")) + _
                            Val("" & dr("Loc10PartQty"))

            Next
        Catch ex As Exception
            LogError("EstimatesInvoicesProcs: " & Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try

        ' The result is either the initial boxed 0 or the boxed Double sum. The function has no
        ' declared type, so callers get an Object.
        Return totalQty
    End Function
    Private Sub cmbVinOrLicPlate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub radLicPlate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PopulateEINOrLicPlate()
    End Sub

    ''' <summary>
    ''' The table is dropped and recreated on each run, so rows from an earlier report never mix
    ''' with this one. The steps must stay in this order: rebuild, populate, then fill and refresh.
    ''' </summary>
    Private Sub btnRunReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunReport.Click
        Dim dbTask As renveNix.DBGetSetCommon
        dbTask = New renveNix.DBGetSetCommon(ConnectionString)
        dbTask.PublicDropTable("rptVehicleHistory")
        CreateTables()

        PopulateTable()
        PauseTime(2)
        ' The adapter is pointed at the form's connection string, so it reads the same database
        ' the rows were written to.
        Me.rptVehicleHistoryTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptVehicleHistoryTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptVehicleHistory)

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Switching buttons raises this event and the other button's event, so the combo is refilled
    ''' twice. The Clear at the start of PopulateEINOrLicPlate keeps the entries from doubling.
    ''' </summary>
    Private Sub radEIN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radEIN.CheckedChanged
        PopulateEINOrLicPlate()
    End Sub

    ''' <summary>
    ''' Both radio handlers call the same method, which picks the column by checking the button
    ''' states rather than by which event fired.
    ''' </summary>
    Private Sub radTagNumbr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTagNumbr.CheckedChanged
        PopulateEINOrLicPlate()
    End Sub
End Class
