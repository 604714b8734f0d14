' Loads and updates a single RemindersMain row through a given connection string. GetInfo copies
' the row's columns into the public properties via GetData. WriteData builds an UPDATE from its
' own arguments and runs it through RunSql, so the properties are never read when saving. Read
' failures are logged and swallowed, while write failures are not caught here.
Imports System
Imports Tools
Imports System.Data
Imports System.Data.SqlClient
Imports Tools.DateAndTimeValues
Imports Tools.Reminders


Public Class DBGetSetReminders

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub
    ''' <summary>
    ''' Private, so the connection string can only be set through the constructor.
    ''' </summary>
    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
    Private _ConnectionString As String

    Public Property ReminderType() As Integer
        Get
            Return _ReminderType
        End Get
        Set(value As Integer)
            _ReminderType = value
        End Set

    End Property
    Private _ReminderType As Integer
    Public Property DisplayType() As Integer
        Get
            Return _DisplayType
        End Get
        Set(value As Integer)
            _DisplayType = value
        End Set

    End Property
    Private _DisplayType As Integer

    Public Property RecurrenceType() As Integer
        Get
            Return _RecurrenceType
        End Get
        Set(value As Integer)
            _RecurrenceType = value
        End Set
    End Property
    Private _RecurrenceType As Integer

    Public Property RecipientID() As Integer
        Get
            Return _RecipientID
        End Get
        Set(value As Integer)
            _RecipientID = value
        End Set
    End Property
    Private _RecipientID As Integer

    Public Property ReferenceID() As Integer
        Get
            Return _ReferenceID
        End Get
        Set(value As Integer)
            _ReferenceID = value
        End Set
    End Property
    Private _ReferenceID As Integer

    Public Property DateTimeToRemind() As DateTime
        Get
            Return _DateTimeToRemind
        End Get
        Set(value As DateTime)
            _DateTimeToRemind = value
        End Set
    End Property
    Private _DateTimeToRemind As DateTime
    Public Property Subject() As String
        Get
            Return _Subject
        End Get
        Set(value As String)
            _Subject = value
        End Set

    End Property
    Private _Subject As String
    Public Property Detail() As String
        Get
            Return _Detail
        End Get
        Set(value As String)
            _Detail = value
        End Set

    End Property
    Private _Detail As String
    Public Property Dismissed() As Boolean
        Get
            Return _Dismissed
        End Get
        Set(value As Boolean)
            _Dismissed = value
        End Set
    End Property
    Private _Dismissed As Boolean

    ''' <summary>
    ''' Copies the matching row into the properties. With no match they keep their earlier values.
    ''' </summary>
    Public Sub GetInfo(ByVal id_1 As Integer)
        Dim mySQL As String = "Select * from RemindersMain where ID=" & id_1

        Try
            Dim myData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet()
            ds = myData.ReadData(mySQL)
            Dim dr As DataRow

            For Each dr In ds.Tables(0).Rows

                ' A null numeric column becomes "" and then 0 through Val.
                ReminderType = Val("" & dr("ReminderType"))
                DisplayType = Val("" & dr("DisplayType"))
                RecurrenceType = Val("" & dr("RecurrenceType"))
                RecipientID = Val("" & dr("RecipientID"))
                ReferenceID = Val("" & dr("ReferenceID"))
                ' There is no null check here, so a null date throws into the handler below.
                ' Subject, Detail and Dismissed then keep their earlier values.
                DateTimeToRemind = dr("DateTimeToRemind")
                Subject = "" & dr("Subject")
                Detail = "" & dr("Detail")
                ' The column is turned into text and that text is converted to Boolean, so True or
                ' False parse, while a null gives "" and throws into the handler.
                Dismissed = "" & dr("Dismissed")

            Next
        Catch ex As Exception
            Dim ErrorReport As ErrorLogging = New ErrorLogging()
            Dim strApplicationName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strRoutineName As String = (System.Reflection.MethodInfo.GetCurrentMethod()).Name

            ErrorReport.LogError(strApplicationName, strRoutineName, ex.Message)
        End Try
    End Sub

    Public Sub WriteData(ByVal iD_1 As Integer, ByVal reminderType_1 As Integer, ByVal displayType_1 As Integer, ByVal recurrenceType_1 As Integer, ByVal recipientID_1 As Integer, ByVal referenceID_1 As Integer, ByVal dateTimeToRemind_1 As System.DateTime, ByVal subject_1 As String, ByVal detail_1 As String, ByVal dismissed_1 As Boolean)
        'Typically called when updating a reminder, not adding a new one
        'so not including header ID
        Dim mySQL As String = "Update RemindersMain SET "
        ' Every column is overwritten, so the caller passes current values for fields it leaves
        ' unchanged.
        mySQL &= "ReminderType=" & reminderType_1 & ", "
        mySQL &= "DisplayType=" & displayType_1 & ", "
        mySQL &= "RecurrenceType=" & recurrenceType_1 & ", "
        mySQL &= "RecipientID=" & recipientID_1 & ", "
        mySQL &= "ReferenceID=" & referenceID_1 & ", "
        ' The date goes in as quoted text in the current culture's default format.
        mySQL &= "DateTimeToRemind='" & dateTimeToRemind_1 & "', "
        ' Doubling single quotes keeps apostrophes inside the SQL string literal.
        mySQL &= "Subject='" & Replace(subject_1, "'", "''") & "', "
        mySQL &= "Detail='" & Replace(detail_1, "'", "''") & "', "
        ' A Boolean concatenates as True or False.
        mySQL &= "Dismissed=" & dismissed_1 & " "

        mySQL &= " where ID=" & iD_1

        Dim myAction As RunSql = New RunSql(ConnectionString)
        myAction.RunQuery(mySQL, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.Name & ":" & (System.Reflection.MethodInfo.GetCurrentMethod()).Name)

    End Sub

End Class
