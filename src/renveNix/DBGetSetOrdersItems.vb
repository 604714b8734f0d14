''' <summary>
''' Writes one OrdersItems row back by ID with a single UPDATE covering every column, including ten
''' per-location part quantities. The statement is built by concatenation and passed to RunSql along
''' with an audit tag naming the class and method.
''' </summary>
Public Class DBGetSetOrdersItems
    Private ConnectionString As String
    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Every parameter is written, so a caller must pass the current value of any column it does
    ''' not mean to change. ID selects the row and is not itself updated.
    ''' </summary>
    Public Sub WriteItems(ID As Integer, OrderID As Integer, ItemCode As String, ItemName As String, ItemType As Integer, LaborHours As Double, SinglePrice As Double, TotalPrice As Double, Comments As String, _
                            PartCondition As String, Tax1 As Double, Tax2 As Double, NonInventoriedPart As Boolean, Qty As Integer, Loc1PartQty As Double, Loc2PartQty As Double, Loc3PartQty As Double, Loc4PartQty As Double, _
                            Loc5PartQty As Double, Loc6PartQty As Double, Loc7PartQty As Double, Loc8PartQty As Double, Loc9PartQty As Double, Loc10PartQty As Double, OrderClosed As Boolean, Cost As Double, ExtendedDescription As String)

        ' Each assignment ends in a comma except ExtendedDescription, the last before WHERE; a new
        ' column must keep that pattern.
        Dim sql As String = "Update OrdersItems SET "
        sql = sql & "ItemType=" & ItemType & ","
        sql = sql & "OrderID=" & OrderID & ","
        sql = sql & "ItemCode='" & Replace(ItemCode, "'", "''") & "',"
        sql = sql & "ItemName='" & Replace(ItemName, "'", "''") & "',"
        ' Doubles use invariant culture so a value like 2.5 keeps its dot under a comma culture,
        ' where 2,5 would read as an extra list item.
        sql = sql & "LaborHours=" & LaborHours.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        ' Qty is an Integer, so plain concatenation gives bare digits with no separator.
        sql = sql & "Qty=" & Qty & ","
        sql = sql & "SinglePrice=" & SinglePrice.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "TotalPrice=" & TotalPrice.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "Comments='" & Replace(Comments, "'", "''") & "',"
        sql = sql & "PartCondition='" & Replace(PartCondition, "'", "''") & "',"
        ' Booleans concatenate as True or False, here and for OrderClosed.
        sql = sql & "NonInventoriedPart=" & NonInventoriedPart & ","
        sql = sql & "Loc1PartQty=" & Loc1PartQty.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "Loc2PartQty=" & Loc2PartQty.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "Loc3PartQty=" & Loc3PartQty.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "Loc4PartQty=" & Loc4PartQty.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "Loc5PartQty=" & Loc5PartQty.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "Loc6PartQty=" & Loc6PartQty.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "Loc7PartQty=" & Loc7PartQty.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "Loc8PartQty=" & Loc8PartQty.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "Loc9PartQty=" & Loc9PartQty.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "Loc10PartQty=" & Loc10PartQty.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "Tax1=" & Tax1.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "Tax2=" & Tax2.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "OrderClosed=" & OrderClosed & ","
        sql = sql & "Cost='" & Cost & "', "
        sql = sql & "ExtendedDescription='" & Replace(ExtendedDescription, "'", "''") & "' "
        ' If no row has this ID, the UPDATE changes nothing.
        sql = sql & " where ID=" & ID
        Dim typeName As String = Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name
        Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
        Dim auditing As String = typeName & ":" & methodName
        Dim runIt As New RunSql(ConnectionString)
        ' There is no Try here, so exceptions thrown out of RunQuery reach the caller.
        runIt.RunQuery(sql, auditing)
    End Sub
End Class
