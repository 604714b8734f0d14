' Adjusts and reads on-hand stock in ItemsMain, where each item keeps ten location columns
' (Loc1QtyOnHand to Loc10QtyOnHand) and also a single Quantity column. Changes use a
' read-then-write pattern: a Get method reads the current value, the new number is worked out in
' .NET, and an Update carrying that literal number is sent through RunSql. Job pack methods read a
' pack's JobPacksContents rows and call a per-item method once for each row. The ten private
' GetItemNPartQty fields are shared state: GetItemPartQtys fills them and AddPartBackToInventory
' reads them right after. Failed reads are logged through ErrorLogging, and the method then
' returns its default of zero or False.
Imports System.Reflection
Imports System.Windows.Forms


Public Class InventoryProcs
    ''' <summary>
    ''' Passed to every GetData, RunSql and DBGetSet helper this class creates. The constructor sets
    ''' it once.
    ''' </summary>
    Dim ConnectionString As String
    ''' <summary>
    ''' These ten fields hold the per-location quantities of the last OrdersItems line that
    ''' GetItemPartQtys loaded. Two calls running at the same time on one instance would overwrite
    ''' each other's values.
    ''' </summary>
    Private GetItem1PartQty As Integer
    Private GetItem2PartQty As Integer
    Private GetItem3PartQty As Integer
    Private GetItem4PartQty As Integer
    Private GetItem5PartQty As Integer
    Private GetItem6PartQty As Integer
    Private GetItem7PartQty As Integer
    Private GetItem8PartQty As Integer
    Private GetItem9PartQty As Integer
    Private GetItem10PartQty As Integer

    Public Sub New(ByVal classconnectionString As String)
        ConnectionString = classconnectionString
    End Sub

#Region "ItemsMain"
    ''' <summary>
    ''' Reads every JobPacksContents row of the pack found by GetJobPackID. It resolves each row's
    ''' ItemID to an item code and adds the row's Quantity at location 1 through
    ''' AddPartBackToInventoryJobPacks2. Rows are not filtered by type here, but the update there
    ''' only matches ItemType 5, so other contents leave ItemsMain unchanged.
    ''' </summary>
    Public Sub AddPartBackToInventoryJobPacks1(ByVal ItemCode As String)
        Dim gJobPack As New DBGetSetJobPacks(ConnectionString)
        Dim sql As String = "select * from JobPacksContents where JobPackMainID=" & gJobPack.GetJobPackID(ItemCode)
        Try
            Dim gData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gData.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Prefixing "" turns a DBNull column into an empty string, and Val of that is 0,
                ' so a null quantity adds nothing instead of throwing.
                AddPartBackToInventoryJobPacks2(gJobPack.GetJobPackItemCode(Val("" & dr.Item("ItemID"))), Val("" & dr.Item("Quantity")))
            Next
        Catch ex As Exception
            Dim gErrorLogging As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            gErrorLogging.LogError(assemblyName, MethodName, ex.Message)
        End Try
    End Sub



    ''' <summary>
    ''' Adds qty to location 1 of the ItemType 5 row with this code. For example, 7 on hand and qty
    ''' 3 writes Loc1QtyOnHand=10. The read and the write are two separate statements.
    ''' </summary>
    Public Sub AddPartBackToInventoryJobPacks2(ByVal ItemCode As String, ByVal qty As Integer)
        Dim sql As String = "Update ItemsMain SET "
        ' In VB, + binds tighter than &, so the numeric sum is computed first and then appended as
        ' text.
        sql = sql & "Loc1QtyOnHand=" & GetLocationPartQty(ItemCode, 1) + qty & " "
        ' Doubling single quotes keeps a code such as O'Neil inside its literal as 'O''Neil'.
        sql = sql & "where ItemType=" & 5 & " and ItemCode='" & Replace(ItemCode, "'", "''") & "'"
        Dim sqlRunner As New RunSql(ConnectionString)
        sqlRunner.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Returns one location's on-hand quantity (partLocation 1 to 10) for the ItemType 5 row with
    ''' this code. It returns 0 when no row matches, the location is outside 1 to 10, the column is
    ''' null, or the read fails. If several rows match, the last row read decides the result.
    ''' </summary>
    Public Function GetLocationPartQty(ByVal itemCode As String, ByVal partLocation As Integer) As Integer
        Dim PartQty As Integer = 0
        Dim sql As String

        sql = "Select ID, Loc1QtyOnHand, Loc2QtyOnHand, Loc3QtyOnHand, Loc4QtyOnHand, Loc5QtyOnHand, Loc6QtyOnHand, Loc7QtyOnHand, Loc8QtyOnHand, Loc9QtyOnHand, Loc10QtyOnHand from ItemsMain where ItemCode='" & Replace(itemCode, "'", "''") & "' and ItemType=" & 5

        Try
            Dim gData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gData.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                If partLocation = 1 Then
                    PartQty = Val("" & dr.Item("Loc1QtyOnHand"))
                ElseIf partLocation = 2 Then
                    PartQty = Val("" & dr.Item("Loc2QtyOnHand"))
                ElseIf partLocation = 3 Then
                    PartQty = Val("" & dr.Item("Loc3QtyOnHand"))
                ElseIf partLocation = 4 Then
                    PartQty = Val("" & dr.Item("Loc4QtyOnHand"))
                ElseIf partLocation = 5 Then
                    PartQty = Val("" & dr.Item("Loc5QtyOnHand"))
                ElseIf partLocation = 6 Then
                    PartQty = Val("" & dr.Item("Loc6QtyOnHand"))
                ElseIf partLocation = 7 Then
                    PartQty = Val("" & dr.Item("Loc7QtyOnHand"))
                ElseIf partLocation = 8 Then
                    PartQty = Val("" & dr.Item("Loc8QtyOnHand"))
                ElseIf partLocation = 9 Then
                    PartQty = Val("" & dr.Item("Loc9QtyOnHand"))
                ElseIf partLocation = 10 Then
                    PartQty = Val("" & dr.Item("Loc10QtyOnHand"))
                End If
            Next
        Catch ex As Exception
            Dim gErrorLogging As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            gErrorLogging.LogError(assemblyName, MethodName, ex.Message)
        End Try
        Return PartQty
    End Function
#End Region

#Region "ItemsMain"
    ''' <summary>
    ''' For "Orders", a type-5 item gets the order line's quantity added back at each of the ten
    ''' locations. Other types have Quantity rewritten from GetQty. Each location costs its own
    ''' read, so one call runs ten selects plus the update. Other callers (SalesTickets) get the
    ''' line's location-1 quantity back at location 1.
    ''' </summary>
    Public Sub AddPartBackToInventory(ByVal itemCode As String, ByVal lineItemID As Integer, ByVal calledFrom As String, ByVal itemType As Integer)

        Dim sql As String = ""
        ' Only the exact text "Orders" takes this branch, and the comparison is case-sensitive.
        If calledFrom = "Orders" Then
            If itemType = Enums.ItemTypes.Parts Then
                ' The fields are loaded only for parts, because only the parts branch below reads
                ' them.
                GetItemPartQtys(lineItemID)
            End If
            sql = "Update ItemsMain SET "
            If itemType = Enums.ItemTypes.Parts Then
                ' Each location becomes its current on-hand plus the line's quantity for that
                ' location. For example, Loc3 on hand 4 and Loc3PartQty 2 writes Loc3QtyOnHand=6.
                sql = sql & "Loc1QtyOnHand=" & GetLocationPartQty(itemCode, 1) + GetItem1PartQty & ", "
                sql = sql & "Loc2QtyOnHand=" & GetLocationPartQty(itemCode, 2) + GetItem2PartQty & ", "
                sql = sql & "Loc3QtyOnHand=" & GetLocationPartQty(itemCode, 3) + GetItem3PartQty & ", "
                sql = sql & "Loc4QtyOnHand=" & GetLocationPartQty(itemCode, 4) + GetItem4PartQty & ", "
                sql = sql & "Loc5QtyOnHand=" & GetLocationPartQty(itemCode, 5) + GetItem5PartQty & ", "
                sql = sql & "Loc6QtyOnHand=" & GetLocationPartQty(itemCode, 6) + GetItem6PartQty & ", "
                sql = sql & "Loc7QtyOnHand=" & GetLocationPartQty(itemCode, 7) + GetItem7PartQty & ", "
                sql = sql & "Loc8QtyOnHand=" & GetLocationPartQty(itemCode, 8) + GetItem8PartQty & ", "
                sql = sql & "Loc9QtyOnHand=" & GetLocationPartQty(itemCode, 9) + GetItem9PartQty & ", "
                ' The last assignment ends with a space instead of a comma because the WHERE
                ' clause follows it.
                sql = sql & "Loc10QtyOnHand=" & GetLocationPartQty(itemCode, 10) + GetItem10PartQty & " "
            Else
                sql = sql & "Quantity=" & GetQty(itemCode, itemType) & " "
            End If
            sql = sql & "where ItemType=" & itemType & " and ItemCode='" & Replace(itemCode, "'", "''") & "'"
        Else
            ' Every other caller loads the line from OrdersItems and updates location 1 only,
            ' whatever the item type.
            GetItemPartQtys(lineItemID)
            sql = "Update ItemsMain SET "
            sql = sql & "Loc1QtyOnHand=" & GetLocationPartQty(itemCode, 1) + GetItem1PartQty & " "
            sql = sql & "where ItemType=" & itemType & " and ItemCode='" & Replace(itemCode, "'", "''") & "'"
        End If

        ' The second argument is a label built by reflection, here
        ' InventoryProcs:AddPartBackToInventory.
        Dim sqlRunner As New RunSql(ConnectionString)
        sqlRunner.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Copies Loc1PartQty to Loc10PartQty of one OrdersItems row into the ten fields. Zeroing them
    ''' first means a missing row, a failed read or a null column gives 0 instead of the previous
    ''' line's values.
    ''' </summary>
    Private Sub GetItemPartQtys(ByVal lineItemID As Integer)
        GetItem1PartQty = 0
        GetItem2PartQty = 0
        GetItem3PartQty = 0
        GetItem4PartQty = 0
        GetItem5PartQty = 0
        GetItem6PartQty = 0
        GetItem7PartQty = 0
        GetItem8PartQty = 0
        GetItem9PartQty = 0
        GetItem10PartQty = 0
        Dim sql As String = "select * from OrdersItems where ID = " & lineItemID
        Try
            Dim gData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gData.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                GetItem1PartQty = Val("" & dr.Item("Loc1PartQty"))
                GetItem2PartQty = Val("" & dr.Item("Loc2PartQty"))
                GetItem3PartQty = Val("" & dr.Item("Loc3PartQty"))
                GetItem4PartQty = Val("" & dr.Item("Loc4PartQty"))
                GetItem5PartQty = Val("" & dr.Item("Loc5PartQty"))
                GetItem6PartQty = Val("" & dr.Item("Loc6PartQty"))
                GetItem7PartQty = Val("" & dr.Item("Loc7PartQty"))
                GetItem8PartQty = Val("" & dr.Item("Loc8PartQty"))
                GetItem9PartQty = Val("" & dr.Item("Loc9PartQty"))
                GetItem10PartQty = Val("" & dr.Item("Loc10PartQty"))
            Next
        Catch ex As Exception
            Dim gErrorLogging As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            gErrorLogging.LogError(assemblyName, MethodName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns Quantity for the row matching both code and type. It returns 0 when none matches or
    ''' the read fails. With several matches, the last row read decides the result.
    ''' </summary>
    Public Function GetQty(ByVal itemCode As String, ByVal itemType As Integer) As Integer
        Dim Qty As Integer = 0
        Dim sql As String

        sql = "Select ID, Quantity from ItemsMain where ItemCode='" & Replace(itemCode, "'", "''") & "' and ItemType=" & itemType

        Try
            Dim gData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gData.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                Qty = Val("" & dr.Item("Quantity"))
            Next
        Catch ex As Exception
            Dim gErrorLogging As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            gErrorLogging.LogError(assemblyName, MethodName, ex.Message)
        End Try

        Return Qty
    End Function

    ''' <summary>
    ''' Takes each ItemType 5 part in the job pack out of location 1, calling
    ''' RemoveLineItemFromInventoryJobPack2 once for each JobPacksContents row. Unlike the add path,
    ''' rows are filtered by type here, and codes are resolved through DBGetSetItems.
    ''' </summary>
    Public Sub RemoveLineItemFromInventoryJobPack1(ByVal ItemCode As String)
        Dim gItems As New DBGetSetItems(ConnectionString)
        Dim gInventoryProcs As New InventoryProcs(ConnectionString)
        Dim gJobPacks As New DBGetSetJobPacks(ConnectionString)
        ' This lookup runs before the Try, so an exception from it reaches the caller instead of
        ' being logged.
        Dim JobPackID As Integer = gJobPacks.GetJobPackID(ItemCode)

        Dim sql As String = "select * from JobPacksContents where ItemType=" & 5 & " and JobPackMainID=" & JobPackID
        Try
            Dim gData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gData.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' CInt rounds half to even, so a stored 2.5 becomes 2 and 3.5 becomes 4.
                RemoveLineItemFromInventoryJobPack2(gItems.GetJobPackItemCode(Val("" & dr.Item("ItemID"))), CInt(Val("" & dr.Item("Quantity"))))
            Next
        Catch ex As Exception
            Dim gErrorLogging As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            gErrorLogging.LogError(assemblyName, MethodName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Subtracts Qty from location 1. The select only confirms that some ItemsMain row has this
    ''' code, and nothing is written when none does. GetLocationPartQty reads the ItemType 5 row,
    ''' but the update matches every type with this code. For example, 10 on hand and Qty 4 writes
    ''' 6. No check stops the result from going below zero.
    ''' </summary>
    Public Sub RemoveLineItemFromInventoryJobPack2(ByVal ItemCode As String, ByVal Qty As Integer)
        Dim sql As String = "select * from ItemsMain where ItemCode='" & Replace(ItemCode, "'", "''") & "'"
        Try
            Dim gData As New GetData(ConnectionString)
            Dim ds As New DataSet
            Dim newQty As Integer
            ds = gData.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                newQty = GetLocationPartQty(ItemCode, 1) - Qty
                Dim subSQL As String = "Update ItemsMain SET "
                subSQL = subSQL & "Loc1QtyOnHand=" & newQty & " "
                subSQL = subSQL & "where ItemCode='" & Replace(ItemCode, "'", "''") & "'"
                Dim sqlRunner As New RunSql(ConnectionString)
                sqlRunner.RunQuery(subSQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
                ' The update matches every row with this code, so it runs once, not once per row.
                Exit For
            Next
        Catch ex As Exception
            Dim gErrorLogging As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            gErrorLogging.LogError(assemblyName, MethodName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the ten location columns of the row with this ID, with nulls counting as 0. For
    ''' example, 3, 0, 5 and seven nulls give 8. It returns 0 when no row is found or the read
    ''' fails.
    ''' </summary>
    Public Function GetTotalQty(ByVal ItemID As Integer) As Integer
        Dim Qty As Integer = 0
        Dim sql As String = "Select * from ItemsMain where ID=" & ItemID
        Try
            Dim gData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gData.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Val returns Double, so the ten values are summed as Double and CInt rounds the
                ' total once at the end.
                Qty = CInt(Val("" & dr.Item("Loc1QtyOnHand")) + Val("" & dr.Item("Loc2QtyOnHand")) + Val("" & dr.Item("Loc3QtyOnHand")) + Val("" & dr.Item("Loc4QtyOnHand")) + Val("" & dr.Item("Loc5QtyOnHand")) + Val("" & dr.Item("Loc6QtyOnHand")) + Val("" & dr.Item("Loc7QtyOnHand")) + Val("" & dr.Item("Loc8QtyOnHand")) + Val("" & dr.Item("Loc9QtyOnHand")) + Val("" & dr.Item("Loc10QtyOnHand")))
            Next
        Catch ex As Exception
            Dim gErrorLogging As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            gErrorLogging.LogError(assemblyName, MethodName, ex.Message)
        End Try
        Return Qty
    End Function

    ''' <summary>
    ''' Uses the same sum as GetTotalQty, but matches by code across all item types. When several
    ''' rows share the code, the result is the last row's total, not the combined total.
    ''' </summary>
    Public Function GetTotalQtyByItemCode(ByVal itemCode As String) As Integer
        Dim Qty As Integer = 0
        Dim sql As String = "Select * from ItemsMain where ItemCode='" & Replace(itemCode, "'", "''") & "'"
        Try
            Dim gData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gData.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                Qty = CInt(Val("" & dr.Item("Loc1QtyOnHand")) + Val("" & dr.Item("Loc2QtyOnHand")) + Val("" & dr.Item("Loc3QtyOnHand")) + Val("" & dr.Item("Loc4QtyOnHand")) + Val("" & dr.Item("Loc5QtyOnHand")) + Val("" & dr.Item("Loc6QtyOnHand")) + Val("" & dr.Item("Loc7QtyOnHand")) + Val("" & dr.Item("Loc8QtyOnHand")) + Val("" & dr.Item("Loc9QtyOnHand")) + Val("" & dr.Item("Loc10QtyOnHand")))
            Next
        Catch ex As Exception
            Dim gErrorLogging As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            gErrorLogging.LogError(assemblyName, MethodName, ex.Message)
        End Try
        Return Qty
    End Function



    ''' <summary>
    ''' Returns True when any row of any type has this code. A failed read also gives False, so
    ''' callers cannot tell a failure from a missing item.
    ''' </summary>
    Public Function ItemExists(ByVal itemCode As String) As Boolean
        Dim Exists As Boolean = False
        Dim sql As String = "Select * from ItemsMain where ItemCode='" & Replace(itemCode, "'", "''") & "'"
        Try
            Dim gData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gData.ReadData(sql)
            If ds.Tables(0).Rows.Count > 0 Then
                Exists = True
            End If

        Catch ex As Exception
            Dim gErrorLogging As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            gErrorLogging.LogError(assemblyName, MethodName, ex.Message)
        End Try
        Return Exists
    End Function
#End Region


End Class
