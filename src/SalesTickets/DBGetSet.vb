' Reads and writes sales-ticket records through the renveNix data helpers, each method building
' its own SQL text from its arguments and running it with the connection string given to the
' constructor. GetInfoByID and GetNumberAndIDBySalesID copy columns of an OrdersMain row into the
' public fields, so a caller should read those fields only after calling the matching reader.
' WriteSalesItems copies an order's OrdersItems rows into SalesItems through WriteSalesItems2, and
' UpdateInventory hands the same rows back to inventory. CloseSalesTicket and WriteInvoiceMain
' update single rows by ID. The two readers and UpdateInventory log failures and carry on,
' WriteSalesItems logs and rethrows, and the other writers have no handler.
Imports System.Reflection

Public Class DBGetSet
    ''' <summary>
    ''' Set once by the constructor and passed to every GetData, RunSql and InventoryProcs instance
    ''' these methods create.
    ''' </summary>
    Private ConnectionString As String

    ''' <summary>
    ''' The fields from here to TotalParts are filled by GetInfoByID; until that call they hold
    ''' their zero defaults, and a lookup that matches no row leaves earlier values in place.
    ''' </summary>
    Public CustomerID As Integer
    Public TotalTotal, TotalTax1, TotalTax2 As Double
    Public Employee1ID As Integer
    Public Employee2ID As Integer
    Public TotalLabor, TotalParts As Double
    ''' <summary>
    ''' OrderNumber and OrderID are filled by GetNumberAndIDBySalesID, not by GetInfoByID.
    ''' </summary>
    Public OrderNumber As String
    Public OrderID As String

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its quoted SQL literal; it's becomes
    ''' it''s.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Public Sub GetInfoByID(ByVal orderID As Integer)
        Try
            Dim sql As String

            ' orderID is an Integer, so it goes into the statement unquoted and carries no quote
            ' characters.
            sql = "Select * from OrdersMain where ID=" & orderID
            Dim dbGetData As New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(sql)

            Dim r As DataRow
            ' Each matched row overwrites the fields, so if several rows match, the last one wins.
            For Each r In ds.Tables(0).Rows
                ' Concatenating with "" turns DBNull into an empty string, which Val reads as 0;
                ' Val returns a Double, so the Integer fields take it through an implicit
                ' conversion that rounds half to even, e.g. 2.5 becomes 2.
                CustomerID = Val("" & r("CustomerID"))
                TotalTotal = Val("" & r("TotalTotal"))
                TotalTax1 = Val("" & r("TotalTax1"))
                TotalTax2 = Val("" & r("TotalTax2"))
                Employee1ID = Val("" & r("Employee1ID"))
                Employee2ID = Val("" & r("Employee2ID"))
                TotalLabor = Val("" & r("TotalLabor"))
                TotalParts = Val("" & r("TotalParts"))

            Next
        Catch ex As Exception
            ' The error is logged with the assembly name, this method's name and the message, then
            ' swallowed, so the caller sees only what the fields already held.
            Dim l As New renveNix.ErrorLogging
            Dim app As String
            Dim method As String

            app = Assembly.GetExecutingAssembly().GetName.Name
            method = MethodBase.GetCurrentMethod().Name
            l.LogError(app, method, ex.Message)
        End Try

    End Sub

    Public Sub UpdateInventory(ByVal OrderID As Integer)
        'load data from OrderID items

        Dim ti As New renveNix.InventoryProcs(ConnectionString)

        Dim sql As String
        sql = "select * from OrdersItems where OrderID=" & OrderID
        Try
            Dim dbGetData As New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(sql)

            Dim r As DataRow
            For Each r In ds.Tables(0).Rows
                ' Every row is passed with the Parts item type, whatever its ItemType column
                ' holds, together with the row's ID; an exception ends the loop, and rows handled
                ' before it stay returned to inventory.
                ti.AddPartBackToInventory("" & r("ItemCode"), Val("" & r("ID")), "SalesTickets", renveNix.Enums.ItemTypes.Parts)
            Next r
        Catch ex As Exception
            Dim l As New renveNix.ErrorLogging
            Dim app As String
            Dim method As String

            app = Assembly.GetExecutingAssembly().GetName.Name
            method = MethodBase.GetCurrentMethod().Name
            l.LogError(app, method, ex.Message)
        End Try
    End Sub

    Public Sub WriteSalesItems(ByVal orderID As Integer, ByVal salesID As Integer)
        Dim sql As String
        Dim cost As Double = 0
        Dim readingLaborTime As Integer = 0
        sql = "select * from OrdersItems where OrderID=" & orderID
        Try
            Dim dbGetData As New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(sql)

            Dim r As DataRow
            ' Per row, the total cost is Qty times Cost, e.g. 3 at 4.25 gives 12.75; Qty arrives
            ' from Val as a Double and is rounded into the Integer qty parameter.
            For Each r In ds.Tables(0).Rows
                'calc cost
                cost = Val("" & r("Qty")) * Val("" & r("Cost"))
                ' A null ItemType, ItemCode or ItemName is written as an empty string. A failed insert sends
                ' control to the Catch, so the remaining items are not written. Labor hours are always 0 here.
                WriteSalesItems2(salesID, "" & r("ItemType"), "" & r("ItemCode"), "" & r("ItemName"), Val("" & r("Qty")), Val("" & r("Cost")), Val("" & r("SinglePrice")), cost, Val("" & r("TotalPrice")), Val("" & r("Tax1")), Val("" & r("Tax2")), 0)
            Next r
        Catch ex As Exception
            Dim l As New renveNix.ErrorLogging
            Dim app As String
            Dim method As String

            app = Assembly.GetExecutingAssembly().GetName.Name
            method = MethodBase.GetCurrentMethod().Name
            l.LogError(app, method, ex.Message)
            ' Unlike the readers, this method rethrows after logging, so the caller learns that
            ' copying stopped partway.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one SalesItems row. salesID is written as a quoted literal, qty as a bare integer,
    ''' and the Double values through InvariantCulture so the decimal mark is always a period; under
    ''' a comma culture, 12.75 would come out as 12,75 and split into two entries in the value list.
    ''' </summary>
    Public Sub WriteSalesItems2(ByVal salesID As Integer, ByVal itemType As String, ByVal itemCode As String, ByVal itemName As String, ByVal qty As Integer,
                               ByVal singleCost As Double, ByVal singlePrice As Double, ByVal totalCost As Double, ByVal totalPrice As Double, ByVal tax1 As Double, ByVal tax2 As Double, ByVal laborHours As Double)

        Dim sql As String = "Insert into SalesItems ("
        sql += "SalesID, "
        sql += "ItemType, "
        sql += "ItemCode, "
        sql += "ItemName, "
        sql += "Qty, "
        sql += "SingleCost, "
        sql += "SinglePrice, "
        sql += "TotalCost, "
        sql += "TotalPrice, "
        sql += "Tax1, "
        sql += "Tax2, "
        sql += "LaborHours "
        sql += ") Values ( "
        sql += "'" & salesID & "',"
        sql += "'" & SqlText(itemType) & "',"
        sql += "'" & SqlText(itemCode) & "',"
        sql += "'" & SqlText(itemName) & "',"
        sql += "" & qty & ","
        sql += "" & singleCost.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql += "" & singlePrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql += "" & totalCost.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql += "" & totalPrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql += "" & tax1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql += "" & tax2.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql += "" & laborHours.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"

        Dim a As New renveNix.RunSql(ConnectionString)
        ' The second argument names the caller as type and method, here
        ' "DBGetSet:WriteSalesItems2".
        a.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Public Sub CloseSalesTicket(ByVal orderID As Integer)
        Dim sql As String
        Dim D As New renveNix.TranslateDates
        ' Date.Now is turned into text by CStr in the current culture, then reformatted by
        ' MakeUSDateLongDate before being quoted into the statement; there is no Try here, so a
        ' failure reaches the caller.
        sql = "Update OrdersMain SET Closed=True, ClosedDateTime='" & D.MakeUSDateLongDate(CStr(Date.Now)) & "' where ID=" & orderID
        Dim a As New renveNix.RunSql(ConnectionString)
        a.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Public Sub GetNumberAndIDBySalesID(ByVal orderID As Integer)
        Dim sql As String

        sql = "select * from OrdersMain where ID=" & orderID
        Try
            Dim dbGetData As New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbGetData.ReadData(sql)

            Dim r As DataRow
            For Each r In ds.Tables(0).Rows
                ' Val reads the column as a number before it is stored as text, so a stored "0042"
                ' is held as "42" and a null as "0".
                OrderNumber = Val("" & r("OrderNumber"))
                Me.OrderID = Val("" & r("OrderID"))
            Next r
        Catch ex As Exception
            Dim l As New renveNix.ErrorLogging
            Dim app As String
            Dim method As String

            app = Assembly.GetExecutingAssembly().GetName.Name
            method = MethodBase.GetCurrentMethod().Name
            l.LogError(app, method, ex.Message)
        End Try
    End Sub

    Public Sub WriteInvoiceMain(ByVal estimatesInvoicesID As Integer, ByVal OrderID As Integer, ByVal OrderNumber As Integer, ByVal OrderType As Integer, ByVal CustomerID As Integer, ByVal CustomerName As String, ByVal CustomerStreet As String, ByVal CustomerCityStatePostalCode As String, ByVal YearMakeModel As String,
                                    ByVal VIN As String, ByVal License As String, ByVal Tax1Name As String, ByVal Tax2Name As String, ByVal BusinessName As String, ByVal BusinessStreet As String, ByVal BusinessCityStatePostalCode As String, ByVal BusinessPhoneFax As String, ByVal BusinessEmailAddress As String,
                                    ByVal BusinessWebsite As String, ByVal TTLServices As Double, ByVal TTLProducts As Double, ByVal TTLTax1 As Double, ByVal TTLTax2 As Double, ByVal TTLTotal As Double)

        ' Updates the existing EstimatesInvoicesMain row whose ID is estimatesInvoicesID rather
        ' than inserting one, so if no row has that ID nothing changes. Text values pass through
        ' SqlText, integers go in unquoted, and totals use InvariantCulture.
        Dim sql As String = "Update EstimatesInvoicesMain SET "
        sql += "OrderID=" & OrderID & ", "
        sql += "OrderNumber=" & OrderNumber & ", "
        sql += "OrderType=" & OrderType & ", "
        sql += "Tax1Name='" & SqlText(Tax1Name) & "', "
        sql += "Tax2Name='" & SqlText(Tax2Name) & "', "
        sql += "BusinessName='" & SqlText(BusinessName) & "', "
        sql += "BusinessStreet='" & SqlText(BusinessStreet) & "', "
        sql += "BusinessCityStatePostalCode='" & SqlText(BusinessCityStatePostalCode) & "', "
        sql += "BusinessEmailAddress='" & SqlText(BusinessEmailAddress) & "', "
        sql += "BusinessWebsite='" & SqlText(BusinessWebsite) & "', "
        sql += "BusinessPhoneFax='" & SqlText(BusinessPhoneFax) & "', "
        sql += "CustomerID=" & CustomerID & ", "
        sql += "CustomerName='" & SqlText(CustomerName) & "', "
        sql += "CustomerStreet='" & SqlText(CustomerStreet) & "', "
        sql += "CustomerCityStatePostalCode='" & SqlText(CustomerCityStatePostalCode) & "', "
        sql += "YearMakeModel='" & SqlText(YearMakeModel) & "', "
        ' TTLServices is stored in the TTLLabor column and TTLProducts in TTLParts.
        sql += "TTLLabor=" & TTLServices.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sql += "TTLParts=" & TTLProducts.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sql += "TTLTax1=" & TTLTax1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sql += "TTLTax2=" & TTLTax2.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sql += "TTLTotal=" & TTLTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & " "
        sql += "where ID=" & estimatesInvoicesID

        Dim a As New renveNix.RunSql(ConnectionString)
        a.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

End Class
