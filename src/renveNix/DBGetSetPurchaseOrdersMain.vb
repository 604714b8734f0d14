Option Explicit On
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System


''' <summary>
''' Holds one PurchaseOrdersMain row as properties. GetInfo fills them from the table, but WriteData
''' takes every column as an argument and ignores the properties, so a caller that edits a loaded
''' order must pass the property values back in explicitly.
''' </summary>
Public Class DBGetSetPurchaseOrdersMain


    ''' <summary>
    ''' Set once by the constructor and handed to GetData and RunSql for every query this class
    ''' runs.
    ''' </summary>
    Private Property ConnectionString As String
    Public Property OrderTitle As String
    Public Property PODate As Date
    Public Property SupplierID As Integer
    Public Property PONumber As Integer
    Public Property InvoiceNumber As Integer
    Public Property InvoiceDate As Date
    Public Property SubTotal As Double
    Public Property Tax1 As Double
    Public Property Tax2 As Double
    Public Property Total As Double
    Public Property DeliverBy As Date
    Public Property ShipVia As String
    Public Property FOB As String
    Public Property ShipToName As String
    Public Property ShipToStreet As String
    Public Property ShipToCity As String
    Public Property ShipToState As String
    Public Property ShipToPostalCode As String
    Public Property ShipToPhone As String
    Public Property BillToName As String
    Public Property BillToStreet As String
    Public Property BillToCity As String
    Public Property BillToState As String
    Public Property BillToPostalCode As String
    Public Property BillToPhone As String
    Public Property Status As String
    Public Property SubmittedByEmployeeID As Integer
    Public Property DateSubmitted As Date
    Public Property ApprovedByEmployeeID As Integer
    Public Property DateApproved As Date
    Public Property Notes As String
    Public Property Reference As String
    Public Property AccountNumber As String
    Public Property Instructions As String
    Public Property Terms As String

    Public Sub New(ByVal classConnectionString As String)
        Me.ConnectionString = classConnectionString
    End Sub

    Public Sub GetInfo(purchaseOrderID As Object)
        ' Val keeps only the leading number of the argument, so Nothing or "" gives ID=0 and
        ' "15abc" gives ID=15.
        Dim sqlString As String = "Select * from PurchaseOrdersMain where ID=" & Val("" & purchaseOrderID)


        Try
            Dim thisData As New GetData(Me.ConnectionString)
            Dim dsData As New DataSet

            dsData = thisData.ReadData(sqlString)

            ' If the query returns no rows the loop is skipped and every property keeps its
            ' previous value; with several rows the last row read wins.
            For Each oneRow As DataRow In dsData.Tables(0).Rows
                OrderTitle = "" & oneRow("OrderTitle")
                ' Prefixing "" turns a DBNull into an empty string, and CDate("") throws, so a
                ' null PODate ends the loop here while properties assigned earlier in the row stay
                ' set.
                PODate = CDate("" & oneRow("PODate"))
                ' CInt(Val(...)) maps null or non-numeric text to 0 and rounds fractions to the
                ' nearest even integer, e.g. "2.5" gives 2 and "3.5" gives 4.
                SupplierID = CInt(Val("" & oneRow("SupplierID")))
                PONumber = CInt(Val("" & oneRow("PONumber")))
                InvoiceNumber = CInt(Val("" & oneRow("InvoiceNumber")))
                ' Unlike PODate, CDate is applied to the raw field, so a DBNull here also throws
                ' and stops the load.
                InvoiceDate = CDate(oneRow("InvoiceDate"))
                SubTotal = Val("" & oneRow("SubTotal"))
                Tax1 = Val("" & oneRow("Tax1"))
                Tax2 = Val("" & oneRow("Tax2"))
                Total = Val("" & oneRow("Total"))
                DeliverBy = CDate(oneRow("DeliverBy"))
                ShipVia = "" & oneRow("ShipVia")
                FOB = "" & oneRow("FOB")
                ShipToName = "" & oneRow("ShipToName")
                ShipToStreet = "" & oneRow("ShipToStreet")
                ShipToCity = "" & oneRow("ShipToCity")
                ShipToState = "" & oneRow("ShipToState")
                ShipToPostalCode = "" & oneRow("ShipToPostalCode")
                ShipToPhone = "" & oneRow("ShipToPhone")
                BillToName = "" & oneRow("BillToName")
                BillToStreet = "" & oneRow("BillToStreet")
                BillToCity = "" & oneRow("BillToCity")
                BillToState = "" & oneRow("BillToState")
                BillToPostalCode = "" & oneRow("BillToPostalCode")
                ' DataRow column lookup falls back to a case-insensitive match when no exact name
                ' exists, so the lower-case name still resolves to the BillToPhone column.
                BillToPhone = "" & oneRow("billToPhone")
                Status = "" & oneRow("Status")
                SubmittedByEmployeeID = CInt(Val("" & oneRow("SubmittedByEmployeeID")))
                DateSubmitted = CDate(oneRow("DateSubmitted"))
                ApprovedByEmployeeID = CInt(Val("" & oneRow("ApprovedByEmployeeID")))
                DateApproved = CDate(oneRow("DateApproved"))
                Notes = "" & oneRow("Notes")
                Reference = "" & oneRow("Reference")
                AccountNumber = "" & oneRow("AccountNumber")
                Instructions = "" & oneRow("Instructions")
                Terms = "" & oneRow("Terms")

            Next

        Catch ex As Exception
            ' Errors are logged under this assembly and method name and not rethrown, so the
            ' caller gets no exception and cannot assume the properties were refreshed.
            Dim thisError As New ErrorLogging
            Dim assemblyName = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name

            thisError.LogError(assemblyName, methodName, ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Each parameter shadows the property of the same name, so the statement is built only from
    ''' the arguments and the object's properties are neither read nor changed.
    ''' </summary>
    Public Sub WriteData(dbID As Integer, OrderTitle As String, PODate As Date, SupplierID As Integer, PONumber As Integer, InvoiceNumber As Integer, InvoiceDate As Date, SubTotal As Double, Tax1 As Double, Tax2 As Double, Total As Double, DeliverBy As Date, ShipVia As String, FOB As String, ShipToName As String, ShipToStreet As String, ShipToCity As String, ShipToState As String, ShipToPostalCode As String, ShipToPhone As String, BillToName As String, BillToStreet As String, BillToCity As String, BillToState As String, BillToPostalCode As String, BillToPhone As String, Status As String, SubmittedByEmployeeID As String, DateSubmitted As Date, ApprovedByEmployeeID As Integer, DateApproved As Date, Notes As String, Reference As String, AccountNumber As String, Instructions As String, Terms As String)
        Dim sqlString As String


        sqlString = "Update PurchaseOrdersMain SET "
        ' Values are concatenated into the SQL text; every string column doubles its single
        ' quotes, e.g. O'Brien becomes O''Brien, so the quoted literal is not closed early.
        sqlString &= "OrderTitle='" & Replace(OrderTitle, "'", "''") & "', "
        ' Dates go through VB's implicit Date-to-String conversion, which follows the current
        ' culture's format, so the database must accept that text as a date.
        sqlString &= "PODate='" & PODate & "', "
        sqlString &= "SupplierID=" & SupplierID & ", "
        sqlString &= "PONumber=" & PONumber & ", "
        sqlString &= "InvoiceNumber=" & InvoiceNumber & ", "
        sqlString &= "InvoiceDate='" & InvoiceDate & "', "
        ' Invariant culture keeps the decimal separator a period, e.g. 1234.5 is written as 1234.5
        ' rather than 1234,5 under a comma-decimal culture.
        sqlString &= "SubTotal=" & SubTotal.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sqlString &= "Tax1=" & Tax1.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sqlString &= "Tax2=" & Tax2.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sqlString &= "Total=" & Total.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sqlString &= "DeliverBy='" & DeliverBy & "', "
        sqlString &= "ShipVia='" & Replace(ShipVia, "'", "''") & "', "
        sqlString &= "FOB='" & Replace(FOB, "'", "''") & "', "
        sqlString &= "ShipToName='" & Replace(ShipToName, "'", "''") & "', "
        sqlString &= "ShipToStreet='" & Replace(ShipToStreet, "'", "''") & "', "
        sqlString &= "ShipToCity='" & Replace(ShipToCity, "'", "''") & "', "
        sqlString &= "ShipToState='" & Replace(ShipToState, "'", "''") & "', "
        sqlString &= "ShipToPostalCode='" & Replace(ShipToPostalCode, "'", "''") & "', "
        sqlString &= "ShipToPhone='" & Replace(ShipToPhone, "'", "''") & "', "
        sqlString &= "BillToName='" & Replace(BillToName, "'", "''") & "', "
        sqlString &= "BillToStreet='" & Replace(BillToStreet, "'", "''") & "', "
        sqlString &= "BillToCity='" & Replace(BillToCity, "'", "''") & "', "
        sqlString &= "BillToState='" & Replace(BillToState, "'", "''") & "', "
        sqlString &= "BillToPostalCode='" & Replace(BillToPostalCode, "'", "''") & "', "
        sqlString &= "BillToPhone='" & Replace(BillToPhone, "'", "''") & "', "
        sqlString &= "Status='" & Replace(Status, "'", "''") & "', "
        ' This argument arrives as a String; Val turns "42" into 42 and "" into 0, so the unquoted
        ' value is still numeric.
        sqlString &= "SubmittedByEmployeeID=" & Val(SubmittedByEmployeeID) & ", "
        sqlString &= "DateSubmitted='" & DateSubmitted & "', "
        sqlString &= "ApprovedByEmployeeID=" & ApprovedByEmployeeID & ", "
        sqlString &= "DateApproved='" & DateApproved & "', "
        sqlString &= "Notes='" & Replace(Notes, "'", "''") & "', "
        sqlString &= "Reference='" & Replace(Reference, "'", "''") & "', "
        sqlString &= "AccountNumber='" & Replace(AccountNumber, "'", "''") & "', "
        sqlString &= "Instructions='" & Replace(Instructions, "'", "''") & "', "
        ' The last assignment ends with a space instead of a comma so the WHERE clause can follow
        ' directly.
        sqlString &= "Terms='" & Replace(Terms, "'", "''") & "' "


        ' Only the row with this ID is changed; an ID with no matching row makes the UPDATE affect
        ' nothing.
        sqlString &= "where ID=" & dbID

        Dim ds As New RunSql(Me.ConnectionString)
        ' The second argument labels the query as "DBGetSetPurchaseOrdersMain:WriteData"; nothing
        ' here catches exceptions, so anything RunQuery throws reaches the caller.
        ds.RunQuery(sqlString, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)


    End Sub


End Class
