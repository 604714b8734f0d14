''' <summary>
''' Holds one row of the AppointmentsMain table as plain properties and fills them from the database
''' through three lookups: by ID, by start date or by RefID. Each lookup builds a SQL string and
''' passes it, with the connection string saved by the constructor, to GetData.ReadData. It then
''' copies every column of each returned row into the matching property, so when several rows come
''' back the last row's values remain. Nothing is cleared before a lookup, so a query with no rows,
''' or one that fails part way, leaves the values the object already held. Failures are caught
''' inside each lookup and written through ErrorLogging rather than raised to the caller.
''' </summary>
Public Class DBGetSetAppointments
    ''' <summary>
    ''' Every lookup hands this to a new GetData. The constructor is the only way to set it, so it
    ''' is always present before any GetInfo call.
    ''' </summary>
    Dim ConnectionString As String
    ''' <summary>
    ''' The string is stored as given and not checked, so a bad connection string only shows up when
    ''' a lookup runs, and its error is then logged rather than thrown.
    ''' </summary>
    Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub
    ''' <summary>
    ''' Row key from AppointmentsMain. The lookups fill it through Val, so a null ID column becomes
    ''' 0.
    ''' </summary>
    Private _ID As Integer
    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal Value As Integer)
            _ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Set only when the StartDate column is not null. Otherwise a lookup leaves the earlier value,
    ''' which on a new instance is Date's default.
    ''' </summary>
    Private _StartDate As Date
    Public Property StartDate() As Date
        Get
            Return _StartDate
        End Get
        Set(ByVal Value As Date)
            _StartDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the StartTime column's text, so the lookups turn the value into a string and
    ''' then back into a Date. That string-to-Date step follows the current culture's date and time
    ''' formats.
    ''' </summary>
    Private _StartTime As Date
    Public Property StartTime() As Date
        Get
            Return _StartTime
        End Get
        Set(ByVal Value As Date)
            _StartTime = Value
        End Set
    End Property
    Private _CustomerID As Integer
    Public Property CustomerID() As Integer
        Get
            Return _CustomerID
        End Get
        Set(ByVal Value As Integer)
            _CustomerID = Value
        End Set
    End Property
    ''' <summary>
    ''' Text columns such as this one are read as "" &amp; value, so a null column becomes an empty
    ''' string rather than Nothing.
    ''' </summary>
    Private _CustomerName As String
    Public Property CustomerName() As String
        Get
            Return _CustomerName
        End Get
        Set(ByVal Value As String)
            _CustomerName = Value
        End Set
    End Property
    Private _Phone As String
    Public Property Phone() As String
        Get
            Return _Phone
        End Get
        Set(ByVal Value As String)

            _Phone = Value
        End Set
    End Property
    ''' <summary>
    ''' This is a String, yet the lookups fill it with Val of the column text, so it holds a number
    ''' written as text: a column value of 12 gives "12", and a null or non-numeric value gives "0".
    ''' </summary>
    Private _EmployeeID As String
    Public Property EmployeeID() As String
        Get
            Return _EmployeeID
        End Get
        Set(ByVal Value As String)
            _EmployeeID = Value
        End Set
    End Property
    Private _EmployeeName As String
    Public Property EmployeeName() As String
        Get
            Return _EmployeeName
        End Get
        Set(ByVal Value As String)
            _EmployeeName = Value
        End Set
    End Property
    Private _CellColor As Integer
    Public Property CellColor() As Integer
        Get
            Return _CellColor
        End Get
        Set(ByVal Value As Integer)
            _CellColor = Value
        End Set
    End Property
    Private _Length As Integer
    Public Property Length() As Integer
        Get
            Return _Length
        End Get
        Set(ByVal Value As Integer)
            _Length = Value
        End Set
    End Property
    ''' <summary>
    ''' Like the other unguarded Boolean properties, this is set from the column's text. "True" or
    ''' "False" converts cleanly, but a null column yields an empty string that cannot become a
    ''' Boolean, so the assignment throws and the lookup ends in its Catch.
    ''' </summary>
    Private _CheckedOut As Boolean
    Public Property CheckedOut() As Boolean
        Get
            Return _CheckedOut
        End Get
        Set(ByVal Value As Boolean)
            _CheckedOut = Value
        End Set
    End Property
    Private _SalesTicketsMainID As Integer
    Public Property SalesTicketsMainID() As Integer
        Get
            Return _SalesTicketsMainID
        End Get
        Set(ByVal Value As Integer)
            _SalesTicketsMainID = Value
        End Set
    End Property
    Private _CustomerInService As Boolean
    Public Property CustomerInService() As Boolean
        Get
            Return _CustomerInService
        End Get
        Set(ByVal Value As Boolean)
            _CustomerInService = Value
        End Set
    End Property
    Private _CustomerArrived As Boolean
    Public Property CustomerArrived() As Boolean
        Get
            Return _CustomerArrived
        End Get
        Set(ByVal Value As Boolean)
            _CustomerArrived = Value
        End Set
    End Property
    Private _Deleted As Boolean
    Public Property Deleted() As Boolean
        Get
            Return _Deleted
        End Get
        Set(ByVal Value As Boolean)
            _Deleted = Value
        End Set
    End Property
    Private _NoShow As Boolean
    Public Property NoShow() As Boolean
        Get
            Return _NoShow
        End Get
        Set(ByVal Value As Boolean)
            _NoShow = Value
        End Set
    End Property
    Private _ContactPhone As String
    Public Property ContactPhone() As String
        Get
            Return _ContactPhone
        End Get
        Set(ByVal Value As String)
            _ContactPhone = Value
        End Set
    End Property
    ''' <summary>
    ''' An Integer filled straight from the column text rather than through Val. Unlike the ID
    ''' fields, a null or non-numeric value here throws during conversion and ends the lookup.
    ''' </summary>
    Private _AppointmentType As Integer
    Public Property AppointmentType() As Integer
        Get
            Return _AppointmentType
        End Get
        Set(ByVal Value As Integer)
            _AppointmentType = Value
        End Set
    End Property
    Private _SentReminderEmail As Boolean
    Public Property SentReminderEmail() As Boolean
        Get
            Return _SentReminderEmail
        End Get
        Set(ByVal Value As Boolean)
            _SentReminderEmail = Value
        End Set
    End Property
    Private _Ticketed As Boolean
    Public Property Ticketed() As Boolean
        Get
            Return _Ticketed
        End Get
        Set(ByVal Value As Boolean)
            _Ticketed = Value
        End Set
    End Property
    Private _Scheduled As Boolean
    Public Property Scheduled() As Boolean
        Get
            Return _Scheduled
        End Get
        Set(ByVal Value As Boolean)
            _Scheduled = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as text but read through Val like EmployeeID, so a value such as "12abc" comes back
    ''' as "12" and an empty one as "0".
    ''' </summary>
    Private _RecurringID As String
    Public Property RecurringID() As String
        Get
            Return _RecurringID
        End Get
        Set(ByVal Value As String)
            _RecurringID = Value
        End Set
    End Property
    Private _ServiceCategoryID As Integer
    Public Property ServiceCategoryID() As Integer
        Get
            Return _ServiceCategoryID
        End Get
        Set(ByVal Value As Integer)
            _ServiceCategoryID = Value
        End Set
    End Property
    ''' <summary>
    ''' Copied as text without conversion. GetInfoByRefID searches on this column, so after that
    ''' lookup finds a row, this holds that row's RefID.
    ''' </summary>
    Private _RefID As String
    Public Property RefID() As String
        Get
            Return _RefID
        End Get
        Set(ByVal Value As String)
            _RefID = Value
        End Set
    End Property
    Private _Subject As String
    Public Property Subject() As String
        Get
            Return _Subject
        End Get
        Set(ByVal Value As String)
            _Subject = Value
        End Set
    End Property
    Private _Details As String
    Public Property Details() As String
        Get
            Return _Details
        End Get
        Set(ByVal Value As String)
            _Details = Value
        End Set
    End Property
    Private _Service1ID As Integer
    Public Property Service1ID() As Integer
        Get
            Return _Service1ID
        End Get
        Set(ByVal Value As Integer)
            _Service1ID = Value
        End Set
    End Property
    Private _Service1Name As String
    Public Property Service1Name() As String
        Get
            Return _Service1Name
        End Get
        Set(ByVal Value As String)
            _Service1Name = Value
        End Set
    End Property
    Private _Service2ID As Integer
    Public Property Service2ID() As Integer
        Get
            Return _Service2ID
        End Get
        Set(ByVal Value As Integer)
            _Service2ID = Value
        End Set
    End Property
    Private _Service2Name As String
    Public Property Service2Name() As String
        Get
            Return _Service2Name
        End Get
        Set(ByVal Value As String)
            _Service2Name = Value
        End Set
    End Property
    Private _Service3ID As Integer
    Public Property Service3ID() As Integer
        Get
            Return _Service3ID
        End Get
        Set(ByVal Value As Integer)
            _Service3ID = Value
        End Set
    End Property
    Private _Service3Name As String
    Public Property Service3Name() As String
        Get
            Return _Service3Name
        End Get
        Set(ByVal Value As String)
            _Service3Name = Value
        End Set
    End Property
    Private _Service4ID As Integer
    Public Property Service4ID() As Integer
        Get
            Return _Service4ID
        End Get
        Set(ByVal Value As Integer)
            _Service4ID = Value
        End Set
    End Property
    Private _Service4Name As String
    Public Property Service4Name() As String
        Get
            Return _Service4Name
        End Get
        Set(ByVal Value As String)
            _Service4Name = Value
        End Set
    End Property
    Private _Service5ID As Integer
    Public Property Service5ID() As Integer
        Get
            Return _Service5ID
        End Get
        Set(ByVal Value As Integer)
            _Service5ID = Value
        End Set
    End Property
    Private _Service5Name As String
    Public Property Service5Name() As String
        Get
            Return _Service5Name
        End Get
        Set(ByVal Value As String)
            _Service5Name = Value
        End Set
    End Property
    Private _AlarmWindowText As String
    Public Property AlarmWindowText() As String
        Get
            Return _AlarmWindowText
        End Get
        Set(ByVal Value As String)
            _AlarmWindowText = Value
        End Set
    End Property
    Private _AlarmIsArmed As Boolean
    Public Property AlarmIsArmed() As Boolean
        Get
            Return _AlarmIsArmed
        End Get
        Set(ByVal Value As Boolean)
            _AlarmIsArmed = Value
        End Set
    End Property
    Private _AlarmReminder As Boolean
    Public Property AlarmReminder() As Boolean
        Get
            Return _AlarmReminder
        End Get
        Set(ByVal Value As Boolean)
            _AlarmReminder = Value
        End Set
    End Property
    Private _AlarmAllowOpen As Boolean
    Public Property AlarmAllowOpen() As Boolean
        Get
            Return _AlarmAllowOpen
        End Get
        Set(ByVal Value As Boolean)
            _AlarmAllowOpen = Value
        End Set
    End Property
    Private _AlarmAllowSnooze As Boolean
    Public Property AlarmAllowSnooze() As Boolean
        Get
            Return _AlarmAllowSnooze
        End Get
        Set(ByVal Value As Boolean)
            _AlarmAllowSnooze = Value
        End Set
    End Property
    Private _AlarmWasDismissed As Boolean
    Public Property AlarmWasDismissed() As Boolean
        Get
            Return _AlarmWasDismissed
        End Get
        Set(ByVal Value As Boolean)
            _AlarmWasDismissed = Value
        End Set
    End Property
    Private _Uploaded As Boolean
    Public Property Uploaded() As Boolean
        Get
            Return _Uploaded
        End Get
        Set(ByVal Value As Boolean)
            _Uploaded = Value
        End Set
    End Property
    Private _WaitingListID As Integer
    Public Property WaitingListID() As Integer
        Get
            Return _WaitingListID
        End Get
        Set(ByVal Value As Integer)
            _WaitingListID = Value
        End Set
    End Property
    Private _ServiceDescription As String
    Public Property ServiceDescription() As String
        Get
            Return _ServiceDescription
        End Get
        Set(ByVal Value As String)
            _ServiceDescription = Value
        End Set
    End Property
    Private _Notes As String
    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal Value As String)
            _Notes = Value
        End Set
    End Property
    Private _EquipmentID As Integer
    Public Property EquipmentID() As Integer
        Get
            Return _EquipmentID
        End Get
        Set(ByVal Value As Integer)
            _EquipmentID = Value
        End Set
    End Property
    Private _SalesItemCreated As Boolean
    Public Property SalesItemCreated() As Boolean
        Get
            Return _SalesItemCreated
        End Get
        Set(ByVal Value As Boolean)
            _SalesItemCreated = Value
        End Set
    End Property
    ''' <summary>
    ''' The only Boolean column that the lookups guard with an IsDBNull check. A null here keeps the
    ''' earlier value (False on a new instance) instead of throwing.
    ''' </summary>
    Private _SimpleAppointment As Boolean
    Public Property SimpleAppointment() As Boolean
        Get
            Return _SimpleAppointment
        End Get
        Set(ByVal Value As Boolean)
            _SimpleAppointment = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the appointment whose ID equals id. Because id is an Integer, its digits go straight
    ''' into the SQL, so 42 gives "select * from AppointmentsMain where ID= 42". Rows marked Deleted
    ''' are not filtered out here.
    ''' </summary>
    Public Sub GetInfoByID(ByVal id As Integer)
        Dim sQuery As String
        sQuery = "select * from AppointmentsMain where ID= " & id
        Try
            ' A fresh GetData is built on each call from the stored connection string. Its result
            ' is read as a DataSet whose first table holds the selected rows.
            Dim objGetData As New GetData(ConnectionString)
            Dim dsData As New DataSet
            dsData = objGetData.ReadData(sQuery)

            Dim row As DataRow
            ' Each row overwrites every property. If ID is unique, the body runs at most once; if
            ' nothing matches, it never runs and the object keeps its prior values.
            For Each row In dsData.Tables(0).Rows
                ' Val on the text form of each numeric column turns a null, which concatenates to
                ' an empty string, into 0. It also reads only the leading number, so "15" gives 15
                ' and "" gives 0.
                Me.ID = Val("" & row("ID"))
                ' StartDate and StartTime are copied only when not null, so a null leaves the
                ' earlier values rather than failing a conversion.
                If Not IsDBNull(row("StartDate")) Then
                    Me.StartDate = row("StartDate")
                End If
                If Not IsDBNull(row("StartTime")) Then
                    Me.StartTime = "" & row("StartTime")
                End If
                Me.CustomerID = Val("" & row("CustomerID"))
                Me.CustomerName = "" & row("CustomerName")
                Me.Phone = "" & row("Phone")
                Me.EmployeeID = Val("" & row("EmployeeID"))
                Me.EmployeeName = "" & row("EmployeeName")
                Me.CellColor = Val("" & row("CellColor"))
                ' Val returns a Double, and the assignment to this Integer property rounds it to
                ' even, so 2.5 becomes 2 and 3.5 becomes 4.
                Me.Length = Val("" & row("Length"))
                ' The assignments run in column order. If one throws, the properties set above it
                ' already hold the new row's values, while those below still hold the old ones.
                Me.CheckedOut = "" & row("CheckedOut")
                Me.SalesTicketsMainID = Val("" & row("SalesTicketsMainID"))
                Me.CustomerInService = "" & row("CustomerInService")
                Me.CustomerArrived = "" & row("CustomerArrived")
                Me.Deleted = "" & row("Deleted")
                Me.NoShow = "" & row("NoShow")
                Me.ContactPhone = "" & row("ContactPhone")
                Me.AppointmentType = "" & row("AppointmentType")
                Me.SentReminderEmail = "" & row("SentReminderEmail")
                Me.Ticketed = "" & row("Ticketed")
                Me.Scheduled = "" & row("Scheduled")
                Me.RecurringID = Val("" & row("RecurringID"))
                Me.ServiceCategoryID = Val("" & row("ServiceCategoryID"))
                Me.RefID = "" & row("RefID")
                Me.Subject = "" & row("Subject")
                Me.Details = "" & row("Details")
                Me.Service1ID = Val("" & row("Service1ID"))
                Me.Service1Name = "" & row("Service1Name")
                Me.Service2ID = Val("" & row("Service2ID"))
                Me.Service2Name = "" & row("Service2Name")
                Me.Service3ID = Val("" & row("Service3ID"))
                Me.Service3Name = "" & row("Service3Name")
                Me.Service4ID = Val("" & row("Service4ID"))
                Me.Service4Name = "" & row("Service4Name")
                Me.Service5ID = Val("" & row("Service5ID"))
                Me.Service5Name = "" & row("Service5Name")
                Me.AlarmWindowText = "" & row("AlarmWindowText")
                Me.AlarmIsArmed = "" & row("AlarmIsArmed")
                Me.AlarmReminder = "" & row("AlarmReminder")
                Me.AlarmAllowOpen = "" & row("AlarmAllowOpen")
                Me.AlarmAllowSnooze = "" & row("AlarmAllowSnooze")
                Me.AlarmWasDismissed = "" & row("AlarmWasDismissed")
                Me.Uploaded = "" & row("Uploaded")
                Me.WaitingListID = Val("" & row("WaitingListID"))
                Me.ServiceDescription = "" & row("ServiceDescription")
                Me.Notes = "" & row("Notes")
                Me.EquipmentID = Val("" & row("EquipmentID"))
                Me.SalesItemCreated = "" & row("SalesItemCreated")
                If Not IsDBNull(row("SimpleAppointment")) Then
                    Me.SimpleAppointment = "" & row("SimpleAppointment")
                End If
            Next

        Catch ex As Exception
            ' Any exception from the query or a conversion ends here. It is logged and not
            ' rethrown, so the caller sees a normal return and has only the property values to go
            ' by.
            Dim objErrorLogging As New ErrorLogging
            Dim Project As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            ' GetCurrentMethod returns this method, so the second argument passed to LogError is
            ' its name, "GetInfoByID", which tells the three lookups' log entries apart.
            Dim ClassName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLogging.LogError(Project, ClassName, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Loads appointments on the given date that are not marked Deleted. The query has no ORDER BY,
    ''' so which matching row ends up held by the object depends on the order the database returns
    ''' them in.
    ''' </summary>
    Public Sub GetInfoByStartDate(ByVal startDate As Date)
        Dim sQuery As String
        Dim objTranslateDates As New TranslateDates
        ' The date text from MakeUSDate sits between # signs, the date-literal form used by Access
        ' SQL. The added Deleted =False condition is what sets this query apart from the ID and
        ' RefID lookups.
        sQuery = "select * from AppointmentsMain where StartDate = #" & objTranslateDates.MakeUSDate(startDate) & "# and Deleted =False"

        Try
            Dim objGetData As New GetData(ConnectionString)
            Dim dsData As New DataSet
            dsData = objGetData.ReadData(sQuery)
            Dim row As DataRow
            ' Many rows can match one date. Each is copied over the previous one, so only the
            ' final row's values remain once the loop ends.
            For Each row In dsData.Tables(0).Rows
                Me.ID = Val("" & row("ID"))
                If Not IsDBNull(row("StartDate")) Then
                    Me.StartDate = row("StartDate")
                End If
                If Not IsDBNull(row("StartTime")) Then
                    Me.StartTime = "" & row("StartTime")
                End If
                Me.CustomerID = Val("" & row("CustomerID"))
                Me.CustomerName = "" & row("CustomerName")
                Me.Phone = "" & row("Phone")
                Me.EmployeeID = Val("" & row("EmployeeID"))
                Me.EmployeeName = "" & row("EmployeeName")
                Me.CellColor = Val("" & row("CellColor"))
                Me.Length = Val("" & row("Length"))
                Me.CheckedOut = "" & row("CheckedOut")
                Me.SalesTicketsMainID = Val("" & row("SalesTicketsMainID"))
                Me.CustomerInService = "" & row("CustomerInService")
                Me.CustomerArrived = "" & row("CustomerArrived")
                Me.Deleted = "" & row("Deleted")
                Me.NoShow = "" & row("NoShow")
                Me.ContactPhone = "" & row("ContactPhone")
                Me.AppointmentType = "" & row("AppointmentType")
                Me.SentReminderEmail = "" & row("SentReminderEmail")
                Me.Ticketed = "" & row("Ticketed")
                Me.Scheduled = "" & row("Scheduled")
                Me.RecurringID = Val("" & row("RecurringID"))
                Me.ServiceCategoryID = Val("" & row("ServiceCategoryID"))
                Me.RefID = "" & row("RefID")
                Me.Subject = "" & row("Subject")
                Me.Details = "" & row("Details")
                Me.Service1ID = Val("" & row("Service1ID"))
                Me.Service1Name = "" & row("Service1Name")
                Me.Service2ID = Val("" & row("Service2ID"))
                Me.Service2Name = "" & row("Service2Name")
                Me.Service3ID = Val("" & row("Service3ID"))
                Me.Service3Name = "" & row("Service3Name")
                Me.Service4ID = Val("" & row("Service4ID"))
                Me.Service4Name = "" & row("Service4Name")
                Me.Service5ID = Val("" & row("Service5ID"))
                Me.Service5Name = "" & row("Service5Name")
                Me.AlarmWindowText = "" & row("AlarmWindowText")
                Me.AlarmIsArmed = "" & row("AlarmIsArmed")
                Me.AlarmReminder = "" & row("AlarmReminder")
                Me.AlarmAllowOpen = "" & row("AlarmAllowOpen")
                Me.AlarmAllowSnooze = "" & row("AlarmAllowSnooze")
                Me.AlarmWasDismissed = "" & row("AlarmWasDismissed")
                Me.Uploaded = "" & row("Uploaded")
                Me.WaitingListID = Val("" & row("WaitingListID"))
                Me.ServiceDescription = "" & row("ServiceDescription")
                Me.Notes = "" & row("Notes")
                Me.EquipmentID = Val("" & row("EquipmentID"))
                Me.SalesItemCreated = "" & row("SalesItemCreated")
                ' As in the other lookups, a null SimpleAppointment is skipped, so it keeps the
                ' value from an earlier row or call.
                If Not IsDBNull(row("SimpleAppointment")) Then
                    Me.SimpleAppointment = "" & row("SimpleAppointment")
                End If
            Next

        Catch ex As Exception
            Dim objErrorLogging As New ErrorLogging
            Dim Project As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            ' Logged the same way as in GetInfoByID, with this method's name as the second
            ' argument.
            Dim ClassName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLogging.LogError(Project, ClassName, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Loads the appointment whose RefID matches refID. There is no Deleted filter, so a row marked
    ''' Deleted can still be loaded.
    ''' </summary>
    Public Sub GetInfoByRefID(ByVal refID As String)
        Dim sQuery As String
        ' Each single quote in refID is doubled so it stays inside the SQL string literal: refID
        ' ab'c becomes 'ab''c' in the query text.
        sQuery = "select * from AppointmentsMain where RefID='" & Replace(refID, "'", "''") & "'"
        Try
            Dim objGetData As New GetData(ConnectionString)
            Dim dsData As New DataSet
            dsData = objGetData.ReadData(sQuery)

            Dim row As DataRow
            ' If more than one row shares this RefID, the last one copied wins, as in the other
            ' lookups.
            For Each row In dsData.Tables(0).Rows
                Me.ID = Val("" & row("ID"))
                If Not IsDBNull(row("StartDate")) Then
                    Me.StartDate = row("StartDate")
                End If
                If Not IsDBNull(row("StartTime")) Then
                    Me.StartTime = "" & row("StartTime")
                End If
                Me.CustomerID = Val("" & row("CustomerID"))
                Me.CustomerName = "" & row("CustomerName")
                Me.Phone = "" & row("Phone")
                Me.EmployeeID = Val("" & row("EmployeeID"))
                Me.EmployeeName = "" & row("EmployeeName")
                Me.CellColor = Val("" & row("CellColor"))
                Me.Length = Val("" & row("Length"))
                Me.CheckedOut = "" & row("CheckedOut")
                Me.SalesTicketsMainID = Val("" & row("SalesTicketsMainID"))
                Me.CustomerInService = "" & row("CustomerInService")
                Me.CustomerArrived = "" & row("CustomerArrived")
                Me.Deleted = "" & row("Deleted")
                Me.NoShow = "" & row("NoShow")
                Me.ContactPhone = "" & row("ContactPhone")
                Me.AppointmentType = "" & row("AppointmentType")
                Me.SentReminderEmail = "" & row("SentReminderEmail")
                Me.Ticketed = "" & row("Ticketed")
                Me.Scheduled = "" & row("Scheduled")
                Me.RecurringID = Val("" & row("RecurringID"))
                Me.ServiceCategoryID = Val("" & row("ServiceCategoryID"))
                Me.RefID = "" & row("RefID")
                Me.Subject = "" & row("Subject")
                Me.Details = "" & row("Details")
                Me.Service1ID = Val("" & row("Service1ID"))
                Me.Service1Name = "" & row("Service1Name")
                Me.Service2ID = Val("" & row("Service2ID"))
                Me.Service2Name = "" & row("Service2Name")
                Me.Service3ID = Val("" & row("Service3ID"))
                Me.Service3Name = "" & row("Service3Name")
                Me.Service4ID = Val("" & row("Service4ID"))
                Me.Service4Name = "" & row("Service4Name")
                Me.Service5ID = Val("" & row("Service5ID"))
                Me.Service5Name = "" & row("Service5Name")
                Me.AlarmWindowText = "" & row("AlarmWindowText")
                Me.AlarmIsArmed = "" & row("AlarmIsArmed")
                Me.AlarmReminder = "" & row("AlarmReminder")
                Me.AlarmAllowOpen = "" & row("AlarmAllowOpen")
                Me.AlarmAllowSnooze = "" & row("AlarmAllowSnooze")
                Me.AlarmWasDismissed = "" & row("AlarmWasDismissed")
                Me.Uploaded = "" & row("Uploaded")
                Me.WaitingListID = Val("" & row("WaitingListID"))
                Me.ServiceDescription = "" & row("ServiceDescription")
                Me.Notes = "" & row("Notes")
                Me.EquipmentID = Val("" & row("EquipmentID"))
                Me.SalesItemCreated = "" & row("SalesItemCreated")
                If Not IsDBNull(row("SimpleAppointment")) Then
                    Me.SimpleAppointment = "" & row("SimpleAppointment")
                End If
            Next

        Catch ex As Exception
            ' Logged like the other lookups. A failed RefID lookup leaves the caller no sign other
            ' than unchanged or partly updated properties.
            Dim objErrorLogging As New ErrorLogging
            Dim Project As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ClassName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLogging.LogError(Project, ClassName, ex.Message)
        End Try

    End Sub
End Class
