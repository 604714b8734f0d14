Imports System.Data.SqlClient
''' <summary>
''' Loads one row of the OrdersMain table into public fields so callers can read an order's header
''' values after a single call. The constructor keeps the connection string. GetInfoByID hands it to
''' GetData, selects the row by ID and copies each column into the matching field. Nulls become
''' zero, empty text or the date from Utils.GetDefaultDate. Any exception is logged through
''' ErrorLogging rather than thrown, so fields not yet reached keep whatever values they held before
''' the call.
''' </summary>
Public Class DBGetSetOrdersMain
    ''' <summary>
    ''' Set once by the constructor; GetInfoByID passes it to each GetData reader it creates.
    ''' </summary>
    Dim ConnectionString As String
    Public CreationDateTime As Date
    Public CustomerID As Integer
    Public EquipmentID As Double
    Public EquipmentRuntimePrevious As Double
    Public EquipmentRuntimeCurrent As Double
    Public EquipmentName As String
    Public TotalCost As Double
    Public TotalLabor As Double
    Public TotalParts As Double
    Public TotalSublets As Double
    Public TotalJobPacks As Double
    Public TotalMiscItems As Double
    Public TotalFuelOil As Double
    Public TotalShopMats As Double
    Public PrintNotes As Boolean
    Public Notes As String
    Public Employee1ID As Integer
    Public Employee2ID As Integer
    Public OrderType As Integer
    Public Closed As Boolean
    Public TotalTax1 As Double
    Public TotalTax2 As Double
    Public TotalTotal As Double
    Public RepairStatus As String
    Public RepairStatusComments As String
    Public OrderNumber As Integer
    Public MiscItemName As String
    Public LoyaltyPointsRedeemed As Integer
    Public QuickBooksSynchronized As Boolean
    Public Removed As Boolean
    Public ClosedDateTime As Date
    Public EquipmentGivenDirectlyToCustomer As Boolean
    Public ReturnReplacedParts As Boolean
    Public CallWhenWorkComplete As Boolean
    Public EquipmentInDate As Date
    Public EquipmentInTime As Date
    Public EquipmentDueDate As Date
    Public EquipmentDueTime As Date
    Public EquipmentdoneDate As Date
    Public EquipmentDoneTime As Date
    Public Scheduled As Boolean

    Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    Public Sub GetInfoByID(ByVal ordersMainID As Integer)
        Dim Util As New Utils

        ' The ID is an Integer, so it appears in the query as plain digits; for example 42 gives
        ' "Select * from OrdersMain where ID=42".
        Dim sqlSelect As String = "Select * from OrdersMain where ID=" & ordersMainID

        Try
            '----Capture table result from sql command
            Dim GetData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = GetData.ReadData(sqlSelect)
            '----Iterate through table to get rows of data
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Assigned without a null check, so a null creation time raises an exception that
                ' the Catch below logs, and no later field is set.
                CreationDateTime = dr("CreationDateTime")
                ' Prefixing an empty string turns a DBNull into empty text, and Val of empty text
                ' is 0. Val reads leading numeric characters, so a stored 7 gives 7, and the
                ' Double result is converted to the Integer field.
                CustomerID = Val("" & dr("CustomerID"))
                EquipmentID = Val("" & dr("EquipmentID"))
                EquipmentRuntimePrevious = Val("" & dr("EquipmentRuntimePrevious"))
                EquipmentRuntimeCurrent = Val("" & dr("EquipmentRuntimeCurrent"))
                EquipmentName = "" & dr("EquipmentName")
                TotalCost = Val("" & dr("TotalCost"))
                TotalLabor = Val("" & dr("TotalLabor"))
                TotalParts = Val("" & dr("TotalParts"))
                TotalSublets = Val("" & dr("TotalSublets"))
                TotalJobPacks = Val("" & dr("TotalJobPacks"))
                TotalMiscItems = Val("" & dr("TotalMiscItems"))
                TotalFuelOil = Val("" & dr("TotalFuelOil"))
                TotalShopMats = Val("" & dr("TotalShopMats"))
                ' Boolean columns are cast directly with no null fallback, so a null here ends the
                ' load through the Catch.
                PrintNotes = dr("PrintNotes")
                Notes = "" & dr("Notes")
                Employee1ID = Val("" & dr("Employee1ID"))
                Employee2ID = Val("" & dr("Employee2ID"))
                OrderType = Val("" & dr("OrderType"))
                Closed = dr("Closed")
                TotalTax1 = Val("" & dr("TotalTax1"))
                TotalTax2 = Val("" & dr("TotalTax2"))
                TotalTotal = Val("" & dr("TotalTotal"))
                RepairStatus = "" & dr("RepairStatus")
                RepairStatusComments = "" & dr("RepairStatusComments")
                OrderNumber = Val("" & dr("OrderNumber"))
                MiscItemName = "" & dr("MiscItemName")
                LoyaltyPointsRedeemed = Val("" & dr("LoyaltyPointsRedeemed"))
                QuickBooksSynchronized = dr("QuickBooksSynchronized")
                Removed = dr("Removed")
                ' A null close time is replaced with the value from Utils.GetDefaultDate, so the
                ' field is overwritten on every load instead of keeping a value from an earlier
                ' order.
                If Not IsDBNull(dr("ClosedDateTime")) Then
                    ClosedDateTime = dr("ClosedDateTime")
                Else
                    ClosedDateTime = Util.GetDefaultDate()
                End If
                EquipmentGivenDirectlyToCustomer = dr("EquipmentGivenDirectlyToCustomer")
                ReturnReplacedParts = dr("ReturnReplacedParts")
                CallWhenWorkComplete = dr("CallWhenWorkComplete")
                If Not IsDBNull(dr("EquipmentInDate")) Then
                    ' The stored value is turned into text and then implicitly converted back to
                    ' Date on assignment. The same pattern and null fallback repeat for the other
                    ' equipment date and time fields below.
                    EquipmentInDate = "" & dr("EquipmentInDate")
                Else
                    EquipmentInDate = Util.GetDefaultDate()
                End If
                If Not IsDBNull(dr("EquipmentInTime")) Then
                    EquipmentInTime = "" & dr("EquipmentInTime")
                Else
                    EquipmentInTime = Util.GetDefaultDate()
                End If
                If Not IsDBNull(dr("EquipmentDueDate")) Then
                    EquipmentDueDate = "" & dr("EquipmentDueDate")
                Else
                    EquipmentDueDate = Util.GetDefaultDate()
                End If
                If Not IsDBNull(dr("EquipmentDueTime")) Then
                    EquipmentDueTime = "" & dr("EquipmentDueTime")
                Else
                    EquipmentDueTime = Util.GetDefaultDate()
                End If
                If Not IsDBNull(dr("EquipmentdoneDate")) Then
                    EquipmentdoneDate = "" & dr("EquipmentdoneDate")
                Else
                    EquipmentdoneDate = Util.GetDefaultDate()
                End If
                If Not IsDBNull(dr("EquipmentDoneTime")) Then
                    EquipmentDoneTime = "" & dr("EquipmentDoneTime")
                Else
                    EquipmentDoneTime = Util.GetDefaultDate()
                End If
                Scheduled = dr("Scheduled")
            Next
        Catch ex As Exception
            ' The exception is not rethrown, so the caller gets no signal of failure. The log
            ' entry holds the assembly name, the method name GetInfoByID and the exception
            ' message.
            Dim element As New ErrorLogging
            Dim AppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            element.LogError(AppName, MethodName, ex.Message)
        End Try
    End Sub
End Class
