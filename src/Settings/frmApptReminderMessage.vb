''' <summary>
''' Lets the user edit the appointment reminder subject and body stored in SettingsMain. The
''' constructor keeps the connection string, Load fills both text boxes from the table, and Save and
''' Close validates them, writes them back with one UPDATE and closes the form. If validation fails,
''' the form stays open.
''' </summary>
Public Class frmApptReminderMessage
    Private Property ConnectionString As String
    Private Property AppInitials As String

#Region " Initialize "
    Public Sub New(ByVal classConnectionString As String)

        InitializeComponent()

        ConnectionString = classConnectionString
        '' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region " Form "
    Private Sub frmApptReminderMessage_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Pressing Escape now triggers btnClose.
        CancelButton = btnClose
        lblMsg.Text = "Use the Wildcards to automatically substitute system information into your email Subject or Message."
        ReadData()
    End Sub

    Private Sub ClearFields()
        txtSubject.Text = ""
        txtBody.Text = ""
    End Sub

    Private Sub SetFormProperties()

        '' Disable
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        '' Set Color
        Me.BackColor = Color.White
        '' Set Border
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

    End Sub
#End Region

#Region " ReadData "
    Private Sub ReadData()
        Dim Sql As String = "select ID, AppointmentReminderMessageSubject, AppointmentReminderMessageBody from SettingsMain"
        Dim ds As DataSet
        Dim dr As DataRow
        Try
            Dim cData As New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = cData.ReadData(Sql)
            ' Each row overwrites both boxes, so with several rows the last one wins, and an empty
            ' table leaves them blank; prefixing "" turns a DBNull value into an empty string.
            For Each dr In ds.Tables(0).Rows
                txtSubject.Text = "" & dr("AppointmentReminderMessageSubject")
                txtBody.Text = "" & dr("AppointmentReminderMessageBody")
            Next
        Catch ex As Exception
            MsgBox("Unable to load the appointment reminder message." & vbCrLf & ex.Message)
        End Try
    End Sub
#End Region

#Region " Save "
    Private Sub btnSaveAndClose_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveAndClose.Click
        If PassValidations() = True Then
            WriteData()
            Me.Close()
        End If
    End Sub

    Private Function PassValidations() As Boolean
        Dim Result As Boolean = True

        ' Whitespace-only text counts as empty, and only the first failing field is reported.
        If txtSubject.Text.Trim = "" Then
            Result = False
            MsgBox("Invalid subject.")
        ElseIf txtBody.Text.Trim = "" Then
            Result = False
            MsgBox("Invalid body.")
        End If

        Return Result
    End Function

    Private Sub WriteData()
        Dim cRunSQL As renveNix.RunSql
        Dim Sql As String = String.Empty
        ' Update SettingsMain
        Sql = "Update SettingsMain SET "
        ' Single quotes are doubled so the text stays inside the SQL literal, e.g. O'Brien becomes
        ' 'O''Brien'.
        Sql += "AppointmentReminderMessageSubject='" & txtSubject.Text.Replace("'", "''") & "', "
        ' The statement has no WHERE clause, so it updates every row in SettingsMain.
        Sql += "AppointmentReminderMessageBody='" & txtBody.Text.Replace("'", "''") & "' "
        cRunSQL = New renveNix.RunSql(ConnectionString)
        ' The second argument joins the form's name and this method's name with a colon.
        cRunSQL.RunQuery(Sql, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub
#End Region

End Class
