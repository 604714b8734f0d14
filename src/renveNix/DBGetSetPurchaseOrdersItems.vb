Imports System.Data.SqlClient
''' <summary>
''' Keeps a connection string and a set of purchase order item values as private properties. It
''' builds SQL UPDATE text from values the caller supplies.
''' </summary>
Public Class DBGetSetPurchaseOrdersItems
    Private Property ConnectionString As String

    Private Property PurchaseOrderMainID As Integer
    Private Property ItemCode As String
    Private Property ItemName As String
    Private Property Qty As Integer
    Private Property QtyReceived As Integer
    Private Property SingleCost As Double
    Private Property TotalCost As Double
    Private Property Tax1 As Double
    Private Property Tax2 As Double

    Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Each argument is appended into one SET clause keyed by dbID. Text values such as itemCode_1
    ''' are wrapped in single quotes, and numbers go in as written. For example, qty_1 "3" and dbID
    ''' 12 give "Qty=3," and "where ID=12".
    ''' </summary>
    Public Sub WriteData(ByVal dbID As Integer, ByVal purchaseOrderMainID_1 As Integer, ByVal itemCode_1 As String, ByVal itemName_1 As String,
                         ByVal qty_1 As String, ByVal qtyReceived_1 As Integer, ByVal singleCost_1 As Double, ByVal totalCost_1 As Double,
                         ByVal tax_1 As Double, ByVal tax_2 As Double)
        Dim sqlComm As String
        sqlComm = "Update PurchaseOrdersMain SET "
        sqlComm = sqlComm & "PurchaseOrderMainID=" & purchaseOrderMainID_1 & ", "
        sqlComm = sqlComm & "ItemCode='" & itemCode_1 & "', "
        sqlComm = sqlComm & "ItemName='" & itemName_1 & "', "
        sqlComm = sqlComm & "Qty=" & qty_1 & ", "
        sqlComm = sqlComm & "QtyReceived=" & qtyReceived_1 & ", "
        sqlComm = sqlComm & "SingleCost=" & singleCost_1 & ", "
        sqlComm = sqlComm & "TotalCost=" & totalCost_1 & ", "
        sqlComm = sqlComm & "Tax1=" & tax_1 & ", "
        ' The last column ends with a space instead of a comma so the where clause follows
        ' directly.
        sqlComm = sqlComm & "Tax2=" & tax_2 & " "
        sqlComm = sqlComm & "where ID=" & dbID

    End Sub

End Class
