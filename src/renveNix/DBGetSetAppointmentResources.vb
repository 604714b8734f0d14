''' <summary>
''' Holds one row of the AppointmentsMain table as plain read-write properties, and fills them from
''' the database through three loaders that select by ID, by start date or by RefID. The constructor
''' stores the connection string that each loader hands to a new GetData, so an instance needs it
''' before any loader runs. Each loader builds a SQL string, reads a DataSet, and copies every row
''' of its first table into the same properties in turn. When several rows match, the last one wins;
''' when none match, the properties keep whatever values they already held.
''' </summary>
Public Class DBGetSetAppointmentResources

    ''' <summary>
    ''' Set only by the constructor and passed to each GetData the loaders create; Dim in a class
    ''' body makes the field private.
    ''' </summary>
    Dim ConnectionString As String
    Private _ID As Integer
    Private _StartDate As Date
    ''' <summary>
    ''' A full Date, although the loaders fill it by parsing the column's text, so a time-only value
    ''' leaves a date part of January 1 of year 1.
    ''' </summary>
    Private _StartTime As Date
    Private _CustomerID As Integer
    Private _CustomerName As String
    Private _Phone As String
    ''' <summary>
    ''' Declared as String, but every loader fills it through Val, so after a load it holds the text
    ''' of a number, such as "0" for an empty column.
    ''' </summary>
    Private _ResourceID As String
    Private _ResourceName As String
    Private _ResourceType As Integer
    Private _CellColor As Integer
    Private _Length As Integer
    Private _CheckedOut As Boolean
    Private _SalesTicketsMainID As Integer
    Private _CustomerInService As Boolean
    Private _CustomerArrived As Boolean
    Private _Deleted As Boolean
    Private _NoShow As Boolean
    Private _ContactPhone As String
    Private _AppointmentType As Integer
    Private _SentReminderEmail As Boolean
    Private _Ticketed As Boolean
    Private _Scheduled As Boolean
    ''' <summary>
    ''' Filled the same way as _ResourceID, through Val, so it ends up as numeric text rather than
    ''' the column's raw text.
    ''' </summary>
    Private _RecurringID As String
    Private _ServiceCategoryID As Integer
    Private _RefID As String
    Private _Subject As String
    Private _Details As String
    ''' <summary>
    ''' Five fixed service slots, each an ID and name pair read from its own columns with no link
    ''' between slots; an empty ID column reads as 0 and an empty name as "".
    ''' </summary>
    Private _Service1ID As Integer
    Private _Service1Name As String
    Private _Service2ID As Integer
    Private _Service2Name As String
    Private _Service3ID As Integer
    Private _Service3Name As String
    Private _Service4ID As Integer
    Private _Service4Name As String
    Private _Service5ID As Integer
    Private _Service5Name As String
    Private _AlarmWindowText As String
    Private _AlarmIsArmed As Boolean
    Private _AlarmReminder As Boolean
    Private _AlarmAllowOpen As Boolean
    Private _AlarmAllowSnooze As Boolean
    Private _AlarmWasDismissed As Boolean
    Private _Uploaded As Boolean
    Private _WaitingListID As Integer
    Private _ServiceDescription As String
    Private _Notes As String
    Private _EquipmentID As Integer
    Private _SalesItemCreated As Boolean
    ''' <summary>
    ''' The only Boolean the loaders skip when its column is null, so it keeps its earlier value,
    ''' False on a new instance.
    ''' </summary>
    Private _SimpleAppointment As Boolean

    ''' <summary>
    ''' Every property here passes straight through to its backing field with no checks or change
    ''' notification, so callers may set anything and a loader overwrites it all in bulk.
    ''' </summary>
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            Me._ID = value
        End Set
    End Property
    ''' <summary>
    ''' StartDate and StartTime are stored apart; nothing in this class combines them into one
    ''' moment.
    ''' </summary>
    Public Property StartDate() As Date
        Get
            Return Me._StartDate
        End Get
        Set(ByVal value As Date)
            Me._StartDate = value
        End Set
    End Property
    ''' <summary>
    ''' The loaders set this only when the StartTime column is not null, otherwise the earlier value
    ''' stays.
    ''' </summary>
    Public Property StartTime() As Date
        Get
            Return Me._StartTime
        End Get
        Set(ByVal value As Date)
            Me._StartTime = value
        End Set
    End Property
    Public Property CustomerID() As Integer
        Get
            Return Me._CustomerID
        End Get
        Set(ByVal value As Integer)
            Me._CustomerID = value
        End Set
    End Property
    Public Property CustomerName() As String
        Get
            Return Me._CustomerName
        End Get
        Set(ByVal value As String)
            Me._CustomerName = value
        End Set
    End Property
    Public Property Phone() As String
        Get
            Return Me._Phone
        End Get
        Set(ByVal value As String)
            Me._Phone = value
        End Set
    End Property
    ''' <summary>
    ''' Although the type is String, any text stored by a loader has passed through Val, so leading
    ''' zeros and letters are gone.
    ''' </summary>
    Public Property ResourceID() As String
        Get
            Return Me._ResourceID
        End Get
        Set(ByVal value As String)
            Me._ResourceID = value
        End Set
    End Property
    Public Property ResourceName() As String
        Get
            Return Me._ResourceName
        End Get
        Set(ByVal value As String)
            Me._ResourceName = value
        End Set
    End Property
    Public Property ResourceType() As Integer
        Get
            Return Me._ResourceType
        End Get
        Set(ByVal value As Integer)
            Me._ResourceType = value
        End Set
    End Property
    Public Property CellColor() As Integer
        Get
            Return Me._CellColor
        End Get
        Set(ByVal value As Integer)
            Me._CellColor = value
        End Set
    End Property
    ''' <summary>
    ''' Read through Val, so a null or empty Length column becomes 0 rather than raising.
    ''' </summary>
    Public Property Length() As Integer
        Get
            Return Me._Length
        End Get
        Set(ByVal value As Integer)
            Me._Length = value
        End Set
    End Property
    Public Property CheckedOut() As Boolean
        Get
            Return Me._CheckedOut
        End Get
        Set(ByVal value As Boolean)
            Me._CheckedOut = value
        End Set
    End Property
    Public Property SalesTicketsMainID() As Integer
        Get
            Return Me._SalesTicketsMainID
        End Get
        Set(ByVal value As Integer)
            Me._SalesTicketsMainID = value
        End Set
    End Property
    Public Property CustomerInService() As Boolean
        Get
            Return Me._CustomerInService
        End Get
        Set(ByVal value As Boolean)
            Me._CustomerInService = value
        End Set
    End Property
    Public Property CustomerArrived() As Boolean
        Get
            Return Me._CustomerArrived
        End Get
        Set(ByVal value As Boolean)
            Me._CustomerArrived = value
        End Set
    End Property
    Public Property Deleted() As Boolean
        Get
            Return Me._Deleted
        End Get
        Set(ByVal value As Boolean)
            Me._Deleted = value
        End Set
    End Property
    Public Property NoShow() As Boolean
        Get
            Return Me._NoShow
        End Get
        Set(ByVal value As Boolean)
            Me._NoShow = value
        End Set
    End Property
    Public Property ContactPhone() As String
        Get
            Return Me._ContactPhone
        End Get
        Set(ByVal value As String)
            Me._ContactPhone = value
        End Set
    End Property
    ''' <summary>
    ''' The loaders convert this from text without Val, so unlike the Val-based integers an empty
    ''' column raises instead of giving 0.
    ''' </summary>
    Public Property AppointmentType() As Integer
        Get
            Return Me._AppointmentType
        End Get
        Set(ByVal value As Integer)
            Me._AppointmentType = value
        End Set
    End Property
    Public Property SentReminderEmail() As Boolean
        Get
            Return Me._SentReminderEmail
        End Get
        Set(ByVal value As Boolean)
            Me._SentReminderEmail = value
        End Set
    End Property
    Public Property Ticketed() As Boolean
        Get
            Return Me._Ticketed
        End Get
        Set(ByVal value As Boolean)
            Me._Ticketed = value
        End Set
    End Property
    Public Property Scheduled() As Boolean
        Get
            Return Me._Scheduled
        End Get
        Set(ByVal value As Boolean)
            Me._Scheduled = value
        End Set
    End Property
    ''' <summary>
    ''' Holds text, but the loaders only ever put numeric text here because the column passes
    ''' through Val first.
    ''' </summary>
    Public Property RecurringID() As String
        Get
            Return Me._RecurringID
        End Get
        Set(ByVal value As String)
            Me._RecurringID = value
        End Set
    End Property
    Public Property ServiceCategoryID() As Integer
        Get
            Return Me._ServiceCategoryID
        End Get
        Set(ByVal value As Integer)
            Me._ServiceCategoryID = value
        End Set
    End Property
    Public Property RefID() As String
        Get
            Return Me._RefID
        End Get
        Set(ByVal value As String)
            Me._RefID = value
        End Set
    End Property
    Public Property Subject() As String
        Get
            Return Me._Subject
        End Get
        Set(ByVal value As String)
            Me._Subject = value
        End Set
    End Property
    Public Property Details() As String
        Get
            Return Me._Details
        End Get
        Set(ByVal value As String)
            Me._Details = value
        End Set
    End Property
    Public Property Service1ID() As Integer
        Get
            Return Me._Service1ID
        End Get
        Set(ByVal value As Integer)
            Me._Service1ID = value
        End Set
    End Property
    Public Property Service1Name() As String
        Get
            Return Me._Service1Name
        End Get
        Set(ByVal value As String)
            Me._Service1Name = value
        End Set
    End Property
    Public Property Service2ID() As Integer
        Get
            Return Me._Service2ID
        End Get
        Set(ByVal value As Integer)
            Me._Service2ID = value
        End Set
    End Property
    Public Property Service2Name() As String
        Get
            Return Me._Service2Name
        End Get
        Set(ByVal value As String)
            Me._Service2Name = value
        End Set
    End Property
    Public Property Service3ID() As Integer
        Get
            Return Me._Service3ID
        End Get
        Set(ByVal value As Integer)
            Me._Service3ID = value
        End Set
    End Property
    Public Property Service3Name() As String
        Get
            Return Me._Service3Name
        End Get
        Set(ByVal value As String)
            Me._Service3Name = value
        End Set
    End Property
    Public Property Service4ID() As Integer
        Get
            Return Me._Service4ID
        End Get
        Set(ByVal value As Integer)
            Me._Service4ID = value
        End Set
    End Property
    Public Property Service4Name() As String
        Get
            Return Me._Service4Name
        End Get
        Set(ByVal value As String)
            Me._Service4Name = value
        End Set
    End Property
    Public Property Service5ID() As Integer
        Get
            Return Me._Service5ID
        End Get
        Set(ByVal value As Integer)
            Me._Service5ID = value
        End Set
    End Property
    Public Property Service5Name() As String
        Get
            Return Me._Service5Name
        End Get
        Set(ByVal value As String)
            Me._Service5Name = value
        End Set
    End Property
    Public Property AlarmWindowText() As String
        Get
            Return Me._AlarmWindowText
        End Get
        Set(ByVal value As String)
            Me._AlarmWindowText = value
        End Set
    End Property
    Public Property AlarmIsArmed() As Boolean
        Get
            Return Me._AlarmIsArmed
        End Get
        Set(ByVal value As Boolean)
            Me._AlarmIsArmed = value
        End Set
    End Property
    Public Property AlarmReminder() As Boolean
        Get
            Return Me._AlarmReminder
        End Get
        Set(ByVal value As Boolean)
            Me._AlarmReminder = value
        End Set
    End Property
    Public Property AlarmAllowOpen() As Boolean
        Get
            Return Me._AlarmAllowOpen
        End Get
        Set(ByVal value As Boolean)
            Me._AlarmAllowOpen = value
        End Set
    End Property
    Public Property AlarmAllowSnooze() As Boolean
        Get
            Return Me._AlarmAllowSnooze
        End Get
        Set(ByVal value As Boolean)
            Me._AlarmAllowSnooze = value
        End Set
    End Property
    Public Property AlarmWasDismissed() As Boolean
        Get
            Return Me._AlarmWasDismissed
        End Get
        Set(ByVal value As Boolean)
            Me._AlarmWasDismissed = value
        End Set
    End Property
    Public Property Uploaded() As Boolean
        Get
            Return Me._Uploaded
        End Get
        Set(ByVal value As Boolean)
            Me._Uploaded = value
        End Set
    End Property
    Public Property WaitingListID() As Integer
        Get
            Return Me._WaitingListID
        End Get
        Set(ByVal value As Integer)
            Me._WaitingListID = value
        End Set
    End Property
    Public Property ServiceDescription() As String
        Get
            Return Me._ServiceDescription
        End Get
        Set(ByVal value As String)
            Me._ServiceDescription = value
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return Me._Notes
        End Get
        Set(ByVal value As String)
            Me._Notes = value
        End Set
    End Property
    Public Property EquipmentID() As Integer
        Get
            Return Me._EquipmentID
        End Get
        Set(ByVal value As Integer)
            Me._EquipmentID = value
        End Set
    End Property
    Public Property SalesItemCreated() As Boolean
        Get
            Return Me._SalesItemCreated
        End Get
        Set(ByVal value As Boolean)
            Me._SalesItemCreated = value
        End Set
    End Property
    ''' <summary>
    ''' A null column leaves this untouched during a load, unlike the other Boolean properties.
    ''' </summary>
    Public Property SimpleAppointment() As Boolean
        Get
            Return Me._SimpleAppointment
        End Get
        Set(ByVal value As Boolean)
            Me._SimpleAppointment = value
        End Set
    End Property

    ''' <summary>
    ''' Only stores the connection string; no database work happens until a loader is called.
    ''' </summary>
    Sub New(ByVal classConnectionString As String)
        Me.ConnectionString = classConnectionString
    End Sub
    ''' <summary>
    ''' Loads the appointment whose ID equals searchID. The integer is concatenated straight into
    ''' the SQL, which needs no quoting because it can only produce digits and a sign. If no row
    ''' matches, the loop body never runs, so nothing changes and no error is raised; a caller can
    ''' tell a miss from a hit only by checking the properties, for example an ID still at 0 on a
    ''' fresh instance.
    ''' </summary>
    Sub GetInfoByID(ByVal searchID As Integer)
        Dim SQL As String = "select * from AppointmentsMain where ID= " & searchID

        Try

            ' A new GetData is built for each call from the stored connection string, and ReadData
            ' returns the DataSet whose first table holds the selected rows.
            Dim dbRead As GetData = New GetData(ConnectionString)
            Dim getTables As New DataSet

            getTables = dbRead.ReadData(SQL)

            'get ID, assign
            For Each dr As DataRow In getTables.Tables(0).Rows

                ' Val reads the leading number in the text and returns 0 for empty text, so a null
                ' ID becomes 0; the Double result then becomes an Integer with the usual rounding,
                ' so "2.5" would give 2.
                Me.ID = Val("" & dr("ID"))
                ' Assigned from the column value itself and only when it is not null, so a null
                ' start date leaves the previous value in place.
                If Not IsDBNull(dr("StartDate")) Then Me.StartDate = dr("StartDate")
                ' Goes through the value's text and is parsed back into a Date under the current
                ' culture; a time-only string such as "10:30" yields a Date on January 1 of year
                ' 1.
                If Not IsDBNull(dr("StartTime")) Then Me.StartTime = "" & dr("StartTime")
                Me.CustomerID = Val("" & dr("CustomerID"))
                ' Prefixing "" turns a null column into an empty string, so the string properties
                ' are never Nothing after a load.
                Me.CustomerName = "" & dr("CustomerName")
                Me.Phone = "" & dr("Phone")
                ' A String property fed through Val: a column holding "007" is stored as "7", and
                ' one whose text does not start with a number is stored as "0".
                Me.ResourceID = Val("" & dr("ResourceID"))
                Me.ResourceName = "" & dr("ResourceName")
                Me.ResourceType = Val("" & dr("ResourceType"))
                Me.CellColor = Val("" & dr("CellColor"))
                Me.Length = Val("" & dr("Length"))
                ' Boolean columns are converted from their text: "True", "False" and numeric text
                ' convert, but a null column becomes "", which does not convert to Boolean, so the
                ' assignment raises and control jumps to the catch block.
                Me.CheckedOut = "" & dr("CheckedOut")
                Me.SalesTicketsMainID = Val("" & dr("SalesTicketsMainID"))
                Me.CustomerInService = "" & dr("CustomerInService")
                Me.CustomerArrived = "" & dr("CustomerArrived")
                Me.Deleted = "" & dr("Deleted")
                Me.NoShow = "" & dr("NoShow")
                Me.ContactPhone = "" & dr("ContactPhone")
                ' Integer assigned from text without Val, so "3" becomes 3, while empty or
                ' non-numeric text raises instead of becoming 0.
                Me.AppointmentType = "" & dr("AppointmentType")
                Me.SentReminderEmail = "" & dr("SentReminderEmail")
                Me.Ticketed = "" & dr("Ticketed")
                Me.Scheduled = "" & dr("Scheduled")
                ' Same Val-to-String path as ResourceID, so RecurringID keeps only the numeric
                ' value as text.
                Me.RecurringID = Val("" & dr("RecurringID"))
                Me.ServiceCategoryID = Val("" & dr("ServiceCategoryID"))
                ' Copied as plain text, unlike ResourceID and RecurringID, so letters and leading
                ' zeros survive.
                Me.RefID = "" & dr("RefID")
                Me.Subject = "" & dr("Subject")
                Me.Details = "" & dr("Details")
                Me.Service1ID = Val("" & dr("Service1ID"))
                Me.Service1Name = "" & dr("Service1Name")
                Me.Service2ID = Val("" & dr("Service2ID"))
                Me.Service2Name = "" & dr("Service2Name")
                Me.Service3ID = Val("" & dr("Service3ID"))
                Me.Service3Name = "" & dr("Service3Name")
                Me.Service4ID = Val("" & dr("Service4ID"))
                Me.Service4Name = "" & dr("Service4Name")
                Me.Service5ID = Val("" & dr("Service5ID"))
                Me.Service5Name = "" & dr("Service5Name")
                ' The alarm values are stored as read; nothing in this class acts on them.
                Me.AlarmWindowText = "" & dr("AlarmWindowText")
                Me.AlarmIsArmed = "" & dr("AlarmIsArmed")
                Me.AlarmReminder = "" & dr("AlarmReminder")
                Me.AlarmAllowOpen = "" & dr("AlarmAllowOpen")
                Me.AlarmAllowSnooze = "" & dr("AlarmAllowSnooze")
                Me.AlarmWasDismissed = "" & dr("AlarmWasDismissed")
                Me.Uploaded = "" & dr("Uploaded")
                ' WaitingListID and EquipmentID both go through Val, so a null column gives 0.
                Me.WaitingListID = Val("" & dr("WaitingListID"))
                Me.ServiceDescription = "" & dr("ServiceDescription")
                Me.Notes = "" & dr("Notes")
                Me.EquipmentID = Val("" & dr("EquipmentID"))
                Me.SalesItemCreated = "" & dr("SalesItemCreated")
                ' The null check here means a null SimpleAppointment keeps its previous value,
                ' while a null in any other Boolean column raises.
                If Not IsDBNull(dr("SimpleAppointment")) Then Me.SimpleAppointment = "" & dr("SimpleAppointment")

            Next

        Catch ex As Exception

            ' Any failure ends here, including a missing column or a bad conversion partway
            ' through a row. The message is logged and the exception is raised again. Properties
            ' assigned before the failure keep their new values, so a caller that catches it
            ' should not rely on them.
            Dim m_Logger As New ErrorLogging
            ' The assembly name and the running method's name, found by reflection, tag the log
            ' entry so it can be traced to this loader.
            Dim ProjectName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim Method As String = Reflection.MethodBase.GetCurrentMethod.Name
            m_Logger.LogError(ProjectName, Method, ex.Message)
            ' A bare Throw rethrows the same exception object with its original stack trace, so
            ' callers see where the failure really happened.
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Loads an appointment that starts on searchDate and is not marked deleted. Many appointments
    ''' can share a date, and each matching row overwrites the properties in turn, so only the last
    ''' row the database returns remains, and the query has no ORDER BY to fix which one that is.
    ''' </summary>
    Sub GetInfoByStartDate(ByVal searchDate As Date)

        Dim SQL As String
        Dim dt As New Tools.TranslateDates
        ' The date is turned into text under the current culture, reshaped by MakeUSDate and
        ' wrapped in # marks to form the date literal; the Deleted = False filter appears only in
        ' this loader, so the ID and RefID loaders also return deleted rows, which the Deleted
        ' property then shows.
        SQL = "select * from AppointmentsMain where StartDate = #" & dt.MakeUSDate("" & searchDate) & "# and Deleted =False"

        Try

            Dim dbRead As GetData = New GetData(ConnectionString)
            Dim getTables As New DataSet

            getTables = dbRead.ReadData(SQL)

            'get ID, assign
            For Each dr As DataRow In getTables.Tables(0).Rows

                ' The column-to-property mapping matches GetInfoByID step for step, so a column
                ' change has to be made in all three loaders.
                Me.ID = Val("" & dr("ID"))
                If Not IsDBNull(dr("StartDate")) Then Me.StartDate = dr("StartDate")
                If Not IsDBNull(dr("StartTime")) Then Me.StartTime = "" & dr("StartTime")
                Me.CustomerID = Val("" & dr("CustomerID"))
                Me.CustomerName = "" & dr("CustomerName")
                Me.Phone = "" & dr("Phone")
                Me.ResourceID = Val("" & dr("ResourceID"))
                Me.ResourceName = "" & dr("ResourceName")
                Me.ResourceType = Val("" & dr("ResourceType"))
                Me.CellColor = Val("" & dr("CellColor"))
                Me.Length = Val("" & dr("Length"))
                ' As in GetInfoByID, a null Boolean column here raises and sends control to the
                ' catch block below.
                Me.CheckedOut = "" & dr("CheckedOut")
                Me.SalesTicketsMainID = Val("" & dr("SalesTicketsMainID"))
                Me.CustomerInService = "" & dr("CustomerInService")
                Me.CustomerArrived = "" & dr("CustomerArrived")
                Me.Deleted = "" & dr("Deleted")
                Me.NoShow = "" & dr("NoShow")
                Me.ContactPhone = "" & dr("ContactPhone")
                Me.AppointmentType = "" & dr("AppointmentType")
                Me.SentReminderEmail = "" & dr("SentReminderEmail")
                Me.Ticketed = "" & dr("Ticketed")
                Me.Scheduled = "" & dr("Scheduled")
                Me.RecurringID = Val("" & dr("RecurringID"))
                Me.ServiceCategoryID = Val("" & dr("ServiceCategoryID"))
                Me.RefID = "" & dr("RefID")
                Me.Subject = "" & dr("Subject")
                Me.Details = "" & dr("Details")
                Me.Service1ID = Val("" & dr("Service1ID"))
                Me.Service1Name = "" & dr("Service1Name")
                Me.Service2ID = Val("" & dr("Service2ID"))
                Me.Service2Name = "" & dr("Service2Name")
                Me.Service3ID = Val("" & dr("Service3ID"))
                Me.Service3Name = "" & dr("Service3Name")
                Me.Service4ID = Val("" & dr("Service4ID"))
                Me.Service4Name = "" & dr("Service4Name")
                Me.Service5ID = Val("" & dr("Service5ID"))
                Me.Service5Name = "" & dr("Service5Name")
                Me.AlarmWindowText = "" & dr("AlarmWindowText")
                Me.AlarmIsArmed = "" & dr("AlarmIsArmed")
                Me.AlarmReminder = "" & dr("AlarmReminder")
                Me.AlarmAllowOpen = "" & dr("AlarmAllowOpen")
                Me.AlarmAllowSnooze = "" & dr("AlarmAllowSnooze")
                Me.AlarmWasDismissed = "" & dr("AlarmWasDismissed")
                Me.Uploaded = "" & dr("Uploaded")
                Me.WaitingListID = Val("" & dr("WaitingListID"))
                Me.ServiceDescription = "" & dr("ServiceDescription")
                Me.Notes = "" & dr("Notes")
                Me.EquipmentID = Val("" & dr("EquipmentID"))
                Me.SalesItemCreated = "" & dr("SalesItemCreated")
                ' Only this Boolean is checked for null before it is converted.
                If Not IsDBNull(dr("SimpleAppointment")) Then Me.SimpleAppointment = "" & dr("SimpleAppointment")

            Next

        Catch ex As Exception

            ' Errors are logged under "GetInfoByStartDate" and raised again, and fields read before
            ' the failure stay assigned.
            Dim m_Logger As New ErrorLogging
            Dim ProjectName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            ' Reflection reports the name of the method that is running, so the log names this
            ' loader even though its body matches the others.
            Dim Method As String = Reflection.MethodBase.GetCurrentMethod.Name
            m_Logger.LogError(ProjectName, Method, ex.Message)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Loads the appointment whose RefID equals searchRefID as text. Concatenating with "" turns a
    ''' Nothing argument into an empty string, so a null argument searches for an empty RefID rather
    ''' than raising. If several rows share a RefID, the last one returned wins, as in the other
    ''' loaders.
    ''' </summary>
    Sub GetInfoByRefID(ByVal searchRefID As String)
        ' Each single quote is doubled before the value goes inside the quoted literal, so ab'c
        ' becomes 'ab''c' and the quote cannot end the string early.
        Dim SQL As String = "select * from AppointmentsMain where RefID='" & Replace("" & searchRefID, "'", "''") & "'"

        Try

            Dim dbRead As GetData = New GetData(ConnectionString)
            Dim getTables As New DataSet

            ' ReadData's DataSet replaces the one created above; only its first table is read.
            getTables = dbRead.ReadData(SQL)

            'get ID, assign
            For Each dr As DataRow In getTables.Tables(0).Rows

                Me.ID = Val("" & dr("ID"))
                If Not IsDBNull(dr("StartDate")) Then Me.StartDate = dr("StartDate")
                If Not IsDBNull(dr("StartTime")) Then Me.StartTime = "" & dr("StartTime")
                Me.CustomerID = Val("" & dr("CustomerID"))
                Me.CustomerName = "" & dr("CustomerName")
                Me.Phone = "" & dr("Phone")
                Me.ResourceID = Val("" & dr("ResourceID"))
                Me.ResourceName = "" & dr("ResourceName")
                Me.ResourceType = Val("" & dr("ResourceType"))
                Me.CellColor = Val("" & dr("CellColor"))
                Me.Length = Val("" & dr("Length"))
                Me.CheckedOut = "" & dr("CheckedOut")
                Me.SalesTicketsMainID = Val("" & dr("SalesTicketsMainID"))
                Me.CustomerInService = "" & dr("CustomerInService")
                Me.CustomerArrived = "" & dr("CustomerArrived")
                Me.Deleted = "" & dr("Deleted")
                Me.NoShow = "" & dr("NoShow")
                Me.ContactPhone = "" & dr("ContactPhone")
                Me.AppointmentType = "" & dr("AppointmentType")
                Me.SentReminderEmail = "" & dr("SentReminderEmail")
                Me.Ticketed = "" & dr("Ticketed")
                Me.Scheduled = "" & dr("Scheduled")
                Me.RecurringID = Val("" & dr("RecurringID"))
                Me.ServiceCategoryID = Val("" & dr("ServiceCategoryID"))
                ' Written back from the row itself, so after a match RefID holds the stored value,
                ' while ResourceID and RecurringID are still reduced through Val.
                Me.RefID = "" & dr("RefID")
                Me.Subject = "" & dr("Subject")
                Me.Details = "" & dr("Details")
                Me.Service1ID = Val("" & dr("Service1ID"))
                Me.Service1Name = "" & dr("Service1Name")
                Me.Service2ID = Val("" & dr("Service2ID"))
                Me.Service2Name = "" & dr("Service2Name")
                Me.Service3ID = Val("" & dr("Service3ID"))
                Me.Service3Name = "" & dr("Service3Name")
                Me.Service4ID = Val("" & dr("Service4ID"))
                Me.Service4Name = "" & dr("Service4Name")
                Me.Service5ID = Val("" & dr("Service5ID"))
                Me.Service5Name = "" & dr("Service5Name")
                Me.AlarmWindowText = "" & dr("AlarmWindowText")
                Me.AlarmIsArmed = "" & dr("AlarmIsArmed")
                Me.AlarmReminder = "" & dr("AlarmReminder")
                Me.AlarmAllowOpen = "" & dr("AlarmAllowOpen")
                Me.AlarmAllowSnooze = "" & dr("AlarmAllowSnooze")
                Me.AlarmWasDismissed = "" & dr("AlarmWasDismissed")
                Me.Uploaded = "" & dr("Uploaded")
                Me.WaitingListID = Val("" & dr("WaitingListID"))
                Me.ServiceDescription = "" & dr("ServiceDescription")
                Me.Notes = "" & dr("Notes")
                Me.EquipmentID = Val("" & dr("EquipmentID"))
                Me.SalesItemCreated = "" & dr("SalesItemCreated")
                If Not IsDBNull(dr("SimpleAppointment")) Then Me.SimpleAppointment = "" & dr("SimpleAppointment")

            Next

        Catch ex As Exception

            ' Errors are logged under "GetInfoByRefID" and raised again, and fields read before the
            ' failure stay assigned.
            Dim m_Logger As New ErrorLogging
            Dim ProjectName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim Method As String = Reflection.MethodBase.GetCurrentMethod.Name
            ' LogError receives only the message text, not the stack trace; the rethrow below
            ' keeps that for the caller.
            m_Logger.LogError(ProjectName, Method, ex.Message)
            Throw
        End Try

    End Sub

End Class
