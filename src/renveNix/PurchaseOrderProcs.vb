' Reads and writes purchase-order rows, and the inventory, employee and settings rows they touch,
' by building SQL text in the shared strSQL field. Updates go to RunSql and reads to GetData.
' Because every method overwrites strSQL, one instance used from two threads at once would mix
' statements, and a helper called partway through a build replaces the field. Methods that read
' through GetData catch any exception, log the assembly name, method name and message through
' ErrorLogging, and fall back to a default instead of throwing. Text values pass through SqlText
' and identifiers through SqlName before concatenation, while numbers and dates are concatenated
' as they stand.
Imports System.Reflection
Public Class PurchaseOrderProcs
    ''' <summary>
    ''' Set once by the constructor and passed unchanged to every RunSql, GetData and DBGetSet
    ''' helper that this class creates.
    ''' </summary>
    Private Property ConnectionString As String
    ''' <summary>
    ''' Scratch buffer for the statement being built. Each method starts by assigning it, so its
    ''' value only means something within the current call.
    ''' </summary>
    Private Property strSQL As String
    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub
#Region "Update"
    ''' <summary>
    ''' Overwrites the Total column of a single PurchaseOrdersMain row with the value the caller has
    ''' already computed. It does not add to the stored total.
    ''' </summary>
    Public Sub UpdateMain(ByVal PurchaseOrderMainID As Integer, ByVal PurchaseOrderTotal As Double)

        strSQL = "Update PurchaseOrdersMain SET "
        ' The Double becomes text through VB's string conversion, which follows the current
        ' culture's number format. For example, 125.5 is written as 125.5 where the decimal
        ' separator is a point.
        strSQL = strSQL & "Total=" & PurchaseOrderTotal & ""

        strSQL = strSQL & " where ID=" & PurchaseOrderMainID

        Dim runQuery As New RunSql(ConnectionString)
        ' The label passed with the query is built by reflection, such as
        ' "PurchaseOrderProcs:UpdateMain", so it keeps following the method if the method is
        ' renamed.
        Call runQuery.RunQuery(strSQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' Sets DateCreated on one PurchaseOrdersMain row. The date text comes from VB's Date-to-String
    ''' conversion of the value passed in.
    ''' </summary>
    Public Sub SetDateCreated(ByVal PurchaseOrderMainID As Integer, ByVal DateCreated As Date)

        strSQL = "Update PurchaseOrdersMain SET "
        strSQL = strSQL & "DateCreated=" & DateCreated & ""

        strSQL = strSQL & " where ID=" & PurchaseOrderMainID

        Dim runQuery As New RunSql(ConnectionString)
        Call runQuery.RunQuery(strSQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' Returns the quantity still outstanding. With AllItems True it covers a whole order and ID is
    ''' a PurchaseOrderMainID; with AllItems False it covers one item and ID is a
    ''' PurchaseOrdersItems ID.
    ''' </summary>
    Function CountItems(ByVal AllItems As Boolean, ByVal ID As Integer) As Integer
        Dim Count As Integer = 0
        If AllItems = True Then
            ' SUM over the order's items produces a single row even when the order has no items,
            ' so the loop below runs exactly once in this branch.
            strSQL = "select SUM(Qty) as SumQty, SUM(QtyReceived) as SumQtyReceived from PurchaseOrdersItems where PurchaseOrderMainID=" & ID
        Else
            strSQL = "select ID, Qty, QtyReceived from PurchaseOrdersItems where ID=" & ID
        End If
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)

            ' If several rows come back, each one overwrites Count, so the last row decides the
            ' result.
            For Each dsr As DataRow In ds.Tables(0).Rows
                If AllItems = False Then
                    ' Outstanding equals ordered minus received. For example, Qty 10 and
                    ' QtyReceived 4 give 6. Val returns a Double, which is converted to Integer on
                    ' assignment.
                    Count = Val("" & dsr("Qty")) - Val("" & dsr("QtyReceived"))
                ElseIf AllItems = True Then
                    ' The same subtraction on the order-wide sums. For example, items with Qty 5
                    ' and 3, of which 2 and 0 have been received, give 8 - 2 = 6.
                    Count = Val("" & dsr("SumQty")) - Val("" & dsr("SumQtyReceived"))
                End If
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        ' If the read fails, the value returned is whatever Count held when the exception was
        ' raised, which is 0 if the failure came before the loop.
        Return Count
    End Function
    ''' <summary>
    ''' Read-then-write. It fetches the current QtyReceived in one query and writes the sum back in
    ''' a second statement, so two receipts running at the same time could both read the same
    ''' starting value.
    ''' </summary>
    Public Sub ReceiveItem(ByVal ID As Integer, ByVal PurchaseOrderMainID As Integer, ByVal QtyToReceive As Integer)
        'Add qty to amount received
        strSQL = "Update PurchaseOrdersItems SET "
        ' VB evaluates left to right, so strSQL is read here before GetPurchaseOrderQtyReceived
        ' replaces the field with its SELECT. The assignment then writes the combined UPDATE back.
        ' For example, a stored 3 plus QtyToReceive 2 writes QtyReceived=5.
        strSQL = strSQL & "QtyReceived=" & GetPurchaseOrderQtyReceived(ID) + QtyToReceive & ""
        strSQL = strSQL & " where ID=" & ID
        Dim runQuery As New RunSql(ConnectionString)
        Call runQuery.RunQuery(strSQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)


    End Sub
    ''' <summary>
    ''' Looks up QtyReceived for one PurchaseOrdersItems row by its ID. It returns 0 when no row
    ''' matches or the read fails.
    ''' </summary>
    Private Function GetPurchaseOrderQtyReceived(ByVal ID As Integer) As Integer
        Dim qty As Integer = 0
        strSQL = "select ID,QtyReceived from PurchaseOrdersItems where ID=" & ID
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)

            For Each dsr As DataRow In ds.Tables(0).Rows
                ' Val takes the leading numeric part of the text and returns 0 when there is none.
                ' A NULL or missing value therefore counts as nothing received.
                qty = Val("" & dsr("QtyReceived"))

            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return qty
    End Function
    ''' <summary>
    ''' Counts only ItemsMain rows whose ItemType is 'Parts'. The flag starts True and is cleared
    ''' only after a successful read returns no rows, so a failed read reports the item as in
    ''' inventory.
    ''' </summary>
    Function IsItemInInventory(ByVal ItemCode As String) As Boolean
        Dim inInventory As Boolean = True
        strSQL = "select ID from ItemsMain where ItemCode='" & SqlText(ItemCode) & "' and ItemType='Parts'"
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)

            If ds.Tables(0).Rows.Count < 1 Then
                inInventory = False
            End If
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return inInventory
    End Function
    ''' <summary>
    ''' Adds QtyReceived to the location-1 on-hand count of the matching 'Parts' row, using the same
    ''' read-then-write pattern as ReceiveItem.
    ''' </summary>
    Public Sub UpdateInventory(ByVal ItemCode As String, ByVal QtyReceived As Integer)
        'Add qty to amount in inventory
        strSQL = "Update ItemsMain SET "
        ' As in ReceiveItem, the left-hand strSQL is read before GetInventoryQty overwrites the
        ' field. For example, 7 on hand plus 5 received writes Loc1QtyOnHand=12.
        strSQL = strSQL & "Loc1QtyOnHand=" & GetInventoryQty(ItemCode) + QtyReceived & " "
        strSQL = strSQL & " where ItemCode='" & SqlText(ItemCode) & "' and ItemType='Parts'"

        Dim runQuery As New RunSql(ConnectionString)
        Call runQuery.RunQuery(strSQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Returns Loc1QtyOnHand of the matching 'Parts' item. It returns 0 when nothing matches or the
    ''' read fails, and the last row wins if several match.
    ''' </summary>
    Private Function GetInventoryQty(ByVal ItemCode As String) As Integer
        Dim tempInt As Integer = 0
        strSQL = "select ID, Loc1QtyOnHand from ItemsMain where ItemCode = '" & SqlText(ItemCode) & "' and ItemType='Parts'"
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)

            For Each dsr As DataRow In ds.Tables(0).Rows
                If ds.Tables(0).Rows.Count > 0 Then
                    tempInt = Val("" & dsr("Loc1QtyOnHand"))
                End If
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return tempInt
    End Function
    ''' <summary>
    ''' Filters by PurchaseOrderMainID, so an order with several items yields the Qty of whichever
    ''' row comes back last.
    ''' </summary>
    Private Function GetPurchaseOrderItemQty(ByVal ID As Integer) As Integer
        Dim tempInt As Integer = 0
        strSQL = "select ID, Qty from PurchaseOrdersItems where PurchaseOrderMainID = " & ID
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)

            For Each dsr As DataRow In ds.Tables(0).Rows
                tempInt = Val("" & dsr("Qty"))
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return tempInt
    End Function
    ''' <summary>
    ''' Rewrites every listed column of one PurchaseOrdersItems row, selected by ID. Callers must
    ''' pass current values for any column they mean to keep, including all ten location quantities.
    ''' </summary>
    Public Sub WriteItem(ByVal ID As Integer, ByVal PurchaseOrderMainID As Integer, ByVal ItemCode As String, ByVal ItemName As String, ByVal ItemType As String, ByVal LaborHours As Double, ByVal SinglePrice As Double, ByVal TotalPrice As Double, ByVal Comments As String, ByVal PartCondition As String, ByVal Tax1 As Double, ByVal Tax2 As Double, _
                         ByVal NonInventoriedPart As Integer, ByVal Qty As Integer, _
                         ByVal Loc1PartQty As Double, ByVal Loc2PartQty As Double, ByVal Loc3PartQty As Double, ByVal Loc4PartQty As Double, ByVal Loc5PartQty As Double, ByVal Loc6PartQty As Double, ByVal Loc7PartQty As Double, ByVal Loc8PartQty As Double, ByVal Loc9PartQty As Double, ByVal Loc10PartQty As Double, ByVal OrderClosed As Integer, ByVal Cost As Double)
        strSQL = "Update PurchaseOrdersItems SET "
        strSQL = strSQL & "PurchaseOrderMainID=" & PurchaseOrderMainID & ","
        strSQL = strSQL & "ItemCode='" & SqlText(ItemCode) & "',"
        strSQL = strSQL & "ItemName='" & SqlText(ItemName) & "',"
        strSQL = strSQL & "LaborHours=" & LaborHours & ","
        strSQL = strSQL & "Qty=" & Qty & ","
        strSQL = strSQL & "SinglePrice=" & SinglePrice & ","
        strSQL = strSQL & "TotalPrice=" & TotalPrice & ","
        strSQL = strSQL & "Comments='" & SqlText(Comments) & "',"
        strSQL = strSQL & "PartCondition='" & SqlText(PartCondition) & "',"
        strSQL = strSQL & "NonInventoriedPart=" & NonInventoriedPart & ","

        strSQL = strSQL & "Loc1PartQty=" & Loc1PartQty & ","
        strSQL = strSQL & "Loc2PartQty=" & Loc2PartQty & ","
        strSQL = strSQL & "Loc3PartQty=" & Loc3PartQty & ","
        strSQL = strSQL & "Loc4PartQty=" & Loc4PartQty & ","
        strSQL = strSQL & "Loc5PartQty=" & Loc5PartQty & ","
        strSQL = strSQL & "Loc6PartQty=" & Loc6PartQty & ","
        strSQL = strSQL & "Loc7PartQty=" & Loc7PartQty & ","
        strSQL = strSQL & "Loc8PartQty=" & Loc8PartQty & ","
        strSQL = strSQL & "Loc9PartQty=" & Loc9PartQty & ","
        strSQL = strSQL & "Loc10PartQty=" & Loc10PartQty & ","
        strSQL = strSQL & "Tax1=" & Tax1 & ","
        strSQL = strSQL & "Tax2=" & Tax2 & ","
        strSQL = strSQL & "OrderClosed=" & OrderClosed & ","
        ' Unlike the other numeric columns, Cost is written inside quotes, so the database
        ' receives it as text and converts it.
        strSQL = strSQL & "Cost='" & Cost & "' "
        strSQL = strSQL & " where ID=" & ID

        Dim runQuery As New RunSql(ConnectionString)
        Call runQuery.RunQuery(strSQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' Fills a part line with ItemType fixed to 'Parts'. Labor hours are accepted but not written
    ''' here.
    ''' </summary>
    Public Sub WritePartItemInsert(ByVal PurchaseOrderMainID As Integer, ByVal ItemCode As String, ByVal ItemName As String, ByVal LaborHours As Double, ByVal SinglePrice As Double, ByVal TotalPrice As Double, ByVal Comments As String, ByVal Tax1 As Double, ByVal Tax2 As Double, ByVal Cost As Double, ByVal loginID As Integer)

        Dim getMainIDWS As New DBGetSetCommon(ConnectionString)
        ' GetMainID is called with the table name, a field name and the login before the statement
        ' is built. This UPDATE runs after that call returns.
        Call getMainIDWS.GetMainID("PurchaseOrdersItems", "ItemName", loginID)
        strSQL = "Update PurchaseOrdersItems SET "
        strSQL = strSQL & "ItemType='Parts',"
        strSQL = strSQL & "PurchaseOrderMainID=" & PurchaseOrderMainID & ","
        strSQL = strSQL & "ItemCode='" & SqlText(ItemCode) & "',"
        strSQL = strSQL & "ItemName='" & SqlText(ItemName) & "',"
        strSQL = strSQL & "SinglePrice=" & SinglePrice & ","
        strSQL = strSQL & "TotalPrice=" & TotalPrice & ","
        strSQL = strSQL & "Comments='" & SqlText(Comments) & "',"
        strSQL = strSQL & "Tax1=" & Tax1 & ","
        strSQL = strSQL & "Tax2=" & Tax2 & ","
        strSQL = strSQL & "Cost='" & Cost & "'"

        Dim runQuery As New RunSql(ConnectionString)
        Call runQuery.RunQuery(strSQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)

    End Sub
#End Region
    ''' <summary>
    ''' Returns the purchase-order counter read from DBGetSetSettings.CurrentPurchaseOrderNumber.
    ''' Advancing it is left to IncrementOrderNumber.
    ''' </summary>
    Function GetOrderNumber(ByVal OrderType As String) As Long
        Dim settingsDB As New DBGetSetSettings(ConnectionString)
        Dim PurchaseOrderNumber As Long
        PurchaseOrderNumber = settingsDB.CurrentPurchaseOrderNumber

        Return PurchaseOrderNumber
    End Function
    ''' <summary>
    ''' Has no declared return type, so it returns Object. The result is the summed TotalCost of an
    ''' order's items, or 0 when there are no rows or the sum is NULL.
    ''' </summary>
    Function SumOrderItems(ByVal ItemType As String, ByVal purchaseOrderID As Integer)
        Dim SumCost As Object = 0
        strSQL = "select SUM(TotalCost) as SumCost from PurchaseOrdersItems where PurchaseOrderMainID = " & purchaseOrderID
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)
            ' An aggregate query still returns one row, so the NULL check below is what turns an
            ' order with no items into 0.
            If ds.Tables(0).Rows.Count < 1 Then Return 0
            For Each dsr As DataRow In ds.Tables(0).Rows
                If Not IsDBNull(dsr("SumCost")) Then
                    SumCost = dsr("SumCost")
                Else
                    SumCost = 0
                End If
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return SumCost
    End Function
    ''' <summary>
    ''' The Boolean chooses the column: True sums Tax1 and False sums Tax2 across every item of the
    ''' order.
    ''' </summary>
    Function SumTax(ByVal PurchaseOrderMainID As Integer, ByVal ItemName As String, ByVal Tax1 As Boolean) As Double
        Dim sumResults As Double = 0.0
        Dim sumField As String = "Tax1"
        If Tax1 = False Then
            sumField = "Tax2"
        End If
        ' sumField can only be one of two fixed names, so it is concatenated without SqlName.
        strSQL = "select SUM(" & sumField & ") as SumTax from PurchaseOrdersItems where PurchaseOrderMainID = " & PurchaseOrderMainID

        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)

            For Each dsr As DataRow In ds.Tables(0).Rows
                ' Val turns a NULL sum into 0. For example, items with Tax1 of 1.5 and 2.25 give
                ' 3.75.
                sumResults = sumResults + Val("" & dsr("SumTax"))
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return sumResults
    End Function
    ''' <summary>
    ''' Sums the Cost column of an order's items. A NULL sum, no rows or a failed read all give 0.0.
    ''' </summary>
    Public Function GetTotalCost(ByVal purchaseOrderMainID As Integer) As Double
        Dim TotalCost As Double = 0.0
        strSQL = "select SUM(Cost) as TotalCost from PurchaseOrdersItems where PurchaseOrderMainID = " & purchaseOrderMainID
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)
            For Each dsr As DataRow In ds.Tables(0).Rows
                TotalCost = Val("" & dsr("TotalCost"))
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return TotalCost
    End Function
    ''' <summary>
    ''' Returns a boxed Boolean that becomes True as soon as the order has at least one item row.
    ''' </summary>
    Function CheckForOrderLineItems(ByVal PurchaseOrderMainID As Integer)
        Dim bolLines As Object = False
        strSQL = "Select ID from PurchaseOrdersItems where PurchaseOrderMainID=" & PurchaseOrderMainID
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)
            For Each dsr As DataRow In ds.Tables(0).Rows
                bolLines = True
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return bolLines
    End Function
    ''' <summary>
    ''' Checks for a row in OrdersMain, not PurchaseOrdersMain, with the given ID, and returns a
    ''' boxed Boolean.
    ''' </summary>
    Function CheckIfOrderSaved(ByVal PurchaseOrderMainID As Integer)
        Dim bolLines As Object = False
        strSQL = "Select ID from OrdersMain where ID=" & PurchaseOrderMainID
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)
            For Each dsr As DataRow In ds.Tables(0).Rows
                bolLines = True
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return bolLines
    End Function
    ''' <summary>
    ''' Returns the on-hand count for one of ten stock locations of a 'Parts' item. PartLocation is
    ''' an Object compared late-bound, and a value outside 1 to 10 leaves the result at 0.
    ''' </summary>
    Function GetLocationPartQty(ByVal ItemCode As Object, ByVal PartLocation As Object) As Object
        Dim dblLocPartQty As Object = 0
        strSQL = "Select ID, Loc1QtyOnHand, Loc2QtyOnHand, Loc3QtyOnHand, Loc4QtyOnHand, Loc5QtyOnHand, Loc6QtyOnHand, Loc7QtyOnHand, Loc8QtyOnHand, Loc9QtyOnHand, Loc10QtyOnHand from ItemsMain where ItemCode='" & SqlText(ItemCode) & "' and ItemType='Parts'"
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)
            For Each dsr As DataRow In ds.Tables(0).Rows
                ' For example, PartLocation 3 reads Loc3QtyOnHand, so a row holding 14 there
                ' returns 14.
                If PartLocation = 1 Then
                    dblLocPartQty = Val("" & dsr("Loc1QtyOnHand"))
                ElseIf PartLocation = 2 Then
                    dblLocPartQty = Val("" & dsr("Loc2QtyOnHand"))
                ElseIf PartLocation = 3 Then
                    dblLocPartQty = Val("" & dsr("Loc3QtyOnHand"))
                ElseIf PartLocation = 4 Then
                    dblLocPartQty = Val("" & dsr("Loc4QtyOnHand"))
                ElseIf PartLocation = 5 Then
                    dblLocPartQty = Val("" & dsr("Loc5QtyOnHand"))
                ElseIf PartLocation = 6 Then
                    dblLocPartQty = Val("" & dsr("Loc6QtyOnHand"))
                ElseIf PartLocation = 7 Then
                    dblLocPartQty = Val("" & dsr("Loc7QtyOnHand"))
                ElseIf PartLocation = 8 Then
                    dblLocPartQty = Val("" & dsr("Loc8QtyOnHand"))
                ElseIf PartLocation = 9 Then
                    dblLocPartQty = Val("" & dsr("Loc9QtyOnHand"))
                ElseIf PartLocation = 10 Then
                    dblLocPartQty = Val("" & dsr("Loc10QtyOnHand"))
                End If
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return dblLocPartQty
    End Function
    ''' <summary>
    ''' Unlike the location helpers, this one takes the ItemType from the caller and reads the
    ''' Quantity column rather than a location count.
    ''' </summary>
    Function GetQty(ByVal ItemCode As String, ByVal ItemType As String) As Object
        Dim dblQty As Object = 0
        strSQL = "Select ID, Quantity from ItemsMain where ItemCode='" & SqlText(ItemCode) & "' and ItemType='" & SqlText(ItemType) & "'"
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)
            For Each dsr As DataRow In ds.Tables(0).Rows
                dblQty = Val("" & dsr("Quantity"))
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return dblQty
    End Function
    ''' <summary>
    ''' Writes NewOrderNumber as given into the SettingsMain column named by FieldName, and the
    ''' caller supplies the next value. With no WHERE clause it applies to every SettingsMain row.
    ''' </summary>
    Public Sub IncrementOrderNumber(ByVal FieldName As String, ByVal NewOrderNumber As Integer)

        strSQL = "Update SettingsMain SET " & SqlName(FieldName) & " = " & NewOrderNumber

        Dim runQuery As New RunSql(ConnectionString)
        Call runQuery.RunQuery(strSQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)


    End Sub
    ''' <summary>
    ''' Table and field come from the caller, so both are wrapped by SqlName while the value is
    ''' quoted by SqlText. It returns a boxed True when any row matches.
    ''' </summary>
    Function IsDuplicate(ByVal ValidateItemTable As String, ByVal ValidateItemField As String, ByVal ValidateItemData As String) As Object
        Dim ItemIsDuplicate As Object = False
        strSQL = "SELECT ID FROM " & SqlName(ValidateItemTable) & " where " & SqlName(ValidateItemField) & "='" & SqlText(ValidateItemData) & "'"
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)
            For Each dsr As DataRow In ds.Tables(0).Rows
                ItemIsDuplicate = True
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return ItemIsDuplicate
    End Function
    ''' <summary>
    ''' Matches ItemCode across all item types, whereas IsItemInInventory only accepts 'Parts'. It
    ''' returns False if the read fails.
    ''' </summary>
    Function ItemExists(ByVal ItemCode As String) As Boolean
        Dim exist As Boolean = False
        strSQL = "select ID from ItemsMain where ItemCode='" & SqlText(ItemCode) & "'"
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)
            For Each dsr As DataRow In ds.Tables(0).Rows
                exist = True
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return exist
    End Function
    ''' <summary>
    ''' Same pattern against JobPacksMain.JobPackCode: True when any row matches, False when none
    ''' match or the read fails.
    ''' </summary>
    Function JobPackExists(ByVal JobPackCode As String) As Boolean
        Dim exist As Boolean = False
        strSQL = "select ID from JobPacksMain where JobPackCode='" & SqlText(JobPackCode) & "'"
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)
            For Each dsr As DataRow In ds.Tables(0).Rows
                exist = True
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return exist
    End Function
    ''' <summary>
    ''' Looks up the employee's rate for "Service" or "Product" and multiplies it by Amount. Any
    ''' other CommissionType returns 0 without a query.
    ''' </summary>
    Public Function GetEmployeeCommission(ByVal EmployeeID As Integer, ByVal Amount As Double, ByVal CommissionType As String) As Object

        Dim CalcCommission As Object = 0

        strSQL = ""
        If CommissionType = "Service" Then
            strSQL = "select ID, ServiceCommission from EmployeesMain where ID=" & EmployeeID
        ElseIf CommissionType = "Product" Then
            strSQL = "select ID, ProductCommission from EmployeesMain where ID=" & EmployeeID
        End If
        ' strSQL was cleared above, so it is still empty only when neither known type matched.
        If strSQL = "" Then Return CalcCommission
        Dim rate As Double
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)
            For Each dsr As DataRow In ds.Tables(0).Rows
                ' The column read is built from CommissionType, and it matches the column selected
                ' because only the two known types reach this point.
                rate = dsr(CommissionType & "Commission")
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        ' For example, a rate of 0.05 on an Amount of 200 gives 10. When no employee row is found
        ' or the read fails, rate stays 0 and so does the result.
        CalcCommission = rate * Amount
        Return CalcCommission
    End Function
    ''' <summary>
    ''' Marks one OrdersMain row as synchronized by setting QBSynchronized to the SQL literal true.
    ''' </summary>
    Public Sub WriteQBWrittenToOrder(ByVal PurchaseOrderMainID As Integer)
        strSQL = "Update OrdersMain set "

        strSQL = strSQL & "QBSynchronized=true"

        strSQL = strSQL & " where ID=" & PurchaseOrderMainID

        Dim runQuery As New RunSql(ConnectionString)
        Call runQuery.RunQuery(strSQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' Returns the Cost of the matching ItemsMain row of any type. It returns 0.0 when nothing
    ''' matches, and the last row wins if several match.
    ''' </summary>
    Public Function GetItemCost(ByVal ItemCode As String) As Double
        Dim itemCost As Double = 0.0
        strSQL = "select ID, Cost from ItemsMain where ItemCode='" & SqlText(ItemCode) & "'"
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)
            For Each dsr As DataRow In ds.Tables(0).Rows
                itemCost = Val("" & dsr("Cost"))
            Next
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return itemCost
    End Function
    ''' <summary>
    ''' Returns True when the order has no item rows yet, meaning the next item would be its first.
    ''' A failed read also returns True because the flag starts that way.
    ''' </summary>
    Public Function IsFirstItemRecord(ByVal purchaseOrderMainID As Integer) As Boolean
        Dim empty As Boolean = True

        strSQL = "select ID from PurchaseOrdersItems where PurchaseOrderMainID=" & purchaseOrderMainID
        Try
            Dim getData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                empty = False
            End If
        Catch ex As Exception
            Dim errorlog As New ErrorLogging
            Dim errorName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim errorMethod As String = MethodBase.GetCurrentMethod.Name
            errorlog.LogError(errorName, errorMethod, ex.Message)
        End Try
        Return empty

    End Function
    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal. For example,
    ''' O'Brien becomes O''Brien, and Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace("" & value, "'", "''")
    End Function
    ''' <summary>
    ''' Wraps an identifier in square brackets and doubles any closing bracket inside it. For
    ''' example, Order]X becomes [Order]]X].
    ''' </summary>
    Private Function SqlName(ByVal value As String) As String
        Return "[" & Replace("" & value, "]", "]]") & "]"
    End Function
End Class
