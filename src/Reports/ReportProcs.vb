' Builds a report table for the current login in the database and fills it from sales, item,
' customer and employee data. It also offers small lookup and formatting helpers for reports. The
' report entry points first call CreateTables, which drops rptReport plus the login ID and
' recreates it with that report's columns. PopulateReportCost2 and PopulateReportSales2 take a
' ready query and skip this step. The entry points then read source rows through GetData and pass
' each row to a private PopulateTable* method, which inserts it through RunSql. Those insert
' column lists must match the schema CreateTables builds for the same report name, and the reading
' methods log errors through LogError instead of throwing.
Imports renveNix
Public Class ReportProcs

    ''' <summary>
    ''' Shared, so one value serves every instance in the process. CreateBlankImage1 sets it to True
    ''' only after its bitmap is saved, and nothing in this class sets it back to False.
    ''' </summary>
    Public Shared CreatedBlankImage1 As Boolean
    ''' <summary>
    ''' Follows the same rule as CreatedBlankImage1, for the image written by CreateBlankImage2.
    ''' </summary>
    Public Shared CreatedBlankImage2 As Boolean

    ''' <summary>
    ''' Every GetData, RunSql, DBGetSetCommon and DBGetSetSuppliers object this class creates gets
    ''' this value, so all reads, inserts and table drops use this one connection string.
    ''' </summary>
    Dim ConnectionString As String
    ''' <summary>
    ''' Checks only that a file exists at the path. File.Exists also returns False for an empty or
    ''' invalid path or one the process cannot reach, so False does not say which case occurred, and
    ''' the file is never opened or checked as an image.
    ''' </summary>
    Public Function ValidateImage(ByVal FileName As String) As Boolean
        ValidateImage = True
        If IO.File.Exists(FileName) = False Then
            ValidateImage = False
        End If
    End Function
    ''' <summary>
    ''' The parameter is untyped. Blank input, including all-whitespace text and Nothing (Trim
    ''' returns "" for it), comes back as a single space. Any other value comes back unchanged and
    ''' untrimmed, so " A " stays " A ".
    ''' </summary>
    Public Function FormatForOrderReport(ByVal TextToFormat) As Object
        FormatForOrderReport = TextToFormat
        If Trim(TextToFormat) = "" Then FormatForOrderReport = " "
    End Function
    ''' <summary>
    ''' Only rebuilds the login's table with the one-column Equipment History schema. StartDate and
    ''' EndDate are not read, so the table is left empty.
    ''' </summary>
    Private Sub PopulateReportEquipmentHistory(ByVal StartDate As Date, ByVal EndDate As Date)
        CreateTables("Equipment History")
    End Sub
    ''' <summary>
    ''' Rebuilds the table with the "Sales" schema rather than "Cost", so the rows written below
    ''' land in the SalesDate column of a Sales-shaped table.
    ''' </summary>
    Public Sub PopulateReportCost()
        CreateTables("Sales")
        Dim SQL As String = String.Empty
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            ' Each row read is treated as a sale, and its ID column keys the SalesItems query. The
            ' branch taken depends only on PublicVars.PublicReportName, never on the row's
            ' contents.
            For Each dr In dsTemp.Tables(0).Rows
                If PublicVars.strPublicReportType = "Cost-All Items" Then
                End If
                ' For a sale with ID 42 and PartsSales selected, the query is "select * from
                ' SalesItems where ItemType=" followed by the ItemTypes.Parts value and " and
                ' SalesID=42". AllSales drops the ItemType filter, and a report name matching none
                ' of the five branches writes nothing for that sale.
                If PublicVars.PublicReportName = ReportNames.AllSales Then
                   PopulateReportSales2("select * from SalesItems where SalesID=" & dr("ID"))
                ElseIf PublicVars.PublicReportName = ReportNames.PartsSales Then
                   PopulateReportSales2("select * from SalesItems where ItemType=" & ItemTypes.Parts & " and SalesID=" & dr("ID"))
                ElseIf PublicVars.PublicReportName = ReportNames.ServicesSales Then
                   PopulateReportSales2("select * from SalesItems where ItemType=" & ItemTypes.Labor & " and SalesID=" & dr("ID"))
                ElseIf PublicVars.PublicReportName = ReportNames.SubletsSales Then
                   PopulateReportSales2("select * from SalesItems where ItemType=" & ItemTypes.Sublets & " and SalesID=" & dr("ID"))
                ElseIf PublicVars.PublicReportName = ReportNames.MiscItemsSales Then
                   PopulateReportSales2("select * from SalesItems where ItemType=" & ItemTypes.MiscItems & " and SalesID=" & dr("ID"))
                End If
            Next
        Catch ex As Exception
            ' The error is logged with the method name and swallowed, and rows already inserted
            ' for earlier sales stay in the table. PopulateReportSales2 catches its own errors, so
            ' one failing sale does not end this loop.
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row per row returned by SQL, writing only DateOfSale into SalesDate. It does not
    ''' rebuild the table, so CreateTables must have run first and the query must return a
    ''' DateOfSale column.
    ''' </summary>
    Public Sub PopulateReportCost2(ByVal SQL As String)
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
                ' The column value is converted to the Date parameter on the call. A null
                ' DateOfSale cannot convert, so it jumps to the Catch and ends the loop for the
                ' remaining rows.
                PopulateTableCost(dr("DateOfSale"))
            Next
        Catch ex As Exception
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the Sales-shaped table, then runs the same report-name dispatch as
    ''' PopulateReportCost: for each sale row read, it queries that sale's SalesItems, filtered by
    ''' item type for the four single-type reports.
    ''' </summary>
    Public Sub PopulateReportSales()
        Dim cons As New Enums
        CreateTables("Sales")
        Dim SQL As String = String.Empty
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
                If PublicVars.PublicReportName = ReportNames.AllSales Then
                   PopulateReportSales2("select * from SalesItems where SalesID=" & dr("ID"))
                ElseIf PublicVars.PublicReportName = ReportNames.PartsSales Then
                   PopulateReportSales2("select * from SalesItems where ItemType=" & ItemTypes.Parts & " and SalesID=" & dr("ID"))
                ElseIf PublicVars.PublicReportName = ReportNames.ServicesSales Then
                   PopulateReportSales2("select * from SalesItems where ItemType=" & ItemTypes.Labor & " and SalesID=" & dr("ID"))
                ElseIf PublicVars.PublicReportName = ReportNames.SubletsSales Then
                   PopulateReportSales2("select * from SalesItems where ItemType=" & ItemTypes.Sublets & " and SalesID=" & dr("ID"))
                ElseIf PublicVars.PublicReportName = ReportNames.MiscItemsSales Then
                   PopulateReportSales2("select * from SalesItems where ItemType=" & ItemTypes.MiscItems & " and SalesID=" & dr("ID"))
                End If
            Next
        Catch ex As Exception
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' PopulateReportSales and PopulateReportCost call this once per sale with a SalesItems query.
    ''' It writes one SalesDate row per returned item, so a sale with three matching items adds
    ''' three rows.
    ''' </summary>
    Public Sub PopulateReportSales2(ByVal SQL As String)
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
                ' The date comes from each SalesItems row, not from the sale row the caller looped
                ' over, so SalesItems must carry its own DateOfSale column.
                PopulateTableSales(dr("DateOfSale"))
            Next
        Catch ex As Exception
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Lists parts whose total on-hand quantity across all ten locations is below their StockLevel,
    ''' in ItemName order.
    ''' </summary>
    Public Sub PopulateReportPartsReorder()
        CreateTables("Parts Reorder")
        Dim InStock As Integer = 0
        Dim SQL As String = "select * from ItemsMain where ItemType=" & ItemTypes.Parts & " order by ItemName"
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
                ' GetTotalQty queries ItemsMain again by ID, so each part costs one extra read
                ' before the stock comparison.
                InStock = GetTotalQty("" & dr("ID"))
                ' The test is strictly below: with StockLevel 5, a total of 3 adds the part and a
                ' total of exactly 5 does not. Each listed part also gets a new DBGetSetSuppliers
                ' lookup by SupplierID, and Val("") gives 0 for an empty ReorderQty or SupplierID.
                If InStock < Val(dr("StockLevel")) Then PopulateTablePartsReorder("" & dr("ItemCode"), "" & dr("ItemName"), "" & dr("Brand"), Val("" & dr("ReorderQty")), New DBGetSetSuppliers(ConnectionString).GetSupplierName(Val("" & dr("SupplierID"))))
            Next
        Catch ex As Exception
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the sum of Loc1QtyOnHand through Loc10QtyOnHand for one item, or 0 when no row
    ''' matches or the read fails. The Object result holds the Double that Val produces.
    ''' </summary>
    Public Function GetTotalQty(ByVal ItemID As Integer) As Object
        Dim SQL As String = "Select * from ItemsMain where ID=" & ItemID
        GetTotalQty = 0
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
                ' Prefixing "" turns a null column into "", and Val("") is 0, so empty locations
                ' count as zero. For example, 2, 0 and 3 with the other seven null give 5, and if
                ' several rows matched, the last row read would set the result.
                GetTotalQty = Val("" & dr("Loc1QtyOnHand")) + Val("" & dr("Loc2QtyOnHand")) + Val("" & dr("Loc3QtyOnHand")) + _
                Val("" & dr("Loc4QtyOnHand")) + Val("" & dr("Loc5QtyOnHand")) + Val("" & dr("Loc6QtyOnHand")) + _
                Val("" & dr("Loc7QtyOnHand")) + Val("" & dr("Loc8QtyOnHand")) + Val("" & dr("Loc9QtyOnHand")) + Val("" & dr("Loc10QtyOnHand"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' The rows are sorted by LastName but FullName is written, so the report follows surname order
    ''' while showing the full name.
    ''' </summary>
    Public Sub PopulateReportCustomerList()
        CreateTables("Customer List")
        Dim SQL As String = "select * from CustomersMain order by LastName"
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
                ' Prefixing "" turns null columns into empty strings, which
                ' PopulateTableCustomerList writes as ''.
                PopulateTableCustomerList("" & dr("FullName"), "" & dr("CompanyName"), "" & dr("ContactPhone"), "" & dr("Email"))
            Next
        Catch ex As Exception
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Follows the customer-list pattern over EmployeesMain, filling the name, both phone numbers
    ''' and email of the Technician List schema.
    ''' </summary>
    Public Sub PopulateReportTechnicianList()
        CreateTables("Technician List")
        Dim SQL As String = "select * from EmployeesMain order by LastName"
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
                PopulateTableTechnicianList("" & dr("FullName"), "" & dr("HomePhone"), "" & dr("CellPhone"), "" & dr("Email"))
            Next
        Catch ex As Exception
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Covers parts only (ItemType = ItemTypes.Parts), with InStock taken from the ten-location
    ''' total that GetTotalQty returns.
    ''' </summary>
    Public Sub PopulateReportPartsList()
        CreateTables("Parts List")
        Dim SQL As String = "select * from ItemsMain where ItemType=" & ItemTypes.Parts & " order by ItemName"
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
                ' The Object from GetTotalQty is converted to the Integer InStock parameter on the
                ' call, and Val gives 0 for an empty Cost or Price.
                PopulateTablePartsList(("" & dr("ItemCode")), "" & dr("ItemName"), GetTotalQty(Val("" & dr("ID"))), Val("" & dr("Cost")), Val("" & dr("Price")))
            Next
        Catch ex As Exception
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Reads every ItemsMain row with no ItemType filter, so all item types appear, each with its
    ''' ten-location stock total.
    ''' </summary>
    Public Sub PopulateReportServicesList()
        CreateTables("Services List")
        Dim SQL As String = "select * from ItemsMain order by ItemName"
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            Dim InStock As Integer = 0
            For Each dr In dsTemp.Tables(0).Rows
                ' The Double total is stored in an Integer, so a fractional total is rounded to a
                ' whole number before it reaches the numeric(18,2) InStock column.
                InStock = GetTotalQty(Val("" & dr("ID")))
                PopulateTableServicesList("" & dr("ItemCode"), "" & dr("ItemName"), InStock, Val("" & dr("Cost")), Val("" & dr("Price")))
            Next
        Catch ex As Exception
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the table with the Inventory List schema. A query is set only when PublicReportName
    ''' is InventoryList and ReportType is "All", and that query covers parts only.
    ''' </summary>
    Public Sub PopulateReport(ByVal ReportType As String, ByVal Location As Integer)
        Dim cons As New Enums
        CreateTables("Inventory List")
        Dim SQL As String = ""
        If PublicVars.PublicReportName = ReportNames.InventoryList Then
            If ReportType = "All" Then SQL = ("select * from ItemsMain where ItemType=" & ItemTypes.Parts)
        End If
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
            Next
        Catch ex As Exception
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the PaymentType of the SalesMain row for the order, or "" when none matches or the
    ''' read fails. If several rows match, the last one read wins, and a null column comes back as
    ''' DBNull rather than "".
    ''' </summary>
    Public Function GetPaymentType(ByVal OrderID) As Object
        GetPaymentType = ""
        Dim SQL As String = "select ID, PaymentType from SalesMain where OrderID=" & OrderID
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
                GetPaymentType = dr("PaymentType")
            Next
        Catch ex As Exception
            LogError("ReportProcs:  " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Private Sub PopulateTableInventoryList(ByVal ItemCode As String, ByVal ItemName As String, ByVal Qty As Double)
        ' Each PopulateTable* method targets rptReport plus the login ID, the table CreateTables
        ' drops and recreates. Its column list must therefore exist in the schema built for the
        ' report currently being run.
        Dim SQL As String = "Insert into rptReport" & PublicVars.strPublicLoginID & " ("
        SQL = SQL & "ItemCode, "
        SQL = SQL & "ItemName,"
        SQL = SQL & "Qty"
        SQL = SQL & ") Values ("
        ' Doubling single quotes keeps a value inside its literal, so an item named Kid's Saw is
        ' written as 'Kid''s Saw'.
        SQL = SQL & "'" & Replace(ItemCode, "'", "''") & "',"
        SQL = SQL & "'" & Replace(ItemName, "'", "''") & "',"
        SQL = SQL & "" & Qty & ""
        SQL = SQL & ")"
        Dim RS As New RunSql(ConnectionString)
        RS.RunQuery(SQL, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' The column list matches the "Parts List" and "Services List" schemas from CreateTables.
    ''' </summary>
    Private Sub PopulateTablePartsList(ByVal ItemCode As String, ByVal ItemName As String, ByVal InStock As Integer, ByVal Cost As Double, ByVal Price As Double)
        Dim SQL As String = "Insert into rptReport" & PublicVars.strPublicLoginID & " ("
        SQL = SQL & "ItemCode, "
        SQL = SQL & "ItemName, "
        SQL = SQL & "InStock, "
        SQL = SQL & "Cost, "
        SQL = SQL & "Price "
        SQL = SQL & ") Values ("
        SQL = SQL & "'" & Replace(ItemCode, "'", "''") & "',"
        SQL = SQL & "'" & Replace(ItemName, "'", "''") & "',"
        SQL = SQL & "" & InStock & ","
        ' Invariant culture always uses a dot as the decimal separator. So 12.5 is written as 12.5
        ' even where the current culture would give 12,5, which the comma-separated VALUES list
        ' would read as two values.
        SQL = SQL & "" & Cost.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        SQL = SQL & "" & Price.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
        SQL = SQL & ")"
        Dim RS As New RunSql(ConnectionString)
        RS.RunQuery(SQL, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' The column list matches the "Parts Reorder" schema.
    ''' </summary>
    Private Sub PopulateTablePartsReorder(ByVal ItemCode As String, ByVal ItemName As String, ByVal Brand As String, ByVal Reorder As Integer, ByVal Supplier As String)
        Dim SQL As String = "Insert into rptReport" & PublicVars.strPublicLoginID & " ("
        SQL = SQL & "ItemCode, "
        SQL = SQL & "ItemName, "
        SQL = SQL & "Brand, "
        SQL = SQL & "Reorder, "
        SQL = SQL & "Supplier "
        SQL = SQL & ") Values ("
        SQL = SQL & "'" & Replace(ItemCode, "'", "''") & "',"
        SQL = SQL & "'" & Replace(ItemName, "'", "''") & "',"
        SQL = SQL & "'" & Replace(Brand, "'", "''") & "',"
        ' Reorder is written as a quoted literal into the numeric(18,5) column, so the database
        ' performs the conversion.
        SQL = SQL & "'" & Reorder & "',"
        SQL = SQL & "'" & Replace(Supplier, "'", "''") & "'"
        SQL = SQL & ")"
        Dim RS As New RunSql(ConnectionString)
        RS.RunQuery(SQL, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' The column list matches the "Customer List" schema. All four values are text, each quoted
    ''' with single quotes doubled.
    ''' </summary>
    Private Sub PopulateTableCustomerList(ByVal CustomerName As String, ByVal CompanyName As String, ByVal Phone As String, ByVal Email As String)
        Dim SQL As String = "Insert into rptReport" & PublicVars.strPublicLoginID & " ("
        SQL = SQL & "CustomerName, "
        SQL = SQL & "CompanyName, "
        SQL = SQL & "Phone, "
        SQL = SQL & "Email "
        SQL = SQL & ") Values ("
        SQL = SQL & "'" & Replace(CustomerName, "'", "''") & "',"
        SQL = SQL & "'" & Replace(CompanyName, "'", "''") & "',"
        SQL = SQL & "'" & Replace(Phone, "'", "''") & "',"
        SQL = SQL & "'" & Replace(Email, "'", "''") & "'"
        SQL = SQL & ")"
        Dim RS As New RunSql(ConnectionString)
        RS.RunQuery(SQL, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Sets only SalesDate. The other Sales columns, such as Customer, OrderNumber, the prices,
    ''' taxes and profits, are not set by this insert.
    ''' </summary>
    Private Sub PopulateTableSales(ByVal DateOfSale As Date)
        Dim SQL As String = "Insert into rptReport" & PublicVars.strPublicLoginID & " ("
        SQL = SQL & "SalesDate "
        SQL = SQL & ") Values ("
        ' The Date becomes text in the current culture's default format before quoting, so how the
        ' database parses it depends on that format.
        SQL = SQL & "'" & DateOfSale & "'"
        SQL = SQL & ")"
        Dim RS As New RunSql(ConnectionString)
        RS.RunQuery(SQL, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Performs the same single-column insert as PopulateTableSales into whatever table the latest
    ''' CreateTables call built.
    ''' </summary>
    Private Sub PopulateTableCost(ByVal DateOfSale As Date)
        Dim SQL As String = "Insert into rptReport" & PublicVars.strPublicLoginID & " ("
        SQL = SQL & "SalesDate "
        SQL = SQL & ") Values ("
        SQL = SQL & "'" & DateOfSale & "'"
        SQL = SQL & ")"
        Dim RS As New RunSql(ConnectionString)
        RS.RunQuery(SQL, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' The column list matches the "Technician List" schema.
    ''' </summary>
    Private Sub PopulateTableTechnicianList(ByVal TechnicianName As String, ByVal HomePhone As String, ByVal CellPhone As String, ByVal Email As String)
        Dim SQL As String = "Insert into rptReport" & PublicVars.strPublicLoginID & " ("
        SQL = SQL & "Technician, "
        SQL = SQL & "HomePhone, "
        SQL = SQL & "CellPhone, "
        SQL = SQL & "Email "
        SQL = SQL & ") Values ("
        SQL = SQL & "'" & Replace(TechnicianName, "'", "''") & "',"
        SQL = SQL & "'" & Replace(HomePhone, "'", "''") & "',"
        SQL = SQL & "'" & Replace(CellPhone, "'", "''") & "',"
        SQL = SQL & "'" & Replace(Email, "'", "''") & "'"
        SQL = SQL & ")"
        Dim RS As New RunSql(ConnectionString)
        RS.RunQuery(SQL, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Uses the same columns and number formatting as PopulateTablePartsList, matching the
    ''' "Services List" schema.
    ''' </summary>
    Private Sub PopulateTableServicesList(ByVal ItemCode As String, ByVal ItemName As String, ByVal InStock As Integer, ByVal Cost As Double, ByVal Price As Double)
        Dim SQL As String = "Insert into rptReport" & PublicVars.strPublicLoginID & " ("
        SQL = SQL & "ItemCode, "
        SQL = SQL & "ItemName, "
        SQL = SQL & "InStock, "
        SQL = SQL & "Cost, "
        SQL = SQL & "Price "
        SQL = SQL & ") Values ("
        SQL = SQL & "'" & Replace(ItemCode, "'", "''") & "',"
        SQL = SQL & "'" & Replace(ItemName, "'", "''") & "',"
        SQL = SQL & "" & InStock & ","
        SQL = SQL & "" & Cost.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        SQL = SQL & "" & Price.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
        SQL = SQL & ")"
        Dim RS As New RunSql(ConnectionString)
        RS.RunQuery(SQL, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' The column list matches the "Equipment History" schema: one text column of up to 250
    ''' characters.
    ''' </summary>
    Private Sub PopulateTableEquipmentHistory(ByVal EquipmentName As String)
        Dim SQL As String = "Insert into rptReport" & PublicVars.strPublicLoginID & " ("
        SQL = SQL & "EquipmentName "
        SQL = SQL & ") Values ("
        SQL = SQL & "'" & Replace(EquipmentName, "'", "''") & "'"
        SQL = SQL & ")"
        Dim RS As New RunSql(ConnectionString)
        RS.RunQuery(SQL, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' ReportType is untyped and compared with =, so it must equal one of the eight names below for
    ''' a table to be created.
    ''' </summary>
    Public Sub CreateTables(ByVal ReportType)
        Dim DB As New DBGetSetCommon(ConnectionString)
        ' The drop always runs first, so rerunning a report starts from a fresh table. A name
        ' matching no branch leaves the login's table removed and not recreated.
        DB.PublicDropTable("rptReport" & PublicVars.strPublicLoginID)
        If ReportType = "Customer List" Then
            Dim TableSql As String
            TableSql = "CREATE TABLE rptReport" & PublicVars.strPublicLoginID & " ("
            ' Every schema begins with ID INTEGER PRIMARY KEY, and the inserts in this class never
            ' supply ID.
            TableSql = TableSql & "ID INTEGER PRIMARY KEY,"
            TableSql = TableSql & "[CustomerName] nvarchar(150),"
            TableSql = TableSql & "[CompanyName] nvarchar(150),"
            TableSql = TableSql & "[Phone] nvarchar(50),"
            TableSql = TableSql & "[Email] nvarchar(50)"
            TableSql = TableSql & ")"
            Dim CT As New RunSql(ConnectionString)
            CT.RunQuery(TableSql, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        ElseIf ReportType = "Services List" Then
            Dim TableSql As String
            TableSql = "CREATE TABLE rptReport" & PublicVars.strPublicLoginID & " ("
            TableSql = TableSql & "ID INTEGER PRIMARY KEY,"
            TableSql = TableSql & "[ItemCode] nvarchar(50),"
            TableSql = TableSql & "[ItemName] nvarchar(50),"
            TableSql = TableSql & "[InStock] numeric(18,2),"
            TableSql = TableSql & "[Cost] numeric(18,2),"
            TableSql = TableSql & "[Price] numeric(18,2)"
            TableSql = TableSql & ")"
            Dim CT As New RunSql(ConnectionString)
            CT.RunQuery(TableSql, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        ElseIf ReportType = "Parts List" Then
            Dim TableSql As String
            TableSql = "CREATE TABLE rptReport" & PublicVars.strPublicLoginID & " ("
            TableSql = TableSql & "ID INTEGER PRIMARY KEY,"
            TableSql = TableSql & "[ItemCode] nvarchar(50),"
            TableSql = TableSql & "[ItemName] nvarchar(50),"
            TableSql = TableSql & "[InStock] numeric(18,2),"
            TableSql = TableSql & "[Cost] numeric(18,2),"
            TableSql = TableSql & "[Price] numeric(18,2)"
            TableSql = TableSql & ")"
            Dim CT As New RunSql(ConnectionString)
            CT.RunQuery(TableSql, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        ElseIf ReportType = "Technician List" Then
            Dim TableSql As String
            TableSql = "CREATE TABLE rptReport" & PublicVars.strPublicLoginID & " ("
            TableSql = TableSql & "ID INTEGER PRIMARY KEY,"
            TableSql = TableSql & "[Technician] nvarchar(150),"
            TableSql = TableSql & "[HomePhone] nvarchar(50),"
            TableSql = TableSql & "[CellPhone] nvarchar(50),"
            TableSql = TableSql & "[Email] nvarchar(50)"
            TableSql = TableSql & ")"
            Dim CT As New RunSql(ConnectionString)
            CT.RunQuery(TableSql, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        ElseIf ReportType = "Sales" Then
            Dim TableSql As String
            TableSql = "CREATE TABLE rptReport" & PublicVars.strPublicLoginID & " ("
            TableSql = TableSql & "ID INTEGER PRIMARY KEY,"
            ' The Sales schema has fourteen columns, but PopulateTableSales and PopulateTableCost
            ' set only SalesDate.
            TableSql = TableSql & "[SalesDate] datetime,"
            TableSql = TableSql & "[Customer] nvarchar(50),"
            TableSql = TableSql & "[OrderNumber] int,"
            TableSql = TableSql & "[ItemCode] nvarchar(50),"
            TableSql = TableSql & "[Product] nvarchar(50),"
            TableSql = TableSql & "[Qty] int,"
            TableSql = TableSql & "[PerItem] money,"
            TableSql = TableSql & "[TTLPrice] money,"
            TableSql = TableSql & "[SalesPrice] money,"
            TableSql = TableSql & "[Tax1] money,"
            TableSql = TableSql & "[Tax2] money,"
            TableSql = TableSql & "[GrossProfit] money,"
            TableSql = TableSql & "[NetProfit] money)"
            Dim CT As New RunSql(ConnectionString)
            CT.RunQuery(TableSql, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        ElseIf ReportType = "Cost" Then
            Dim TableSql As String
            TableSql = "CREATE TABLE rptReport" & PublicVars.strPublicLoginID & " ("
            TableSql = TableSql & "ID INTEGER PRIMARY KEY,"
            TableSql = TableSql & "[SalesDate] datetime,"
            TableSql = TableSql & "[ItemName] nvarchar(50),"
            TableSql = TableSql & "[Qty] int,"
            TableSql = TableSql & "[TTLCost] money,"
            TableSql = TableSql & "[TTLPrice] money,"
            TableSql = TableSql & "[SalesPrice] money"
            TableSql = TableSql & ")"
            Dim CT As New RunSql(ConnectionString)
            CT.RunQuery(TableSql, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        ElseIf ReportType = "Inventory List" Then
            Dim TableSql As String
            TableSql = "CREATE TABLE rptReport" & PublicVars.strPublicLoginID & " ("
            TableSql = TableSql & "ID INTEGER PRIMARY KEY,"
            TableSql = TableSql & "[ItemCode] nvarchar(50),"
            TableSql = TableSql & "[ItemName] nvarchar(50),"
            TableSql = TableSql & "[Qty] numeric(18,2)"
            TableSql = TableSql & ")"
            Dim CT As New RunSql(ConnectionString)
            CT.RunQuery(TableSql, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        ElseIf ReportType = "Equipment History" Then
            Dim TableSql As String
            TableSql = "CREATE TABLE rptReport" & PublicVars.strPublicLoginID & " ("
            TableSql = TableSql & "ID INTEGER PRIMARY KEY,"
            TableSql = TableSql & "[EquipmentName] nvarchar(250)"
            TableSql = TableSql & ")"
            Dim CT As New RunSql(ConnectionString)
            CT.RunQuery(TableSql, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        ElseIf ReportType = "Parts Reorder" Then
            Dim TableSql As String
            TableSql = "CREATE TABLE rptReport" & PublicVars.strPublicLoginID & " ("
            TableSql = TableSql & "ID INTEGER PRIMARY KEY,"
            TableSql = TableSql & "[ItemCode] nvarchar(50),"
            TableSql = TableSql & "[ItemName] nvarchar(50),"
            TableSql = TableSql & "[Brand] nvarchar(50),"
            ' Reorder keeps five decimal places, unlike the two used for quantities in the list
            ' schemas.
            TableSql = TableSql & "[Reorder] numeric(18,5),"
            TableSql = TableSql & "[Supplier] nvarchar(100)"
            TableSql = TableSql & ")"
            Dim CT As New RunSql(ConnectionString)
            CT.RunQuery(TableSql, "ReportProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End If
    End Sub
    Private Function DoesSaleContainTheChosenItem(ByVal SalesMainID As Integer, ByVal ItemType As Integer) As Boolean
        DoesSaleContainTheChosenItem = False
        ' Matches on both the sale and the item type and selects only the ID column.
        Dim SQL As String = "select ID from SalesItems where SalesID=" & SalesMainID & " and ItemType=" & ItemType
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
            Next
        Catch ex As Exception
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Trims the input and returns "" only when what remains is a single comma. So " , " gives "",
    ''' while "A," stays "A,", and a Nothing input throws from Trim.
    ''' </summary>
    Public Function RemoveComma(ByVal Address As String) As Object
        RemoveComma = Address.Trim
        If Address.Trim = "," Then RemoveComma = ""
    End Function
    ''' <summary>
    ''' Returns CompanyName when the customer's CompanyNameDefault flag is True and FullName
    ''' otherwise. Returns String.Empty when no customer has that ID or the read fails.
    ''' </summary>
    Public Function GetCustomerOrCompanyName(ByVal CustomerID As Integer) As String
        GetCustomerOrCompanyName = String.Empty
        Dim SQL As String = "select ID, CompanyName, FullName, CompanyNameDefault from CustomersMain where ID=" & CustomerID
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
                If dr("CompanyNameDefault") = True Then
                    GetCustomerOrCompanyName = dr("CompanyName")
                Else
                    GetCustomerOrCompanyName = dr("FullName")
                End If
            Next
        Catch ex As Exception
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Nothing assigns a default, so if no order matches or the read fails, the function returns
    ''' Integer's default of 0. Val also turns a null CustomerID into 0.
    ''' </summary>
    Public Function GetCustomerIDFromOrder(ByVal OrderID As Integer) As Integer
        Dim SQL As String = "select ID, CustomerID from OrdersMain where ID=" & OrderID
        Try
            Dim GD As New GetData(ConnectionString)
            Dim dsTemp As New DataSet
            dsTemp = GD.ReadData(SQL)
            Dim dr As DataRow
            For Each dr In dsTemp.Tables(0).Rows
                GetCustomerIDFromOrder = Val("" & dr("CustomerID"))
            Next
        Catch ex As Exception
            LogError("ReportProcs: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Writes a 230 by 180 all-white bitmap to a fixed path on drive C, then sets
    ''' CreatedBlankImage1. There is no Try, so a failing Save throws to the caller before the flag
    ''' is set.
    ''' </summary>
    Public Sub CreateBlankImage1()
        Dim bmpTemp As New Bitmap(230, 180)
        Dim g1 As Graphics = Graphics.FromImage(bmpTemp)
        Dim b1 As New SolidBrush(System.Drawing.Color.Red)
        Dim b2 As New SolidBrush(System.Drawing.Color.Blue)
        Dim b3 As New SolidBrush(System.Drawing.Color.Green)
        Dim w1 As New SolidBrush(System.Drawing.Color.White)
        Dim p1 As New Pen(System.Drawing.Color.Black, 2)
        g1.FillRectangle(w1, 0, 0, 230, 180)
        bmpTemp.Save("c:\SYSAFENApps\tmpLogo1.bmp")
        CreatedBlankImage1 = True
        ' The Graphics is disposed before the bitmap it draws on.
        g1.Dispose() : b1.Dispose() : b2.Dispose() : b3.Dispose() : w1.Dispose() : p1.Dispose() : bmpTemp.Dispose()
    End Sub
    ''' <summary>
    ''' Works like CreateBlankImage1 but writes tmpLogo2.bmp and sets CreatedBlankImage2.
    ''' </summary>
    Public Sub CreateBlankImage2()
        Dim bmpTemp As New Bitmap(230, 180)
        Dim g1 As Graphics = Graphics.FromImage(bmpTemp)
        Dim b1 As New SolidBrush(System.Drawing.Color.Red)
        Dim b2 As New SolidBrush(System.Drawing.Color.Blue)
        Dim b3 As New SolidBrush(System.Drawing.Color.Green)
        Dim w1 As New SolidBrush(System.Drawing.Color.White)
        Dim p1 As New Pen(System.Drawing.Color.Black, 2)
        g1.FillRectangle(w1, 0, 0, 230, 180)
        bmpTemp.Save("c:\SYSAFENApps\tmpLogo2.bmp")
        CreatedBlankImage2 = True
        g1.Dispose() : b1.Dispose() : b2.Dispose() : b3.Dispose() : w1.Dispose() : p1.Dispose() : bmpTemp.Dispose()
    End Sub
End Class
