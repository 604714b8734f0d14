' Adjusts one stock location's on-hand quantity for a part in ItemsMain by the change between a
' current and a previous quantity, and deletes ItemsMain rows whose ItemName is an asterisk plus
' the login ID; each builds SQL text and runs it through RunSql.
Partial Public Class frmLineItems
    Inherits System.Windows.Forms.Form

#Region "Functions/Methods"
    Private Sub AddRemoveInventoryOnUpdateJobPacks2(ByVal Location As String, ByVal AddToInventory As Boolean, ByVal CurrentQty As Integer, ByVal PreviousQty As Integer, ByVal ItemCode As String)
        Dim clsInventory As New renveNix.InventoryProcs(PublicConnectionString)
        Dim bRunSql As renveNix.RunSql
        Dim sSql As String = String.Empty

        sSql = "Update ItemsMain SET "
        'If we did not remove the item (If True), we replace it, 
        'so amount on hand is current amount less current amount plus previous amount        
        If AddToInventory Then
            ' Location names the column ("2" gives Loc2QtyOnHand), and the stored value is a
            ' literal computed from the stock read here: on hand 10, current 5, previous 3 gives
            ' 10 - 2 = 8.
            sSql &= "Loc" & Location & "QtyOnHand=" & clsInventory.GetLocationPartQty(ItemCode, CInt(Location)) - (CurrentQty - PreviousQty) & " "
        Else
            ' The same inputs give 10 + 2 = 12.
            sSql &= "Loc" & Location & "QtyOnHand=" & clsInventory.GetLocationPartQty(ItemCode, CInt(Location)) + (CurrentQty - PreviousQty) & " "
        End If

        sSql &= "where ItemType=" & renveNix.Enums.ItemTypes.Parts & " and ItemCode='" & Replace(ItemCode, "'", "''") & "'"
        bRunSql = New renveNix.RunSql(PublicConnectionString)
        bRunSql.RunQuery(sSql, System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    Private Sub Cleanup()
        ' Doubling quotes keeps a login ID containing an apostrophe inside the literal.
        Dim sSql As String = "Delete from ItemsMain where ItemName='*" & Replace(PublicLoginID, "'", "''") & "'"
        Dim bRunSql As New renveNix.RunSql(PublicConnectionString)
        bRunSql.RunQuery(sSql, System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub


#End Region

End Class
