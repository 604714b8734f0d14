''' <summary>
''' A form that builds and shows a report of items of one type. On load it drops and recreates the
''' rptItemsList table. It then copies each ItemsMain row of the requested type into that table
''' through UpdateData and WriteReportInfo, with PauseTime calls between the steps. Finally it fills
''' the dataset's rptItemsList from that table and refreshes the report viewer. The table must exist
''' before rows are inserted, and it must be filled before the adapter reads it.
''' </summary>
Public Class ItemsList
    Dim strSQL As String
    Dim ConnectionString As String
    ''' <summary>
    ''' Used both to filter ItemsMain by ItemType and to decide whether stock quantities are
    ''' totalled.
    ''' </summary>
    Dim ReportItemType As Integer

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classReportItemType As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        ' Used by GetIcon to build the icon file name.
        AppInitials = classAppInitials
        ReportItemType = classReportItemType
    End Sub

    Private Sub ItemsList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub ItemsList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Pressing Esc clicks btnClose, which closes the form.
        Me.CancelButton = btnClose

        GetIcon()

        Me.CancelButton = btnClose

        Dim objDBGetSetCommon As New renveNix.DBGetSetCommon(ConnectionString)

        ' Dropping first keeps CreateTables from meeting a table left over from an earlier
        ' opening, so each run starts empty.
        objDBGetSetCommon.PublicDropTable("rptItemsList")
        CreateTables()

        Call PauseTime(1)
        UpdateData()
        Call PauseTime(1)

        ' The adapter must use the same connection that the rows were written through, or it would
        ' read another database.
        Me.rptItemsListTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptItemsListTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptItemsList)

        ReportViewer1.RefreshReport()

    End Sub

    Private Sub GetIcon()
        Try
            ' The file name is relative, for example "AB" gives "AB.ico". If it can't be loaded,
            ' the form keeps its default icon.
            Me.Icon = New System.Drawing.Icon(AppInitials & ".ico")
        Catch ex As Exception
            'ignore any errors
        End Try
    End Sub

    Private Sub UpdateData()
        ' Items of the report's type are read, sorted by name descending; stock is totalled for
        ' parts only.
        Dim strSQL As String = "select * from ItemsMain where ItemType=" & ReportItemType & " order by ItemName DESC"
        ' Declared outside the loop, so for non-parts types it stays 0 on every row.
        Dim TotalAmountInStock As Integer = 0

        Try
            Dim objGetData As New renveNix.GetData(ConnectionString)
            Dim objDS As New DataSet
            objDS = objGetData.ReadData(strSQL)
            For Each objDR As DataRow In objDS.Tables(0).Rows
                If ReportItemType = ItemTypes.Parts Then
                    ' Prefixing "" turns a null field into an empty string, which Val reads as 0.
                    ' For example, Loc1 = 5, Loc2 null and all others 0 total 5.
                    TotalAmountInStock = Val("" & objDR("Loc1QtyOnHand")) + Val("" & objDR("Loc2QtyOnHand")) +
                    Val("" & objDR("Loc3QtyOnHand")) + Val("" & objDR("Loc4QtyOnHand")) +
                    Val("" & objDR("Loc5QtyOnHand")) + Val("" & objDR("Loc6QtyOnHand")) +
                    Val("" & objDR("Loc7QtyOnHand")) + Val("" & objDR("Loc8QtyOnHand")) +
                    Val("" & objDR("Loc9QtyOnHand")) + Val("" & objDR("Loc10QtyOnHand"))
                End If
                WriteReportInfo("" & objDR("ItemCode"), "" & objDR("ItemName"), Val("" & objDR("Cost")), Val("" & objDR("Price")), TotalAmountInStock)
            Next
        Catch ex As Exception
            ' A failure stops the loop, and rows already inserted stay in the report.
            Call LogError("EstimatesInvoicesProcs: " & System.Reflection.MethodInfo.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    Private Sub WriteReportInfo(ByVal ItemCode As String, ByVal ItemName As String, ByVal Cost As Double, ByVal Price As Double, ByVal AmountInStock As Integer)
        'Creates and execute query
        Dim strSQL As String

        strSQL = "Insert into rptItemsList("
        strSQL = strSQL & "ItemCode, "
        strSQL = strSQL & "ItemName, "
        strSQL = strSQL & "Cost, "
        strSQL = strSQL & "AmountInStock, "
        strSQL = strSQL & "Price "
        strSQL = strSQL & ") Values ( "

        ' Quotes are doubled so the text stays one literal: O'Neil becomes 'O''Neil'.
        strSQL = strSQL & "'" & Replace(ItemCode, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(ItemName, "'", "''") & "',"
        ' The invariant culture always writes a period as the decimal mark, so 12.5 can't become
        ' "12,5" and split into two values.
        strSQL = strSQL & "" & Cost.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & AmountInStock & ","
        strSQL = strSQL & "" & Price.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""

        strSQL = strSQL & ")"

        'Run the query
        Dim objRunSQL As New renveNix.RunSql(ConnectionString)

        objRunSQL.RunQuery(strSQL, "")
    End Sub

    Public Sub CreateTables()
        'create temptable so we can generate the report
        Dim strSQL As String

        '******** temp table ********
        strSQL = "CREATE TABLE rptItemsList ("
        ' Column types line up with what WriteReportInfo inserts, and ID is assigned by the
        ' database.
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "ItemCode varchar(50),"
        strSQL = strSQL & "ItemName varchar(50),"
        strSQL = strSQL & "AmountInStock long,"
        strSQL = strSQL & "Cost double,"
        strSQL = strSQL & "Price double"
        strSQL = strSQL & ")"

        'Run the query
        Dim objRunSQL As New renveNix.RunSql(ConnectionString)

        ' Unlike WriteReportInfo, which passes "", this passes the form title and method name as
        ' the second argument.
        objRunSQL.RunQuery(strSQL, Me.Text & ":" & System.Reflection.MethodInfo.GetCurrentMethod().Name)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
