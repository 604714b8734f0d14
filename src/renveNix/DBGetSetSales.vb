''' <summary>
''' Records a completed sale in the database. WriteSalesMain overwrites the SalesMain row whose ID
''' is salesID. WriteSalesItems reads every OrdersItems row for an order and passes each one to
''' WriteSalesItems2, which inserts one SalesItems row linked to that sale. All three build SQL by
''' string concatenation, doubling single quotes in text values, and run it with RunSql or GetData
''' on the connection string given to the constructor. The SalesMain row is only updated here, never
''' inserted, so it must already exist before WriteSalesMain is called.
''' </summary>
Public Class DBGetSetSales
    ''' <summary>
    ''' Set once by the constructor and used for every RunSql and GetData object this class creates.
    ''' </summary>
    Private ConnectionString As String

    Public Sub New(ByVal classConnectionString As String)
        Me.ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Rewrites every listed column of one existing sale. There is no Try block here, so any
    ''' exception RunQuery raises reaches the caller, unlike in WriteSalesItems.
    ''' </summary>
    Public Sub WriteSalesMain(ByVal customerID As Integer, ByVal orderID As Integer, ByVal transactionType As Integer, ByVal employeeID1 As Integer, ByVal employeeID2 As Integer, ByVal equipmentID As Integer, ByVal totalLaborHours As Double, ByVal totalCost As Double, ByVal paymentType As String, ByVal totalTax1 As Double, ByVal totalTax2 As Double, ByVal totalAmount As Double, ByVal totalAmountWithTax As Double, ByVal creditCardType As String, ByVal creditCardAmount As Double, ByVal cashAmount As Double, ByVal checkAmount As Double, ByVal grossProfit As Double, ByVal netProfit As Double, ByVal comments As String, ByVal employee1Commission As Double, ByVal employee2Commission As Double, ByVal salesID As Integer)

        Dim SQL As String
        Dim MyRunSql As RunSql
        Dim xTranslateDates As New TranslateDates

        SQL = "Update SalesMain SET "
        ' The sale date is the moment of this call, not a value from the caller.
        SQL = SQL & "DateOfSale='" & xTranslateDates.MakeUSDateLongDate(Convert.ToString(Date.Now)) & "', "
        SQL = SQL & "CustomerID=" & CStr(customerID) & ", "
        SQL = SQL & "OrderID=" & CStr(orderID) & ", "
        SQL = SQL & "TransactionType=" & CStr(transactionType) & ", "
        SQL = SQL & "EmployeeID1=" & CStr(employeeID1) & ", "
        SQL = SQL & "EmployeeID2=" & CStr(employeeID2) & ", "
        SQL = SQL & "EquipmentID=" & CStr(equipmentID) & ", "
        SQL = SQL & "TotalLaborHours=" & CStr(totalLaborHours) & ", "
        SQL = SQL & "TotalCost=" & CStr(totalCost) & ", "
        ' Doubling quotes keeps the literal closed, so O'Neil is sent as 'O''Neil'.
        SQL = SQL & "PaymentType='" & Replace(paymentType, "'", "''") & "', "
        SQL = SQL & "TotalTax1=" & CStr(totalTax1) & ", "
        SQL = SQL & "TotalTax2=" & CStr(totalTax2) & ", "
        SQL = SQL & "TotalAmount=" & CStr(totalAmount) & ", "
        SQL = SQL & "TotalAmountWithTax=" & CStr(totalAmountWithTax) & ", "
        SQL = SQL & "CreditCardType='" & Replace(creditCardType, "'", "''") & "', "
        SQL = SQL & "CreditCardAmount=" & CStr(creditCardAmount) & ", "
        SQL = SQL & "CashAmount=" & CStr(cashAmount) & ", "
        SQL = SQL & "CheckAmount=" & CStr(checkAmount) & ", "
        SQL = SQL & "GrossProfit=" & CStr(grossProfit) & ", "
        SQL = SQL & "NetProfit=" & CStr(netProfit) & ", "
        SQL = SQL & "Comments='" & Replace(comments, "'", "''") & "',"
        SQL = SQL & "Employee1Commission=" & CStr(employee1Commission) & ","
        sql = sql & "Employee2Commission=" & CStr(employee2Commission) & " "
        ' If no row has this ID, the statement matches nothing and no row changes.
        SQL = SQL & "where ID=" & CStr(salesID)
        MyRunSql = New RunSql(ConnectionString)
        ' The second argument is the label "DBGetSetSales:WriteSalesMain", built from reflection
        ' so it follows the class and method names.
        MyRunSql.RunQuery(SQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    ''' <summary>
    ''' Copies each order line into SalesItems for salesID, working out the quantity and the total
    ''' cost of each line before inserting it.
    ''' </summary>
    Public Sub WriteSalesItems(ByVal orderID As Integer, ByVal salesID As Integer)

        Dim SQL As String
        Dim qty As Integer = 0
        Dim singleCost As Double = 0.0
        'now read order items to write the sales items
        SQL = "select * from OrdersItems where OrderID=" & orderID
        Try
            Dim MyGetData As New GetData(ConnectionString)
            Dim ItemsDataset As New DataSet
            Dim MyDataRow As DataRow
            ItemsDataset = MyGetData.ReadData(SQL)
            For Each MyDataRow In ItemsDataset.Tables(0).Rows
                ' Prefixing "" turns a DBNull field into an empty string, so the comparison and
                ' Val calls below do not fail on nulls; Val("") gives 0.
                If "" & MyDataRow.Item("ItemType") = "Parts" Then
                    ' Parts lines sum the ten location quantities. For example, Loc1 = 2, Loc4 = 3
                    ' and the rest empty give qty 5.
                    qty = Val("" & MyDataRow.Item("Loc1PartQty")) + Val("" & MyDataRow.Item("Loc2PartQty")) + Val("" & MyDataRow.Item("Loc3PartQty")) + Val("" & MyDataRow.Item("Loc4PartQty")) + Val("" & MyDataRow.Item("Loc5PartQty")) + Val("" & MyDataRow.Item("Loc6PartQty")) + Val("" & MyDataRow.Item("Loc7PartQty")) + Val("" & MyDataRow.Item("Loc8PartQty")) + Val("" & MyDataRow.Item("Loc9PartQty")) + Val("" & MyDataRow.Item("Loc10PartQty"))
                Else
                    qty = Val("" & MyDataRow.Item("Qty"))
                    ' Non-part lines with an empty or zero Qty count as one unit. A Parts line
                    ' whose locations sum to 0 keeps qty 0.
                    If qty = 0 Then
                        qty = 1
                    End If
                End If
                ' This is the line's total cost, despite the name. For example, Cost 4.5 × qty 3
                ' gives 13.5, which is passed as totalCost, while the raw Cost goes in as
                ' singleCost.
                singleCost = Val("" & MyDataRow.Item("Cost")) * qty
                WriteSalesItems2(salesID, "" & MyDataRow.Item("ItemType"), "" & MyDataRow.Item("ItemCode"), "" & MyDataRow.Item("ItemName"), qty, Val("" & MyDataRow.Item("Cost")), Val("" & MyDataRow.Item("SinglePrice")), singleCost, Val("" & MyDataRow.Item("TotalPrice")), Val("" & MyDataRow.Item("Tax1")), Val("" & MyDataRow.Item("Tax2")), Val("" & MyDataRow.Item("LaborHours")))
            Next
        Catch ex As Exception
            Dim xErrorLogging As New ErrorLogging
            Dim ThisProjectName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            xErrorLogging.LogError(ThisProjectName, sProcName, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one SalesItems row. The caller supplies values already computed, and no lookups are
    ''' made here.
    ''' </summary>
    Public Sub WriteSalesItems2(ByVal salesID As Integer, ByVal itemType As String, ByVal itemCode As String, ByVal itemName As String, ByVal qty As Integer, ByVal singleCost As Double, ByVal singlePrice As Double, ByVal totalCost As Double, ByVal totalPrice As Double, ByVal tax1 As Double, ByVal tax2 As Double, ByVal laborHours As Double)

        Dim SQL As String
        Dim MyRunSql As RunSql

        SQL = "Insert into SalesItems ("
        SQL = SQL & "SalesID, "
        SQL = SQL & "ItemType, "
        SQL = SQL & "ItemCode, "
        SQL = SQL & "ItemName, "
        SQL = SQL & "Qty, "
        SQL = SQL & "SingleCost, "
        SQL = SQL & "SinglePrice, "
        SQL = SQL & "TotalCost, "
        SQL = SQL & "TotalPrice, "
        SQL = SQL & "Tax1, "
        SQL = SQL & "Tax2, "
        SQL = SQL & "LaborHours "
        SQL = SQL & ") Values ( "
        SQL = SQL & "'" & CStr(salesID) & "',"
        ' Text values are quoted with doubled apostrophes, while the numeric columns that follow
        ' are written unquoted through CStr.
        SQL = SQL & "'" & Replace(itemType, "'", "''") & "',"
        SQL = SQL & "'" & Replace(itemCode, "'", "''") & "',"
        SQL = SQL & "'" & Replace(itemName, "'", "''") & "',"
        SQL = SQL & "" & CStr(qty) & ","
        SQL = SQL & "" & CStr(singleCost) & ","
        SQL = SQL & "" & CStr(singlePrice) & ","
        SQL = SQL & "" & CStr(totalCost) & ","
        SQL = SQL & "" & CStr(totalPrice) & ","
        SQL = SQL & "" & CStr(tax1) & ","
        SQL = SQL & "" & CStr(tax2) & ","
        SQL = SQL & "" & CStr(laborHours) & ")"
        MyRunSql = New RunSql(ConnectionString)
        MyRunSql.RunQuery(SQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

End Class
