' Copies an order from OrdersMain and OrdersItems into one of three table pairs:
' EstimatesMain/EstimatesItems, InvoicesMain/InvoicesItems or OpenInvoicesMain/OpenInvoicesItems.
' WriteEstimateOrInvoiceInfo drives the copy. It first calls PopulateVars, which fills the class
' fields with business settings, customer contact and equipment details for the order. It then
' reads the order row and deletes earlier rows for that order from the main table. Next it obtains
' a main-row ID from DBGetSetCommon.GetMainID and updates that row through
' WriteEstimatesOrInvoicesMain. Finally it inserts the line items through
' WriteEstimatesOrInvoicesItems, which calls WriteInvoiceItems2 once per item. The fields carry
' state between these calls, so PopulateVars must run for the same order before anything reads
' them.
Imports System.Data
Imports Tools

Public Class DBGetSetEstimatesInvoices

    Dim ConnectionString As String
    ''' <summary>
    ''' These fields are set by PopulateVars. They hold the details of whichever order it was last
    ''' called with.
    ''' </summary>
    Dim intCustomerID As Integer
    Dim intEquipmentID As Integer
    Dim strTax1Name As String
    Dim strTax2Name As String
    Dim strBusinessName As String
    Dim strBusinessStreet As String
    Dim strBusinessPhoneFax As String
    Dim strBusinessCityStatePostalCode As String
    Dim strCustomerEmail As String
    Dim strCustomerStreet As String
    Dim strCustomerCityStatePostalCode As String
    Dim strCustomerPhone As String
    Dim strEquipmentName As String
    Dim strEIN As String
    Dim strTagNumber As String

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub
    ''' <summary>
    ''' TableName is placed into the SQL text as given, so callers must pass a real table name.
    ''' Every row whose OrderID matches is removed.
    ''' </summary>
    Public Sub DeleteOldEstimate(ByVal TableName As String, ByVal OrderID As Integer)
        Dim strSql As String = "DELETE FROM " & TableName & " where OrderID=" & OrderID
        Dim objSql As New Tools.RunSql(ConnectionString)
        objSql.RunQuery(strSql, Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod().Name)
        Dim objUtils As New Tools.Utils
        objUtils.PauseTime(2)  'Pause so it can be processed
    End Sub
    ''' <summary>
    ''' The lookup selects by the order's ID, so the loop normally runs once per order. If no order
    ''' row is found, nothing is deleted or written. An exception at any step is logged, and every
    ''' step already done before it stays in effect.
    ''' </summary>
    Public Sub WriteEstimateOrInvoiceInfo(ByVal TableName As String, ByVal OrderID As Integer, ByVal loginID As String)
        PopulateVars(OrderID)
        Dim objDBCustomers As New DBGetSetCustomers(ConnectionString)
        Dim SQL As String = "select * from OrdersMain where ID=" & OrderID
        Try
            Dim objData As New Data.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objData.ReadData(SQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim TTL As Double = 0
                Dim TTLBeforeTaxes As Double = 0
                Dim TTLTaxes As Double = 0
                Dim intEmployee1ID As Integer = 0
                Dim intEmployee2ID As Integer = 0
                Dim strCustomerName As String = String.Empty
                intEmployee1ID = 0
                intEmployee2ID = 0
                ' Val returns 0 for an empty or null column, so a missing employee reads as 0.
                intEmployee1ID = Val("" & dr("Employee1ID"))
                intEmployee2ID = Val("" & dr("Employee2ID"))
                ' Worked example: labor 100, parts 50 and the other three totals 0 give 150 before
                ' taxes. With tax1 of 10 and tax2 of 5, TTL becomes 165.
                TTLBeforeTaxes = Val("" & dr("TotalLabor")) + Val("" & dr("TotalParts")) + Val("" & dr("TotalMiscItems")) + Val("" & dr("TotalSublets")) + Val("" & dr("TotalFuelOil"))
                TTL = TTLBeforeTaxes + Val("" & dr("TotalTax1")) + Val("" & dr("TotalTax2"))
                TTLTaxes = TTL - (Val("" & dr("TotalTax1")) + Val("" & dr("TotalTax2")))
                Dim objOrdersMain As New DBGetSetOrdersMain(ConnectionString)
                ' The order is loaded again by ID so that its CustomerID can drive the
                ' customer-or-company name lookup.
                objOrdersMain.GetInfoByID(Val("" & dr("ID")))
                strCustomerName = objDBCustomers.GetCustomerOrCompanyName(objOrdersMain.CustomerID)
                'Delete the old estimate or invoice
                Dim strSqlDel As String = "Delete from " & TableName & " where OrderID=" & OrderID
                Dim objSqlDel As New Tools.RunSql(ConnectionString)
                objSqlDel.RunQuery(strSqlDel, Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod().Name)
                'Get EstimateID
                Dim objGetSetCommon As New DBGetSetCommon(ConnectionString)
                ' The table name, "BusinessName" and the login ID are passed to GetMainID. The
                ' result is the ID of the main row that the UPDATE below targets.
                Dim intParentId As Integer = objGetSetCommon.GetMainID(TableName, "BusinessName", loginID)
                Dim strNotes As String = Nothing
                ' Notes are copied only when the order's PrintNotes flag is true; otherwise
                ' Nothing is passed.
                If dr("PrintNotes") Then
                    strNotes = "" & dr("Notes")
                End If
                Dim strPaid As String = Nothing
                ' Estimates get an empty paid text, while both invoice tables get "Paid".
                If TableName = "EstimatesMain" Then strPaid = "" Else strPaid = "Paid"
                Dim objDBEmployees As New DBGetSetEmployees(ConnectionString)
                ' OrderType is fixed at 10, and the business email and website are passed empty.
                ' The employee name comes from Employee1ID, and the remaining details come from
                ' the fields PopulateVars filled. The first argument checks the order's ID against
                ' InvoicesMain to decide whether DatePrinted is written.
                WriteEstimatesOrInvoicesMain(DoNotWriteDate(TableName, Val("" & dr("ID"))), TableName, intParentId, Val("" & dr("ID")), "" & dr("OrderNumber"), 10, Val("" & dr("CustomerID")), Val("" & dr("EquipmentID")), strCustomerName, strCustomerStreet, strCustomerCityStatePostalCode, strCustomerEmail, strCustomerPhone, objDBEmployees.GetEmployeeName(Val("" & dr("Employee1ID"))), strEquipmentName, strEIN, strTagNumber, strTax1Name, strTax2Name, strBusinessName, strBusinessStreet, strBusinessCityStatePostalCode, strBusinessPhoneFax, String.Empty, String.Empty, Val("" & dr("EquipmentRunTimeCurrent")), Val("" & dr("TotalLabor")), Val("" & dr("TotalParts")), Val("" & dr("TotalFuelOil")), Val("" & dr("TotalMiscItems")), Val("" & dr("TotalSublets")), Val("" & dr("TotalShopMats")), Val("" & dr("TotalTax1")), Val("" & dr("TotalTax2")), Val("" & dr("TotalTotal")), strNotes, strPaid, Val("" & dr("TotalJobPacks")))
                'Write the Items to the Estimates table
                Dim strItemTableName As String = Nothing
                ' Maps each main table to its items table so that the header and lines land in the
                ' same pair.
                If TableName = "EstimatesMain" Then
                    strItemTableName = "EstimatesItems"
                ElseIf TableName = "InvoicesMain" Then
                    strItemTableName = "InvoicesItems"
                ElseIf TableName = "OpenInvoicesMain" Then
                    strItemTableName = "OpenInvoicesItems"
                End If
                WriteEstimatesOrInvoicesItems(strItemTableName, intParentId, OrderID)
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim currentAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim currentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(currentAssembly, currentMethod, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a single UPDATE on the row whose ID is EstimatesInvoicesID. Settings are loaded for
    ''' the footer, and the equipment is loaded by EquipmentID for the name. Every text value has
    ''' its single quotes doubled.
    ''' </summary>
    Public Sub WriteEstimatesOrInvoicesMain(ByVal booDoNotWriteDate As Boolean, ByVal TableName As String, ByVal EstimatesInvoicesID As Integer, ByVal OrderID As Integer, ByVal OrderNumber As String, ByVal OrderType As Integer, ByVal CustomerID As Integer, ByVal EquipmentID As Integer, ByVal CustomerName As String, ByVal CustomerStreet As String, ByVal CustomerCityStatePostalCode As String, ByVal CustomerEmail As String, ByVal CustomerPhone As String, ByVal EmployeeName As String, ByVal EquipmentName As String, ByVal EIN As String, ByVal TagNumber As String, ByVal Tax1Name As String, ByVal Tax2Name As String, ByVal BusinessName As String, ByVal BusinessStreet As String, ByVal BusinessCityStatePostalCode As String, ByVal BusinessPhoneFax As String, ByVal BusinessEmailAddress As String, ByVal BusinessWebsite As String, ByVal RunTimeCurrent As Double, ByVal TTLLabor As Double, ByVal TTLParts As Double, ByVal TTLFuelOil As Double, ByVal TTLMisc As Double, ByVal TTLSublets As Double, ByVal TTLShopMats As Double, ByVal TTLTax1 As Double, ByVal TTLTax2 As Double, ByVal TTLTotal As Double, ByVal Notes As String, ByVal PaidText As String, ByVal TTLJobPacks As Double)
        ' Commas become periods, so "Town, ST 12345" is stored as "Town. ST 12345".
        BusinessCityStatePostalCode = BusinessCityStatePostalCode.Replace(",", ".")
        Dim objDBSettings As New renveNix.DBGetSetSettings(ConnectionString)
        objDBSettings.GetInfo()
        Dim objDBEquipment As New renveNix.DBGetSetEquipment(ConnectionString)
        objDBEquipment.GetInfoByID(EquipmentID)
        Dim objTranslateDates As New renveNix.TranslateDates
        Dim objUtils As New Tools.Utils
        objUtils.PauseTime(0)
        Dim SQL As String = "Update " & TableName & " SET "
        ' PrintDate is refreshed on every write. DatePrinted is set only when booDoNotWriteDate is
        ' False, so an invoice that already exists keeps its first printed date.
        SQL &= "PrintDate=" & "'" & objTranslateDates.MakeUSDateLongDate(Date.Now.ToString) & "', "
        If booDoNotWriteDate = False Then SQL &= "DatePrinted=" & "'" & Date.Now.ToShortDateString & "', "
        SQL &= "OrderID=" & OrderID & ", "
        SQL &= "OrderNumber=" & "'" & Replace(OrderNumber, "'", "''") & "', "
        SQL &= "OrderType=" & OrderType & ", "
        SQL &= "Tax1Name=" & "'" & Replace(Tax1Name, "'", "''") & "', "
        SQL &= "Tax2Name=" & "'" & Replace(Tax2Name, "'", "''") & "', "
        SQL &= "BusinessName=" & "'" & Replace(BusinessName, "'", "''") & "', "
        SQL &= "BusinessStreet=" & "'" & Replace(BusinessStreet, "'", "''") & "', "
        SQL &= "BusinessCityStatePostalCode=" & "'" & Replace(BusinessCityStatePostalCode, "'", "''") & "', "
        SQL &= "BusinessEmailAddress=" & "'" & Replace(BusinessEmailAddress, "'", "''") & "', "
        SQL &= "BusinessWebsite=" & "'" & Replace(BusinessWebsite, "'", "''") & "', "
        SQL &= "BusinessPhoneFax=" & "'" & Replace(BusinessPhoneFax, "'", "''") & "', "
        SQL &= "CustomerID=" & CustomerID & ", "
        SQL &= "CustomerName=" & "'" & Replace(CustomerName, "'", "''") & "', "
        SQL &= "CustomerStreet=" & "'" & Replace(CustomerStreet, "'", "''") & "', "
        SQL &= "CustomerCityStatePostalCode=" & "'" & Replace(CustomerCityStatePostalCode, "'", "''") & "', "
        SQL &= "CustomerEmail=" & "'" & Replace(CustomerEmail, "'", "''") & "', "
        SQL &= "CustomerPhone=" & "'" & Replace(CustomerPhone, "'", "''") & "', "
        SQL &= "EmployeeName=" & "'" & Replace(EmployeeName, "'", "''") & "', "
        SQL &= "EquipmentID=" & EquipmentID & ", "
        ' The name written here is read from the equipment record looked up by EquipmentID.
        SQL &= "EquipmentName=" & "'" & Replace(objDBEquipment.EquipmentName, "'", "''") & "', "
        SQL &= "EIN=" & "'" & Replace(EIN, "'", "''") & "', "
        SQL &= "TagNumber=" & "'" & Replace(TagNumber, "'", "''") & "', "
        SQL &= "RunTimeCurrent=" & RunTimeCurrent & ", "
        SQL &= "TTLLabor=" & TTLLabor & ", "
        SQL &= "TTLParts=" & TTLParts & ", "
        SQL &= "TTLMisc=" & TTLMisc & ", "
        SQL &= "TTLFuelOil=" & TTLFuelOil & ", "
        SQL &= "TTLSublets=" & TTLSublets & ", "
        SQL &= "TTLJobPacks=" & TTLJobPacks & ", "
        SQL &= "TTLShopMats=" & TTLShopMats & ", "
        SQL &= "TTLTax1=" & TTLTax1 & ", "
        SQL &= "TTLTax2=" & TTLTax2 & ", "
        SQL &= "TTLTotal=" & TTLTotal & ", "
        SQL &= "PaidText=" & "'" & Replace(PaidText, "'", "''") & "',"
        SQL &= "Notes=" & "'" & Replace(Notes, "'", "''") & "', "
        ' This is the last assignment, so it has no trailing comma before the WHERE clause.
        SQL &= "Footer=" & "'" & Replace(objDBSettings.InvoiceFooter, "'", "''") & "' "
        SQL &= "where ID=" & EstimatesInvoicesID
        Dim obj As New RunSql(ConnectionString)
        obj.RunQuery(SQL, Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Each OrdersItems row for the order becomes one insert into tableName. An order with no items
    ''' inserts nothing. If an insert fails partway through, the rows already inserted remain and
    ''' the error is logged.
    ''' </summary>
    Public Sub WriteEstimatesOrInvoicesItems(ByVal tableName As String, ByVal estimatesInvoicesID As Integer, ByVal orderID As Integer)
        Dim SQL As String = "select * from OrdersItems where OrderID=" & orderID
        Try
            Dim objData As New Data.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objData.ReadData(SQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                WriteInvoiceItems2(orderID, tableName, "" & dr("ItemType"), "" & dr("ItemCode"), "" & dr("ItemName"), "" & dr("Comments"), "" & dr("PartCondition"), estimatesInvoicesID, Val("" & dr("Qty")), Val("" & dr("LaborHours")), Val("" & dr("SinglePrice")), Val("" & dr("TotalPrice")), Val("" & dr("Tax1")), Val("" & dr("Tax2")))
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim currentAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim currentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(currentAssembly, currentMethod, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one item row linked to the order by orderID. Qty is an Integer, so a Double from Val
    ''' is converted on the call; for example, 2.5 becomes 2 under Visual Basic's round-half-to-even
    ''' conversion.
    ''' </summary>
    Public Sub WriteInvoiceItems2(ByVal orderID As Integer, ByVal TableName As String, ByVal ItemType As String, ByVal ItemCode As String, ByVal ItemName As String, ByVal Comments As String, ByVal PartCondition As String, ByVal EstimatesInvoicesID As Integer, ByVal Qty As Integer, ByVal LaborHours As Double, ByVal SinglePrice As Double, ByVal TotalPrice As Double, ByVal Tax1 As Double, ByVal Tax2 As Double)
        Dim SQL As String = "Insert into " & TableName & " ("
        SQL &= "OrderID, "
        SQL &= "ItemType, "
        SQL &= "ItemCode, "
        SQL &= "ItemName, "
        SQL &= "Qty, "
        SQL &= "LaborHours, "
        SQL &= "SinglePrice, "
        SQL &= "TotalPrice, "
        SQL &= "Tax1, "
        SQL &= "Tax2, "
        SQL &= "Comments, "
        SQL &= "PartCondition "
        SQL &= ") Values ( "

        SQL &= "" & orderID & ","
        SQL &= "'" & Replace(ItemType, "'", "''") & "',"
        SQL &= "'" & Replace(ItemCode, "'", "''") & "',"
        SQL &= "'" & Replace(ItemName, "'", "''") & "',"
        ' These numeric values are written inside quotes, so the database converts them to the
        ' column types.
        SQL &= "'" & Qty & "',"
        SQL &= "'" & LaborHours & "',"
        SQL &= "'" & SinglePrice & "',"
        SQL &= "'" & TotalPrice & "',"
        SQL &= "'" & Tax1 & "',"
        SQL &= "" & Tax2 & ","
        SQL &= "'" & Replace(Comments, "'", "''") & "',"
        SQL &= "'" & Replace(PartCondition, "'", "''") & "'"
        SQL &= ")"
        Dim obj As New RunSql(ConnectionString)
        obj.RunQuery(SQL, Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Returns True only when TableName is InvoicesMain and a row with the given ID already exists.
    ''' Every other table gets False, and so does a failed read, since the exception is logged and
    ''' the default is kept.
    ''' </summary>
    Public Function DoNotWriteDate(ByVal TableName As String, ByVal InvoiceID As Integer) As Boolean
        Dim booDoNotWriteDate As Boolean = False
        If TableName = "InvoicesMain" Then
            Dim SQL As String = "select * from InvoicesMain where ID=" & InvoiceID
            Try
                Dim objData As New Data.GetData(ConnectionString)
                Dim ds As New DataSet
                ds = objData.ReadData(SQL)
                If ds.Tables(0).Rows.Count > 0 Then
                    booDoNotWriteDate = True
                Else
                    booDoNotWriteDate = False
                End If
            Catch ex As Exception
                Dim objError As New renveNix.ErrorLogging
                Dim currentAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim currentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                objError.LogError(currentAssembly, currentMethod, ex.Message)
            End Try
        End If
        Return booDoNotWriteDate
    End Function
    ''' <summary>
    ''' Reads the order's customer and equipment IDs into variables declared in this method. Val
    ''' gives 0 for nulls, and both stay 0 when no row matches.
    ''' </summary>
    Public Sub GetCustomerEquipmentID(ByVal orderID As Integer)
        Dim intCustomerID As Integer = 0
        Dim intEquipmentID As Integer = 0
        Dim objUtils As New Tools.Utils
        objUtils.PauseTime(0)
        Dim SQL As String = "select ID, CustomerID, EquipmentID from OrdersMain where ID=" & orderID
        Try
            Dim objData As New Data.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objData.ReadData(SQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                intCustomerID = Val("" & dr("CustomerID"))
                intEquipmentID = Val("" & dr("EquipmentID"))
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim currentAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim currentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(currentAssembly, currentMethod, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the shared fields in a fixed order. The order is read first because its CustomerID and
    ''' EquipmentID choose the customer and equipment records loaded afterwards. Settings supply the
    ''' tax names and business address.
    ''' </summary>
    Public Sub PopulateVars(ByVal orderID As Integer)
        Dim objDBOrdersMain As New renveNix.DBGetSetOrdersMain(ConnectionString)
        objDBOrdersMain.GetInfoByID(orderID)
        intCustomerID = objDBOrdersMain.CustomerID
        intEquipmentID = objDBOrdersMain.EquipmentID
        Dim objDBSettings As New renveNix.DBGetSetSettings(ConnectionString)
        objDBSettings.GetInfo()
        strTax1Name = objDBSettings.Tax1Name
        strTax2Name = objDBSettings.Tax2Name
        strBusinessName = objDBSettings.BusinessName
        strBusinessStreet = objDBSettings.Street
        ' Phone and fax are joined by a single space.
        strBusinessPhoneFax = objDBSettings.Phone & " " & objDBSettings.Fax
        ' Produces text like "Town, ST 12345". The comma is turned into a period later, when the
        ' address is written.
        strBusinessCityStatePostalCode = objDBSettings.City & ", " & objDBSettings.State & " " & objDBSettings.PostalCode
        Dim objCustomer As New renveNix.DBGetSetCustomers(ConnectionString)
        objCustomer.GetInfo(intCustomerID)
        strCustomerEmail = objCustomer.Email
        strCustomerStreet = objCustomer.Street
        ' The customer address is formatted the same way, but it is written with its comma kept.
        strCustomerCityStatePostalCode = objCustomer.City & ", " & objCustomer.State & " " & objCustomer.PostalCode
        strCustomerPhone = objCustomer.ContactPhone
        Dim objDBEquipment As New renveNix.DBGetSetEquipment(ConnectionString)
        objDBEquipment.GetInfoByID(intEquipmentID)
        strEquipmentName = objDBEquipment.EquipmentName
        strEIN = objDBEquipment.EIN
        strTagNumber = objDBEquipment.TagNumber
    End Sub
End Class
