' Lets the user edit scheduling settings. On load it fills the start-time and workday-length
' lists, copies the stored values from DBGetSetSettings into the controls, and then sets the
' window's appearance. The chosen time-off color is held in intTimeOffColor from the color dialog
' until the save. Save and Close builds one UPDATE statement on SettingsMain from the controls,
' runs it through RunSql and closes the form. The connection string and app initials given to the
' constructor serve the database calls and the icon file name.
Imports renveNix

Public Class frmScheduling

    ''' <summary>
    ''' Set in ReadData to "Employee" or "Bay", depending on which provider radio button ended up
    ''' checked.
    ''' </summary>
    Private strSchedulingProvider As String
    ''' <summary>
    ''' Time-off color as a 32-bit ARGB integer. It is loaded from settings, replaced by the color
    ''' dialog, and written to TimeOffColor on save, so the picture box and the database use the
    ''' same value.
    ''' </summary>
    Private intTimeOffColor As Integer

    Private _ConnectionString As String
    Private Property ConnectionString() As String

        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    Private _AppInitials As String
    Private Property AppInitials() As String

        Get
            Return _AppInitials
        End Get
        Set(ByVal value As String)
            _AppInitials = value
        End Set
    End Property

    ''' <summary>
    ''' Both values are stored before Load fires, because ReadData, WriteData and SetFormProperties
    ''' all depend on them.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        AppInitials = classAppInitials

    End Sub



    Private Sub frmScheduling_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Pressing Escape triggers btnClose, which closes the form without saving.
        Me.CancelButton = Me.btnClose
        ' The lists are filled first, so ReadData writes its stored values into combos that
        ' already hold their choices.
        PopulateCombos()
        ReadData()
        SetFormProperties()
    End Sub


    Private Sub SetFormProperties()

        Try

            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            ' The icon comes from a file named after the initials, so "ABC" loads "ABC.ico" from
            ' the working folder. If that fails, the exception is swallowed, the default icon
            ' stays, and the properties set above remain in place.
            Me.Icon = New System.Drawing.Icon(AppInitials() & ".ico")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ReadData()

        Dim objSettings As New DBGetSetSettings(ConnectionString)

        ' Defaults to 8:00 AM. The stored start time replaces it only when it is not blank after
        ' trimming.
        cmbWorkdayStartTime.Text = "8:00 AM"
        If objSettings.WorkdayStartTime.Trim <> String.Empty Then cmbWorkdayStartTime.Text = objSettings.WorkdayStartTime

        ' A length equal to Nothing, which is zero for a numeric value, shows the default of 8
        ' hours.
        If objSettings.WorkdayLength = Nothing Then
            cmbWorkdayLength.Text = "8"
        Else
            cmbWorkdayLength.Text = objSettings.WorkdayLength
        End If

        ' These settings only ever turn a box on. A stored False leaves the box in whatever state
        ' it already had.
        If objSettings.UseEmployeeSchedule = True Then
            chkUseEmployeeSchedule.Checked = True
        End If

        ' The DBNull test runs before the comparison with True, because comparing DBNull with a
        ' Boolean would throw.
        If Not IsDBNull(objSettings.RoundedCorners) Then

            If objSettings.RoundedCorners = True Then
                chkRoundedCorners.Checked = True
            End If
        End If

        If Not IsDBNull(objSettings.GradientBackground) Then

            If objSettings.GradientBackground = True Then
                chkGradientBackground.Checked = True
            End If
        End If

        ' Any value other than "Employee", including an empty one, selects bay location. Setting
        ' the radio here also raises radProviderBayLocation_CheckedChanged, so the dependent
        ' controls are enabled to match.
        If objSettings.SchedulingProvider = "Employee" Then
            radProviderEmployee.Checked = True
        Else
            radProviderBayLocation.Checked = True
        End If

        If radProviderEmployee.Checked = True Then
            strSchedulingProvider = "Employee"
        Else
            strSchedulingProvider = "Bay"
        End If

        If Not IsDBNull(objSettings.ColorDayOff) Then

            If objSettings.ColorDayOff = True Then
                chkColorDayOff.Checked = True
            End If
        End If

        If Not IsDBNull(objSettings.ColorTimeOff) Then

            If objSettings.ColorTimeOff = True Then
                chkColorTimeOff.Checked = True
            End If
        End If

        intTimeOffColor = objSettings.TimeOffColor
        ' Rebuilds the color from the stored integer. For example, -1 is opaque white (all bits
        ' set).
        picTimeOffColor.BackColor = Color.FromArgb(intTimeOffColor)

    End Sub

    ''' <summary>
    ''' Start times are 12:00 AM and then half-hour steps from 1:00 AM to 11:30 PM, 47 items in all.
    ''' Workday lengths are whole hours from 1 to 24.
    ''' </summary>
    Private Sub PopulateCombos()

        cmbWorkdayStartTime.Items.Clear()
        cmbWorkdayStartTime.Items.Add("12:00 AM")
        cmbWorkdayStartTime.Items.Add("1:00 AM")
        cmbWorkdayStartTime.Items.Add("1:30 AM")
        cmbWorkdayStartTime.Items.Add("2:00 AM")
        cmbWorkdayStartTime.Items.Add("2:30 AM")
        cmbWorkdayStartTime.Items.Add("3:00 AM")
        cmbWorkdayStartTime.Items.Add("3:30 AM")
        cmbWorkdayStartTime.Items.Add("4:00 AM")
        cmbWorkdayStartTime.Items.Add("4:30 AM")
        cmbWorkdayStartTime.Items.Add("5:00 AM")
        cmbWorkdayStartTime.Items.Add("5:30 AM")
        cmbWorkdayStartTime.Items.Add("6:00 AM")
        cmbWorkdayStartTime.Items.Add("6:30 AM")
        cmbWorkdayStartTime.Items.Add("7:00 AM")
        cmbWorkdayStartTime.Items.Add("7:30 AM")
        cmbWorkdayStartTime.Items.Add("8:00 AM")
        cmbWorkdayStartTime.Items.Add("8:30 AM")
        cmbWorkdayStartTime.Items.Add("9:00 AM")
        cmbWorkdayStartTime.Items.Add("9:30 AM")
        cmbWorkdayStartTime.Items.Add("10:00 AM")
        cmbWorkdayStartTime.Items.Add("10:30 AM")
        cmbWorkdayStartTime.Items.Add("11:00 AM")
        cmbWorkdayStartTime.Items.Add("11:30 AM")
        cmbWorkdayStartTime.Items.Add("12:00 PM")
        cmbWorkdayStartTime.Items.Add("12:30 PM")
        cmbWorkdayStartTime.Items.Add("1:00 PM")
        cmbWorkdayStartTime.Items.Add("1:30 PM")
        cmbWorkdayStartTime.Items.Add("2:00 PM")
        cmbWorkdayStartTime.Items.Add("2:30 PM")
        cmbWorkdayStartTime.Items.Add("3:00 PM")
        cmbWorkdayStartTime.Items.Add("3:30 PM")
        cmbWorkdayStartTime.Items.Add("4:00 PM")
        cmbWorkdayStartTime.Items.Add("4:30 PM")
        cmbWorkdayStartTime.Items.Add("5:00 PM")
        cmbWorkdayStartTime.Items.Add("5:30 PM")
        cmbWorkdayStartTime.Items.Add("6:00 PM")
        cmbWorkdayStartTime.Items.Add("6:30 PM")
        cmbWorkdayStartTime.Items.Add("7:00 PM")
        cmbWorkdayStartTime.Items.Add("7:30 PM")
        cmbWorkdayStartTime.Items.Add("8:00 PM")
        cmbWorkdayStartTime.Items.Add("8:30 PM")
        cmbWorkdayStartTime.Items.Add("9:00 PM")
        cmbWorkdayStartTime.Items.Add("9:30 PM")
        cmbWorkdayStartTime.Items.Add("10:00 PM")
        cmbWorkdayStartTime.Items.Add("10:30 PM")
        cmbWorkdayStartTime.Items.Add("11:00 PM")
        cmbWorkdayStartTime.Items.Add("11:30 PM")

        cmbWorkdayLength.Items.Clear()

        For i As Integer = 1 To 24
            cmbWorkdayLength.Items.Add(i)
        Next

    End Sub


    Private Sub WriteData()

        Dim objSql As RunSql
        Dim strSql, strEndTime As String

        ' The end time is the start plus the length in hours. For example, "8:00 AM" and "8" give
        ' 4:00 PM. Val reads the leading number, so "8.5" adds 8.5 hours. CDate throws if the
        ' start text is not a time, and the Date becomes a string in the current culture's format.
        strEndTime = CDate(cmbWorkdayStartTime.Text).AddHours(Val(cmbWorkdayLength.Text))

        ' The statement has no WHERE clause, so every row of SettingsMain receives these values.
        strSql = "Update SettingsMain SET "
        ' Single quotes are doubled so the text stays inside the SQL string literal.
        strSql = strSql & "WorkdayStartTime='" & cmbWorkdayStartTime.Text.Replace("'", "''") & "', "
        strSql = strSql & "WorkdayEndTime='" & strEndTime.Replace("'", "''") & "', "
        strSql = strSql & "WorkdayLength=" & Val(cmbWorkdayLength.Text) & ","
        ' CheckState is written as its integer value: 0 for unchecked, 1 for checked and 2 for
        ' indeterminate.
        strSql = strSql & "UseEmployeeSchedule=" & chkUseEmployeeSchedule.CheckState & ","
        strSql = strSql + "RoundedCorners=" & chkRoundedCorners.CheckState & ","
        strSql = strSql & "TimeOffColor=" & intTimeOffColor & ","
        strSql = strSql + "GradientBackground=" & chkGradientBackground.CheckState & ""

        objSql = New RunSql(ConnectionString)
        ' The second argument labels the query with the form's Name and this method's name, joined
        ' by a colon.
        objSql.RunQuery(strSql, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)

        ' After the query runs, these three boxes are set to fixed states, and
        ' btnSaveAndClose_Click then closes the form.
        chkRoundedCorners.Checked = False
        chkGradientBackground.Checked = False
        chkUseEmployeeSchedule.CheckState = CheckState.Checked

    End Sub

    ''' <summary>
    ''' When bay location is the provider, the employee-schedule option and the time-off color
    ''' controls are disabled. Choosing any other provider enables them.
    ''' </summary>
    Private Sub radProviderBayLocation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radProviderBayLocation.CheckedChanged

        If radProviderBayLocation.Checked = False Then
            chkUseEmployeeSchedule.Enabled = True
            btnTimeOffColor.Enabled = True
            picTimeOffColor.Enabled = True
        Else
            chkUseEmployeeSchedule.Enabled = False
            btnTimeOffColor.Enabled = False
            picTimeOffColor.Enabled = False
        End If

    End Sub

    Private Sub cmbWorkdayLength_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWorkdayLength.LostFocus

        ' Rounds a typed length when the box loses focus. Math.Round rounds halves to even, so 2.5
        ' becomes 2 and 3.5 becomes 4. Non-numeric text becomes 0.
        cmbWorkdayLength.Text = Math.Round(Val(cmbWorkdayLength.Text), 0)

    End Sub

    Private Sub cmbWorkdayLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWorkdayLength.SelectedIndexChanged


    End Sub

    Private Sub btnTimeOffColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimeOffColor.Click

        ' The chosen Color is applied only when the dialog returns OK.
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            ' ToArgb keeps the alpha channel, so FromArgb restores exactly the color that was
            ' picked.
            intTimeOffColor = ColorDialog1.Color.ToArgb()
            picTimeOffColor.BackColor = Color.FromArgb(intTimeOffColor)
        End If

    End Sub

    Private Sub grpScheduling_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpScheduling.Enter

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click

        ' The form saves and then closes. If WriteData throws, Close is never reached and the form
        ' stays open.
        WriteData()
        Me.Close()

    End Sub

    Private Sub btnAppointmentReminderMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppointmentReminderMessage.Click
        ' Opens the reminder-message editor as a modal dialog and passes it only the connection
        ' string.
        Dim classApptReminderMsg As New frmApptReminderMessage(Me.ConnectionString)
        classApptReminderMsg.ShowDialog()
    End Sub

    Private Sub grpSchedulingProvider_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpSchedulingProvider.Enter

    End Sub
End Class
