Option Explicit On

Imports Tools
''''<summary>
''''Cleans up placeholder records added by a user
''''</summary>
Public Class DBCleanup
    Private Property ConnectionString As String
    Private Property LoginID As String

    Public Sub New(classConnectionString As String, classLoginID As String)
        Me.ConnectionString = classConnectionString
        Me.LoginID = classLoginID
    End Sub
    Public Sub Cleanup()
        '
        '   get rid of Equipment with *User Added
        '
        DeletEmptyRecords("EquipmentMain", "EquipmentName")
        '
        '   get rid of Make/Models with *User Added
        '
        DeletEmptyRecords("EquipmentMakesModels", "Make")
        '
        '   get rid of OrdersItems with *User Added
        '
        DeletEmptyRecords("OrdersItems", "ItemName")
        '
        '   get rid of ordersMain with *User Added discrepencies
        '
        DeletEmptyRecords("OrdersMain", "Notes")
    End Sub
    Private Sub DeletEmptyRecords(tableName As String, fieldName As String)
        Dim sql As String = String.Empty
        ' A placeholder holds an asterisk followed by the login ID, so only this user's
        ' placeholders match. Quotes in the ID are doubled to keep the literal closed: ab'c
        ' becomes '*ab''c'.
        sql = "DELETE from " & tableName & " where " & fieldName & "='*" & Replace(LoginID, "'", "''") & "'"
        Dim sqlRunner As New RunSql(ConnectionString)
        ' The label passed is the class and method name, here DBCleanup:DeletEmptyRecords.
        sqlRunner.RunQueryNoError(sql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

End Class
