' Stores, detects, shows and dismisses reminder rows in RemindersMain, using the connection string
' kept from the constructor. A row is written by WriteMaintenanceReminder and counts as pending
' while Dismissed is 0. CheckReminders opens the popup form only for the given login's pending
' rows that are already due. DismissReminder sets Dismissed to 1, which takes the row out of both
' IsReminders and CheckReminders.
Imports Reminders.frmPopup

Public Class RemindersProcs

    Private ConnectionString As String

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

#Region "Reminders"


    Public Sub WriteMaintenanceReminder(ByVal customerID As Integer, ByVal equipmentID As Integer, ByVal detail As String)

        Dim sql As String = "Insert into RemindersMain ("
        sql = sql & "ReminderType,"
        sql = sql & "CustomerID,"
        sql = sql & "EquipmentID,"
        sql = sql & "Detail"
        sql = sql & ") Values ( "

        ' VB concatenates an Enum value as its underlying number, so ReminderType is stored as an
        ' integer.
        sql = sql & "" & Enums.ReminderTypes.Maintenance & ","
            sql = sql & "" & customerID & ","
            sql = sql & "" & equipmentID & ","
            ' Single quotes in detail are doubled so the text stays inside one SQL string literal.
            sql = sql & "'" & Replace(detail, "'", "''") & "'"
            sql = sql & ")"

            Dim rs As New RunSql(ConnectionString)
            rs.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Returns True if at least one undismissed reminder exists for any login. It returns False on
    ''' an empty table or when the read throws.
    ''' </summary>
    Public Function IsReminders() As Boolean
        Dim boolIsReminders As Boolean = False
        Dim sql As String
        sql = "select ID from RemindersMain where Dismissed = 0"
        Try
            Dim gd As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gd.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                boolIsReminders = True
            Next
        Catch ex As Exception
            Dim el As New ErrorLogging
            Dim at As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim mb As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            el.LogError(at, mb, ex.Message)
        End Try
        Return boolIsReminders

    End Function

    Public Sub CheckReminders(ByVal loginID_1 As String, ByVal appInitials_1 As String)

        Dim strReminders As String = String.Empty
        Dim dal As New DBGetSetCommon(ConnectionString)
        ' The current time is formatted with the invariant culture as yyyy-MM-dd HH:mm:ss, so only
        ' reminders whose DateTimeToRemind is earlier than now are counted.
        If dal.GetRecordCount("select * from RemindersMain where LoginID='" & Replace(loginID_1, "'", "''") & "' and Dismissed=0 and DateTimeToRemind<'" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'") > 0 Then
            ' The form is located by assembly-qualified name. Passing True makes GetType throw if
            ' it cannot be found. The constructor receives the connection string, app initials and
            ' login in that order. Because frm is typed Object, ShowDialog is bound at run time.
            Dim frm As Object = Activator.CreateInstance(Type.GetType("Reminders.frmPopup, Reminders", True), ConnectionString, appInitials_1, loginID_1)
            frm.ShowDialog()
        End If


    End Sub

    Public Sub DismissReminder(ByVal reminderID_1 As Integer)

        ' Only the row with this ID changes, and calling it again leaves Dismissed at 1.
        Dim sql As String = "Update RemindersMain set Dismissed=1 where ID=" & reminderID_1
        Dim rs As New RunSql(ConnectionString)
        rs.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)


    End Sub

#End Region

End Class
