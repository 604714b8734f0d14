' Builds a per-login report table and fills it from the sales, inventory, customer and employee
' tables, alongside a few lookup and formatting helpers for report output. Each PopulateReport
' method first calls CreateTables, which drops and recreates the table named rptReport plus the
' login ID in the layout for that report. It then reads source rows through GetData and hands each
' row to a private PopulateTable method, which builds one INSERT and runs it through RunSql. That
' table is the only state these methods share, so one report must be finished before another is
' started for the same login. Failures inside the read-and-insert loops are logged through
' ErrorLogging and swallowed, keeping whatever rows were already written.
Imports System.Drawing
Imports System.Reflection
Public Class ReportProcs
    ''' <summary>
    ''' Handed unchanged to every GetData, RunSql, InventoryProcs and DBGetSetCommon this class
    ''' creates; each call builds its own helper rather than keeping one.
    ''' </summary>
    Dim ConnectionString As String
    ''' <summary>
    ''' Appended raw to "rptReport" to name this user's report table, so LoginID "7" gives
    ''' rptReport7; it goes into SQL unquoted and so has to form a valid table name.
    ''' </summary>
    Dim LoginID As String

    Public Sub New(ByVal classConnectionString As String, ByVal classLoginID As String)
        ConnectionString = classConnectionString
        LoginID = classLoginID
    End Sub
    ''' <summary>
    ''' Only checks that a file exists at FileName; the file is not opened or decoded. File.Exists
    ''' returns False rather than throwing for Nothing, empty or malformed paths, and also when the
    ''' caller cannot see the file.
    ''' </summary>
    Public Function ValidateImage(ByVal FileName As String) As Boolean
        Dim bIsValid As Boolean = True

        If Not System.IO.File.Exists(FileName) Then
            bIsValid = False
        End If

        Return bIsValid
    End Function

    ''' <summary>
    ''' Shared, so there is one flag per process across all ReportProcs instances; CreateBlankImage1
    ''' sets it to True only after its bitmap has been saved, and nothing in this class resets it.
    ''' </summary>
    Public Shared CreatedBlankImage1 As Boolean
    ''' <summary>
    ''' Same as CreatedBlankImage1, but set by CreateBlankImage2.
    ''' </summary>
    Public Shared CreatedBlankImage2 As Boolean

    ''' <summary>
    ''' Swaps a blank value for a single space and otherwise returns the argument untouched, not
    ''' trimmed: "  " becomes " " while " abc " stays " abc ". The parameter is untyped, and Nothing
    ''' trims to "" and so also becomes " ".
    ''' </summary>
    Public Function FormatForOrderReport(ByVal TextToFormat) As Object
        Dim ReturnValue = TextToFormat
        If Trim(TextToFormat) = "" Then
            ReturnValue = " "
        End If
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Lays out this login's table in the Equipment History shape; no rows are written here.
    ''' </summary>
    Private Sub PopulateReportEquipmentHistory(ByVal StartDate As Date, ByVal EndDate As Date)
        CreateTables("Equipment History")
    End Sub
    ''' <summary>
    ''' Rebuilds the table in the Sales layout rather than the Cost one, and fills it through
    ''' PopulateReportSales2 with the same report names and item-type filters as
    ''' PopulateReportSales.
    ''' </summary>
    Public Sub PopulateReportCost(ByVal reportName As String)
        CreateTables("Sales")
        Dim SQL As String = String.Empty

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            ' One SalesItems query is run per row read here, using that row's ID as SalesID;
            ' PopulateReportSales explains how the name picks the filter.
            For Each dRow As DataRow In DS.Tables(0).Rows
                If reportName = "Cost-All Items" Then
                End If
                If reportName = "All Sales" Then
                    PopulateReportSales2("select * from SalesItems where SalesID=" & dRow("ID"))
                ElseIf reportName = "Parts Sales" Then
                    PopulateReportSales2("select * from SalesItems where ItemType='Parts' and SalesID=" & dRow("ID"))
                ElseIf reportName = "Services Sales" Then
                    PopulateReportSales2("select * from SalesItems where ItemType='Labor' and SalesID=" & dRow("ID"))
                ElseIf reportName = "Sublets Sales" Then
                    PopulateReportSales2("select * from SalesItems where ItemType='Sublets' and SalesID=" & dRow("ID"))
                ElseIf reportName = "MiscItems Sales" Then
                    PopulateReportSales2("select * from SalesItems where ItemType='MiscItems' and SalesID=" & dRow("ID"))
                End If
            Next
        Catch ex As Exception
            ' GetCurrentMethod inside the Catch names the enclosing method, here
            ' PopulateReportCost, and the assembly name is passed in place of a class name. The
            ' exception is then swallowed, so the caller cannot tell a failed report from a short
            ' one.
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the caller's query as given and writes one row per result, copying only DateOfSale into
    ''' SalesDate through PopulateTableCost. Each result row needs a DateOfSale that converts to
    ''' Date; the first row that does not throws, ends the loop and is logged, and rows written
    ''' before it stay.
    ''' </summary>
    Public Sub PopulateReportCost2(ByVal SQL As String)

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each dRow As DataRow In DS.Tables(0).Rows
                PopulateTableCost(dRow("DateOfSale"))
            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds this login's table in the Sales layout, then for each row read asks
    ''' PopulateReportSales2 for that sale's items, filtered by report name. Only the five names
    ''' below match; any other name reads the rows but writes nothing.
    ''' </summary>
    Public Sub PopulateReportSales(ByVal reportName As String)
        CreateTables("Sales")
        Dim SQL As String = String.Empty

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each dRow As DataRow In DS.Tables(0).Rows
                ' For a row with ID 42 and "Parts Sales" the query becomes select * from
                ' SalesItems where ItemType='Parts' and SalesID=42. "Services Sales" filters on
                ' ItemType 'Labor'. The ID is appended unquoted, so it has to be numeric.
                If reportName = "All Sales" Then
                    PopulateReportSales2("select * from SalesItems where SalesID=" & dRow("ID"))
                ElseIf reportName = "Parts Sales" Then
                    PopulateReportSales2("select * from SalesItems where ItemType='Parts' and SalesID=" & dRow("ID"))
                ElseIf reportName = "Services Sales" Then
                    PopulateReportSales2("select * from SalesItems where ItemType='Labor' and SalesID=" & dRow("ID"))
                ElseIf reportName = "Sublets Sales" Then
                    PopulateReportSales2("select * from SalesItems where ItemType='Sublets' and SalesID=" & dRow("ID"))
                ElseIf reportName = "MiscItems Sales" Then
                    PopulateReportSales2("select * from SalesItems where ItemType='MiscItems' and SalesID=" & dRow("ID"))
                End If
            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each matching SalesItems row adds one report row holding only its DateOfSale, and the
    ''' remaining Sales columns get no value. A sale with three parts under "Parts Sales" therefore
    ''' yields three rows with the same date.
    ''' </summary>
    Public Sub PopulateReportSales2(ByVal SQL As String)
        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each dRow As DataRow In DS.Tables(0).Rows
                PopulateTableSales(dRow("DateOfSale"))
            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lists parts whose total quantity is below their stock level: quantity 3 with StockLevel 5 is
    ''' written, 5 with 5 is not. Val reads only the leading number of StockLevel, so a blank level
    ''' counts as 0 and such a part is listed only when its quantity is negative.
    ''' </summary>
    Public Sub PopulateReportPartsReorder()
        CreateTables("Parts Reorder")
        Dim Qty As Integer = 0
        Dim SQL As String = "select * from ItemsMain where ItemType='Parts' order by ItemName"
        ' Created once before the loop and reused for every part's quantity lookup.
        Dim inv As New InventoryProcs(ConnectionString)

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each dRow As DataRow In DS.Tables(0).Rows
                ' The quantity comes from InventoryProcs.GetTotalQty for the part's ID, not from a
                ' column of the row read, and the ID is passed as text here.
                Qty = inv.GetTotalQty("" & dRow("ID"))
                If Qty < Val(dRow("StockLevel")) Then
                    ' Each text field is joined to "" first, so a null column arrives as an empty
                    ' string rather than DBNull.
                    PopulateTablePartsReorder("" & dRow("ItemCode"),
                                              "" & dRow("ItemName"),
                                              "" & dRow("Brand"),
                                              Val("" & dRow("ItemName")),
                                              "" & dRow("Supplier")
                    )
                End If
            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies every customer, ordered by LastName, into the Customer List layout; FullName fills
    ''' the CustomerName column and ContactPhone fills Phone.
    ''' </summary>
    Public Sub PopulateReportCustomerList()
        CreateTables("Customer List")
        Dim SQL As String = "select * from CustomersMain order by LastName"

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each dRow As DataRow In DS.Tables(0).Rows
                PopulateTableCustomerList("" & dRow("FullName"),
                                          "" & dRow("CompanyName"),
                                          "" & dRow("ContactPhone"),
                                          "" & dRow("Email")
                )
            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern over EmployeesMain: one report row per employee ordered by LastName, with
    ''' FullName stored in the Technician column.
    ''' </summary>
    Public Sub PopulateReportTechnicianList()
        CreateTables("Technician List")
        Dim SQL As String = "select * from EmployeesMain order by LastName"

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each dRow As DataRow In DS.Tables(0).Rows
                PopulateTableTechnicianList("" & dRow("FullName"),
                                          "" & dRow("HomePhone"),
                                          "" & dRow("CellPhone"),
                                          "" & dRow("Email")
                )
            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Writes every part with its total quantity, cost and price. Val keeps only the leading number
    ''' of Cost and Price, so "12.50" gives 12.5 and an empty value gives 0, and it always reads a
    ''' dot as the decimal point whatever the culture.
    ''' </summary>
    Public Sub PopulateReportPartsList()
        CreateTables("Parts List")
        Dim SQL As String = "select * from ItemsMain where ItemType='Parts' order by ItemName"
        Dim inv As New InventoryProcs(ConnectionString)

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each dRow As DataRow In DS.Tables(0).Rows
                PopulateTablePartsList("" & dRow("ItemCode"),
                                       "" & dRow("ItemName"),
                                       inv.GetTotalQty(Val("" & dRow("ID"))),
                                       Val("" & dRow("Cost")),
                                       Val("" & dRow("Price"))
                )
            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The query reads every item in ItemsMain with no ItemType filter, and each row uses the same
    ''' five columns as the Parts List.
    ''' </summary>
    Public Sub PopulateReportServicesList()
        CreateTables("Services List")
        Dim SQL As String = "select * from ItemsMain order by ItemName"
        Dim inv As New InventoryProcs(ConnectionString)

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each dRow As DataRow In DS.Tables(0).Rows
                PopulateTableServicesList("" & dRow("ItemCode"),
                                       "" & dRow("ItemName"),
                                       inv.GetTotalQty(Val("" & dRow("ID"))),
                                       Val("" & dRow("Cost")),
                                       Val("" & dRow("Price"))
                )
            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Always rebuilds the table in the Inventory List layout, whatever ReportName says. A query is
    ''' set only for ReportName "Inventory List" together with ReportType "All"; any other pair
    ''' leaves SQL empty.
    ''' </summary>
    Public Sub PopulateReport(ByVal ReportName As String, ByVal ReportType As String, ByVal Location As Integer)
        CreateTables("Inventory List")
        Dim SQL As String = ""

        If ReportName = "Inventory List" AndAlso ReportType = "All" Then
            SQL = "select * from ItemsMain where ItemType='Inventory'"
        End If

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each dRow As DataRow In DS.Tables(0).Rows

            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Text values are wrapped in single quotes with each quote doubled, so O'Neil is written as
    ''' 'O''Neil' and stays one SQL string; Qty goes in unquoted. The other inserts below escape
    ''' text the same way.
    ''' </summary>
    Private Sub PopulateTableInventoryList(ByVal ItemCode As String, ByVal ItemName As String, ByVal Qty As Double)
        Dim SQL As String = "Insert into rptReport" & LoginID & " ("
        SQL += "ItemCode, "
        SQL += "ItemName,"
        SQL += "Qty"
        SQL += ") Values ("
        SQL += "'" & Replace(ItemCode, "'", "''") & "',"
        SQL += "'" & Replace(ItemName, "'", "''") & "',"
        SQL += "" & Qty & ""
        SQL += ")"
        Dim run As New RunSql(ConnectionString)
        ' The second argument labels the statement with class and method name, here
        ' "ReportProcs:PopulateTableInventoryList".
        run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Writes one Parts List row. Nothing here checks which layout CreateTables last built, so
    ''' every column named must exist in the current rptReport table or the insert cannot succeed.
    ''' </summary>
    Private Sub PopulateTablePartsList(ByVal ItemCode As String, ByVal ItemName As String, ByVal InStock As Integer, ByVal Cost As Double, ByVal Price As Double)
        Dim SQL As String = "Insert into rptReport" & LoginID & " ("
        SQL += "ItemCode, "
        SQL += "ItemName, "
        SQL += "InStock, "
        SQL += "Cost, "
        SQL += "Price "
        SQL += ") Values ("
        SQL += "'" & Replace(ItemCode, "'", "''") & "',"
        SQL += "'" & Replace(ItemName, "'", "''") & "',"
        SQL += "" & InStock & ","
        ' Cost and Price use the invariant culture so the decimal separator is always a dot: 12.5
        ' is written as 12.5 even where the current culture would give 12,5, which the
        ' comma-separated VALUES list would split into two values.
        SQL += "" & Cost.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        SQL += "" & Price.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
        SQL += ")"
        Dim run As New RunSql(ConnectionString)
        run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Writes one row of the reorder layout; ItemCode, ItemName, Brand and Supplier are quoted and
    ''' escaped as in the other inserts.
    ''' </summary>
    Private Sub PopulateTablePartsReorder(ByVal ItemCode As String, ByVal ItemName As String, ByVal Brand As String, ByVal Reorder As Integer, ByVal Supplier As String)
        Dim SQL As String = "Insert into rptReport" & LoginID & " ("
        SQL += "ItemCode, "
        SQL += "ItemName, "
        SQL += "Brand, "
        SQL += "Reorder, "
        SQL += "Supplier "
        SQL += ") Values ("
        SQL += "'" & Replace(ItemCode, "'", "''") & "',"
        SQL += "'" & Replace(ItemName, "'", "''") & "',"
        SQL += "'" & Replace(Brand, "'", "''") & "',"
        SQL += "'" & Reorder & "',"
        SQL += "'" & Replace(Supplier, "'", "''") & "'"
        SQL += ")"
        Dim run As New RunSql(ConnectionString)
        run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' All four values are text and are quoted; a null column has already become "" in the caller,
    ''' so it is stored as an empty string rather than NULL.
    ''' </summary>
    Private Sub PopulateTableCustomerList(ByVal CustomerName As String, ByVal CompanyName As String, ByVal Phone As String, ByVal Email As String)
        Dim SQL As String = "Insert into rptReport" & LoginID & " ("
        SQL += "CustomerName, "
        SQL += "CompanyName, "
        SQL += "Phone, "
        SQL += "Email "
        SQL += ") Values ("
        SQL += "'" & Replace(CustomerName, "'", "''") & "',"
        SQL += "'" & Replace(CompanyName, "'", "''") & "',"
        SQL += "'" & Replace(Phone, "'", "''") & "',"
        SQL += "'" & Replace(Email, "'", "''") & "'"
        SQL += ")"
        Dim run As New RunSql(ConnectionString)
        run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' The &amp; operator turns the date into text in the current culture's format and adds the
    ''' time only when it is not midnight; the database has to parse that text back into the
    ''' datetime column.
    ''' </summary>
    Private Sub PopulateTableSales(ByVal DateOfSale As Date)
        Dim SQL As String = "Insert into rptReport" & LoginID & " ("
        SQL += "SalesDate "
        SQL += ") Values ("
        SQL += "'" & DateOfSale & "'"
        SQL += ")"
        Dim run As New RunSql(ConnectionString)
        run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Same statement as PopulateTableSales, inserting only SalesDate, so it fits both the Sales
    ''' and the Cost layouts, which each have that column.
    ''' </summary>
    Private Sub PopulateTableCost(ByVal DateOfSale As Date)
        Dim SQL As String = "Insert into rptReport" & LoginID & " ("
        SQL += "SalesDate "
        SQL += ") Values ("
        SQL += "'" & DateOfSale & "'"
        SQL += ")"
        Dim run As New RunSql(ConnectionString)
        run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Writes one Technician List row, with the four text values escaped the same way as in the
    ''' customer insert.
    ''' </summary>
    Private Sub PopulateTableTechnicianList(ByVal TechnicianName As String, ByVal HomePhone As String, ByVal CellPhone As String, ByVal Email As String)
        Dim SQL As String = "Insert into rptReport" & LoginID & " ("
        SQL += "Technician, "
        SQL += "HomePhone, "
        SQL += "CellPhone, "
        SQL += "Email "
        SQL += ") Values ("
        SQL += "'" & Replace(TechnicianName, "'", "''") & "',"
        SQL += "'" & Replace(HomePhone, "'", "''") & "',"
        SQL += "'" & Replace(CellPhone, "'", "''") & "',"
        SQL += "'" & Replace(Email, "'", "''") & "'"
        SQL += ")"
        Dim run As New RunSql(ConnectionString)
        run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Same columns and formatting as PopulateTablePartsList; the two layouts in CreateTables are
    ''' identical, so either insert fits either table.
    ''' </summary>
    Private Sub PopulateTableServicesList(ByVal ItemCode As String, ByVal ItemName As String, ByVal InStock As Integer, ByVal Cost As Double, ByVal Price As Double)
        Dim SQL As String = "Insert into rptReport" & LoginID & " ("
        SQL += "ItemCode, "
        SQL += "ItemName, "
        SQL += "InStock, "
        SQL += "Cost, "
        SQL += "Price "
        SQL += ") Values ("
        SQL += "'" & Replace(ItemCode, "'", "''") & "',"
        SQL += "'" & Replace(ItemName, "'", "''") & "',"
        SQL += "" & InStock & ","
        SQL += "" & Cost.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        SQL += "" & Price.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
        SQL += ")"
        Dim run As New RunSql(ConnectionString)
        run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Writes only EquipmentName, the one data column of the Equipment History layout, which holds
    ''' up to 250 characters.
    ''' </summary>
    Private Sub PopulateTableEquipmentHistory(ByVal EquipmentName As String)
        Dim SQL As String = "Insert into rptReport" & LoginID & " ("
        SQL += "EquipmentName "
        SQL += ") Values ("
        SQL += "'" & Replace(EquipmentName, "'", "''") & "'"
        SQL += ")"
        Dim run As New RunSql(ConnectionString)
        run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Drops this login's table and recreates it with the columns for the named report. ReportType
    ''' is untyped and compared with =, so it must match a branch name exactly. Parts List and
    ''' Services List share one layout, and Sales and Cost both carry SalesDate.
    ''' </summary>
    Public Sub CreateTables(ByVal ReportType)
        Dim tbls = New DBGetSetCommon(ConnectionString)
        ' The drop always runs before the match on ReportType, so each call discards this login's
        ' previous report, and a name that matches no branch below leaves no table at all. Any
        ' later insert then has nothing to write into.
        tbls.PublicDropTable("rptReport" & LoginID)

        If ReportType = "Customer List" Then
            Dim SQL As String = "CREATE TABLE rptReport" & LoginID & " ("
            ' Every layout starts with ID INTEGER PRIMARY KEY, and no insert in this class
            ' supplies ID, so its value is left to the database.
            SQL += "ID INTEGER PRIMARY KEY,"
            SQL += "[CustomerName] nvarchar(150),"
            SQL += "[CompanyName] nvarchar(150),"
            SQL += "[Phone] nvarchar(50),"
            SQL += "[Email] nvarchar(50)"
            SQL += ")"
            Dim run = New RunSql(ConnectionString)
            run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
        ElseIf ReportType = "Services List" Then
            Dim SQL As String = "CREATE TABLE rptReport" & LoginID & " ("
            SQL += "ID INTEGER PRIMARY KEY,"
            SQL += "[ItemCode] nvarchar(50),"
            SQL += "[ItemName] nvarchar(50),"
            SQL += "[InStock] numeric(18,2),"
            SQL += "[Cost] numeric(18,2),"
            SQL += "[Price] numeric(18,2)"
            SQL += ")"
            Dim run = New RunSql(ConnectionString)
            run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
        ElseIf ReportType = "Parts List" Then
            Dim SQL As String = "CREATE TABLE rptReport" & LoginID & " ("
            SQL += "ID INTEGER PRIMARY KEY,"
            SQL += "[ItemCode] nvarchar(50),"
            SQL += "[ItemName] nvarchar(50),"
            SQL += "[InStock] numeric(18,2),"
            SQL += "[Cost] numeric(18,2),"
            SQL += "[Price] numeric(18,2)"
            SQL += ")"
            Dim run = New RunSql(ConnectionString)
            run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
        ElseIf ReportType = "Technician List" Then
            Dim SQL As String = "CREATE TABLE rptReport" & LoginID & " ("
            SQL += "ID INTEGER PRIMARY KEY,"
            SQL += "[Technician] nvarchar(150),"
            SQL += "[HomePhone] nvarchar(50),"
            SQL += "[CellPhone] nvarchar(50),"
            SQL += "[Email] nvarchar(50)"
            SQL += ")"
            Dim run = New RunSql(ConnectionString)
            run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
        ElseIf ReportType = "Sales" Then
            Dim SQL As String = "CREATE TABLE rptReport" & LoginID & " ("
            SQL += "ID INTEGER PRIMARY KEY,"
            ' The Sales layout has thirteen data columns, but the inserts in this class fill only
            ' SalesDate.
            SQL += "[SalesDate] datetime,"
            SQL += "[Customer] nvarchar(50),"
            SQL += "[OrderNumber] int,"
            SQL += "[ItemCode] nvarchar(50),"
            SQL += "[Product] nvarchar(50),"
            SQL += "[Qty] int,"
            SQL += "[PerItem] money,"
            SQL += "[TTLPrice] money,"
            SQL += "[SalesPrice] money,"
            SQL += "[Tax1] money,"
            SQL += "[Tax2] money,"
            SQL += "[GrossProfit] money,"
            SQL += "[NetProfit] money)"
            Dim run = New RunSql(ConnectionString)
            run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
        ElseIf ReportType = "Cost" Then
            Dim SQL As String = "CREATE TABLE rptReport" & LoginID & " ("
            SQL += "ID INTEGER PRIMARY KEY,"
            SQL += "[SalesDate] datetime,"
            SQL += "[ItemName] nvarchar(50),"
            SQL += "[Qty] int,"
            SQL += "[TTLCost] money,"
            SQL += "[TTLPrice] money,"
            SQL += "[SalesPrice] money"
            SQL += ")"
            Dim run = New RunSql(ConnectionString)
            run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
        ElseIf ReportType = "Inventory List" Then
            Dim SQL As String = "CREATE TABLE rptReport" & LoginID & " ("
            SQL += "ID INTEGER PRIMARY KEY,"
            SQL += "[ItemCode] nvarchar(50),"
            SQL += "[ItemName] nvarchar(50),"
            SQL += "[Qty] numeric(18,2)"
            SQL += ")"
            Dim run = New RunSql(ConnectionString)
            run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
        ElseIf ReportType = "Equipment History" Then
            Dim SQL As String = "CREATE TABLE rptReport" & LoginID & " ("
            SQL += "ID INTEGER PRIMARY KEY,"
            SQL += "[EquipmentName] nvarchar(250)"
            SQL += ")"
            Dim run = New RunSql(ConnectionString)
            run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
        ElseIf ReportType = "Parts Reorder" Then
            Dim SQL As String = "CREATE TABLE rptReport" & LoginID & " ("
            SQL += "ID INTEGER PRIMARY KEY,"
            SQL += "[ItemCode] nvarchar(50),"
            SQL += "[ItemName] nvarchar(50),"
            SQL += "[Brand] nvarchar(50),"
            SQL += "[Reorder] numeric(18,5),"
            SQL += "[Supplier] nvarchar(100)"
            SQL += ")"
            Dim run = New RunSql(ConnectionString)
            run.RunQuery(SQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
        End If
    End Sub

    ''' <summary>
    ''' Queries the IDs of one sale's items of a numeric item type. Both values are appended
    ''' unquoted, so sale 42 and type 3 give select ID from SalesItems where SalesID=42 and
    ''' ItemType=3. A read failure is logged and DoesContain is returned as initialised.
    ''' </summary>
    Private Function DoesSaleContainTheChosenItem(ByVal SalesMainID As Integer, ByVal ItemType As Integer) As Boolean
        Dim DoesContain As Boolean = False
        Dim SQL As String = "select ID from SalesItems where SalesID=" & SalesMainID & " and ItemType=" & ItemType

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each DRow As DataRow In DS.Tables(0).Rows
            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try

        Return DoesContain
    End Function

    ''' <summary>
    ''' Trims the value and blanks it only when the trimmed text is exactly one comma: " , " becomes
    ''' "" while "Main St," keeps its comma. There is no return type, so callers receive Object, and
    ''' Address must not be Nothing because Trim is called on it directly.
    ''' </summary>
    Public Function RemoveComma(ByVal Address As String)
        Dim result = Address.Trim
        If Address.Trim = "," Then result = ""
        Return result
    End Function

    ''' <summary>
    ''' Picks CompanyName when CompanyNameDefault is True, otherwise FullName. If several rows
    ''' matched, the last one read would win; with no match, or a failure that is logged, the result
    ''' stays String.Empty.
    ''' </summary>
    Public Function GetCustomerOrCompanyName(ByVal CustomerID As Integer) As String
        Dim CustomerName As String = String.Empty
        Dim SQL As String = "select ID, CompanyName, FullName, CompanyNameDefault from CustomersMain where ID=" & CustomerID

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each DRow As DataRow In DS.Tables(0).Rows
                If DRow("CompanyNameDefault") = True Then
                    CustomerName = DRow("CompanyName")
                Else
                    CustomerName = DRow("FullName")
                End If
            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try

        Return CustomerName
    End Function

    ''' <summary>
    ''' Returns the order's CustomerID, or 0 when the order is missing, the read fails, or the
    ''' column is blank or non-numeric, since Val turns such text into 0.
    ''' </summary>
    Public Function GetCustomerIDFromOrder(ByVal OrderID As Integer) As Integer
        Dim CustomerID As Integer = 0
        Dim SQL As String = "select ID, CustomerID from OrdersMain where ID=" & OrderID

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each DRow As DataRow In DS.Tables(0).Rows
                CustomerID = Val("" & DRow("CustomerID"))
            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try

        Return CustomerID
    End Function

    ''' <summary>
    ''' Looks up the sale linked to an order and returns its PaymentType exactly as stored, so a
    ''' null column comes back as DBNull rather than text. With no sale found the result stays "",
    ''' and if several sales share the OrderID the last row read wins.
    ''' </summary>
    Public Function GetPaymentType(ByVal OrderID) As Object
        Dim PaymentType As Object = ""
        Dim SQL As String = "select ID, PaymentType from SalesMain where OrderID=" & OrderID

        Try
            Dim GetData As New GetData(ConnectionString)
            Dim DS As New DataSet
            DS = GetData.ReadData(SQL)

            For Each DRow As DataRow In DS.Tables(0).Rows
                PaymentType = DRow("PaymentType")
            Next
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim clsName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            clsError.LogError(clsName, ProcName, ex.Message)
        End Try

        Return PaymentType
    End Function
    ''' <summary>
    ''' Writes a 230 by 180 white bitmap to a fixed path on drive C, then sets the shared flag. The
    ''' folder must already exist, because Bitmap.Save does not create it and throws, which leaves
    ''' the flag unchanged.
    ''' </summary>
    Public Sub CreateBlankImage1()
        Dim bmpNew As New Bitmap(230, 180)
        Dim grResult As Graphics = Graphics.FromImage(bmpNew)
        Dim brushOver As New SolidBrush(Color.Red)
        Dim brushMCDefault As New SolidBrush(Color.Blue)
        Dim brushMCTempHotkey As New SolidBrush(Color.Green)
        Dim brushWhite As New SolidBrush(Color.White)
        Dim bpBlack = New Pen(Color.Black, 2)
        ' The fill covers the whole bitmap because a new Bitmap starts fully transparent rather
        ' than white.
        grResult.FillRectangle(brushWhite, 0, 0, 230, 180)
        bmpNew.Save("c:\SYSAFENApps\tmpLogo1.bmp")
        CreatedBlankImage1 = True
        grResult.Dispose() : brushOver.Dispose() : brushMCDefault.Dispose() : brushMCTempHotkey.Dispose() : brushWhite.Dispose() : bpBlack.Dispose() : bmpNew.Dispose()
    End Sub
    ''' <summary>
    ''' Same as CreateBlankImage1 but writes tmpLogo2.bmp and sets CreatedBlankImage2, so the two
    ''' blank images exist side by side as separate files.
    ''' </summary>
    Public Sub CreateBlankImage2()
        Dim bmpNew As New Bitmap(230, 180)
        Dim grResult As Graphics = Graphics.FromImage(bmpNew)
        Dim brushOver As New SolidBrush(Color.Red)
        Dim brushMCDefault As New SolidBrush(Color.Blue)
        Dim brushMCTempHotkey As New SolidBrush(Color.Green)
        Dim brushWhite As New SolidBrush(Color.White)
        Dim bpBlack = New Pen(Color.Black, 2)
        grResult.FillRectangle(brushWhite, 0, 0, 230, 180)
        bmpNew.Save("c:\SYSAFENApps\tmpLogo2.bmp")
        CreatedBlankImage2 = True
        grResult.Dispose() : brushOver.Dispose() : brushMCDefault.Dispose() : brushMCTempHotkey.Dispose() : brushWhite.Dispose() : bpBlack.Dispose() : bmpNew.Dispose()
    End Sub
End Class
