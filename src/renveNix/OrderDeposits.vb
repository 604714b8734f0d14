' Sets AppliedToBill to 1 on every OrdersDeposits row for one order, by building an UPDATE
' statement and running it through RunSql.
Option Strict Off
Option Explicit On
Imports Tools.StringFunctions
Imports Tools.Email
Imports Tools
Imports Tools.DateAndTimeFunctions

Public Class OrderDeposits

    Public Sub SetAppliedToBill(ByVal orderID As Integer, ByVal connectionString As String)
        Dim sb As String = "Update OrdersDeposits SET AppliedToBill = 1 where OrderID=" & orderID
        Dim sqlRunner As New RunSql(connectionString)
        ' The second argument evaluates to "OrderDeposits:SetAppliedToBill", read by reflection.
        sqlRunner.RunQuery(sb, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

End Class
