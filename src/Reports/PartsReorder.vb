' Builds a parts reorder report when the form loads. The load handler drops and recreates the
' report table, then UpdateData reads every parts item and totals its stock across ten location
' columns. For each item whose total is below its stock level, it calls WriteReportInfo to insert
' one row. Only then is the table adapter filled, so the viewer shows the freshly written rows.
' The ConnectionString field, set in the constructor, is the single database link every step
' shares.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports renveNix
Imports renveNix.sysafenSecurity

Public Class PartsReorder
    ''' <summary>
    ''' Set once in the constructor; every database helper and the table adapter are built or
    ''' pointed from this value.
    ''' </summary>
    Dim ConnectionString As String

    Private Sub PartsReorder_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Public Sub New(ByVal classConnectionString As String, classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
    End Sub

    Private Sub PartsReorder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetIcon()
        Me.CancelButton = btnClose

        Dim classDBGetSetCommon = New DBGetSetCommon(ConnectionString)
        ' Dropping the table first lets CreateTables succeed on each load, so rows from an earlier
        ' run never reach the report.
        classDBGetSetCommon.PublicDropTable("rptPartsReorder")

        CreateTables()
        Call PauseTime(1)
        Call UpdateData()

        Call PauseTime(1)
        ' The adapter's connection is overwritten so the fill reads the same database the rows
        ' were just inserted into.
        rptPartsReorderTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptPartsReorderTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptPartsReorder)
        Me.ReportViewer1.RefreshReport()
    End Sub
    Private Sub GetIcon()
        Try
            ' Any failure to load the icon file is swallowed, leaving the form's default icon.
            Me.Icon = New System.Drawing.Icon(AppInitials & ".ico")
        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub UpdateData()

        Dim classDBGetSetSettings As New DBGetSetSettings(ConnectionString)
        Dim CompanyName As String = classDBGetSetSettings.BusinessName

        Dim mySQL As String
        mySQL = "select * from ItemsMain where ItemType=" & CType(ItemTypes.Parts, Integer)
        Try
            Dim classGetData As New GetData(ConnectionString)
            Dim rsData = New DataSet
            rsData = classGetData.ReadData(mySQL)

            Dim Quantity As Integer
            ' Prefixing each cell with an empty string turns a null into text, and Val turns blank
            ' or non-numeric text into 0, so locations holding 3, 2 and nulls total 5.
            For Each dtRow As DataRow In rsData.Tables(0).Rows
                'Qty in 5 locs
                Quantity = CType(Val("" & dtRow("Loc1QtyOnHand")) + Val("" & dtRow("Loc2QtyOnHand")) + Val("" & dtRow("Loc3QtyOnHand")) + Val("" & dtRow("Loc4QtyOnHand")) + Val("" & dtRow("Loc5QtyOnHand")), Integer)
                'Add qty in 5 more locs
                Quantity += Val("" & dtRow("Loc6QtyOnHand")) + Val("" & dtRow("Loc7QtyOnHand")) + Val("" & dtRow("Loc8QtyOnHand")) + Val("" & dtRow("Loc9QtyOnHand")) + Val("" & dtRow("Loc10QtyOnHand"))
                ' The test is strictly below: a part with 5 on hand and StockLevel 5 is not
                ' listed.
                If Quantity < Val(dtRow("StockLevel")) Then
                    Dim classDBGetSetSuppliers = New DBGetSetSuppliers(ConnectionString)
                    WriteReportInfo(dtRow("ItemCode"), "" & dtRow("ItemName"), "" & dtRow("Brand"), Quantity, classDBGetSetSuppliers.GetSupplierName(dtRow("SupplierID")), CType(Val("" & dtRow("ReorderQty")), Integer), CompanyName)

                End If
            Next

        Catch ex As Exception
            ' An error stops the scan, but rows already inserted stay in the table and still
            ' appear in the report.
            modLogFile.LogError("EstimatesInvoicesProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    Private Sub WriteReportInfo(ItemCode As String, ItemName As String, Brand As String, Quantity As Integer, VendorName As String, ReorderQty As Integer, CompanyName As String)

        Dim mySQL As String
        mySQL = "Insert into rptPartsReorder("
        mySQL &= "ItemCode, "
        mySQL &= "ItemName, "
        mySQL &= "Brand, "
        mySQL &= "Quantity, "
        mySQL &= "SupplierName, "
        mySQL &= "ReorderQty, "
        mySQL &= "CompanyName"
        mySQL &= ") Values ( "
        ' Quotes are doubled so a value such as 5' hose stays inside its SQL string literal.
        mySQL &= "'" & Replace(ItemCode, "'", "''") & "',"
        mySQL &= "'" & Replace(ItemName, "'", "''") & "',"
        mySQL &= "'" & Replace(Brand, "'", "''") & "',"
        mySQL &= "" & Quantity & ","
        mySQL &= "'" & Replace(VendorName, "'", "''") & "',"
        mySQL &= "" & ReorderQty & ","
        mySQL &= "'" & Replace(CompanyName, "'", "''") & "'"
        mySQL &= ")"
        Dim classRunSql = New RunSql(ConnectionString)
        classRunSql.RunQuery(mySQL, "")
    End Sub
    Public Sub CreateTables()
        Dim mySQL As String
        mySQL = "CREATE TABLE rptPartsReorder ("
        ' AUTOINCREMENT and long are Jet/Access SQL types, matching the OleDb provider.
        mySQL &= "[ID] AUTOINCREMENT PRIMARY KEY,"
        mySQL &= "ItemCode varchar(50),"
        mySQL &= "ItemName varchar(50),"
        mySQL &= "Brand varchar(50),"
        mySQL &= "Quantity long,"
        mySQL &= "SupplierName varchar(50),"
        mySQL &= "ReorderQty long,"
        mySQL &= "CompanyName varchar(50)"
        mySQL &= ")"
        Dim classRunSql = New RunSql(ConnectionString)
        classRunSql.RunQuery(mySQL, Me.Text & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
