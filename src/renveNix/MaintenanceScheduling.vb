' Keeps per-equipment maintenance records in the EquipmentMaintenance table and works out which
' services are due. Default records are seeded from SettingsEquipmentMaintSched rows for one piece
' of equipment, or pushed from one service to every EquipmentMain row. Each of these inserts is
' guarded by MaintenanceRecordExists, so a service is linked to a piece of equipment once. When a
' reading arrives with an order, ProcessMaintenance recomputes the last and next thresholds
' through ProcessMaintenance2. GetMaintenanceRequired compares those thresholds with a reading and
' today's date, returns the due service names and can hand them to RemindersProcs;
' GetMaintenanceRequiredForAllEquipment runs it over all equipment.
Imports System.Reflection.Assembly
Imports System.Reflection.MethodBase

Public Class MaintenanceScheduling
    ''' <summary>
    ''' The only state. Each method opens its own GetData or RunSql with it, so an instance carries
    ''' no data between calls.
    ''' </summary>
    Dim ConnectionString As String

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Links every service in the settings schedule to one piece of equipment. A months row gets
    ''' its MonthsInterval, and both dates are set to the 1/1/1900 placeholder. A run time row gets
    ''' its runTimeInterval, and its last and next run time are set to zero. Rows whose MaintType is
    ''' neither value are skipped. A next date in 1900 is already past, and a next run time of 0 is
    ''' reached by any reading of 0 or more, so GetMaintenanceRequired reports each new record as
    ''' due until ProcessMaintenance updates it.
    ''' </summary>
    Public Sub AddDefaultMaintenanceRecords(ByVal equipmentID As Integer)
        Dim sqlStr As String = "select * from SettingsEquipmentMaintSched"
        Try
            Dim objData As New GetData(ConnectionString)
            Dim objDataSet As New DataSet   'report
            ' Only the first table of the DataSet returned by ReadData is walked, here and in
            ' every read below.
            objDataSet = objData.ReadData(sqlStr)

            '			a remainder of months or a reminder of hours on use
            '			service name, and a time interval
            '			2) do the same to each EquipmentMaint and pur in the Equipment Maintenance datafile
            '			the name of it, the time interval, 
            '			last time in, next time in, 

            Dim objRow As DataRow
            For Each objRow In objDataSet.Tables(0).Rows
                ' Val("" & field) turns a DBNull into an empty string and then 0, so a missing
                ' ServiceID is checked and inserted as service 0 rather than throwing.
                If MaintenanceRecordExists(CInt(val("" & objRow("ServiceID"))), equipmentID) = False Then
                    'add new maint rec does not exist
                    If val("" & objRow("MaintType")) = Enums.MaintenanceType.Months Then
                        ' Both dates get the same placeholder, parsed in the current culture;
                        ' 1/1/1900 reads as the same day whether the culture puts the month or the
                        ' day first.
                        WriteMonthsMaintenanceRecord(CInt(val("" & objRow("ServiceID"))), CInt(val("" & objRow("MonthsInterval"))), Convert.ToDateTime("1/1/1900"), Convert.ToDateTime("1/1/1900"), equipmentID, CInt(val("" & objRow("MaintType"))))
                    ElseIf val("" & objRow("MaintType")) = Enums.MaintenanceType.RunTime Then
                        ' Val returns a Double here, so a fractional run time interval is kept.
                        WriteRunTimeMaintenanceRecord(CInt(val("" & objRow("ServiceID"))), val("" & objRow("runTimeInterval")), 0.0, 0.0, equipmentID, CInt(val("" & objRow("MaintType"))))
                    End If
                End If
            Next
        Catch ex As Exception
            Dim objError As New ErrorLogging
            ' The log entry carries the assembly name, not the class name, together with the
            ' method name and the exception message.
            Dim sClassName = GetExecutingAssembly().GetName.Name
            Dim sMethodName As String = GetCurrentMethod.Name
            objError.LogError(sClassName, sMethodName, ex.Message)
        End Try
        ' Sits after the Try, so it runs whether or not the load failed.
        Dim objUtils As New Utils
        objUtils.PauseTime(0)
    End Sub

    ''' <summary>
    ''' Inserts a date-based record, leaving RunTimeInterval and the run time columns out. The dates
    ''' go through VB's Date-to-String conversion, so they are quoted in the current culture's
    ''' format, and the database must be able to read that form.
    ''' </summary>
    Public Sub WriteMonthsMaintenanceRecord(ByVal serviceID As Integer, ByVal monthsInterval As Integer, ByVal lastDate As Date, ByVal nextDate As Date, ByVal equipmentID As Integer, ByVal maintType As Integer)
        Dim SQLText = "Insert into EquipmentMaintenance ("
        SQLText += "ServiceID,"
        SQLText += "MonthsInterval,"
        SQLText += "LastDate,"
        SQLText += "NextDate,"
        SQLText += "EquipmentID,"
        SQLText += "MaintType"
        SQLText += ") Values ( "
        SQLText += "" & serviceID & ","
        SQLText += "" & monthsInterval & ","
        SQLText += "'" & lastDate & "',"
        SQLText += "'" & nextDate & "',"
        SQLText += equipmentID & ","
        SQLText += "" & maintType & ""
        SQLText += ")"
        Dim objSql As New RunSql(ConnectionString)
        ' The second argument labels the query as class and method, giving
        ' "MaintenanceScheduling:WriteMonthsMaintenanceRecord" here.
        objSql.RunQuery(SQLText, GetCurrentMethod.DeclaringType.Name & ":" & GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Inserts a run-time-based record, leaving MonthsInterval and the date columns out.
    ''' </summary>
    Public Sub WriteRunTimeMaintenanceRecord(ByVal serviceID As Integer, ByVal runTimeInterval As Double, ByVal LastRunTimeIn As Double, ByVal NextRunTimeIn As Double, ByVal equipmentID As Integer, ByVal maintType As Integer)
        Dim SQLText = "Insert into EquipmentMaintenance ("
        SQLText += "ServiceID,"
        SQLText += "RunTimeInterval,"
        SQLText += "LastRunTimeIn,"
        SQLText += "NextRunTimeIn,"
        SQLText += "EquipmentID,"
        SQLText += "MaintType"
        SQLText += ") Values ( "
        SQLText += "" & serviceID & ","
        ' The Double is written as text with the invariant culture's decimal separator.
        SQLText += "" & runTimeInterval.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        ' A comma-decimal culture would write 2500.5 as 2500,5, which the comma-separated VALUES
        ' list would read as two values.
        SQLText += "" & LastRunTimeIn.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        SQLText += "" & NextRunTimeIn.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        SQLText += "" & equipmentID & ","
        SQLText += "" & maintType & ""
        SQLText += ")"
        Dim objSql As New RunSql(ConnectionString)
        objSql.RunQuery(SQLText, GetCurrentMethod.DeclaringType.Name & ":" & GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Returns True when at least one row pairs this service with this equipment; duplicate rows
    ''' still give True. If the query throws, the error is logged and False is returned, so the
    ''' callers go on to insert.
    ''' </summary>
    Private Function MaintenanceRecordExists(ByVal serviceID As Integer, ByVal equipmentID As Integer) As Boolean
        Dim bResult As Boolean = False
        Dim sqlStr As String = "select ID from EquipmentMaintenance where ServiceID=" & serviceID & " and EquipmentID=" & Convert.ToString(equipmentID)

        Try
            Dim objData As New GetData(ConnectionString)
            Dim objDataSet As New DataSet   'report
            objDataSet = objData.ReadData(sqlStr)
            Dim objRow As DataRow
            For Each objRow In objDataSet.Tables(0).Rows
                bResult = True
            Next
        Catch ex As Exception
            Dim objError As New ErrorLogging
            Dim sClassName = GetExecutingAssembly().GetName.Name
            Dim sMethodName As String = GetCurrentMethod.Name
            objError.LogError(sClassName, sMethodName, ex.Message)
        End Try
        Return bResult
    End Function

    ''' <summary>
    ''' Pushes one schedule service onto each EquipmentMain row that lacks it, using the same
    ''' intervals and type for every row. Only rows for which MaintenanceRecordExists returns False
    ''' get an insert, so a second run adds nothing for equipment that is already linked.
    ''' </summary>
    Public Sub AddDefaultMaintenanceRecordsToEachEquipment(ByVal maintSchedServiceID As Integer, ByVal serviceName As String, ByVal monthsInterval As Integer, ByVal runTimeInterval As Integer, ByVal maintenaceType As Integer)
        Dim sqlStr As String = "SELECT ID from EquipmentMain"

        Try
            Dim objData As New GetData(ConnectionString)
            Dim objDataSet As New DataSet   'report
            objDataSet = objData.ReadData(sqlStr)
            Dim objRow As DataRow
            For Each objRow In objDataSet.Tables(0).Rows
                ' A null equipment ID becomes 0 through Val, so such a row would be checked and
                ' inserted as equipment 0.
                If MaintenanceRecordExists(maintSchedServiceID, CInt(val("" & objRow("ID")))) = False Then
                    'add new maint rec does not exist
                    CreateDefaultEquipmentMaintenanceRecords(CInt(val("" & objRow("ID"))), maintSchedServiceID, serviceName, monthsInterval, runTimeInterval, maintenaceType)
                End If
            Next
        Catch ex As Exception
            Dim objError As New ErrorLogging
            Dim sClassName = GetExecutingAssembly().GetName.Name
            Dim sMethodName As String = GetCurrentMethod.Name
            objError.LogError(sClassName, sMethodName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes both intervals whatever the type, and zero for the last and next run time. LastDate
    ''' and NextDate are left to the table's defaults, and GetMaintenanceRequired counts a null
    ''' NextDate as due.
    ''' </summary>
    Private Sub CreateDefaultEquipmentMaintenanceRecords(ByVal equipmentID As Integer, ByVal serviceID As Integer, ByVal serviceName As String, ByVal monthsInterval As Integer, ByVal runTimeInterval As Integer, ByVal maintType As Integer)
        Dim SQLText = "Insert into EquipmentMaintenance ("
        SQLText += "ServiceID,"
        SQLText += "MonthsInterval,"
        SQLText += "RunTimeInterval,"
        SQLText += "LastRunTimeIn,"
        SQLText += "NextRunTimeIn,"
        SQLText += "equipmentID,"
        SQLText += "MaintType"
        SQLText += ") Values ( "
        SQLText += "" & Convert.ToString(serviceID) & ","
        SQLText += "" & Convert.ToString(monthsInterval) & ","
        SQLText += "" & Convert.ToString(runTimeInterval) & ","
        SQLText += "0,"
        SQLText += "0,"
        SQLText += "" & Convert.ToString(equipmentID) & ","
        SQLText += "" & maintType & ""
        SQLText += ")"
        Dim objSql As New RunSql(ConnectionString)
        objSql.RunQuery(SQLText, GetCurrentMethod.DeclaringType.Name & ":" & GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Handles a new reading for one service on one equipment. For each matching row, the reading
    ''' becomes the new last run time, and the reading plus runTimeInterval becomes the next one;
    ''' for example, 12000 plus 3000 gives 15000. A missing interval reads as 0 through Val, so the
    ''' next threshold equals the reading itself.
    ''' </summary>
    Public Sub ProcessMaintenance(ByVal equipmentID As Integer, ByVal currentOdometer As Double, ByVal serviceID As Integer, ByVal orderID As Integer)
        'the new odometer reading just came in
        'Compare the most current time for this equipment with the new current time
        Dim sqlStr As String = "SELECT * from EquipmentMaintenance where EquipmentID=" & equipmentID & " and ServiceID=" & serviceID
        Try
            Dim objData As New GetData(ConnectionString)
            Dim objDataSet As New DataSet   'report
            objDataSet = objData.ReadData(sqlStr)

            Dim objRow As DataRow
            For Each objRow In objDataSet.Tables(0).Rows
                ' Repeats the ServiceID filter of the query, comparing the parsed number.
                If val("" & objRow("ServiceID")) = serviceID Then
                    ProcessMaintenance2(CInt(val("" & objRow("ID"))), CInt(val("" & objRow("MaintType"))), currentOdometer, (currentOdometer + val("" & objRow("runTimeInterval"))), Date.Now.AddMonths(CInt(val("" & objRow("MonthsInterval")))), orderID)
                End If
            Next
        Catch ex As Exception
            Dim objError As New ErrorLogging
            Dim sClassName = GetExecutingAssembly().GetName.Name
            Dim sMethodName As String = GetCurrentMethod.Name
            objError.LogError(sClassName, sMethodName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Updates one record by its ID, and the order ID is stored in both branches. A RunTime type
    ''' writes the two run time thresholds. Any other type is handled as date-based: LastDate
    ''' becomes now, and NextDate becomes now plus the months interval read back from the record.
    ''' </summary>
    Public Sub ProcessMaintenance2(ByVal equipmentMaintenanceID As Integer, ByVal maintType As Integer, ByVal lastRunTimeIn As Double, ByVal nextRunTimeIn As Double, ByVal nextDate As Date, ByVal orderID As Integer)
        Dim sqlStr As String = "Update EquipmentMaintenance SET "
        If maintType = Enums.MaintenanceType.RunTime Then
            'run time
            sqlStr += "LastRunTimeIn=" & lastRunTimeIn.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
            sqlStr += "NextRunTimeIn=" & nextRunTimeIn.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
            sqlStr += "OrderID=" & Convert.ToString(orderID) & ""
        Else
            'by date
            sqlStr += "LastDate='" & Date.Now & "',"
            ' AddMonths keeps the day but clamps it at month end; for example, the 31st plus one
            ' month, when that month has 30 days, gives the 30th. If GetMaintenanceMonths returns
            ' 0, NextDate is now, and the service shows as due from the next day.
            sqlStr += "NextDate='" & Date.Now.AddMonths(GetMaintenanceMonths(equipmentMaintenanceID)) & "',"
            sqlStr += "OrderID=" & orderID & ""
        End If
        ' Without this clause the UPDATE would change every row. The ID is the record ID read in
        ' ProcessMaintenance.
        sqlStr += " where ID=" & Convert.ToString(equipmentMaintenanceID)

        Dim objSql As New RunSql(ConnectionString)
        objSql.RunQuery(sqlStr, GetCurrentMethod.DeclaringType.Name & ":" & GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Reads EquipmentRuntimeCurrent from the order, and the last row wins. No row, a null value or
    ''' a failed query gives 0.
    ''' </summary>
    Public Function GetCurrentMileageFromOrder(ByVal orderID As Integer) As Double
        Dim result As Double = 0.0
        'I need to get the most recent Odometer from the Current Order Transaction Record
        Dim sqlStr As String = "SELECT ID, EquipmentRuntimeCurrent from OrdersMain where ID=" & Convert.ToString(orderID)

        Try
            Dim objData As New GetData(ConnectionString)
            Dim objDataSet As New DataSet   'report
            objDataSet = objData.ReadData(sqlStr)
            Dim objRow As DataRow
            For Each objRow In objDataSet.Tables(0).Rows
                result = val("" & objRow("EquipmentRuntimeCurrent"))
            Next
        Catch ex As Exception
            Dim objError As New ErrorLogging
            Dim sClassName = GetExecutingAssembly().GetName.Name
            Dim sMethodName As String = GetCurrentMethod.Name
            objError.LogError(sClassName, sMethodName, ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Returns the record's MonthsInterval, or 0 when the record is missing, the value is null or
    ''' the query fails.
    ''' </summary>
    Public Function GetMaintenanceMonths(ByVal equipmentMaintenanceID As Integer) As Integer
        Dim result As Integer = 0
        Dim sqlStr As String = "SELECT ID, MonthsInterval from EquipmentMaintenance where ID=" & Convert.ToString(equipmentMaintenanceID)

        Try
            Dim objData As New GetData(ConnectionString)
            Dim objDataSet As New DataSet   'report
            objDataSet = objData.ReadData(sqlStr)
            Dim objRow As DataRow
            For Each objRow In objDataSet.Tables(0).Rows
                result = CInt(val("" & objRow("MonthsInterval")))
            Next
        Catch ex As Exception
            Dim objError As New ErrorLogging
            Dim sClassName = GetExecutingAssembly().GetName.Name
            Dim sMethodName As String = GetCurrentMethod.Name
            objError.LogError(sClassName, sMethodName, ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Builds a list of due service names, each followed by a newline, so an empty string means
    ''' nothing is due. Each record's ServiceID is looked up as an ItemsMain ID to get its name.
    ''' When getMaintenanceForReminders is True and the list is not empty, the whole list is written
    ''' as one reminder.
    ''' </summary>
    Public Function GetMaintenanceRequired(ByVal equipmentID As Integer, ByVal currentMileage As Double, ByVal getMaintenanceForReminders As Boolean) As String
        'Call this to get the Maintenance Required for equipment at a particular mileage or runtime in
        'and a date

        'given the equipmentID, runTimeCurrent, the Current Checkdate, and check if the next Date is = to or less than the current check date
        Dim result As String = String.Empty
        Dim sqlStr As String = "select * from EquipmentMaintenance where EquipmentID=" & Convert.ToString(equipmentID)
        Dim maintenanceName As String = String.Empty
        Try
            Dim objData As New GetData(ConnectionString)
            Dim objDataSet As New DataSet   'report
            objDataSet = objData.ReadData(sqlStr)
            Dim objRow As DataRow
            For Each objRow In objDataSet.Tables(0).Rows
                ' A missing item gives an empty name, but a due record still adds its line break
                ' to the list.
                maintenanceName = GetItemNameFromID(CInt(val("" & objRow("ServiceID"))))
                ' A run time record is due once the reading reaches NextRunTimeIn; with 15000
                ' stored, a reading of 15000 is due and 14999 is not, and a null value reads as 0.
                ' Any other type is date-based and is due when NextDate is null or today is on or
                ' after it. Because the compare is at midnight, a NextDate that carries a time of
                ' day, as ProcessMaintenance2 writes, shows up only from the following day.
                If (val("" & objRow("MaintType")) = Enums.MaintenanceType.RunTime) Then
                    'is run time
                    'check by run time
                    If currentMileage >= val("" & objRow("NextRunTimeIn")) Then
                        'the maint is required add to the list
                        result += maintenanceName & vbNewLine
                    End If
                Else
                    'by date
                    ' Date.Today drops the time of day before the compare.
                    Dim checkDate As Date = Date.Today
                    'check by date
                    If IsDBNull(objRow("NextDate")) OrElse checkDate >= CDate(objRow("NextDate")) Then
                        'the maint is required add to the list
                        result += maintenanceName & vbNewLine
                    End If
                End If
            Next
            ' An error here, including one from the reminder write, lands in the same Catch, and
            ' the list built so far is still returned.
            If getMaintenanceForReminders = True AndAlso result <> String.Empty Then
                'then write this maintenance that is required to a Reminder
                Dim objRemProcs As New RemindersProcs(ConnectionString)
                ' Returns 0 when no customer row holds this equipment, and the reminder is then
                ' written for customer 0.
                Dim customerID As Integer = GetCustomerIDByEquipmentID(equipmentID)
                objRemProcs.WriteMaintenanceReminder(customerID, equipmentID, result)
            End If
        Catch ex As Exception
            Dim objError As New ErrorLogging
            Dim sClassName = GetExecutingAssembly().GetName.Name
            Dim sMethodName As String = GetCurrentMethod.Name
            objError.LogError(sClassName, sMethodName, ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' The last row wins; a missing item, a null ItemName or a failed query gives an empty string.
    ''' </summary>
    Private Function GetItemNameFromID(ByVal id As Integer) As String
        Dim result As String = String.Empty
        Dim sqlStr As String = "SELECT ID, ItemName from ItemsMain where ID=" & id

        Try
            Dim objData As New GetData(ConnectionString)
            Dim objDataSet As New DataSet   'report
            objDataSet = objData.ReadData(sqlStr)
            Dim objRow As DataRow
            For Each objRow In objDataSet.Tables(0).Rows
                result = CStr("" & objRow("ItemName"))
            Next
        Catch ex As Exception
            Dim objError As New ErrorLogging
            Dim sClassName = GetExecutingAssembly().GetName.Name
            Dim sMethodName As String = GetCurrentMethod.Name
            objError.LogError(sClassName, sMethodName, ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Finds the customer whose EquipmentID matches. If several match, the last row read wins, and
    ''' none or a failure gives 0. This read uses CInt without Val, so a null ID throws and is
    ''' logged, and the value found before it is kept.
    ''' </summary>
    Private Function GetCustomerIDByEquipmentID(ByVal equipmentID As Integer) As Integer
        Dim result As Integer = 0
        Dim sqlStr As String = "select ID from CustomersMain where EquipmentID=" & equipmentID

        Try
            Dim objData As New GetData(ConnectionString)
            Dim objDataSet As New DataSet   'report
            objDataSet = objData.ReadData(sqlStr)
            Dim objRow As DataRow
            For Each objRow In objDataSet.Tables(0).Rows
                result = CInt(objRow("ID"))
            Next
        Catch ex As Exception
            Dim objError As New ErrorLogging
            Dim sClassName = GetExecutingAssembly().GetName.Name
            Dim sMethodName As String = GetCurrentMethod.Name
            objError.LogError(sClassName, sMethodName, ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Runs GetMaintenanceRequired with reminders on for each EquipmentMain row, using its
    ''' RunTimeCurrent as the reading, so the reminders written are the lasting effect.
    ''' GetMaintenanceRequired catches its own errors, so one failing equipment does not stop the
    ''' loop.
    ''' </summary>
    Public Sub GetMaintenanceRequiredForAllEquipment()
        Dim sqlStr As String = "select ID, EquipmentName, RunTimeCurrent from EquipmentMain"
        Try
            Dim objData As New GetData(ConnectionString)
            Dim objDataSet As New DataSet   'report
            objDataSet = objData.ReadData(sqlStr)
            Dim objRow As DataRow
            For Each objRow In objDataSet.Tables(0).Rows
                GetMaintenanceRequired(CInt(val("" & objRow("ID"))), val("" & objRow("RunTimeCurrent")), True)
            Next
        Catch ex As Exception
            Dim objError As New ErrorLogging
            Dim sClassName = GetExecutingAssembly().GetName.Name
            Dim sMethodName As String = GetCurrentMethod.Name
            objError.LogError(sClassName, sMethodName, ex.Message)
        End Try
    End Sub
End Class
