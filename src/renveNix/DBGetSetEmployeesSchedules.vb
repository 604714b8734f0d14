' Stores and reads weekly employee schedules in the EmployeesSchedules table. Each row holds a
' work flag, a start time and an end time for every day of the week, plus notes. Each instance
' keeps the connection string given to its constructor, reads through GetData and writes through
' RunSql, building SQL text by concatenation. WriteData only updates an existing row by its ID, so
' CreateDefaultSchedule first takes a row ID from DBGetSetCommon.GetMainID and then fills that
' row. ValidateSchedules runs CreateDefaultSchedule for each appointment-notebook employee who has
' no schedule row yet.
Imports System.Reflection

Public Class DBGetSetEmployeesSchedules
    ''' <summary>
    ''' Set only by the constructor and passed to every GetData, RunSql and DBGetSetCommon instance
    ''' the methods create.
    ''' </summary>
    Private Property ConnectionString As String
    ''' <summary>
    ''' This is the schedule row's own ID, not the employee's. WriteData targets a row by this kind
    ''' of ID, while the lookups and deletes here filter on EmployeeID.
    ''' </summary>
    Public Property ID As Integer
    Public Property SundayWork As Boolean
    Public Property MondayWork As Boolean
    Public Property TuesdayWork As Boolean
    Public Property WednesdayWork As Boolean
    Public Property ThursdayWork As Boolean
    Public Property FridayWork As Boolean
    Public Property SaturdayWork As Boolean
    ''' <summary>
    ''' Times are kept as the strings read from the database. A null column becomes an empty string
    ''' because each value is concatenated onto "".
    ''' </summary>
    Public Property SundayStartTime As String
    Public Property MondayStartTime As String
    Public Property TuesdayStartTime As String
    Public Property WednesdayStartTime As String
    Public Property ThursdayStartTime As String
    Public Property FridayStartTime As String
    Public Property SaturdayStartTime As String
    Public Property SundayEndTime As String
    Public Property MondayEndTime As String
    Public Property TuesdayEndTime As String
    Public Property WednesdayEndTime As String
    Public Property ThursdayEndTime As String
    Public Property FridayEndTime As String
    Public Property SaturdayEndTime As String
    Public Property Notes As String

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Copies the matching row into the properties. If several rows match, the last one read wins
    ''' because each pass overwrites the values. If none match, the properties keep whatever they
    ''' held before. Errors are logged, not thrown.
    ''' </summary>
    Public Sub GetInfoByID(ByVal employeeID As Integer)
        Dim sql As String = "Select * from EmployeesSchedules where EmployeeID=" & employeeID
        Try
            Dim dbReader As New GetData(ConnectionString)
            Dim data As New DataSet
            data = dbReader.ReadData(sql)
            For Each datar As DataRow In data.Tables(0).Rows
                ' Val on the concatenated text turns a null ID into 0 instead of failing.
                ID = Val("" & datar.Item("ID"))
                employeeID = "" & datar.Item("EmployeeID")
                ' The work flags are converted implicitly, so a null flag throws. The catch below
                ' then leaves this and every later property of that row unassigned.
                SundayWork = datar.Item("SundayWork")
                MondayWork = datar.Item("MondayWork")
                TuesdayWork = datar.Item("TuesdayWork")
                WednesdayWork = datar.Item("WednesdayWork")
                ThursdayWork = datar.Item("ThursdayWork")
                FridayWork = datar.Item("FridayWork")
                SaturdayWork = datar.Item("SaturdayWork")
                SundayStartTime = "" & datar.Item("SundayStartTime")
                MondayStartTime = "" & datar.Item("MondayStartTime")
                TuesdayStartTime = "" & datar.Item("TuesdayStartTime")
                WednesdayStartTime = "" & datar.Item("WednesdayStartTime")
                ThursdayStartTime = "" & datar.Item("ThursdayStartTime")
                FridayStartTime = "" & datar.Item("FridayStartTime")
                SaturdayStartTime = "" & datar.Item("SaturdayStartTime")
                SundayEndTime = "" & datar.Item("SundayEndTime")
                MondayEndTime = "" & datar.Item("MondayEndTime")
                TuesdayEndTime = "" & datar.Item("TuesdayEndTime")
                WednesdayEndTime = "" & datar.Item("WednesdayEndTime")
                ThursdayEndTime = "" & datar.Item("ThursdayEndTime")
                FridayEndTime = "" & datar.Item("FridayEndTime")
                SaturdayEndTime = "" & datar.Item("SaturdayEndTime")
                Notes = "" & datar.Item("Notes")
            Next
        Catch ex As Exception
            Dim err As New ErrorLogging()
            ' Logs the assembly name and this method's name with the exception message, so a
            ' failed read is silent to the caller.
            Dim callingAssemblyName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim pathName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            err.LogError(callingAssemblyName, pathName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites every schedule column of the row whose ID is dbID. The parameters come as
    ''' start/end pairs from Sunday to Saturday, then seven work flags in the same day order, then
    ''' notes. They shadow the same-named properties, so the properties are left unchanged. Nothing
    ''' is caught here, so failures are left to RunSql.
    ''' </summary>
    Public Sub WriteData(ByVal dbID As Integer, employeeID As Integer, SundayStartTime As String, SundayEndTime As String,
                             MondayStartTime As String, MondayEndTime As String, TuesdayStartTime As String, TuesdayEndTime As String,
                             WednesdayStartTime As String, WednesdayEndTime As String, ThursdayStartTime As String, ThursdayEndTime As String,
                             FridayStartTime As String, FridayEndTime As String, SaturdayStartTime As String, SaturdayEndTime As String,
                             SundayWork As Boolean, MondayWork As Boolean, TuesdayWork As Boolean, WednesdayWork As Boolean, ThursdayWork As Boolean,
                        FridayWork As Boolean, SaturdayWork As Boolean, Notes As String)
        Dim Sql As String = "Update EmployeesSchedules set "
        Sql &= "EmployeeID= " & employeeID & ","
        ' Doubling single quotes keeps a value inside its SQL literal. For example, O'Neil is sent
        ' as 'O''Neil'.
        Sql &= "SundayStartTime= '" & Replace(SundayStartTime, "'", "''") & "',"
        Sql &= "SundayEndTime= '" & Replace(SundayEndTime, "'", "''") & "',"
        Sql &= "MondayStartTime= '" & Replace(MondayStartTime, "'", "''") & "',"
        Sql &= "MondayEndTime= '" & Replace(MondayEndTime, "'", "''") & "',"
        Sql &= "TuesdayStartTime= '" & Replace(TuesdayStartTime, "'", "''") & "',"
        Sql &= "TuesdayEndTime= '" & Replace(TuesdayEndTime, "'", "''") & "',"
        Sql &= "WednesdayStartTime= '" & Replace(WednesdayStartTime, "'", "''") & "',"
        Sql &= "WednesdayEndTime= '" & Replace(WednesdayEndTime, "'", "''") & "',"
        Sql &= "ThursdayStartTime= '" & Replace(ThursdayStartTime, "'", "''") & "',"
        Sql &= "ThursdayEndTime= '" & Replace(ThursdayEndTime, "'", "''") & "',"
        Sql &= "FridayStartTime= '" & Replace(FridayStartTime, "'", "''") & "',"
        Sql &= "FridayEndTime= '" & Replace(FridayEndTime, "'", "''") & "',"
        Sql &= "SaturdayStartTime= '" & Replace(SaturdayStartTime, "'", "''") & "',"
        Sql &= "SaturdayEndTime= '" & Replace(SaturdayEndTime, "'", "''") & "',"
        ' Each Boolean is written as the literal 1 or 0. Every day's clause ends in a comma
        ' because Notes always follows.
        If SundayWork = True Then
            Sql &= "SundayWork= 1,"
        Else
            Sql &= "SundayWork = 0,"
        End If
        If MondayWork = True Then
            Sql &= "MondayWork = 1,"
        Else
            Sql &= "MondayWork = 0,"
        End If
        If TuesdayWork = True Then
            Sql &= "TuesdayWork = 1,"
        Else
            Sql &= "TuesdayWork = 0,"
        End If
        If WednesdayWork = True Then
            Sql &= "WednesdayWork = 1,"
        Else
            Sql &= "WednesdayWork = 0,"
        End If
        If ThursdayWork = True Then
            Sql &= "ThursdayWork = 1,"
        Else
            Sql &= "ThursdayWork = 0,"
        End If
        If FridayWork = True Then
            Sql &= "FridayWork = 1,"
        Else
            Sql &= "FridayWork = 0,"
        End If
        If SaturdayWork = True Then
            Sql &= "SaturdayWork = 1,"
        Else
            Sql &= "SaturdayWork = 0,"
        End If
        ' Notes comes last with no trailing comma, and the space keeps it apart from the WHERE
        ' clause.
        Sql &= "Notes= '" & Replace(Notes, "'", "''") & "' "
        ' If no row has this ID, the update changes nothing.
        Sql &= " where ID=" & dbID

        Dim dbUpdater As New RunSql(ConnectionString)
        ' The second argument is a label such as "DBGetSetEmployeesSchedules:WriteData", built
        ' from the declaring type and method name.
        dbUpdater.RunQuery(Sql, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Returns True if any of the employee's rows has the flag set for dayName. The match is exact:
    ''' "Monday" works, but "monday" or "Mon" hits no case and gives False. A failed read or a null
    ''' flag is logged, and the method returns whatever it had found up to that point.
    ''' </summary>
    Public Function IsWorkingToday(ByVal employeeID As Integer, ByVal dayName As String) As Boolean
        Dim working As Boolean = False
        Dim sql As String = "select * from EmployeesSchedules where EmployeeID=" & employeeID
        Try
            Dim dbReader As New GetData(ConnectionString)
            Dim data As New DataSet
            data = dbReader.ReadData(sql)
            For Each datar As DataRow In data.Tables(0).Rows
                Select Case dayName
                    Case "Sunday"
                        If CBool(datar.Item("SundayWork")) = True Then
                            working = True
                        End If
                    Case "Monday"
                        If CBool(datar.Item("MondayWork")) = True Then
                            working = True
                        End If
                    Case "Tuesday"
                        If CBool(datar.Item("TuesdayWork")) = True Then
                            working = True
                        End If
                    Case "Wednesday"
                        If CBool(datar.Item("WednesdayWork")) = True Then
                            working = True
                        End If
                    Case "Thursday"
                        If CBool(datar.Item("ThursdayWork")) = True Then
                            working = True
                        End If
                    Case "Friday"
                        If CBool(datar.Item("FridayWork")) = True Then
                            working = True
                        End If
                    Case "Saturday"
                        If CBool(datar.Item("SaturdayWork")) = True Then
                            working = True
                        End If
                End Select
            Next
        Catch ex As Exception
            Dim err As New ErrorLogging()
            Dim callingAssemblyName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim pathName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            err.LogError(callingAssemblyName, pathName, ex.Message)
        End Try
        Return working
    End Function

    ''' <summary>
    ''' Removes every schedule row for the employee, matched on EmployeeID rather than on the row
    ''' ID.
    ''' </summary>
    Public Sub DeleteSchedule(employeeID As Integer)
        Dim sql As String = "delete from EmployeesSchedules where EmployeeID=" & employeeID
        Dim DBUpdater As New RunSql(ConnectionString)
        DBUpdater.RunQuery(sql, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub

    ''' <summary>
    ''' The login ID, start time and workday length pass unchanged to CreateDefaultSchedule for each
    ''' employee who lacks a schedule. An exception from that call lands in the catch below and ends
    ''' the loop, so the remaining employees are not checked.
    ''' </summary>
    Public Sub ValidateSchedules(ByVal loginID As String, ByVal workdayStartTime As String, ByVal workdayLength As Integer)
        'Checks every active employee to determine if we have a schedule for them.  If not it creates one.  If we do nothing
        Dim sql As String = "select ID from EmployeesMain where IncludeInApptNotebook=true"
        Try
            Dim dbReader As New GetData(ConnectionString)
            Dim data As New DataSet
            data = dbReader.ReadData(sql)
            For Each datar As DataRow In data.Tables(0).Rows
                ' Val turns a null ID into 0, and the Double it returns is narrowed to Integer for
                ' both calls.
                If Not ScheduleExists(Val("" & datar.Item("ID"))) Then
                    CreateDefaultSchedule(Val("" & datar.Item("ID")), loginID, workdayStartTime, workdayLength)
                End If
            Next
        Catch ex As Exception
            Dim err As New ErrorLogging()
            Dim callingAssemblyName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim pathName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            err.LogError(callingAssemblyName, pathName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The result starts as True, so a failed query reports that a schedule exists.
    ''' ValidateSchedules then skips creating one for that employee.
    ''' </summary>
    Public Function ScheduleExists(ByVal employeeID As Integer) As Boolean
        Dim result As Boolean = True
        Dim sql As String = "select ID from EmployeesSchedules where EmployeeID=" & employeeID
        Try
            Dim dbReader As New GetData(ConnectionString)
            Dim data As New DataSet
            data = dbReader.ReadData(sql)
            ' Any number of rows from one upward counts as existing.
            If data.Tables(0).Rows.Count < 1 Then
                result = False
            End If
        Catch ex As Exception
            Dim err As New ErrorLogging()
            Dim callingAssemblyName As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim pathName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            err.LogError(callingAssemblyName, pathName, ex.Message)
        End Try
        Return result
    End Function

    Public Sub CreateDefaultSchedule(ByVal employeeID As Integer, ByVal loginID As String, ByVal workdayStartTime As String, ByVal workdayLength As Integer)
        Dim startTime As String = workdayStartTime
        ' CDate parses the start time under the current culture and adds the workday length in
        ' hours. For example, "8:00 AM" with a length of 9 gives "5:00 PM" in the culture's short
        ' time format. Text that cannot be parsed throws from here.
        Dim endTime As String = CDate(workdayStartTime).AddHours(workdayLength).ToShortTimeString
        Dim DBReader As New DBGetSetCommon(ConnectionString)
        ' The row ID comes from GetMainID, called with the table name, the Notes column and the
        ' login ID. WriteData then sets Notes to an empty string.
        Dim dbID As Integer = DBReader.GetMainID("EmployeesSchedules", "Notes", loginID)
        ' The default is Monday to Friday on, each with the same start and end times, and Sunday
        ' and Saturday off with empty times.
        WriteData(dbID, employeeID, String.Empty, String.Empty, startTime, endTime, startTime, endTime, startTime, endTime, startTime, endTime, startTime, endTime, String.Empty, String.Empty, False, True, True, True, True, True, False, String.Empty)
    End Sub
End Class
