Imports System.Reflection
Imports Tools
''' <summary>
''' Reads and writes appointment, recurring-appointment, customer, bay and settings rows by building
''' SQL text and handing it to RunSql.RunQuery for changes or GetData.ReadData for selects, using
''' the connection string given to the constructor. Text values pass through QuoteText first, while
''' numbers, booleans and dates are concatenated as VB's string form. Most reads walk every returned
''' row, so the last row wins, and log any exception through ErrorLogging before returning the value
''' the method started with. Some calls leave state for later ones: GetItemInfo and GetTaxAmounts
''' fill the private price and tax fields, GetServiceInfo fills the CreateOrder properties,
''' GetWeekMonthViewDates sets the shared range dates, and a shared counter feeds CreateUniqueID.
''' SetTimeOff chains CreateUniqueID, ParseDate and UpdateApptRecord to write a time-off
''' appointment.
''' </summary>
Public Class ApptProcs
    ''' <summary>
    ''' Set once by the constructor. Every RunSql, GetData, TaxProcs, settings helper and the OleDb
    ''' connection in GetServiceTotal is built from this value, so changing it redirects every later
    ''' call on this instance.
    ''' </summary>
    Public ConnectionString As String
    ''' <summary>
    ''' Item type, price, cost and tax flags from the last row that GetItemInfo read. If no row
    ''' matches, they keep whatever an earlier call left.
    ''' </summary>
    Private strItemType As String
    Private dblSinglePrice As Double
    Private dblCost As Double
    ''' <summary>
    ''' Tax amounts written by GetTaxAmounts, which resets both to 0 before filling only the ones
    ''' whose flag is True.
    ''' </summary>
    Private dblTax1 As Double
    Private dblTax2 As Double
    ''' <summary>
    ''' Fraction read by GetDiscountedPrice; a value of 0 makes that method return the amount
    ''' unchanged.
    ''' </summary>
    Private dblServiceDiscount As Double
    Private booTax1 As Boolean
    Private booTax2 As Boolean
    ''' <summary>
    ''' Instance date helper used by CreateUniqueID, UpdateRecurringRecord and WriteLastVisit.
    ''' UpdateApptRecord declares a local of the same name, which hides this one inside that method.
    ''' </summary>
    Dim TranslateDates As New TranslateDates
    ''' <summary>
    ''' Shared by every instance and raised by one on each CreateUniqueID call, so two IDs made in
    ''' the same second still differ in their trailing digits. It starts at 0, so the first ID ends
    ''' in 1.
    ''' </summary>
    Private Shared UniqueIDCounter As Int32
    ''' <summary>
    ''' Shared range set by GetWeekMonthViewDates. Being Shared, the last range computed by any
    ''' instance is the one every reader sees.
    ''' </summary>
    Public Shared dtApptStartDate As DateTime
    Public Shared dtApptEndDate As DateTime
    ''' <summary>
    ''' Filled by GetServiceInfo from an ItemsMain row. The two tax properties are written only when
    ''' the row's flag is True, so otherwise they keep their earlier value.
    ''' </summary>
    Public Property CreateOrderServicePrice As Double
    Public Property CreateOrderServiceCost As Double
    Public Property CreateOrderLaborHrs As Double
    Public Property CreateOrderLaborTax1 As Double
    Public Property CreateOrderLaborTax2 As Double

    ''' <summary>
    ''' Stores the connection string; nothing is opened here, and each method opens its own access
    ''' through the helpers.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Rewrites every listed column of one AppointmentsMain row. With UpdateByRefID True the row is
    ''' found by RefID, the RefID is left as it is, and ID is ignored. With False the row is found
    ''' by ID and RefID is overwritten with the value passed, which is how SetTimeOff gives a row a
    ''' new RefID.
    ''' </summary>
    Public Sub UpdateApptRecord(ByVal UpdateByRefID As Boolean, ByVal ID As Integer, ByVal RefID As String, ByVal StartDate As Date, ByVal StartTime As String, ByVal CustomerID As Integer, ByVal CustomerName As String, ByVal EmployeeID As Integer, ByVal EmployeeName As String, ByVal CellColor As String, ByVal Length As Integer, ByVal CustomerArrived As Boolean, ByVal AppointmentType As Integer, ByVal Deleted As Boolean, ByVal SentReminderEmail As Boolean, ByVal ServiceCategoryID As Integer, ByVal Service1ID As Integer, ByVal Service1Name As String, ByVal Service2ID As Integer, ByVal Service2Name As String, ByVal Service3ID As Integer, ByVal Service3Name As String, ByVal Service4ID As Integer, ByVal Service4Name As String, ByVal Service5ID As Integer, ByVal Service5Name As String, ByVal NoShow As Boolean, ByVal CheckedOut As Boolean, ByVal SalesItemCreated As Boolean, ByVal EquipmentID As Integer, ByVal Notes As String, ByVal ServiceDescription As String, SimpleAppointment As Boolean)
        Dim sqlString As String
        Dim TranslateDates As New TranslateDates
        sqlString = String.Empty
        sqlString = "Update AppointmentsMain SET "
        ' The date goes through MakeUSDate before it is quoted, so the stored text follows that
        ' helper's layout rather than the machine culture.
        sqlString = sqlString & "StartDate='" & TranslateDates.MakeUSDate(StartDate) & "', "
        sqlString = sqlString & "StartTime='" & QuoteText(StartTime) & "', "
        sqlString = sqlString & "CustomerID=" & CustomerID & ", "
        sqlString = sqlString & "CustomerName='" & QuoteText(CustomerName) & "', "
        sqlString = sqlString & "EmployeeName='" & QuoteText(EmployeeName) & "', "
        sqlString = sqlString & "EmployeeID=" & EmployeeID & ", "
        ' CellColor is inserted without quotes, so it must be numeric text; SetTimeOff passes an
        ' Integer that VB turns into digits.
        sqlString = sqlString & "CellColor=" & CellColor & ", "
        sqlString = sqlString & "Length=" & Length & ", "
        ' VB turns a Boolean into the text True or False when concatenated, so this line produces
        ' e.g. "CustomerArrived=True, ". The other flag columns work the same way.
        sqlString = sqlString & "CustomerArrived=" & CustomerArrived & ", "
        sqlString = sqlString & "AppointmentType=" & AppointmentType & ", "
        sqlString = sqlString & "Deleted=" & Deleted & ", "
        sqlString = sqlString & "SentReminderEmail=" & SentReminderEmail & ", "
        sqlString = sqlString & "ServiceCategoryID =" & ServiceCategoryID & ", "
        sqlString = sqlString & "Service1ID =" & Service1ID & ", "
        sqlString = sqlString & "Service1Name ='" & QuoteText(Service1Name) & "', "
        sqlString = sqlString & "Service2ID =" & Service2ID & ", "
        sqlString = sqlString & "Service2Name ='" & QuoteText(Service2Name) & "', "
        sqlString = sqlString & "Service3ID =" & Service3ID & ", "
        sqlString = sqlString & "Service3Name ='" & QuoteText(Service3Name) & "', "
        sqlString = sqlString & "Service4ID =" & Service4ID & ", "
        sqlString = sqlString & "Service4Name ='" & QuoteText(Service4Name) & "', "
        sqlString = sqlString & "Service5ID =" & Service5ID & ", "
        sqlString = sqlString & "Service5Name ='" & QuoteText(Service5Name) & "', "
        sqlString = sqlString & "NoShow =" & NoShow & ", "
        sqlString = sqlString & "CheckedOut =" & CheckedOut & ", "
        sqlString = sqlString & "EquipmentID =" & EquipmentID & ", "
        sqlString = sqlString & "SalesItemCreated =" & SalesItemCreated & ", "
        sqlString = sqlString & "Notes ='" & QuoteText(Notes) & "', "
        ' The trailing comma is needed because both branches below append ServiceDescription next.
        sqlString = sqlString & "SimpleAppointment =" & SimpleAppointment & ", "
        ' The WHERE key decides which branch runs: updating by RefID must not also set RefID, so
        ' only the ID branch writes it.
        If UpdateByRefID = True Then
            sqlString = sqlString & "ServiceDescription ='" & QuoteText(ServiceDescription) & "' "
            sqlString = sqlString & "where RefID='" & QuoteText(RefID) & "'"
        Else
            sqlString = sqlString & "ServiceDescription ='" & QuoteText(ServiceDescription) & "', "
            sqlString = sqlString & "RefID ='" & QuoteText(RefID) & "' "
            sqlString = sqlString & "where ID=" & ID & ""
        End If
        Dim sql As New RunSql(ConnectionString)
        ' The second argument is a "ClassName:MethodName" label, here
        ' "ApptProcs:UpdateApptRecord", built by reflection; every RunQuery call in this class
        ' passes the same kind of label.
        sql.RunQuery(sqlString, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal by doubling each apostrophe, e.g.
    ''' O'Neil becomes O''Neil. Nothing becomes an empty string, so callers never concatenate a
    ''' null.
    ''' </summary>
    Private Shared Function QuoteText(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Sets both CustomerInService and CustomerArrived on AppointmentsMain. The overload below
    ''' takes a table name and sets only CustomerInService.
    ''' </summary>
    Public Sub MarkAsInService(ByVal ApptID As Integer)
        Dim sqlText As String = String.Empty
        sqlText = "Update AppointmentsMain SET "
        sqlText = sqlText & "CustomerInService = True, "
        sqlText = sqlText & "CustomerArrived = True "
        sqlText = sqlText & "where ID=" & ApptID
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlText, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Sets CustomerArrived to True whatever its current value, so repeated calls leave it True.
    ''' The ID is a string joined into the SQL as is, so it must be numeric text. The message box
    ''' blocks until the user closes it.
    ''' </summary>
    Public Sub CustomerArrivedRoutine(ByVal ToggleArrivedID As String)
        Dim sqlText As String = "Update AppointmentsMain SET CustomerArrived=True where ID=" & ToggleArrivedID
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlText, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        MsgBox("Client marked as Arrived and Sales Ticket Created.")
    End Sub
    ''' <summary>
    ''' Writes one amount column of a sales ticket. FieldName becomes the column name and Amount is
    ''' quoted as text. For example, FieldName Total, Amount 12.5 and ID 7 give: Update
    ''' SalesTicketsMainSalon SET Total = '12.5' where ID=7. The Double-to-text step follows the
    ''' current culture.
    ''' </summary>
    Private Sub WriteSalesTotals(ByVal FieldName As String, ByVal Amount As Double, ByVal ID As Integer)
        Dim sqlText As String = "Update SalesTicketsMainSalon SET " & FieldName & " = '" & Amount & "' where ID=" & ID
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlText, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Results land in dblTax1 and dblTax2 rather than being returned. Resetting both to 0 first
    ''' means a False flag gives 0, not the previous call's tax.
    ''' </summary>
    Private Sub GetTaxAmounts(ByVal Amount As Double, ByVal Tax1 As Boolean, ByVal Tax2 As Boolean)
        Dim tax As New TaxProcs(ConnectionString)
        dblTax1 = 0.0
        dblTax2 = 0.0
        If Tax1 = True Then
            dblTax1 = tax.GetTax1(Amount)
        End If
        If Tax2 = True Then
            dblTax2 = tax.GetTax2(Amount)
        End If
    End Sub
    ''' <summary>
    ''' Returns the RefID of the appointment with this ID as an Object: 0 when no row matches or the
    ''' read fails. If several rows matched, the last one read would win.
    ''' </summary>
    Private Function GetRefID(ByVal ApptID As Integer)
        Dim results As Object = 0
        Dim sqlText As String = String.Empty
        sqlText = "SELECT ID, RefID from AppointmentsMain where ID=" & ApptID
        Try
            Dim ds As DataSet
            Dim dbRead As New GetData(ConnectionString)
            ds = New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                results = pRow("RefID")
            Next
        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try
        Return results
    End Function
    ''' <summary>
    ''' Returns the appointment's EmployeeName as an Object, or an empty string when no row matches
    ''' or the read fails.
    ''' </summary>
    Private Function GetApptEmployeeName(ByVal ApptID As Integer)
        Dim results As Object = ""
        Dim sqlText As String = String.Empty
        sqlText = "SELECT ID, EmployeeName from AppointmentsMain where ID=" & ApptID
        Try
            Dim ds As DataSet
            Dim dbRead As New GetData(ConnectionString)
            ds = New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                results = pRow("EmployeeName")
            Next
        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try
        Return results
    End Function

    ''' <summary>
    ''' Loads one ItemsMainSalon row into the private item fields, so callers read strItemType,
    ''' dblSinglePrice, dblCost, booTax1 and booTax2 afterwards. A failed read is logged and leaves
    ''' the fields as they were.
    ''' </summary>
    Private Sub GetItemInfo(ByVal ItemID As Integer)
        Dim sqlText As String = String.Empty
        sqlText = "select * from ItemsMainSalon where ID=" & ItemID
        Try
            Dim dbRead As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                strItemType = pRow("ItemType")
                dblSinglePrice = pRow("NormalPrice")
                dblCost = pRow("Cost")
                ' The tax flags are treated as numeric here: only a stored 1 counts as taxable,
                ' and any other number gives False.
                If pRow("Tax1") = 1 Then
                    booTax1 = True
                Else
                    booTax1 = False
                End If
                If pRow("Tax2") = 1 Then
                    booTax2 = True
                Else
                    booTax2 = False
                End If
            Next

        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies dblServiceDiscount as a fraction of Amount. With Amount 50 and a discount of 0.1,
    ''' the result is 50 - 5 = 45; with a discount of 0, Amount comes back unchanged.
    ''' </summary>
    Private Function GetDiscountedPrice(ByVal Amount As Double)
        Dim Answer As Object
        Answer = Amount
        If dblServiceDiscount <> 0 Then
            Answer = Amount - (Amount * dblServiceDiscount)
        End If
        Return Answer
    End Function

    ''' <summary>
    ''' Marks an appointment as turned into a ticket by setting Ticketed to 1 on the row with this
    ''' ID.
    ''' </summary>
    Private Sub UpdateSchedRecordTicketed(ByVal ID As Integer)
        Dim sqlString As String
        sqlString = String.Empty
        sqlString = "Update AppointmentsMain SET "
        sqlString = sqlString & "Ticketed=1"
        sqlString = sqlString & " where ID=" & ID
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlString, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Deletes the row outright rather than setting the Deleted column that UpdateApptRecord
    ''' writes. The overload below does the same on a named table.
    ''' </summary>
    Public Sub RemoveAppointment(ByVal ApptID As Integer)
        Dim sqlText As String = "DELETE FROM AppointmentsMain where ID=" & ApptID
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlText, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Dim pauseUtils As New Utils
        pauseUtils.PauseTime(0)
    End Sub
    ''' <summary>
    ''' Adds one RecurringAppointments row. The column list and the value list both have 18 entries
    ''' in the same order, so a column added or moved here must be matched in both lists. Most
    ''' values are single-quoted even when numeric; WeekNumber, NumOfMonths and NumOfWeeks are not.
    ''' </summary>
    Private Sub InsertIntoRecurranceTable(ByVal EmployeeID As Integer, ByVal CustomerID As Integer, ByVal ApptTime As String, ByVal LastAppt As Date, ByVal NextAppt As Date, ByVal Service1ID As Integer, ByVal Service2ID As Integer, ByVal Service3ID As Integer, ByVal Service4ID As Integer, ByVal Service5ID As Integer, ByVal TotalDurationAmount As Integer, ByVal RecurType As String, ByVal WeekNumber As Integer, ByVal DayName As String, ByVal NumOfMonths As Int16, ByVal NumOfWeeks As Integer, ByVal EndRecur As Integer, ByVal Status As String)
        Dim sqlString As String = "Insert into RecurringAppointments ("
        sqlString = sqlString & "EmployeeID, "
        sqlString = sqlString & "CustomerID, "
        sqlString = sqlString & "ApptTime, "
        sqlString = sqlString & "LastAppt, "
        sqlString = sqlString & "NextAppt, "
        sqlString = sqlString & "Service1ID, "
        sqlString = sqlString & "Service2ID, "
        sqlString = sqlString & "Service3ID, "
        sqlString = sqlString & "Service4ID, "
        sqlString = sqlString & "Service5ID, "
        sqlString = sqlString & "TotalDurationAmount, "
        sqlString = sqlString & "RecurType, "
        sqlString = sqlString & "WeekNumber, "
        sqlString = sqlString & "DayName, "
        sqlString = sqlString & "NumOfMonths, "
        sqlString = sqlString & "NumOfWeeks, "
        sqlString = sqlString & "EndRecur, "
        ' Last column, so no comma follows.
        sqlString = sqlString & "Status "
        sqlString = sqlString & ") Values ( "
        sqlString = sqlString & "'" & EmployeeID & "',"
        sqlString = sqlString & "'" & CustomerID & "',"
        sqlString = sqlString & "'" & QuoteText(ApptTime) & "',"
        ' LastAppt and NextAppt use VB's default Date-to-text conversion, which follows the
        ' current culture, not MakeUSDate as UpdateApptRecord does.
        sqlString = sqlString & "'" & LastAppt & "',"
        sqlString = sqlString & "'" & NextAppt & "',"
        sqlString = sqlString & "'" & Service1ID & "',"
        sqlString = sqlString & "'" & Service2ID & "',"
        sqlString = sqlString & "'" & Service3ID & "',"
        sqlString = sqlString & "'" & Service4ID & "',"
        sqlString = sqlString & "'" & Service5ID & "',"
        sqlString = sqlString & "'" & TotalDurationAmount & "',"
        sqlString = sqlString & "'" & QuoteText(RecurType) & "',"
        sqlString = sqlString & "" & WeekNumber & ","
        sqlString = sqlString & "'" & QuoteText(DayName) & "',"
        sqlString = sqlString & "" & NumOfMonths & ","
        sqlString = sqlString & "" & NumOfWeeks & ","
        sqlString = sqlString & "'" & EndRecur & "',"
        sqlString = sqlString & "'" & QuoteText(Status) & "'"
        sqlString = sqlString & ")"
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlString, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Returns the customer's ContactPhone, or an empty string when no row matches or the read
    ''' fails. Prefixing "" turns a DBNull phone into an empty string instead of throwing.
    ''' </summary>
    Public Function GetCustomerContactPhone(ByVal CustomerID As Integer)
        Dim results As Object = String.Empty
        Dim sqlText As String = String.Empty
        sqlText = "select ID, ContactPhone from CustomersMain where ID=" & CustomerID
        Try
            Dim ds As DataSet
            Dim dbRead As New GetData(ConnectionString)
            ds = New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                results = "" & pRow("ContactPhone")
            Next
        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try
        Return results
    End Function
    ''' <summary>
    ''' Fills a message template with appointment details and returns the result as an Object.
    ''' Services 2 to 5 are appended only when they are not blank after trimming. They are joined
    ''' with no separator, so Cut and Color give CutColor.
    ''' </summary>
    Public Function GetConstants(ByVal Data As String, ByVal CustomerName As String, ByVal ApptDate As Date, ByVal ApptTime As String, ByVal Employee As String, ByVal Phone As String, ByVal Email As String, ByVal Service1 As String, ByVal Service2 As String, ByVal Service3 As String, ByVal Service4 As String, ByVal Service5 As String)
        Dim Answer As Object = ""
        Dim Service As String
        Service = Service1
        If Trim(Service2) <> "" Then
            Service = Service + Service2
        End If
        If Trim(Service3) <> "" Then
            Service = Service + Service3
        End If
        If Trim(Service4) <> "" Then
            Service = Service + Service4
        End If
        If Trim(Service5) <> "" Then
            Service = Service + Service5
        End If

        ' Replace compares case-sensitively by default, so the tokens must match their exact case
        ' in the template. The date is inserted with VB's culture-dependent date text.
        Data = Replace(Data, "<**customer**>", CustomerName)
        Data = Replace(Data, "<**date**>", ApptDate)
        Data = Replace(Data, "<**time**>", ApptTime)
        Data = Replace(Data, "<**bay**>", Employee)
        Data = Replace(Data, "<**service**>", Service)

        Answer = Data
        Return Answer
    End Function
    ''' <summary>
    ''' Builds an appointment RefID from three parts: the login ID, the current date and time with
    ''' every '/', ':' and space removed, and a three-digit random number followed by the shared
    ''' counter. The counter is not padded, so IDs grow one digit longer at 10, 100 and so on.
    ''' </summary>
    Public Function CreateUniqueID(ByVal loginID As String)
        UniqueIDCounter = UniqueIDCounter + 1
        Dim myID As Object = loginID & TranslateDates.MakeUSDateLongDate(Date.Now)
        myID = Replace(myID, "/", "")
        myID = Replace(myID, ":", "")
        myID = Replace(myID, " ", "")
        Dim intRndID As Int32
        ' Reseeds VB's random generator from the system timer before each draw.
        Randomize()
        ' Rnd returns a value in [0,1), so this gives 1 to 100. For example, Rnd 0.257 gives
        ' 100*0.257+1 = 26.7, which Int cuts to 26, formatted below as 026.
        intRndID = CInt(Int(100 * Rnd() + 1))
        myID = myID & Format(intRndID, "000") & CStr(UniqueIDCounter)
        Return myID
    End Function
    ''' <summary>
    ''' Returns a vehicle's ImageName, or an empty string when the customer has none or the read
    ''' fails. The select has no ORDER BY, so with several vehicles the value is from whichever row
    ''' the database returns last.
    ''' </summary>
    Public Function GetCustomerFirstVehicle(ByVal CustomerID As Integer)
        Dim results As Object = String.Empty
        Dim sqlText As String = String.Empty
        sqlText = "Select ID, ImageName from CustomersVehicles where CustomerID=" & CustomerID
        Try
            Dim ds As DataSet
            Dim dbRead As New GetData(ConnectionString)
            ds = New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                results = "" & pRow("ImageName")
            Next
        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try
        Return results
    End Function

    ''' <summary>
    ''' Sets the shared range for the view. In week view it backs up to the Sunday on or before
    ''' DateClicked; for example, a Wednesday goes back 3 days, and the end is seven days later, on
    ''' the next Sunday. Any other ViewType takes the month branch. The time of day in DateClicked
    ''' is carried into both dates.
    ''' </summary>
    Public Sub GetWeekMonthViewDates(ByVal DateClicked As DateTime, ByVal ViewType As Integer)
        If ViewType = Enums.SchedulingViewType.WeekView Then
            If DateClicked.DayOfWeek = DayOfWeek.Sunday Then
                dtApptStartDate = DateClicked
            ElseIf DateClicked.DayOfWeek = DayOfWeek.Monday Then
                dtApptStartDate = DateClicked.AddDays(-1)
            ElseIf DateClicked.DayOfWeek = DayOfWeek.Tuesday Then
                dtApptStartDate = DateClicked.AddDays(-2)
            ElseIf DateClicked.DayOfWeek = DayOfWeek.Wednesday Then
                dtApptStartDate = DateClicked.AddDays(-3)
            ElseIf DateClicked.DayOfWeek = DayOfWeek.Thursday Then
                dtApptStartDate = DateClicked.AddDays(-4)
            ElseIf DateClicked.DayOfWeek = DayOfWeek.Friday Then
                dtApptStartDate = DateClicked.AddDays(-5)
            ElseIf DateClicked.DayOfWeek = DayOfWeek.Saturday Then
                dtApptStartDate = DateClicked.AddDays(-6)
            End If
            dtApptEndDate = dtApptStartDate.AddDays(7)
        Else
            dtApptStartDate = GetFirstDayOfMonth(DateClicked)
            ' Thirty-five days is five weeks from the 1st. For a 30-day month the end falls on day
            ' 6 of the next month, and for a 31-day month on day 5.
            dtApptEndDate = dtApptStartDate.AddDays(35)
        End If
    End Sub
    ''' <summary>
    ''' Steps back Day-1 days; for example, day 17 minus 16 days gives day 1. The time of day is
    ''' kept.
    ''' </summary>
    Private Function GetFirstDayOfMonth(ByVal dtDate As System.DateTime) As _
System.DateTime
        'create returnDate and set it to the passed-in date
        Dim ReturnDate As DateTime = dtDate

        'return the first of the month
        ReturnDate = ReturnDate.AddDays(-(ReturnDate.Day - 1))
        Return ReturnDate
    End Function
    ''' <summary>
    ''' Builds the 1st of the given month in the current year, so the AddDays below adds 0. A month
    ''' outside 1 to 12 makes the DateTime constructor throw ArgumentOutOfRangeException.
    ''' </summary>
    Private Function GetFirstDayOfMonth(ByVal iMonth As Integer) As DateTime
        'create return date from the passed in month
        Dim ReturnDate As DateTime = New DateTime( _
          System.DateTime.Now.Year, _
          iMonth, _
          1)

        'return the first of the month
        ReturnDate = ReturnDate.AddDays(-(ReturnDate.Day - 1))
        Return ReturnDate
    End Function
    ''' <summary>
    ''' AddMonths clamps to the target month's length, so subtracting the new day number lands on
    ''' the last day of the original month. For example, day 31 of a month followed by a 28-day
    ''' month becomes day 28, and going back 28 days returns to day 31.
    ''' </summary>
    Private Function GetLastDayOfMonth(ByVal dtDate As System.DateTime) As _
System.DateTime
        'create returnDate and set it to the passed in data
        Dim ReturnDate As DateTime = dtDate
        'add a month to the ReturnDate
        ReturnDate = ReturnDate.AddMonths(1)

        'retreat one day to end up with the last day of the
        'earlier month
        ReturnDate = ReturnDate.AddDays(-(ReturnDate.Day))
        Return ReturnDate
    End Function

    ''' <summary>
    ''' The table name is joined into the SQL as is, so it must be a real table that has
    ''' CustomerInService and ID columns.
    ''' </summary>
    Public Sub MarkAsInService(ByVal ApptID As Integer, AppointmentTable As String)
        Dim sqlText As String = String.Empty
        sqlText = "Update " & AppointmentTable & " SET "
        sqlText = sqlText & "CustomerInService = True "
        sqlText = sqlText & "where ID=" & ApptID
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlText, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Same delete as the one-argument overload, on the table named by ApptTableName.
    ''' </summary>
    Public Sub RemoveAppointment(ByVal ApptID As Integer, ApptTableName As String)
        Dim sqlText As String = String.Empty
        sqlText = "DELETE FROM " & ApptTableName & " where ID=" & ApptID
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlText, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Dim pauseUtils As New Utils
        pauseUtils.PauseTime(0)
    End Sub

    ''' <summary>
    ''' Rewrites DateCreated, CustomerID and TypeOfRecur on one recurring row. The date is first
    ''' reduced to ToShortDateString, which follows the current culture, and then passed through
    ''' MakeUSDate.
    ''' </summary>
    Public Sub UpdateRecurringRecord(ByVal RecurringID As Integer, ByVal DateCreated As Date, ByVal CustomerID As Integer, ByVal TypeOfRecur As String)

        Dim sqlText As String = String.Empty
        sqlText = "Update RecurringAppointments SET "
        sqlText = sqlText & "DateCreated='" & TranslateDates.MakeUSDate(DateCreated.ToShortDateString) & "', "
        sqlText = sqlText & "CustomerID=" & CustomerID & ", "
        sqlText = sqlText & "TypeOfRecur='" & QuoteText(TypeOfRecur) & "' "
        sqlText = sqlText & "where ID=" & RecurringID
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlText, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Has no WHERE clause, so every SettingsMain row gets the fixed start time.
    ''' WriteGenericEndTime does the same for the end time.
    ''' </summary>
    Public Sub WriteGenericStartTime()
        Dim sqlText As String = String.Empty
        sqlText = "Update SettingsMain SET "
        sqlText = sqlText & "WorkDayStartTime='8:00 AM'"
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlText, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    Public Sub WriteGenericEndTime()
        Dim sqlText As String = String.Empty
        sqlText = "Update SettingsMain SET "
        sqlText = sqlText & "WorkDayEndTime='6:00 PM'"
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlText, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub


    ''' <summary>
    ''' Renumbers NotebookSortOrder as 1, 2, 3… in BayName order; for example, bays B, A, C become
    ''' A=1, B=2, C=3. Each bay is a separate update. If one fails, the exception ends the loop and
    ''' is logged, so bays already done keep their new numbers and the rest keep their old ones.
    ''' </summary>
    Public Sub UpdateBaySortOrder()
        Dim sqlText As String = "select ID, BayName from BaysMain  order by BayName"
        Dim sqlUpdate As String = String.Empty
        Dim intCounter As Integer = 1
        Try
            Dim dbRead As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                sqlUpdate = "Update BaysMain SET "
                sqlUpdate = sqlUpdate & "NotebookSortOrder=" & intCounter & " "
                sqlUpdate += "where ID=" & pRow("ID")
                Dim sql As New RunSql(ConnectionString)
                sql.RunQuery(sqlUpdate, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
                intCounter = intCounter + 1
            Next

        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Writes each appointment's RefID back onto its own row. Because of the "" prefix, a DBNull
    ''' RefID is stored as an empty string. The completion message appears even if the loop stopped
    ''' on a logged error, since it is outside the Try.
    ''' </summary>
    Public Sub ReindexAppointments()
        Dim sqlText As String = "select ID, RefID from AppointmentsMain"
        Try
            Dim counter As Int32
            counter = 0
            Dim ds As DataSet
            Dim dbRead As New GetData(ConnectionString)
            ds = New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                Dim sqlString As String
                sqlString = "Update AppointmentsMain SET RefID = '" & QuoteText("" & pRow("RefID")) & "' where ID=" & pRow("ID")
                Dim sql As New RunSql(ConnectionString)
                sql.RunQuery(sqlString, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
                counter = counter + 3
            Next
        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try
        MsgBox("Reindexing is Complete.")
    End Sub

    ''' <summary>
    ''' Flips NoShow for the appointments with this RefID and returns the new value as "True" or
    ''' "False". The starting value "True" is what gets written when no row matches or the read
    ''' fails. With several matching rows, the last row read decides, and the update then sets the
    ''' same value on all of them.
    ''' </summary>
    Public Function ToggleNoShow(ByVal refID As String) As String
        Dim NewValue As String = "True"
        Dim sqlText As String = "select ID, NoShow from AppointmentsMain where RefID = '" & QuoteText(refID) & "'"
        Try
            Dim counter As Int32
            counter = 0
            Dim ds As DataSet
            Dim dbRead As New GetData(ConnectionString)
            ds = New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                If pRow("NoShow") = False Then
                    NewValue = "True"
                Else
                    NewValue = "False"
                End If
            Next
        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try
        Dim sqlString As String
        ' CBool turns "True" back into a Boolean, which concatenates as True or False in the SQL.
        sqlString = "Update AppointmentsMain SET NoShow=" & CBool(NewValue) & " where RefID = '" & QuoteText(refID) & "'"
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlString, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Return NewValue
    End Function

    ''' <summary>
    ''' Stores the visit date as ToShortDateString text passed through MakeUSDate, the same route
    ''' UpdateRecurringRecord uses.
    ''' </summary>
    Public Sub WriteLastVisit(ByVal dateToWrite As DateTime, ByVal customerID As Integer)
        Dim sqlString As String = "Update CustomersMain set "
        sqlString = sqlString & "LastVisit= '" & TranslateDates.MakeUSDate(dateToWrite.ToShortDateString) & "'"
        sqlString = sqlString & " where ID=" & customerID
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlString, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Checks run in order: a blank description stops with a prompt, then invalid email settings
    ''' stop with a message, and only then is the appointment read. For each matching row, an
    ''' arrived or in-service customer ends the whole method with a message. Otherwise the customer
    ''' is loaded and the send-email form is shown modally with the reminder subject, body and the
    ''' customer's email.
    ''' </summary>
    Public Sub SendReminderEmail(ByVal refID As String, ByVal serviceDescription As String, ByVal loginID As String, ByVal appInitials As String)
        If Trim(serviceDescription) = String.Empty Then
            MsgBox("Please choose an appointment.")
            Exit Sub
        End If

        Dim dbSettings As New DBGetSetSettings(ConnectionString)

        If dbSettings.PassEmailSettingsCheck() = False Then
            MsgBox("Invalid Email Settings. Please update in Settings.")
            Exit Sub
        End If

        Dim sqlText As String = String.Empty
        sqlText = "select ID, RefID, CustomerID, CustomerName, CustomerInService, CustomerArrived from AppointmentsMain where RefID='" & QuoteText(refID) & "'"
        Try
            Dim ds As DataSet
            Dim dbRead As New GetData(ConnectionString)
            ds = New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                If pRow("CustomerArrived") = True Then
                    MsgBox("Customer has already arrived.")
                    Exit Sub
                End If
                If pRow("CustomerInService") = True Then
                    MsgBox("Customer is in service.")
                    Exit Sub
                End If
                Dim dbCustomer As New DBGetSetCustomers(ConnectionString)
                dbCustomer.GetInfo(CInt(Val("" & pRow("CustomerID"))))

                ' The form is created by name through reflection; passing True to GetType makes a
                ' missing type throw, which the Catch logs. The variable is typed Object, so
                ' ShowDialog is resolved late, at run time.
                Dim frmSendEmail As Object = Activator.CreateInstance(Type.GetType("Tools.frmSendEmail, Tools", True), ConnectionString, appInitials, dbSettings.AppointmentReminderMessageSubject, dbSettings.AppointmentReminderMessageBody, dbCustomer.Email)
                frmSendEmail.ShowDialog()
            Next
        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Weekday with Sunday as the first day returns 1 to 7, mapped to English day names whatever
    ''' the culture. DayName below applies the same mapping.
    ''' </summary>
    Public Function GetDayName(ByVal OnlineDate As DateTime) As String
        Dim DayName As String = String.Empty
        If Weekday(OnlineDate, FirstDayOfWeek.Sunday) = 1 Then
            DayName = "Sunday"
        ElseIf Weekday(OnlineDate, FirstDayOfWeek.Sunday) = 2 Then
            DayName = "Monday"
        ElseIf Weekday(OnlineDate, FirstDayOfWeek.Sunday) = 3 Then
            DayName = "Tuesday"
        ElseIf Weekday(OnlineDate, FirstDayOfWeek.Sunday) = 4 Then
            DayName = "Wednesday"
        ElseIf Weekday(OnlineDate, FirstDayOfWeek.Sunday) = 5 Then
            DayName = "Thursday"
        ElseIf Weekday(OnlineDate, FirstDayOfWeek.Sunday) = 6 Then
            DayName = "Friday"
        ElseIf Weekday(OnlineDate, FirstDayOfWeek.Sunday) = 7 Then
            DayName = "Saturday"
        End If
        Return DayName
    End Function
    Public Function DayName(ByVal DateToTranslate As DateTime) As String
        Dim dayNameText As String = String.Empty

        If Weekday(DateToTranslate, FirstDayOfWeek.Sunday) = 1 Then
            dayNameText = "Sunday"
        ElseIf Weekday(DateToTranslate, FirstDayOfWeek.Sunday) = 2 Then
            dayNameText = "Monday"
        ElseIf Weekday(DateToTranslate, FirstDayOfWeek.Sunday) = 3 Then
            dayNameText = "Tuesday"
        ElseIf Weekday(DateToTranslate, FirstDayOfWeek.Sunday) = 4 Then
            dayNameText = "Wednesday"
        ElseIf Weekday(DateToTranslate, FirstDayOfWeek.Sunday) = 5 Then
            dayNameText = "Thursday"
        ElseIf Weekday(DateToTranslate, FirstDayOfWeek.Sunday) = 6 Then
            dayNameText = "Friday"
        ElseIf Weekday(DateToTranslate, FirstDayOfWeek.Sunday) = 7 Then
            dayNameText = "Saturday"
        End If
        Return dayNameText
    End Function
    ''' <summary>
    ''' The day name becomes part of the column names, so Monday gives MondayStartTime and
    ''' MondayWork=1. It must therefore match a column prefix in EmployeesMain exactly.
    ''' </summary>
    Private Function GetTodayStartTime(ByVal employeeName_1 As String, ByVal dayName_1 As String, ByVal appInitials_1 As String) As DateTime
        Dim dbSettings As New DBGetSetSettings(ConnectionString)
        Dim sqlText As String = String.Empty
        sqlText = "select ID, " & dayName_1 & "StartTime from EmployeesMain where " & dayName_1 & "Work=1 and FullName='" & QuoteText(employeeName_1) & "'"
        Try
            Dim dbRead As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                If pRow("CustomerArrived") = True Then
                    MsgBox("Customer has already arrived.")
                    Exit Function
                End If
                If pRow("CustomerInService") = True Then
                    MsgBox("Customer is in service.")
                    Exit Function
                End If
                Dim dbCustomer As New DBGetSetCustomers(ConnectionString)
                dbCustomer.GetInfo(CInt(Val("" & pRow("CustomerID"))))

                Dim frmSendEmail As Object = Activator.CreateInstance(Type.GetType("Tools.frmSendEmail, Tools", True), ConnectionString, appInitials_1, dbSettings.AppointmentReminderMessageSubject, dbSettings.AppointmentReminderMessageBody, dbCustomer.Email)
                frmSendEmail.ShowDialog()

            Next
        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Returns the input's text unchanged. If the conversion to String throws, or the input is
    ''' Nothing and Split throws, the empty string is returned instead.
    ''' </summary>
    Public Function ParseTime(ByVal TimeToParse As Object) As String
        Dim msg As String()
        Dim AnswerTime As String = String.Empty
        Try
            Dim Data As String = TimeToParse
            msg = Data.Split(" "c)
            AnswerTime = Data
        Catch ex As Exception

        End Try

        Return AnswerTime

    End Function
    ''' <summary>
    ''' Returns the text before the first space; for a value shaped like "&lt;date&gt; &lt;time&gt;"
    ''' that is the date part. Text with no space comes back whole. There is no Try, so Nothing
    ''' raises a NullReferenceException to the caller.
    ''' </summary>
    Public Function ParseDate(ByVal TimeToParse As Object)
        Dim answer As Object
        Dim msg As String()
        Dim Data As String = TimeToParse
        msg = Data.Split(" "c)
        answer = msg(0)
        Return answer
    End Function

    ''' <summary>
    ''' Returns the appointment's RecurringID, or 0 when no row matches or the read fails. Val makes
    ''' a null or non-numeric value 0 rather than throwing.
    ''' </summary>
    Public Function GetRecurringID(ByVal refID_1 As String) As Integer
        Dim results As Integer = 0
        Dim sqlText As String = "SELECT ID, RecurringID from AppointmentsMain where RefID='" & QuoteText(refID_1) & "'"
        Try
            Dim ds As DataSet
            Dim dbRead As New GetData(ConnectionString)
            ds = New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                results = CInt(Val("" & pRow("RecurringID")))
            Next
        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try
        Return results
    End Function
    ''' <summary>
    ''' Returns the customer's ApptMessage text, or an empty string; the variable is called
    ''' customerName but holds the message. CInt throws if customerID_1 cannot be converted to a
    ''' number.
    ''' </summary>
    Public Function GetApptMessage(ByVal customerID_1 As Object) As String
        Dim customerName As String = String.Empty

        Dim dbCust As New DBGetSetCustomers(ConnectionString)
        dbCust.GetInfo(CInt(customerID_1))
        If dbCust.ApptMessage <> String.Empty Then
            customerName = dbCust.ApptMessage
        End If
        Return customerName

    End Function
    ''' <summary>
    ''' Updates only the customer, phone, color, length and service columns of the row with this ID,
    ''' leaving date, time, employee and status flags alone. Unlike UpdateApptRecord, it writes
    ''' Phone.
    ''' </summary>
    Public Sub ModifyApptRecord(ByVal dbID_1 As Integer, ByVal CustomerID_1 As Integer, ByVal CustomerName_1 As String,
                                ByVal Phone_1 As String, ByVal CellColor_1 As String, ByVal Duration_1 As Integer,
                                ByVal ServiceCategoryID_1 As Integer, ByVal Service1ID_1 As Integer, ByVal Service1Name_1 As String, ByVal Service2ID_1 As Integer, ByVal Service2Name_1 As String,
                                ByVal Service3ID_1 As Integer, ByVal Service3Name_1 As String, ByVal Service4ID_1 As Integer, ByVal Service4Name_1 As String,
                                ByVal Service5ID_1 As Integer, ByVal Service5Name_1 As String, ByVal ServiceDescription_1 As String)
        Dim sqlString As String = String.Empty
        sqlString = "Update AppointmentsMain SET "
        sqlString = sqlString & "CustomerID=" & CustomerID_1 & ", "
        sqlString = sqlString & "CustomerName='" & QuoteText(CustomerName_1) & "', "
        sqlString = sqlString & "Phone='" & QuoteText(Phone_1) & "', "
        sqlString = sqlString & "CellColor=" & CellColor_1 & ", "
        sqlString = sqlString & "Length=" & Duration_1 & ", "
        sqlString = sqlString & "ServiceCategoryID =" & ServiceCategoryID_1 & ", "
        sqlString = sqlString & "Service1ID =" & Service1ID_1 & ", "
        sqlString = sqlString & "Service1Name ='" & QuoteText(Service1Name_1) & "', "
        sqlString = sqlString & "Service2ID =" & Service2ID_1 & ", "
        sqlString = sqlString & "Service2Name ='" & QuoteText(Service2Name_1) & "', "
        sqlString = sqlString & "Service3ID =" & Service3ID_1 & ", "
        sqlString = sqlString & "Service3Name ='" & QuoteText(Service3Name_1) & "', "
        sqlString = sqlString & "Service4ID =" & Service4ID_1 & ", "
        sqlString = sqlString & "Service4Name ='" & QuoteText(Service4Name_1) & "', "
        sqlString = sqlString & "Service5ID =" & Service5ID_1 & ", "
        sqlString = sqlString & "Service5Name ='" & QuoteText(Service5Name_1) & "', "
        sqlString = sqlString & "ServiceDescription ='" & QuoteText(ServiceDescription_1) & "' "
        sqlString = sqlString & "where ID=" & dbID_1
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlString, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Writes a time-off block as an appointment. The color comes from settings and the RefID is
    ''' new. The date is reduced to its date part by ParseDate over ToString and parsed back by the
    ''' current culture. The row ID comes from GetMainID. UpdateApptRecord is then called with
    ''' UpdateByRefID False, so that row is matched by ID and receives the new RefID.
    ''' </summary>
    Public Sub SetTimeOff(ByVal duration_1 As Integer, ByVal startDate_1 As DateTime, ByVal startTime_1 As DateTime, ByVal loginID_1 As String, ByVal employeeID_1 As Integer, ByVal room_1 As String)
        Dim dbSettings As New DBGetSetSettings(ConnectionString)
        Dim cellColor As Integer = dbSettings.TimeOffColor
        Dim RefID_1 As String = CreateUniqueID(loginID_1)
        Dim strStartDate_1 As String = startDate_1.ToString
        strStartDate_1 = ParseDate(strStartDate_1)
        Dim dtStartDate_1 As Date = strStartDate_1
        Dim dtStartTime_1 As Date = startTime_1
        Dim notes As String = "Time Off"
        Dim common As New DBGetSetCommon(ConnectionString)
        Dim ID_1 As Object = common.GetMainID("AppointmentsMain", "Notes", loginID_1)
        ' Argument order matters: room_1 goes into EmployeeName, Notes gets an empty string, and
        ' the local named notes goes into ServiceDescription. CustomerArrived and
        ' SentReminderEmail are passed as True.
        UpdateApptRecord(False, ID_1, RefID_1, dtStartDate_1, dtStartTime_1, 0, "Time Off", employeeID_1, room_1, cellColor, duration_1, True, 5, False, True, 0, 0, "Time Off", 0, "", 0, "", 0, "", 0, "", False, False, False, 0, "", notes, False)
    End Sub

    ''' <summary>
    ''' Reads one ItemsMain row into the CreateOrder properties. Price, cost and labor hours pass
    ''' through Val, so nulls become 0. Tax is computed from the price only for flags stored as
    ''' True; a False flag leaves that property as it was.
    ''' </summary>
    Public Sub GetServiceInfo(ByVal serviceID_1 As String)
        Dim pTax As New TaxProcs(ConnectionString)

        Dim sqlText As String = String.Empty
        sqlText = "select * from ItemsMain where ID=" & serviceID_1
        Try
            Dim dbRead As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                CreateOrderServicePrice = Val("" & pRow("Price"))
                CreateOrderServiceCost = Val("" & pRow("Cost"))
                CreateOrderLaborHrs = Val("" & pRow("EstimatedLaborHours"))
                If pRow("Tax1") = True Then
                    CreateOrderLaborTax1 = pTax.GetTax1(CreateOrderServicePrice)
                End If
                If pRow("Tax2") = True Then
                    CreateOrderLaborTax2 = pTax.GetTax2(CreateOrderServicePrice)
                End If
            Next
        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts at True and turns False only when the query succeeds with zero rows, so a failed read
    ''' is logged and reported as scheduled.
    ''' </summary>
    Public Function IsScheduledToday(ByVal employeeID_1 As Integer, ByVal dayName_1 As String) As Boolean
        Dim booResults As Boolean = True
        Dim sqlText As String = "select ID from EmployeesSchedules where EmployeeID=" & employeeID_1 & " and " & dayName_1 & "Work=true"
        Try
            Dim dbRead As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dbRead.ReadData(sqlText)
            If ds.Tables(0).Rows.Count < 1 Then
                booResults = False
            End If

        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try
        Return booResults
    End Function

    ''' <summary>
    ''' Counts employees who are marked to work that day in EmployeesSchedules and also have
    ''' IncludeInApptNotebook set; any count above 0 gives True.
    ''' </summary>
    Public Function IsAnyEmployeesWorkingToday(ByVal dayname_1 As String) As Boolean
        Dim boolResults As Boolean = False
        Dim sqlText As String = "select EmployeesMain.ID" &
            " from EmployeesMain inner Join EmployeesSchedules on EmployeesMain.ID=EmployeesSchedules.EmployeeID where "
        sqlText += "EmployeesSchedules." & dayname_1 & "Work = True And EmployeesMain.IncludeInApptNotebook = True"
        Dim common As New DBGetSetCommon(ConnectionString)
        If common.GetRecordCount(sqlText) > 0 Then
            boolResults = True
        End If
        Return boolResults
    End Function

    ''' <summary>
    ''' Sums the TotalField value of each non-zero service on every appointment row with this RefID.
    ''' For example, Service1ID 12 priced 30, Service2ID 0 skipped, and Service3ID 15 priced 20 give
    ''' 50. If a lookup throws, the sum so far is returned and the error is logged.
    ''' </summary>
    Public Function GetTotals(ByVal RefID As String, ByVal TotalField As String) As Double
        Dim results As Double = 0.0D
        Dim sqlText As String = String.Empty
        sqlText = "select ID, Service1ID, Service2ID, Service3ID, Service4ID, Service5ID from AppointmentsMain where RefID='" & QuoteText(RefID) & "'"
        Try
            Dim ds As DataSet
            Dim dbRead As New GetData(ConnectionString)
            ds = New DataSet
            ds = dbRead.ReadData(sqlText)
            For Each pRow As DataRow In ds.Tables(0).Rows
                If Val("" & pRow("Service1ID")) <> 0 Then
                    ' The Object field converts implicitly to GetServiceTotal's Integer parameter.
                    results += GetServiceTotal(pRow("Service1ID"), TotalField)
                End If
                If Val("" & pRow("Service2ID")) <> 0 Then
                    results += GetServiceTotal(pRow("Service2ID"), TotalField)
                End If
                If Val("" & pRow("Service3ID")) <> 0 Then
                    results += GetServiceTotal(pRow("Service3ID"), TotalField)
                End If
                If Val("" & pRow("Service4ID")) <> 0 Then
                    results += GetServiceTotal(pRow("Service4ID"), TotalField)
                End If
                If Val("" & pRow("Service5ID")) <> 0 Then
                    results += GetServiceTotal(pRow("Service5ID"), TotalField)
                End If

            Next
        Catch ex As Exception
            Dim log As New ErrorLogging 'else the error kills the app
            Dim assemblyname As String = [Assembly].GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            log.LogError(assemblyname, methodName, ex.Message)
        End Try
        Return results
    End Function

    ''' <summary>
    ''' The TotalField column (such as Price or Cost) of the service's ItemsMain row; 0 when there is none.
    ''' </summary>
    Private Function GetServiceTotal(ByVal ServiceID As Integer, ByVal TotalField As String) As Double
        ' Using closes the connection even though the Return inside it leaves the block early.
        Using conn As New OleDb.OleDbConnection(ConnectionString)
            conn.Open()
            ' OleDb binds parameters by position, so the ? is filled by the one value added below
            ' and its name is not used. TotalField is joined in as a column name.
            Dim cmd As New OleDb.OleDbCommand("select " & TotalField & " from ItemsMain where ID=?", conn)
            cmd.Parameters.AddWithValue("@ID", ServiceID)
            ' The "" prefix turns both a missing row (Nothing) and a DBNull into an empty string,
            ' which Val turns into 0.
            Return Val("" & cmd.ExecuteScalar())
        End Using
    End Function

End Class
