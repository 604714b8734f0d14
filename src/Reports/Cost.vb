' Builds and shows a cost report for sales in a date range, optionally narrowed to one item. On
' Run Report the rptCost table is dropped and recreated, then PopulateTable1 walks each sale in
' the range and calls PopulateTable2, which writes one rptCost row per matching sale line through
' WriteCostRpt. The table adapter then reads rptCost back and the report viewer refreshes. The
' class-level strSQL is overwritten by several helpers, so each method builds its query just
' before it uses it.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports System.Runtime.InteropServices.Marshal
Public Class Cost

    Private strSQL As String
    Private TranslateDates As New renveNix.TranslateDates
    Private ConnectionString As String
    Private ItemType As String


    Private Sub Cost_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub


    ''' <summary>
    ''' The Integer item type is stored in a String field and converted back implicitly under Option
    ''' Strict Off (3 becomes "3", then 3 again when passed on); 0 means no type filter.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classItemType As Integer)
        ' Add any initialization after the InitializeComponent() call.
        InitializeComponent()
        ConnectionString = classConnectionString
        PublicVars.AppInitials = classAppInitials
        ItemType = classItemType
    End Sub

#Region "***************** Form ******************"
    Private Sub Cost_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Esc now triggers btnClose and closes the form.
        CancelButton = btnClose
        PopulateCombos()
        GetIcon()
    End Sub
    Private Sub GetIcon()
        Try
            ' The file name is resolved against the current working directory; if it is missing,
            ' the exception is swallowed and the default icon stays.
            Me.Icon = New Drawing.Icon(PublicVars.AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "***************** Tables ******************"
    Private Sub PopulateTable1()
        Dim ds As DataSet
        Dim dbCommon As renveNix.GetData
        Dim ThisDataRow As DataRow
        ' Adding a day to the end date makes the range cover the whole end day: start 3/1 and end
        ' 3/5 give the range 3/1 to 3/6, including midnight of 3/6.
        strSQL = "select * from SalesMain where DateOfSale between #" & TranslateDates.MakeUSDate(dtStartDate.Value) & "# and #" & TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1)) & "# order by DateOfSale DESC"
        Try
            dbCommon = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = dbCommon.ReadData(strSQL)
            For Each ThisDataRow In ds.Tables(0).Rows
                ' With "All Items" every line of each sale is written and the item code is empty;
                ' otherwise the sale is first checked for lines of the item type.
                If cmbItem.Text = "All Items" Then
                    ' Concatenating with "" turns a DBNull ID into "", and Val then yields 0.
                    PopulateTable2(Val("" & ThisDataRow("ID")), ItemType, String.Empty, ThisDataRow("DateOfSale"))
                Else
                    If DoesSaleContainTheChosenItem(Val("" & ThisDataRow("ID")), ItemType) = True Then
                        PopulateTable2(Val("" & ThisDataRow("ID")), ItemType, GetItemCodeByName(cmbItem.Text), ThisDataRow("DateOfSale"))
                    End If
                End If
            Next
        Catch ex As Exception
            LogError(Me.Name & ": " & System.Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the code of the last row whose name matches, or an empty string when none match or
    ''' the query fails.
    ''' </summary>
    Public Function GetItemCodeByName(ByVal ItemName As String) As String
        Dim mValue As String = String.Empty
        strSQL = "SELECT ID,ItemCode FROM ItemsMain where ItemName='" & Replace(ItemName, "'", "''") & "'"
        Try
            Dim ds As DataSet
            Dim dbCommon As New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = dbCommon.ReadData(strSQL)

            For Each ThisDataRow As DataRow In ds.Tables(0).Rows
                ' With duplicate names, each later row overwrites the earlier value.
                mValue = "" & ThisDataRow("ItemCode")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return mValue
    End Function

    Private Sub PopulateTable2(ByVal SalesMainID As Integer, ByVal ItemType As Integer, ByVal ItemCode As String, ByVal SalesDate As Date)
        Dim ds As DataSet
        Dim dbCommon As renveNix.GetData
        Dim ThisDataRow As DataRow
        ' The filter depends on two inputs: type 0 reads every line of the sale, "All Items" or a
        ' type of Parts, Labor, MiscItems or Sublets filters by type only, and any other type also
        ' filters by item code. For example, Parts with a chosen item still returns every parts
        ' line of the sale.
        If ItemType = 0 Then
            strSQL = "select * from SalesItems where SalesID=" & SalesMainID
        Else
            If cmbItem.Text = "All Items" Then
                strSQL = "select * from SalesItems where SalesID=" & SalesMainID & " and ItemType=" & ItemType
            ElseIf ItemType = ItemTypes.Parts Or ItemType = ItemTypes.Labor Or ItemType = ItemTypes.MiscItems Or ItemType = ItemTypes.Sublets Then
                strSQL = "select * from SalesItems where SalesID=" & SalesMainID & " and ItemType=" & ItemType
            Else
                strSQL = "select * from SalesItems where SalesID=" & SalesMainID & " and ItemType=" & ItemType & " and ItemCode='" & Replace(ItemCode, "'", "''") & "'"
            End If
        End If
        Try
            dbCommon = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = dbCommon.ReadData(strSQL)
            ' If WriteCostRpt throws, the Catch below logs it and the remaining lines of this sale
            ' are skipped.
            For Each ThisDataRow In ds.Tables(0).Rows
                WriteCostRpt(SalesDate, "" & ThisDataRow("ItemName"), Val("" & ThisDataRow("Qty")), Val("" & ThisDataRow("TotalCost")), Val("" & ThisDataRow("TotalPrice")))
            Next
        Catch ex As Exception
            LogError(Me.Name & ": " & System.Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub


    ''' <summary>
    ''' Qty is an Integer, so the Double from Val is rounded with banker's rounding (2.5 becomes 2).
    ''' Only five columns are filled, so SalesPrice is left without a value.
    ''' </summary>
    Private Sub WriteCostRpt(ByVal SalesDate As Date, ByVal ItemName As String, ByVal Qty As Integer, ByVal TTLCost As Double, _
                             ByVal TTLPrice As Double)
        Dim strSQL As String
        Dim dbCommon As renveNix.RunSql
        strSQL = "Insert into rptCost ("
        strSQL = strSQL & "SalesDate, "
        strSQL = strSQL & "ItemName, "
        strSQL = strSQL & "Qty, "
        strSQL = strSQL & "TTLCost, "
        strSQL = strSQL & "TTLPrice "
        strSQL = strSQL & ") Values ( "
        ' The date is written as a quoted string built by MakeUSDate, not as a #-delimited
        ' literal.
        strSQL = strSQL & "'" & TranslateDates.MakeUSDate(SalesDate) & "',"
        strSQL = strSQL & "'" & Replace(ItemName, "'", "''") & "',"
        strSQL = strSQL & "" & Qty & ","
        strSQL = strSQL & "" & TTLCost & ","
        strSQL = strSQL & "" & TTLPrice & ""
        strSQL = strSQL & ")"
        dbCommon = New renveNix.RunSql(ConnectionString)
        dbCommon.RunQuery(strSQL, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Creates the rptCost table in Access SQL (AUTOINCREMENT, long, double). It must run after any
    ''' earlier copy has been dropped, which btnRunReport_Click does first.
    ''' </summary>
    Public Sub CreateTables()
        Dim strSQL As String
        Dim dbCommon As renveNix.RunSql
        strSQL = "CREATE TABLE rptCost ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "[SalesDate] datetime,"
        strSQL = strSQL & "[ItemName] varchar(50),"
        strSQL = strSQL & "[Qty] long,"
        strSQL = strSQL & "[TTLCost] double,"
        strSQL = strSQL & "[TTLPrice] double,"
        strSQL = strSQL & "[SalesPrice] double"
        strSQL = strSQL & ")"
        dbCommon = New renveNix.RunSql(ConnectionString)
        dbCommon.RunQuery(strSQL, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills cmbItem with "All Customers" followed by one VDPair per customer, sorted by SortName,
    ''' so the combo shows FullName and keeps the ID.
    ''' </summary>
    Private Sub PopulateSalesByCustomer()
        cmbItem.Items.Clear()
        strSQL = "select ID, FullName, LastName from CustomersMain order by SortName"
        cmbItem.Items.Add("All Customers")
        Try
            Dim ds As DataSet
            Dim dbCommon As renveNix.GetData
            Dim ThisDataRow As DataRow
            dbCommon = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = dbCommon.ReadData(strSQL)
            For Each ThisDataRow In ds.Tables(0).Rows
                cmbItem.Items.Add(New VDPair(ThisDataRow("ID"), CStr(ThisDataRow("FullName"))))
            Next
        Catch ex As Exception
            modLogFile.LogError("EstimatesInvoicesProcs: " & System.Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub

    Private Sub btnRunReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunReport.Click
        Dim dbCommon As renveNix.DBGetSetCommon
        If PassValidations() = False Then
            Exit Sub
        End If
        ' Each run drops and rebuilds rptCost, so the report shows only the rows from this run.
        dbCommon = New renveNix.DBGetSetCommon(ConnectionString)
        dbCommon.PublicDropTable("rptCost")
        CreateTables()
        PopulateTable1()
        modUtils.PauseTime(0)
        ' The adapter is pointed at the same connection string the rows were written to before it
        ' reads rptCost back.
        rptCostTableAdapter.Connection.ConnectionString = ConnectionString
        rptCostTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptCost)
        Me.ReportViewer1.RefreshReport()
    End Sub
#Region "***************** Combos ******************"

    Private Sub PopulateCombos()
        ' Type 0 lists every item; any other value lists only items of that type.
        If ItemType = 0 Then
            PopulateItems("select ID, ItemName from ItemsMain")
        Else
            PopulateItems("select ID, ItemName from ItemsMain where ItemType=" & ItemType)
        End If

    End Sub

    Private Sub PopulateItems(ByVal SQL As String)
        ' "All Items" is always entry 0, and PopulateTable1 and PopulateTable2 check for that
        ' exact text.
        cmbItem.Items.Clear()
        cmbItem.Items.Add("All Items")
        Try
            Dim ds As DataSet
            Dim dbCommon As renveNix.GetData
            Dim ThisDataRow As DataRow
            dbCommon = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = dbCommon.ReadData(SQL)
            For Each ThisDataRow In ds.Tables(0).Rows
                ' VDPair keeps the item ID with the displayed name, so cmbItem.Text gives the name
                ' later passed to GetItemCodeByName.
                cmbItem.Items.Add(New VDPair(ThisDataRow("ID"), CStr(ThisDataRow("ItemName"))))
            Next
        Catch ex As Exception
            modLogFile.LogError("EstimatesInvoicesProcs: " & System.Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
#End Region


    Private Function PassValidations() As Boolean
        PassValidations = True
        ' An empty item selection fails only when the public report type is not "All Items".
        If cmbItem.Text = "" And PublicVars.strPublicReportType <> "All Items" Then
            PassValidations = False
            MsgBox("Invalid Item.")
            Exit Function
        ElseIf dtStartDate.Value.ToShortDateString > dtEndDate.Value.ToShortDateString Then
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Returns True when the sale has at least one line of the given type; the loop only sets the
    ''' flag, and a failed query leaves it False.
    ''' </summary>
    Private Function DoesSaleContainTheChosenItem(ByVal SalesMainID As Integer, ByVal ItemType As Integer) As Boolean
        DoesSaleContainTheChosenItem = False
        strSQL = "select ID from SalesItems where SalesID=" & SalesMainID & " and ItemType=" & ItemType
        Try
            Dim ds As DataSet
            Dim dbCommon As New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = dbCommon.ReadData(strSQL)

            For Each ThisDataRow As DataRow In ds.Tables(0).Rows
                DoesSaleContainTheChosenItem = True
            Next
        Catch ex As Exception
            modLogFile.LogError("EstimatesInvoicesProcs: " & System.Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function

End Class
