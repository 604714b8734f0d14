''' <summary>
''' Creates or edits a one-time general popup reminder. The constructor stores the connection
''' string, app initials, edit flag, reminder ID and login. On load, edit mode reads the existing
''' row into the controls; otherwise the ID comes from DBGetSetCommon.GetMainID. Save checks both
''' text boxes and merges the separate date and time pickers into one DateTime. It then writes the
''' reminder through DBGetSetReminders and sets the row's LoginID with a direct OleDb update before
''' closing.
''' </summary>
Public Class frmModGeneral
    Private Property ConnectionString As String
    Private Property AppInitials As String
    Private Property Edit As Boolean
    Private Property ReminderID As Integer
    Private Property LoginID As String


    Public Sub New(ByVal classConnectionString As String, _
                   ByVal classAppInitials As String, _
                   ByVal classEdit As Boolean, _
                   ByVal classReminderID As Integer, _
                   ByVal classLoginID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
        Edit = classEdit
        ReminderID = classReminderID
        LoginID = classLoginID
    End Sub

    Private Sub frmModGeneral_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Assigning CancelButton makes the Escape key close the form the same way the Close button
        ' does.
        CancelButton = btnClose
        If Edit = True Then
            ReadData()
        Else
            Dim dbGetMainID As New renveNix.DBGetSetCommon(ConnectionString)
            ' In new mode, save writes to and updates this ID, so it must be set here before the
            ' user can save.
            ReminderID = CInt(dbGetMainID.GetMainID("RemindersMain", "Subject", LoginID))
        End If
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            BackColor = Color.White
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file is looked up by relative path from the initials. The empty Catch
            ' swallows any failure, such as a missing file, and because Icon is set last the
            ' earlier settings still apply.
            Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ReadData()
        Dim dbGet As New renveNix.DBGetSetReminders(ConnectionString)
        dbGet.GetInfo(ReminderID)

        txtSubject.Text = dbGet.Subject
        txtDetail.Text = dbGet.Detail

        ' The date picker gets only the date part by round-tripping through a short-date string.
        ' The time picker gets the full value and displays its time.
        dtDateToRemind.Value = CDate(dbGet.DateTimeToRemind.ToShortDateString)
        dtTimeToRemind.Value = dbGet.DateTimeToRemind

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If PassValidations() = True Then
            Dim dateString As String = dtDateToRemind.Value.ToShortDateString
            Dim timeString As String = " " 'need a space between date and time
            Dim dateTimeString As DateTime = dtTimeToRemind.Value
            ' The date picker's short date, a space and the time picker's short time are parsed
            ' back with CDate. Seconds are dropped, so a picked 9:30:45 is saved as 9:30. Both the
            ' formatting and the parsing follow the current culture.
            Dim dateTimeToRemindString As DateTime = CDate(dateString & timeString & dateTimeString.ToShortTimeString)
            Dim dbSet As New renveNix.DBGetSetReminders(ConnectionString)
            dbSet.WriteData(ReminderID, _
                            renveNix.Enums.ReminderTypes.General, _
                            renveNix.Enums.ReminderDisplayType.Popup, _
                            renveNix.Enums.ReminderRecurrence.OneTime, _
                            0, _
                            0, _
                            dateTimeToRemindString, _
                            txtSubject.Text, txtDetail.Text, _
                            False)
            ' frmMain and the popup list the reminders of one login, so the row carries it.
            Dim dbConn As New OleDb.OleDbConnection(ConnectionString)
            dbConn.Open()
            ' OleDb binds ? placeholders by position, not by name, so LoginID must be added before
            ' ID.
            Dim dbCmd As New OleDb.OleDbCommand("Update RemindersMain SET LoginID=? where ID=?", dbConn)
            dbCmd.Parameters.AddWithValue("@LoginID", LoginID)
            dbCmd.Parameters.AddWithValue("@ID", ReminderID)
            dbCmd.ExecuteNonQuery()
            dbConn.Close()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Subject and Detail must both contain non-whitespace text. If either is blank, this returns
    ''' False and the save click does nothing, with no message shown.
    ''' </summary>
    Private Function PassValidations() As Boolean
        Dim isValid As Boolean = True
        If txtDetail.Text.Trim = String.Empty Then
            isValid = False
        End If

        If txtSubject.Text.Trim = String.Empty Then
            isValid = False
        End If
        Return isValid
    End Function
End Class
