' Copies one shop order from OrdersMain and OrdersItems into an estimate or invoice table pair,
' and keeps ReceivablesMain and ReceivablesPayments rows in step with payments.
' WriteEstimateOrInvoiceInfo drives the copy. GetCustomerEquipmentID must run first, because
' GetCustomerInfo and GetVehicleInfo look up the customer and equipment IDs it stores. Those
' three, plus GetCompanyInfo, fill the public text fields that are then passed to
' WriteEstimatesOrInvoicesMain. For each copy, the order's earlier rows are deleted from the main
' table, a row ID is obtained from DBGetSetCommon.GetMainID, that row is updated, and one item row
' is inserted per order item. Most methods share the strSQL field as scratch, and read failures
' are logged through ErrorLogging instead of being thrown.
Imports renveNix.TranslateDates
Imports renveNix.Utils
Imports renveNix.GetData
Imports System.Data.OleDb
Public Class WriteEstimatesInvoices

    Private ConnectionString As String
    ''' <summary>
    ''' Scratch SQL text shared by most methods, so any call overwrites it. That is why the loop in
    ''' WriteEstimateOrInvoiceInfo builds its delete statement in a local variable instead.
    ''' </summary>
    Private strSQL As String

    ''' <summary>
    ''' Business, customer and vehicle text filled by GetCompanyInfo, GetCustomerInfo and
    ''' GetVehicleInfo, then read when the main row is written. Nothing in this class assigns
    ''' strBusinessEmailAddress or strBusinessWebsite, so those two carry whatever a caller set.
    ''' </summary>
    Public strTax1Name As String
    Public strTax2Name As String
    Public strBusinessName As String
    Public strBusinessStreet As String
    Public strBusinessPhoneFax As String
    Public strBusinessCityStatePostalCode As String
    Public strYearMakeModel As String
    Public strVIN As String
    Public strLicense As String
    Public strCustomerEmail As String
    Public strCustomerStreet As String
    Public strCustomerCityStatePostalCode As String
    Public strBusinessEmailAddress As String
    Public strBusinessWebsite As String
    Public strCustomerPhone As String
    ''' <summary>
    ''' Set by GetCustomerEquipmentID from the order row and used as the lookup keys of
    ''' GetCustomerInfo and GetVehicleInfo. A value of 0 means no order row was read.
    ''' </summary>
    Private intCustomerID As Integer
    Private intEquipmentID As Integer

    ''' <summary>
    ''' Only the connection string is kept; each method creates its own GetData or RunSql object
    ''' from it.
    ''' </summary>
    Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a quoted SQL literal. For example,
    ''' O'Neil becomes O''Neil and is stored back as O'Neil.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Removes every row in TableName that carries this OrderID. TableName is spliced into the SQL
    ''' as is, so it must be an exact table name.
    ''' </summary>
    Public Sub DeleteOldEstimate(ByVal TableName As String, ByVal OrderID As Integer)
        strSQL = "DELETE FROM " & TableName & " where OrderID=" & OrderID
        Dim r As New RunSql(ConnectionString)
        r.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Dim u As New Utils
        u.PauseTime(2)
    End Sub

    ''' <summary>
    ''' Rebuilds the estimate or invoice for one order in TableName (EstimatesMain, InvoicesMain or
    ''' OpenInvoicesMain). The order's data are copied, along with the business, customer and
    ''' vehicle text current at the time of the call.
    ''' </summary>
    Public Sub WriteEstimateOrInvoiceInfo(ByVal TableName As String, ByVal OrderID As Integer, ByVal LoginID As String)
        Dim intMainID As Integer = 0
        Dim objGetSetCommon As DBGetSetCommon
        Dim objGetSetEmployees As DBGetSetEmployees
        Dim EmployeeID As Integer
        Dim Employee2ID As Integer
        Dim dblSubtotalAmount As Double
        Dim dblTotalAmount As Double
        Dim dblTotalAmountLessTaxes As Double

        ' The first call must come before the next two, since it sets intCustomerID and
        ' intEquipmentID, which they use as keys.
        Call GetCustomerEquipmentID(OrderID)
        Call GetCompanyInfo()
        Call GetCustomerInfo()
        Call GetVehicleInfo()

        strSQL = "select * from OrdersMain where ID=" & OrderID
        objGetSetEmployees = New DBGetSetEmployees(ConnectionString)
        Try
            Dim g As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = g.ReadData(strSQL)
            ' OrdersMain is matched on its ID, so this loop runs once per row with that ID,
            ' normally once.
            For Each myrow As DataRow In ds.Tables(0).Rows
                EmployeeID = 0 : Employee2ID = 0
                If Not IsDBNull(myrow.Item("Employee1ID")) Then
                    EmployeeID = myrow.Item("Employee1ID")
                End If
                If Not IsDBNull(myrow.Item("Employee2ID")) Then
                    EmployeeID = myrow.Item("Employee2ID")
                End If
                dblSubtotalAmount = CDbl(Val("" & myrow.Item("TotalLabor"))) + CDbl(Val("" & myrow.Item("TotalParts"))) + CDbl(Val("" & myrow.Item("TotalMiscItems"))) + CDbl(Val("" & myrow.Item("TotalSublets"))) + CDbl(Val("" & myrow.Item("TotalFuelOil")))
                dblTotalAmount = dblSubtotalAmount + CDbl(Val("" & myrow.Item("TotalTax1"))) + CDbl(Val("" & myrow.Item("TotalTax2")))
                dblTotalAmountLessTaxes = dblTotalAmount - (Val("" & myrow.Item("TotalTax1")) + CDbl(Val("" & myrow.Item("TotalTax2"))))

                ' Takes the company or person name from CustomersMain for the order's customer. If
                ' that comes back blank, it falls back to the name typed on the order, which
                ' FormatForOrderReport turns into a single space when that is blank too.
                Dim strCustomerName As String = GetCustomerOrCompanyName(GetCustomerIDFromOrder(CInt(Val("" & myrow.Item("ID")))))

                If strCustomerName.Trim = "" Then
                    strCustomerName = FormatForOrderReport("" & myrow.Item("CustomerName"))
                End If

                ' Clears this order's earlier rows from the main table before the new row ID is
                ' fetched, so a repeat run replaces them. A local string is used because the calls
                ' below reassign the shared strSQL.
                Dim strDeleteSQL As String = "Delete from " & TableName & " where OrderID=" & OrderID
                Dim r As New RunSql(ConnectionString)
                r.RunQuery(strDeleteSQL, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
                objGetSetCommon = New DBGetSetCommon(ConnectionString)
                ' The UPDATE in WriteEstimatesOrInvoicesMain matches on this ID. A SQL UPDATE
                ' changes nothing when no row has that ID.
                intMainID = objGetSetCommon.GetMainID(TableName, "OrderType", LoginID)
                Dim strNotes As String = ""
                Dim strPaidText As String
                ' Notes are copied only when PrintNotes is non-null and true; otherwise an empty
                ' string is written.
                If Not IsDBNull(myrow.Item("PrintNotes")) Then
                    If myrow.Item("PrintNotes") = True Then
                        strNotes = myrow.Item("Notes")
                    End If
                End If
                ' Estimates get an empty paid text, while both InvoicesMain and OpenInvoicesMain
                ' get "Paid".
                If TableName = "EstimatesMain" Then
                    strPaidText = ""
                Else
                    strPaidText = "Paid"
                End If

                ' A null Employee1ID becomes Val("") = 0 before the lookup, and FullName from this
                ' lookup becomes the EmployeeName column.
                objGetSetEmployees.GetInfoByID(Val("" & myrow.Item("Employee1ID")))
                ' The first argument is True only when TableName is InvoicesMain and that table
                ' already has a row whose ID equals the order's ID. In that case, DatePrinted is
                ' left out of the update.
                Call WriteEstimatesOrInvoicesMain(DoNotWriteDate(TableName, Val(myrow.Item("ID"))), TableName, intMainID, myrow.Item("ID"), myrow.Item("OrderNumber"), "Invoice", myrow.Item("CustomerID"), myrow.Item("EquipmentID"), strCustomerName, strCustomerStreet, strCustomerCityStatePostalCode, strCustomerEmail, strCustomerPhone, objGetSetEmployees.FullName, strYearMakeModel, strVIN, strLicense, strTax1Name, strTax2Name, strBusinessName, strBusinessStreet, strBusinessCityStatePostalCode, strBusinessPhoneFax, strBusinessEmailAddress, strBusinessWebsite, "" & myrow.Item("VehicleMileageCurrent"), myrow.Item("TotalLabor"), myrow.Item("TotalParts"), Val("" & myrow.Item("TotalFuelOil")), Val("" & myrow.Item("TotalMiscItems")), myrow.Item("TotalSublets"), Val("" & myrow.Item("TotalShopMats")), myrow.Item("TotalTax1"), Val("" & myrow.Item("TotalTax2")), Val("" & myrow.Item("TotalTotal")), strNotes, strPaidText, myrow.Item("TotalJobPacks"))
                'set name of items table 
                Dim strItemsTableName As String = ""
                ' Pairs each main table with its items table. Any other TableName leaves the name
                ' empty.
                If TableName = "EstimatesMain" Then
                    strItemsTableName = "EstimatesItems"
                ElseIf TableName = "InvoicesMain" Then
                    strItemsTableName = "InvoicesItems"
                ElseIf TableName = "OpenInvoicesMain" Then
                    strItemsTableName = "OpenInvoicesItems"
                End If
                ' WriteInvoiceItems2 writes each item row with the order's ID in its OrderID
                ' column.
                Call WriteEstimatesOrInvoicesItems(strItemsTableName, intMainID, OrderID)
            Next
        Catch Except As Exception
            ' Any failure in the load or the writes ends the loop here. It is logged with the
            ' assembly and method names and is not passed to the caller.
            Dim el As New ErrorLogging()
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(strAppName, strMethodName, Except.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a single space for blank or whitespace-only text, and otherwise the value unchanged,
    ''' untrimmed. For example, "   " gives " " and " Smith " stays " Smith ".
    ''' </summary>
    Public Function FormatForOrderReport(ByVal TextToFormat) As Object
        Dim objText As Object

        objText = TextToFormat
        If Trim(TextToFormat) = "" Then objText = " "

        FormatForOrderReport = objText

    End Function

    ''' <summary>
    ''' Returns the CustomerID of the matching order, or 0 when there is no row, the column is null,
    ''' or the read fails.
    ''' </summary>
    Public Function GetCustomerIDFromOrder(ByVal OrderID As Integer) As Integer
        ' This local hides the intCustomerID field, so the function leaves the key used by
        ' GetCustomerInfo untouched. The local strSQL likewise leaves the shared field alone.
        Dim intCustomerID As Integer = 0
        Dim strSQL As String = "select ID, CustomerID from OrdersMain where ID=" & OrderID
        Try
            Dim g As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = g.ReadData(strSQL)
            For Each myRow As DataRow In ds.Tables(0).Rows
                intCustomerID = Val("" & myRow.Item("CustomerID"))
            Next
        Catch Except As Exception
            Dim el As New ErrorLogging()
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(strAppName, strMethodName, Except.Message)
        End Try
        GetCustomerIDFromOrder = intCustomerID
    End Function

    ''' <summary>
    ''' Returns an empty string when no customer row exists or the read fails.
    ''' </summary>
    Public Function GetCustomerOrCompanyName(ByVal CustomerID As Integer) As String
        Dim strCustomerName As String = String.Empty
        Dim strSQL As String = "select ID, CompanyName, FullName, CompanyNameDefault from CustomersMain where ID=" & CustomerID
        Try
            Dim g As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = g.ReadData(strSQL)
            For Each myrow As DataRow In ds.Tables(0).Rows
                ' CompanyNameDefault chooses the name to return. True gives CompanyName, and
                ' anything else gives FullName.
                If myrow.Item("CompanyNameDefault") = True Then
                    strCustomerName = myrow.Item("CompanyName")
                Else
                    strCustomerName = myrow.Item("FullName")
                End If
            Next
        Catch Except As Exception
            Dim el As New ErrorLogging()
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(strAppName, strMethodName, Except.Message)
        End Try
        GetCustomerOrCompanyName = strCustomerName
    End Function

    ''' <summary>
    ''' Always False for any table other than InvoicesMain. For InvoicesMain, it returns True once a
    ''' row with that ID exists, and stays False if the read fails.
    ''' </summary>
    Public Function DoNotWriteDate(ByVal TableName As String, ByVal InvoiceID As Integer) As Boolean
        DoNotWriteDate = False
        If TableName = "InvoicesMain" Then
            strSQL = "select * from InvoicesMain where ID=" & InvoiceID
            Try
                Dim g As New GetData(ConnectionString)
                Dim ds As New DataSet
                ds = g.ReadData(strSQL)
                If ds.Tables(0).Rows.Count > 0 Then
                    DoNotWriteDate = True
                Else
                    DoNotWriteDate = False
                End If
            Catch Except As Exception
                Dim el As New ErrorLogging()
                Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim strMethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
                el.LogError(strAppName, strMethodName, Except.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Every SettingsMain row is read, so with several rows the last one's values remain. Null
    ''' columns become empty text through the "" &amp; concatenation.
    ''' </summary>
    Public Sub GetCompanyInfo()
        strSQL = "select Tax1Name, Tax2Name, BusinessName, Street, City, Phone, Fax, State, PostalCode from SettingsMain"
        Try
            Dim g As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = g.ReadData(strSQL)
            For Each myrow As DataRow In ds.Tables(0).Rows
                strTax1Name = "" & myrow.Item("Tax1Name")
                strTax2Name = "" & myrow.Item("Tax2Name")
                strBusinessName = "" & myrow.Item("BusinessName")
                strBusinessStreet = "" & myrow.Item("Street")
                ' Phone and fax are joined by one space, so "555-1000" and "555-1001" give
                ' "555-1000 555-1001".
                strBusinessPhoneFax = "" & myrow.Item("Phone") & " " & myrow.Item("Fax")
                ' For example, Springfield, IL and 62701 give "Springfield, IL 62701". With all
                ' three null, the result is ", " followed by a space.
                strBusinessCityStatePostalCode = "" & myrow.Item("City") & ", " & myrow.Item("State") & " " & myrow.Item("PostalCode")
            Next
        Catch Except As Exception
            Dim el As New ErrorLogging()
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(strAppName, strMethodName, Except.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up intCustomerID, which GetCustomerEquipmentID sets. When no row matches, the customer
    ''' fields are not cleared and keep their previous values.
    ''' </summary>
    Public Sub GetCustomerInfo()
        strSQL = "select Street, City, State, PostalCode, Email, ContactPhone from CustomersMain where ID=" & intCustomerID
        Try
            Dim g As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = g.ReadData(strSQL)
            For Each myrow As DataRow In ds.Tables(0).Rows
                strCustomerEmail = "" & myrow.Item("Email")
                strCustomerStreet = "" & myrow.Item("Street")
                strCustomerCityStatePostalCode = "" & myrow.Item("City") & ", " & myrow.Item("State") & " " & myrow.Item("PostalCode")
                strCustomerPhone = "" & myrow.Item("ContactPhone")
            Next
        Catch Except As Exception
            Dim el As New ErrorLogging()
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(strAppName, strMethodName, Except.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Looks up intEquipmentID. As in GetCustomerInfo, a missing row leaves the vehicle fields at
    ''' their previous values.
    ''' </summary>
    Public Sub GetVehicleInfo()
        strSQL = "select YearMakeModel, VIN, LicensePlate from CustomersEquipment where ID=" & intEquipmentID
        Try
            Dim g As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = g.ReadData(strSQL)
            For Each myrow As DataRow In ds.Tables(0).Rows
                strYearMakeModel = "" & myrow.Item("YearMakeModel")
                strVIN = "" & myrow.Item("VIN")
                strLicense = "" & myrow.Item("LicensePlate")
            Next
        Catch Except As Exception
            Dim el As New ErrorLogging()
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(strAppName, strMethodName, Except.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every snapshot column of one existing main row in a single UPDATE keyed by
    ''' EstimatesInvoicesID. Text values go through SqlText, while numbers and IDs are concatenated
    ''' unquoted.
    ''' </summary>
    Public Sub WriteEstimatesOrInvoicesMain(ByVal booDoNotWriteDate As Boolean, ByVal TableName As String, ByVal EstimatesInvoicesID As Integer, ByVal OrderID As Integer, ByVal OrderNumber As String, ByVal OrderType As String, ByVal CustomerID As Integer, ByVal EquipmentID As Integer, ByVal CustomerName As String, ByVal CustomerStreet As String, ByVal CustomerCityStatePostalCode As String, ByVal CustomerEmail As String, ByVal CustomerPhone As String, ByVal EmployeeName As String, ByVal YearMakeModel As String, ByVal VIN As String, ByVal License As String, ByVal Tax1Name As String, ByVal Tax2Name As String, ByVal BusinessName As String, ByVal BusinessStreet As String, ByVal BusinessCityStatePostalCode As String, ByVal BusinessPhoneFax As String, ByVal BusinessEmailAddress As String, ByVal BusinessWebsite As String, ByVal Mileage As Double, ByVal TTLLabor As Double, ByVal TTLParts As Double, ByVal TTLFuelOil As Double, ByVal TTLMisc As Double, ByVal TTLSublets As Double, ByVal TTLShopMats As Double, ByVal TTLTax1 As Double, ByVal TTLTax2 As Double, ByVal TTLTotal As Double, ByVal Notes As String, ByVal PaidText As String, ByVal TTLJobPacks As Double)
        Dim td As New TranslateDates
        Dim u As New Utils
        u.PauseTime(0)
        Dim r As RunSql
        Dim o As New DBGetSetCommon(ConnectionString)
        Dim e As New DBGetSetEquipment(ConnectionString)
        e.GetInfoByID(EquipmentID)

        strSQL = "Update " & TableName & " SET "
        ' PrintDate is refreshed on every write, whereas DatePrinted is set only when
        ' booDoNotWriteDate is False. Otherwise, the update leaves that column as it was.
        strSQL += "PrintDate='" & td.MakeUSDateLongDate(Date.Now.ToString) & "', "
        If booDoNotWriteDate = False Then
            strSQL += "DatePrinted='" & Date.Now.ToShortDateString & "', "
        End If
        strSQL += "OrderID=" & OrderID & ", "
        strSQL += "OrderNumber=" & OrderNumber & ", "
        strSQL += "OrderType='" & SqlText(OrderType) & "', "
        strSQL += "Tax1Name='" & SqlText(Tax1Name) & "', "
        strSQL += "Tax2Name='" & SqlText(Tax2Name) & "', "
        strSQL += "BusinessName='" & SqlText(BusinessName) & "', "
        strSQL += "BusinessStreet='" & SqlText(BusinessStreet) & "', "
        strSQL += "BusinessCityStatePostalCode='" & SqlText(BusinessCityStatePostalCode) & "', "
        strSQL += "BusinessEmailAddress='" & SqlText(BusinessEmailAddress) & "', "
        strSQL += "BusinessWebsite='" & SqlText(BusinessWebsite) & "', "
        strSQL += "BusinessPhoneFax='" & SqlText(BusinessPhoneFax) & "', "
        strSQL += "CustomerID=" & CustomerID & ", "
        strSQL += "CustomerName='" & SqlText(CustomerName) & "', "
        strSQL += "CustomerStreet='" & SqlText(CustomerStreet) & "', "
        strSQL += "CustomerCityStatePostalCode='" & SqlText(CustomerCityStatePostalCode) & "', "
        strSQL += "CustomerEmail='" & SqlText(CustomerEmail) & "', "
        strSQL += "CustomerPhone='" & SqlText(CustomerPhone) & "', "
        strSQL += "EmployeeName='" & SqlText(EmployeeName) & "', "
        strSQL += "EquipmentID=" & EquipmentID & ", "
        ' The YearMakeModel column takes EquipmentName from the DBGetSetEquipment lookup done at
        ' the top of this method, rather than the YearMakeModel argument.
        strSQL += "YearMakeModel='" & SqlText("" & e.EquipmentName) & "', "
        ' VIN is stored in the EIN column, license in TagNumber, and mileage in RunTimeCurrent.
        strSQL += "EIN='" & SqlText(VIN) & "', "
        strSQL += "TagNumber='" & SqlText(License) & "', "
        strSQL += "RunTimeCurrent=" & Mileage & ", "
        strSQL += "TTLLabor=" & TTLLabor & ", "
        strSQL += "TTLParts=" & TTLParts & ", "
        strSQL += "TTLMisc=" & TTLMisc & ", "
        strSQL += "TTLFuelOil=" & TTLFuelOil & ", "
        strSQL += "TTLSublets=" & TTLSublets & ", "
        strSQL += "TTLJobPacks=" & TTLJobPacks & ", "
        strSQL += "TTLShopMats=" & TTLShopMats & ", "
        strSQL += "TTLTax1=" & TTLTax1 & ", "
        strSQL += "TTLTax2=" & TTLTax2 & ", "
        strSQL += "TTLTotal=" & TTLTotal & ", "
        strSQL += "PaidText='" & SqlText(PaidText) & "',"
        strSQL += "Notes='" & SqlText(Notes) & "', "
        ' The footer is read from the InvoiceFooter setting at write time, and this closing value
        ' carries no trailing comma because the WHERE clause follows.
        strSQL += "Footer='" & SqlText("" & o.GetStringSetting("SettingsMain", "InvoiceFooter")) & "' "
        strSQL += "where ID=" & EstimatesInvoicesID
        r = New RunSql(ConnectionString)
        r.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Inserts one row into TableName for each OrdersItems row of the order. If the read or any
    ''' insert throws, the remaining items are skipped and the error is logged.
    ''' </summary>
    Public Sub WriteEstimatesOrInvoicesItems(ByVal TableName As String, ByVal EstimatesInvoicesID As Integer, ByVal OrderID As Integer)
        strSQL = "select * from OrdersItems where OrderID=" & OrderID
        Try
            Dim g As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = g.ReadData(strSQL)
            For Each myrow As DataRow In ds.Tables(0).Rows
                ' Null numeric columns turn into 0 through Val(""). Qty is a Double here and is
                ' converted to the Integer parameter with round-half-to-even, so 2.5 becomes 2 and
                ' 3.5 becomes 4.
                Call WriteInvoiceItems2(TableName, OrderID, "" & myrow.Item("ItemType"), "" & myrow.Item("ItemCode"), "" & myrow.Item("ItemName"), "" & myrow.Item("Comments"), "" & myrow.Item("PartCondition"), EstimatesInvoicesID, Val("" & myrow.Item("Qty")), Val("" & myrow.Item("LaborHours")), Val("" & myrow.Item("SinglePrice")), Val("" & myrow.Item("TotalPrice")), Val("" & myrow.Item("Tax1")), Val("" & myrow.Item("Tax2")))
            Next
        Catch Except As Exception
            Dim el As New ErrorLogging()
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(strAppName, strMethodName, Except.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds and runs one INSERT for a single item row. The text fields pass through SqlText.
    ''' </summary>
    Public Sub WriteInvoiceItems2(ByVal TableName As String, ByVal OrderID As Integer, ByVal ItemType As String, ByVal ItemCode As String, ByVal ItemName As String, ByVal Comments As String, ByVal PartCondition As String, ByVal EstimatesInvoicesID As Integer, ByVal Qty As Integer, ByVal LaborHours As Double, ByVal SinglePrice As Double, ByVal TotalPrice As Double, ByVal Tax1 As Double, ByVal Tax2 As Double)
        strSQL = "Insert into " & TableName & " ("
        strSQL += "OrderID, "
        strSQL += "ItemType, "
        strSQL += "ItemCode, "
        strSQL += "ItemName, "
        strSQL += "Qty, "
        strSQL += "LaborHours, "
        strSQL += "SinglePrice, "
        strSQL += "TotalPrice, "
        strSQL += "Tax1, "
        strSQL += "Tax2, "
        strSQL += "Comments, "
        strSQL += "PartCondition "
        ' The twelve values below must stay in the same order as the twelve column names above,
        ' because SQL pairs them by position.
        strSQL += ") Values ( "
        strSQL += "" & OrderID & ","
        strSQL += "'" & SqlText(ItemType) & "',"
        strSQL += "'" & SqlText(ItemCode) & "',"
        strSQL += "'" & SqlText(ItemName) & "',"
        strSQL += "'" & Qty & "',"
        strSQL += "'" & LaborHours & "',"
        strSQL += "'" & SinglePrice & "',"
        strSQL += "'" & TotalPrice & "',"
        strSQL += "'" & Tax1 & "',"
        strSQL += "" & Tax2 & ","
        strSQL += "'" & SqlText(Comments) & "',"
        strSQL += "'" & SqlText(PartCondition) & "'"
        strSQL += ")"
        Dim r As New RunSql(ConnectionString)
        r.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Overwrites an existing ReceivablesPayments row chosen by ID and does not insert one. Each
    ''' call blanks PaymentMethod and sets QuickbooksSynchronized to 0.
    ''' </summary>
    Public Sub WriteReceivablesPayment(ByVal ID As Integer, ByVal PaymentDate As Date, ByVal OrderID As Integer, ByVal CustomerID As Integer, ByVal TotalInvoiceAmount As Double, ByVal AmountPaid As Double, ByVal AmountOwed As Double, ByVal PartialPaymentNumber As Integer, ByVal ReceivablesMainID As Integer)
        Dim td As New TranslateDates
        Dim r As RunSql
        strSQL = "Update ReceivablesPayments SET "
        strSQL += "PaymentDate='" & td.MakeUSDateLongDate(PaymentDate.ToString) & "', "
        strSQL += "OrderID=" & OrderID & ", "
        strSQL += "CustomerID=" & CustomerID & ", "
        strSQL += "TotalInvoiceAmount=" & TotalInvoiceAmount & ", "
        strSQL += "AmountPaid=" & AmountPaid & ", "
        strSQL += "AmountOwed=" & AmountOwed & ", "
        strSQL += "PaymentMethod='',"
        strSQL += "PartialPaymentNumber=" & PartialPaymentNumber & ", "
        strSQL += "ReceivablesMainID=" & ReceivablesMainID & ", "
        strSQL += "QuickbooksSynchronized=0 "
        strSQL += " where ID=" & ID
        r = New RunSql(ConnectionString)
        r.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Adds a new receivables row for the order, with QuickBooksSynchronized set to 0.
    ''' </summary>
    Public Sub WriteReceivablesMain(ByVal DateTimeEntered As Date, ByVal CustomerID As Integer, ByVal OrderID As Integer, ByVal TotalInvoiceAmount As Double, ByVal AmountOwed As Double, ByVal AmountPaid As Double)
        Dim td As New TranslateDates
        Dim r As RunSql

        strSQL = "Insert into ReceivablesMain ("
        strSQL += "DateTimeEntered, "
        strSQL += "CustomerID, "
        strSQL += "OrderID, "
        strSQL += "TotalInvoiceAmount, "
        strSQL += "AmountOwed, "
        strSQL += "AmountPaid, "
        strSQL += "QuickBooksSynchronized "
        strSQL += ") Values ( "
        ' DateTimeEntered is turned into text by VB's default Date conversion, not by
        ' TranslateDates.
        strSQL += "'" & DateTimeEntered & "',"
        strSQL += "" & CustomerID & ","
        strSQL += "" & OrderID & ","
        strSQL += "" & TotalInvoiceAmount & ","
        strSQL += "" & AmountOwed & ","
        strSQL += "" & AmountPaid & ","
        strSQL += "0"
        strSQL += ")"
        r = New RunSql(ConnectionString)
        r.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Applies one payment by reading the current totals, then moving PaymentAmount from owed to
    ''' paid. For example, owed 100 and paid 40 with a 25 payment gives owed 75 and paid 65.
    ''' </summary>
    Public Sub UpdateReceivablesMain(ByVal OrderID As Integer, ByVal PaymentAmount As Double)
        Dim dblAMountOwed As Double = 0
        Dim dblAmountPaid As Double = 0
        strSQL = "select * from ReceivablesMain where OrderID=" & OrderID
        Try
            Dim g As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = g.ReadData(strSQL)
            For Each myrow As DataRow In ds.Tables(0).Rows
                ' If several rows share the OrderID, the last row's totals are used. If none are
                ' found or the read fails, both stay 0.
                dblAMountOwed = myrow.Item("AmountOwed")
                dblAmountPaid = myrow.Item("AmountPaid")
            Next
        Catch Except As Exception
            Dim el As New ErrorLogging()
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(strAppName, strMethodName, Except.Message)
        End Try

        Dim r As RunSql
        Dim strUpdateSQL As String
        strUpdateSQL = "Update ReceivablesMain SET "
        ' In VB, & binds looser than - and +, so the arithmetic is done before concatenation. The
        ' update then sets every row with this OrderID.
        strUpdateSQL += "AmountOwed=" & dblAMountOwed - PaymentAmount & ", "
        strUpdateSQL += "AmountPaid=" & PaymentAmount + dblAmountPaid & " "
        strUpdateSQL += "where OrderID=" & OrderID
        r = New RunSql(ConnectionString)
        r.RunQuery(strUpdateSQL, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Returns the ID of the last ReceivablesMain row for the order, or 0 when there is none or the
    ''' read fails.
    ''' </summary>
    Public Function GetReceivablesMainID(ByVal OrderID As Integer) As Integer
        Dim u As New Utils
        Dim receivablesMainID As Integer = 0
        u.PauseTime(2)
        strSQL = "select ID from ReceivablesMain where OrderID=" & OrderID
        Try
            Dim g As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = g.ReadData(strSQL)
            For Each myrow As DataRow In ds.Tables(0).Rows
                receivablesMainID = CInt(Val("" & myrow.Item("ID")))
            Next
        Catch Except As Exception
            Dim el As New ErrorLogging()
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(strAppName, strMethodName, Except.Message)
        End Try
        GetReceivablesMainID = receivablesMainID
    End Function

    ''' <summary>
    ''' Stores the order's customer and equipment IDs in the private fields for GetCustomerInfo and
    ''' GetVehicleInfo.
    ''' </summary>
    Public Sub GetCustomerEquipmentID(ByVal OrderID As Integer)
        ' Both are reset first, so a missing order or a failed read leaves 0 rather than the IDs
        ' from an earlier order.
        intCustomerID = 0
        intEquipmentID = 0
        Dim u As New Utils
        u.PauseTime(0)
        strSQL = "select ID, CustomerID, EquipmentID from OrdersMain where ID=" & OrderID
        Try
            Dim g As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = g.ReadData(strSQL)
            For Each myrow As DataRow In ds.Tables(0).Rows
                intCustomerID = Val("" & myrow.Item("CustomerID"))
                intEquipmentID = Val("" & myrow.Item("EquipmentID"))
            Next
        Catch Except As Exception
            Dim el As New ErrorLogging()
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(strAppName, strMethodName, Except.Message)
        End Try
    End Sub

End Class
