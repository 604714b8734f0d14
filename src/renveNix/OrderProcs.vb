''' <summary>
''' Reads and writes order records for an order table (OrdersMain), its line items (OrdersItems),
''' its fees (OrdersFees) and the item catalogue (ItemsMain). Every call builds a SQL string by
''' concatenation and runs it through a new GetData reader or RunSql runner opened with the
''' connection string given to the constructor. The methods hold no state between calls beyond that
''' string, so they can be called in any order. Some methods are meant to be combined, though:
''' UpdateOrdersMainFeesTotal gets its values from GetFees and GetFeesTotalTax, and the two job-pack
''' methods adjust stock through GetLocationPartQty. Most readers log a failure and return a default
''' of 0, False or 0.0, while IsDuplicate and ShopMaterialsLineItemID log and then rethrow.
''' </summary>
Public Class OrderProcs
    ''' <summary>
    ''' Set once in the constructor and passed to every reader and runner that this class creates,
    ''' so all methods of one instance use the same database.
    ''' </summary>
    Private ConnectionString As String

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Returns True when at least one row in the given table has the field equal to the given text.
    ''' The table and field names go into the SQL as they are and are not quoted, so they must be
    ''' real identifiers, and the table must have an ID column.
    ''' </summary>
    Public Function IsDuplicate(ByVal validateItemTable As String, ByVal validateItemField As String, ByVal validateItemData As String) As Boolean
        Dim sqlstring As String
        Dim methodName, className As String
        Dim isItemDuplicate As Boolean = False

        ' Only the value is quoted; each single quote in it is doubled, so O'Brien becomes
        ' 'O''Brien' and stays a single string literal.
        sqlstring = "SELECT ID FROM " & validateItemTable & " where " & validateItemField & "='" & Replace(validateItemData, "'", "''") & "'"

        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(sqlstring)
            ' The number of matching rows doesn't matter: one match or several both give True, and
            ' no match leaves the default of False.
            If ds.Tables(0).Rows.Count > 0 Then
                isItemDuplicate = True
            End If
        Catch ex As Exception 'For generic exception
            ' className is filled from the executing assembly's name, not from the type name, and
            ' the same pattern is used in every catch block below.
            Dim el As New MelnoToDataLibrary.ErrorLogging
            className = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            methodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
            ' Unlike most readers here, this one rethrows after logging, so callers never get a
            ' False that only hides a failed query.
            Throw
        End Try
        Return isItemDuplicate
    End Function

    ''' <summary>
    ''' Returns the SUM of TotalPrice for one item type on one order. When the query fails, the
    ''' error is logged and 0 is returned, so a failure looks the same as an order with no items of
    ''' that type.
    ''' </summary>
    Public Function SumOrderItems(ByVal itemType As Integer, ByVal orderID As Integer) As Double
        Dim x As Double = 0.0
        Dim SumPrice As String = "select SUM(TotalPrice) as SumPrice from OrdersItems where ItemType=" & itemType & " and OrderID = " & Convert.ToString(orderID)
        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(SumPrice)
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows()
                    ' SUM over zero rows gives NULL. Concatenating it with an empty string gives
                    ' "", and Val("") is 0. A value such as 125.5 reaches the caller as 125.5
                    ' because Val always reads a period as the decimal point.
                    x = Val("" & dr.Item("SumPrice"))
                Next
            End If
        Catch ex As Exception 'For generic exception
            Dim el As New MelnoToDataLibrary.ErrorLogging
            Dim className As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
        End Try
        Return x
    End Function
    ''' <summary>
    ''' Sums one tax column over the line items of one type on an order. The tax1 flag chooses the
    ''' column: True selects Tax1 and False selects Tax2.
    ''' </summary>
    Public Function SumTax(ByVal orderID As Integer, ByVal itemType As Integer, ByVal tax1 As Boolean) As Double
        Dim taxName As String = "Tax1"
        Dim n As Double = 0
        ' Only two column names can reach the SQL, so the flag can't inject any other text into
        ' the query.
        If tax1 = False Then
            taxName = "Tax2"
        End If
        Dim sumTaxQry As String = "select SUM(" & taxName & ") as SumTax from OrdersItems where ItemType=" & itemType & " and OrderID = " & Convert.ToString(orderID)
        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(sumTaxQry)
            For Each dr As DataRow In ds.Tables(0).Rows()
                ' The aggregate returns a single row, so adding to n gives the same result as
                ' assigning it. With one row of 4.2, n goes from 0 to 4.2.
                n = n + Val("" & dr.Item("SumTax"))
            Next
        Catch ex As Exception 'For generic exception
            Dim el As New MelnoToDataLibrary.ErrorLogging
            Dim className As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
        End Try
        Return n
    End Function
    ''' <summary>
    ''' Recomputes the fee total and both fee taxes from OrdersFees and stores them on the
    ''' OrdersMain row that has the given ID. The three reads run before the update, each on its own
    ''' connection.
    ''' </summary>
    Public Sub UpdateOrdersMainFeesTotal(ByVal orderID As Integer)
        Dim sqlstring As String = "Update OrdersMain set "
        ' GetFees logs its own errors and returns 0, so a failed read writes TotalFees=0 and
        ' doesn't stop the update. The Double is converted with the current culture, not the
        ' invariant one.
        sqlstring = sqlstring & "TotalFees=" & GetFees(orderID) & ", "
        ' GetFeesTotalTax takes True to mean Tax2, so False here selects Tax1, and the call on the
        ' next line selects Tax2.
        sqlstring = sqlstring & "TotalTax1=" & GetFeesTotalTax(orderID, False) & ", "
        sqlstring = sqlstring & "TotalTax2=" & GetFeesTotalTax(orderID, True) & " "
        sqlstring = sqlstring & "where ID=" & orderID
        Dim rsq As New MelnoToDataLibrary.RunSql(ConnectionString)
        ' The second argument is built as type name, colon, method name, which gives
        ' "OrderProcs:UpdateOrdersMainFeesTotal".
        rsq.RunQuery(sqlstring, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Returns the SUM of Amount from OrdersFees for the order, or 0 when there are no fee rows,
    ''' the sum is NULL or the read fails.
    ''' </summary>
    Public Function GetFees(ByVal orderID As Integer) As Double
        Dim n As Double = 0.0
        Dim getTotals As String = "select sum(Amount) as SumFees from OrdersFees where OrderID=" & orderID
        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(getTotals)
            For Each dr As DataRow In ds.Tables(0).Rows()
                ' NULL becomes 0 through the same empty-string-then-Val conversion used in
                ' SumOrderItems.
                n = Val("" & dr.Item("SumFees"))
            Next
        Catch ex As Exception 'For generic exception
            Dim el As New MelnoToDataLibrary.ErrorLogging
            Dim className As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
        End Try
        Return n
    End Function
    ''' <summary>
    ''' Sums one tax column of OrdersFees for the order. The flag here works the other way round
    ''' from SumTax: True selects Tax2 and False selects Tax1.
    ''' </summary>
    Public Function GetFeesTotalTax(ByVal orderID As Integer, ByVal tax2 As Boolean) As Double
        Dim tax As Double = 0.0
        Dim taxName As String = "Tax1"
        If tax2 = True Then
            taxName = "Tax2"
        End If
        Dim getTotals As String = "select sum(" & taxName & ") as SumTax from OrdersFees where OrderID=" & orderID
        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(getTotals)
            For Each dr As DataRow In ds.Tables(0).Rows()
                tax = Val("" & dr.Item("SumTax"))
            Next
        Catch ex As Exception 'For generic exception
            Dim el As New MelnoToDataLibrary.ErrorLogging
            Dim className As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
        End Try
        Return tax
    End Function
    Public Sub WriteQBWrittenToOrder(ByVal orderID As Integer)
        Dim sqlstring As String = "Insert into OrdersMain set "
        sqlstring = sqlstring & "QBSynchronized=1"
        sqlstring = sqlstring & " where ID=" & orderID
    End Sub
    ''' <summary>
    ''' Returns True when the order has at least one OrdersItems row. The loop sets the flag for
    ''' each row, so any row count above zero gives the same result.
    ''' </summary>
    Public Function CheckForOrderLineItems(ByVal orderID As Integer) As Boolean
        Dim lineItems As Boolean = False
        Dim qry As String = "Select ID from OrdersItems where OrderID=" & orderID
        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(qry)
            For Each dr As DataRow In ds.Tables(0).Rows()
                lineItems = True
            Next
        Catch ex As Exception 'For generic exception
            Dim el As New MelnoToDataLibrary.ErrorLogging
            Dim className As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
        End Try
        Return lineItems
    End Function
    ''' <summary>
    ''' Returns True when an OrdersMain row with this ID exists. WriteOpenOrder only updates rows,
    ''' so this check tells whether its update has a row to hit.
    ''' </summary>
    Public Function CheckIfOrderSaved(ByVal orderID As Integer) As Boolean
        Dim saved As Boolean = False
        Dim orderID2 As String = "Select ID from OrdersMain where ID=" & orderID
        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(orderID2)
            For Each dr As DataRow In ds.Tables(0).Rows()
                saved = True
            Next
        Catch ex As Exception 'For generic exception
            Dim el As New MelnoToDataLibrary.ErrorLogging
            Dim className As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
        End Try
        Return saved
    End Function
    ''' <summary>
    ''' Overwrites every stored field of an existing OrdersMain row. It issues an UPDATE, not an
    ''' INSERT, so if the ID doesn't exist nothing is written. CustomerLastName and EmployeeName are
    ''' accepted as parameters but are not put into the statement.
    ''' </summary>
    Public Sub WriteOpenOrder(ByVal OrderID As Integer, ByVal CustomerID As Integer, ByVal CustomerLastName As String, ByVal EmployeeName As String,
                        ByVal EquipmentID As Integer, ByVal EquipmentRunTimePrevious As Double, ByVal EquipmentRunTimeCurrent As Double, ByVal TotalCost As Double, _
                              ByVal TotalParts As Double, ByVal TotalLabor As Double, ByVal TotalSublets As Double, ByVal TotalMiscItems As Double, _
                              ByVal TotalFuelOil As Double, ByVal TotalJobPacks As Double, ByVal TotalShopMats As Double, ByVal TotalFees As Double, _
                              ByVal TotalTax1 As Double, ByVal TotalTax2 As Double, ByVal TotalTotal As Double,
                        ByVal RepairStatus As String, ByVal RepairStatusComments As String, ByVal Employee1ID As Integer, ByVal Employee2ID As Integer,
                        ByVal OrderType As Integer, ByVal OrderNumber As Integer, ByVal Removed As Integer,
                        ByVal CallWhenWorkComplete As Boolean, ByVal ReturnReplacedParts As Boolean, ByVal EquipmentGivenDirectlyToCustomer As Boolean, ByVal Closed As Boolean, ByVal Scheduled As Boolean, ByVal Notes As String)
        Dim sqlstring As String
        Dim tran As New MelnoToDataLibrary.TranslateDates
        sqlstring = "Update OrdersMain SET "
        ' The creation timestamp is set to the current time on every call, so it records the
        ' latest save, not the first one.
        sqlstring = sqlstring & "CreationDateTime='" & tran.MakeUSDateLongDate(Date.Now.ToString) & "', "
        sqlstring = sqlstring & "CustomerID=" & CustomerID & ", "
        sqlstring = sqlstring & "EquipmentID=" & EquipmentID & ", "
        ' The invariant culture always writes a period, so 1234.5 becomes 1234.5 even on a machine
        ' whose culture would write 1234,5, and the SQL keeps its comma-separated column list.
        sqlstring = sqlstring & "EquipmentRunTimePrevious=" & EquipmentRunTimePrevious.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring = sqlstring & "EquipmentRunTimeCurrent=" & EquipmentRunTimeCurrent.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring = sqlstring & "TotalCost=" & TotalCost.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring = sqlstring & "TotalParts=" & TotalParts.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring = sqlstring & "TotalLabor=" & TotalLabor.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring = sqlstring & "TotalSublets=" & TotalSublets.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "TotalMiscItems=" & TotalMiscItems.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "TotalFuelOil=" & TotalFuelOil.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "TotalJobPacks=" & TotalJobPacks.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "TotalShopMats=" & TotalShopMats.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "TotalFees=" & TotalFees.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "TotalTax1=" & TotalTax1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring = sqlstring & "TotalTax2=" & TotalTax2.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring = sqlstring & "TotalTotal=" & TotalTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        ' The text fields double their single quotes the same way IsDuplicate does, so a comment
        ' such as it's done is stored whole.
        sqlstring = sqlstring & "RepairStatus='" & Replace(RepairStatus, "'", "''") & "', "
        sqlstring = sqlstring & "RepairStatusComments='" & Replace(RepairStatusComments, "'", "''") & "', "
        sqlstring = sqlstring & "Employee1ID=" & Employee1ID & ", "
        sqlstring = sqlstring & "Employee2ID=" & Employee2ID & ", "
        sqlstring = sqlstring & "OrderType=" & OrderType & ", "
        sqlstring = sqlstring & "OrderNumber=" & OrderNumber & ", "
        ' Each save resets the synchronized flag to 0, whatever it held before.
        sqlstring = sqlstring & "QuickBooksSynchronized=0, "
        sqlstring = sqlstring & "Removed=" & Removed & ", "
        ' A Boolean concatenated into a string becomes the words True or False, so the SQL gets
        ' CallWhenWorkComplete=True rather than 1 or -1.
        sqlstring = sqlstring & "CallWhenWorkComplete=" & CallWhenWorkComplete & ", "
        sqlstring = sqlstring & "ReturnReplacedParts=" & ReturnReplacedParts & ", "
        sqlstring = sqlstring & "EquipmentGivenDirectlyToCustomer=" & EquipmentGivenDirectlyToCustomer & ", "
        sqlstring = sqlstring & "Closed=" & Closed & ", "
        sqlstring = sqlstring & "Scheduled=" & Scheduled & ", "
        sqlstring = sqlstring & "Notes='" & Replace(Notes, "'", "''") & "' "
        ' OrderID is the only key. Every other parameter is a value to be written.
        sqlstring = sqlstring & "where ID=" & OrderID
        Dim rsq As New MelnoToDataLibrary.RunSql(ConnectionString)
        rsq.RunQuery(sqlstring, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Returns the SUM of Cost over all line items of the order, of every item type, or 0 when
    ''' there are no items or the read fails.
    ''' </summary>
    Public Function GetTotalCost(ByVal OrderID As Integer) As Double
        Dim totalCost As Double = 0
        Dim CostQry As String = "select SUM(Cost) as TotalCost from OrdersItems where OrderID = " & OrderID
        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(CostQry)
            For Each dr As DataRow In ds.Tables(0).Rows()
                totalCost = Val("" & dr.Item("TotalCost"))
            Next
        Catch ex As Exception 'For generic exception
            Dim el As New MelnoToDataLibrary.ErrorLogging
            Dim className As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
        End Try
        Return totalCost
    End Function
    ''' <summary>
    ''' Finds the line-item ID on an order whose ItemName matches exactly. If there is no match it
    ''' gets an ID from DBGetSetCommon.GetMainID, which is called with the OrdersItems table, the
    ''' ItemName field and the login ID.
    ''' </summary>
    Public Function ShopMaterialsLineItemID(ByVal OrderID As Integer, ByVal ShopMaterialName As String, ByVal loginID As String) As Integer
        Dim itemID As Integer = 0
        Dim ItemCost As String = "select ID from OrdersItems where ItemName='" & Replace(ShopMaterialName, "'", "''") & "' and OrderID=" & OrderID
        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(ItemCost)
            For Each dr As DataRow In ds.Tables(0).Rows()
                ' If several rows share the name, each pass overwrites itemID, so the last row
                ' returned wins.
                itemID = Val("" & dr.Item("ID"))
            Next
        Catch ex As Exception 'For generic exception
            Dim el As New MelnoToDataLibrary.ErrorLogging
            Dim className As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
            ' A failed lookup is rethrown, so the fallback below runs only when the query
            ' succeeded and found nothing.
            Throw
        End Try
        ' An ID of 0 is read as "no row found", and only then is the fallback lookup used.
        If itemID = 0 Then
            Dim dbsgc As MelnoToDataLibrary.DBGetSetCommon = New MelnoToDataLibrary.DBGetSetCommon(ConnectionString)
            itemID = dbsgc.GetMainID("OrdersItems", "ItemName", loginID)
        End If
        Return itemID
    End Function
    ''' <summary>
    ''' Returns the Cost of the catalogue item with this code, the last row's value when several
    ''' match, and 0 when there is no match or the read fails.
    ''' </summary>
    Public Function GetItemCost(ByVal ItemCode As String) As Double
        Dim itemCost As Double = 0.0
        Dim ItemCostQry As String = "select ID, Cost from ItemsMain where ItemCode='" & Replace(ItemCode, "'", "''") & "'"
        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(ItemCostQry)
            For Each dr As DataRow In ds.Tables(0).Rows()
                itemCost = Val("" & dr.Item("Cost"))
            Next
        Catch ex As Exception 'For generic exception
            Dim el As New MelnoToDataLibrary.ErrorLogging
            Dim className As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
        End Try
        Return itemCost
    End Function
    ''' <summary>
    ''' Overwrites every column of the OrdersItems row that has the given ID. Decimal fields use the
    ''' invariant culture, except the ones noted below. No row is created, so the ID must already
    ''' exist.
    ''' </summary>
    Public Sub WriteItem(ByVal ID As Integer, ByVal OrderID As Integer, ByVal ItemCode As String, ByVal ItemName As String, ByVal ItemType As Integer,
                         ByVal LaborHours As Double, ByVal SinglePrice As Double, ByVal TotalPrice As Double,
                         ByVal Comments As String, ByVal PartCondition As String, ByVal Tax1 As Double, ByVal Tax2 As Double, ByVal NonInventoriedPart As Double, ByVal Qty As Integer,
                         ByVal Loc1PartQty As Double, ByVal Loc2PartQty As Double, ByVal Loc3PartQty As Double, ByVal Loc4PartQty As Double, ByVal Loc5PartQty As Double, ByVal Loc6PartQty As Double, ByVal Loc7PartQty As Double, ByVal Loc8PartQty As Double, ByVal Loc9PartQty As Double, ByVal Loc10PartQty As Double,
                         ByVal OrderClosed As Boolean, ByVal Cost As Double, ByVal ExtendedDescription As String)
        Dim sqlstring As String
        sqlstring = "Update OrdersItems SET "
        sqlstring = sqlstring & "ItemType=" & ItemType & ","
        sqlstring = sqlstring & "OrderID=" & OrderID & ","
        sqlstring = sqlstring & "ItemCode='" & Replace(ItemCode, "'", "''") & "',"
        sqlstring = sqlstring & "ItemName='" & Replace(ItemName, "'", "''") & "',"
        sqlstring = sqlstring & "LaborHours=" & LaborHours.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Qty=" & Qty & ","
        sqlstring = sqlstring & "SinglePrice=" & SinglePrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "TotalPrice=" & TotalPrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Comments='" & Replace(Comments, "'", "''") & "',"
        sqlstring = sqlstring & "PartCondition='" & Replace(PartCondition, "'", "''") & "',"
        ' NonInventoriedPart is a Double and is concatenated directly, so it follows the current
        ' culture's number format.
        sqlstring = sqlstring & "NonInventoriedPart=" & NonInventoriedPart & ","
        sqlstring = sqlstring & "Loc1PartQty=" & Loc1PartQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Loc2PartQty=" & Loc2PartQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Loc3PartQty=" & Loc3PartQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Loc4PartQty=" & Loc4PartQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Loc5PartQty=" & Loc5PartQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Loc6PartQty=" & Loc6PartQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Loc7PartQty=" & Loc7PartQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Loc8PartQty=" & Loc8PartQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Loc9PartQty=" & Loc9PartQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Loc10PartQty=" & Loc10PartQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Tax1=" & Tax1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "Tax2=" & Tax2.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sqlstring = sqlstring & "OrderClosed=" & OrderClosed & ","
        ' Cost is written inside quotes and uses the current culture's format, unlike the other
        ' numeric columns in this statement.
        sqlstring = sqlstring & "Cost='" & Cost & "', "
        sqlstring = sqlstring & "ExtendedDescription='" & Replace(ExtendedDescription, "'", "''") & "' "
        ' The WHERE clause adds a second space before "where", which is harmless.
        sqlstring = sqlstring & " where ID=" & ID
        Dim rsq As New MelnoToDataLibrary.RunSql(ConnectionString)
        rsq.RunQuery(sqlstring, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Returns the on-hand quantity of a Parts catalogue item at one of ten locations, picked by
    ''' number. Both parameters are untyped Objects, so comparisons and Replace work through late
    ''' binding.
    ''' </summary>
    Public Function GetLocationPartQty(ByVal ItemCode, ByVal PartLocation)
        Dim qty As Object = 0
        Dim sqlstring As String = String.Empty
        sqlstring = "Select ID, Loc1QtyOnHand, Loc2QtyOnHand, Loc3QtyOnHand, Loc4QtyOnHand, Loc5QtyOnHand, Loc6QtyOnHand, Loc7QtyOnHand, Loc8QtyOnHand, Loc9QtyOnHand, Loc10QtyOnHand from ItemsMain where ItemCode='" & Replace(ItemCode, "'", "''") & "' and ItemType='Parts'"

        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(sqlstring)
            ' A PartLocation outside 1 to 10 matches no branch and leaves the result at 0. So does
            ' a code that is missing or that isn't typed Parts.
            For Each dr As DataRow In ds.Tables(0).Rows()
                If PartLocation = 1 Then
                    ' With Loc1QtyOnHand stored as 12, location 1 returns 12. If several rows
                    ' share the code, the last row's value is kept.
                    qty = Val("" & dr.Item("Loc1QtyOnHand"))
                ElseIf PartLocation = 2 Then
                    qty = Val("" & dr.Item("Loc2QtyOnHand"))
                ElseIf PartLocation = 3 Then
                    qty = Val("" & dr.Item("Loc3QtyOnHand"))
                ElseIf PartLocation = 4 Then
                    qty = Val("" & dr.Item("Loc4QtyOnHand"))
                ElseIf PartLocation = 5 Then
                    qty = Val("" & dr.Item("Loc5QtyOnHand"))
                ElseIf PartLocation = 6 Then
                    qty = Val("" & dr.Item("Loc6QtyOnHand"))
                ElseIf PartLocation = 7 Then
                    qty = Val("" & dr.Item("Loc7QtyOnHand"))
                ElseIf PartLocation = 8 Then
                    qty = Val("" & dr.Item("Loc8QtyOnHand"))
                ElseIf PartLocation = 9 Then
                    qty = Val("" & dr.Item("Loc9QtyOnHand"))
                ElseIf PartLocation = 10 Then
                    qty = Val("" & dr.Item("Loc10QtyOnHand"))
                End If
            Next
        Catch ex As Exception 'For generic exception
            Dim el As New MelnoToDataLibrary.ErrorLogging
            Dim className As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
        End Try
        Return qty
    End Function
    ''' <summary>
    ''' Takes stock out for every part in a job pack: it resolves the pack's ID from the code, reads
    ''' the pack's Parts contents, and calls RemoveLineItemFromInventoryJobPack2 once for each
    ''' content row.
    ''' </summary>
    Public Sub RemoveLineItemFromInventoryJobPack1(ByVal ItemCode)
        'Gets the Job Pack ID
        Dim dbGSJP As MelnoToDataLibrary.DBGetSetJobPacks = New MelnoToDataLibrary.DBGetSetJobPacks(ConnectionString)
        ' This lookup runs outside the Try block, so any exception it raises reaches the caller
        ' without being logged here.
        Dim JobPackID As Integer = dbGSJP.GetJobPackID(ItemCode)
        'get the contents of the Job Pack Here
        Dim getJobPackContents = "select * from JobPacksContents where ItemType='Parts' and JobPackMainID=" & JobPackID
        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(getJobPackContents)
            For Each dr As DataRow In ds.Tables(0).Rows()
                'Call remove line item from inventory here
                RemoveLineItemFromInventoryJobPack2(dbGSJP.GetJobPackItemCode(Val("" & dr.Item("ItemID"))), Val("" & dr.Item("Quantity")))
            Next
        Catch ex As Exception 'For generic exception
            Dim el As New MelnoToDataLibrary.ErrorLogging
            Dim className As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Subtracts Qty from location 1 stock of the item, using GetLocationPartQty for the current
    ''' amount. The select is only a check that the code exists; with no row, nothing is updated.
    ''' </summary>
    Public Sub RemoveLineItemFromInventoryJobPack2(ByVal ItemCode As String, ByVal Qty As Integer)
        Dim sqlstring As String = "select * from ItemsMain where ItemCode='" & Replace(ItemCode, "'", "''") & "'"
        Try
            Dim objGetData As MelnoToDataLibrary.GetData = New MelnoToDataLibrary.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(sqlstring)
            For Each dr As DataRow In ds.Tables(0).Rows()
                Dim rsqstring As String = "Update ItemsMain SET "
                ' With 10 on hand and Qty 3 this writes Loc1QtyOnHand=7. If the item isn't typed
                ' Parts, GetLocationPartQty gives 0 and the value written is -3.
                rsqstring += "Loc1QtyOnHand=" & GetLocationPartQty(ItemCode, 1) - Qty & " "
                rsqstring = rsqstring & "where ItemCode='" & Replace(ItemCode, "'", "''") & "'"
                Dim rsq As New MelnoToDataLibrary.RunSql(ConnectionString)
                rsq.RunQuery(rsqstring, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
                ' The update matches every row with this code, so it runs once, not once per row.
                Exit For
            Next
        Catch ex As Exception 'For generic exception
            Dim el As New MelnoToDataLibrary.ErrorLogging
            Dim className As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(className, methodName, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Writes the eleven order totals onto the OrdersMain row with ID dbID, leaving costs, run
    ''' times and flags as they are.
    ''' </summary>
    Public Sub WriteTotals(ByVal dbID As Integer,
                 ByVal totalLabor As Double, ByVal totalParts As Double, ByVal totalSublets As Double, ByVal totalJobPacks As Double,
                 ByVal totalMiscItems As Double, ByVal totalFuelOil As Double, ByVal totalShopMats As Double, ByVal totalFees As Double,
                 ByVal totalTax1 As Double, ByVal totalTax2 As Double, ByVal totalTotal As Double)
        Dim sqlstring As String = String.Empty
        sqlstring = "Update OrdersMain SET "
        ' These Doubles are concatenated without the invariant culture, so the decimal separator
        ' follows the machine's current culture.
        sqlstring = sqlstring & "TotalLabor=" & totalLabor & ", "
        sqlstring = sqlstring & "TotalParts=" & totalParts & ", "
        sqlstring = sqlstring & "TotalSublets=" & totalSublets & ", "
        sqlstring = sqlstring & "TotalJobPacks=" & totalJobPacks & ", "
        sqlstring = sqlstring & "TotalMiscItems=" & totalMiscItems & ", "
        sqlstring = sqlstring & "TotalFuelOil=" & totalFuelOil & ", "
        sqlstring = sqlstring & "TotalShopMats=" & totalShopMats & ", "
        sqlstring = sqlstring & "TotalFees=" & totalFees & ", "
        sqlstring = sqlstring & "TotalTax1=" & totalTax1 & ", "
        sqlstring = sqlstring & "TotalTax2=" & totalTax2 & ", "
        sqlstring = sqlstring & "TotalTotal=" & totalTotal & " "
        sqlstring = sqlstring & "where ID=" & dbID
        Dim rsq As New MelnoToDataLibrary.RunSql(ConnectionString)
        ' The label passed here is only the method name, without the type-name prefix that the
        ' other RunQuery calls add.
        rsq.RunQuery(sqlstring, System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

End Class
