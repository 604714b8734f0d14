' A settings form for default maintenance schedules, at most one per service item, each due either
' every N months or every N units of run time. On load, the saved schedules in
' SettingsEquipmentMaintSched are copied into a rebuilt scratch table,
' tmpSettingsEquipmentMaintSched, with each service name looked up by ID; the list box is then
' filled from that scratch table. Add validates the input, rejects a service that already has a
' schedule, inserts the row, can push the schedule to every equipment record, and then rebuilds
' the scratch table. Delete turns the clicked scratch row back into a service ID. It then removes
' that service's schedule row and its rows in EquipmentMaintenance.
Option Strict Off
Option Explicit On
Public Class frmMaintenanceScheduling

    ''' <summary>
    ''' Service ID of the list-box row last selected, resolved through GetMaintServiceID; 0 means
    ''' nothing has been picked, and btnDelete_Click refuses to run in that case.
    ''' </summary>
    Private Property intClickedMaintSchedServiceID() As Integer
    ''' <summary>
    ''' Holds -1 after the constructor, because Option Strict Off converts True to the Integer -1;
    ''' btnAdd_Click tests for -1, not for True.
    ''' </summary>
    Private Property intAutoAddDefaultMaintenance() As Integer
    ''' <summary>
    ''' Set from the combo selection, but btnAdd_Click recomputes it from the combo text before
    ''' using it.
    ''' </summary>
    Private Property intMaintSchedServiceID() As Integer
    Private Property ConnectionString() As String
    Private Property AppInitials() As String
    Private Property LoginID() As String
    Private Property SoftwareType() As Integer

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classLoginID As String, ByVal classSoftwareType As Integer)

        InitializeComponent()

        ConnectionString = classConnectionString
        AppInitials = classAppInitials
        LoginID = classLoginID
        SoftwareType = classSoftwareType
        ' Each added service asks whether to add it to all equipment.
        intAutoAddDefaultMaintenance = True

    End Sub

    ''' <summary>
    ''' The scratch table must be rebuilt before the list box is filled; PopulateTempServiceTable
    ''' does both steps in that order.
    ''' </summary>
    Private Sub frmMaintenanceScheduling_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Lets the Esc key close the form through btnClose.
        Me.CancelButton = btnClose

        PopulateLabel()

        PopulateTempServiceTable()

        PopulateMaintSchedServiceCombo()

        ClearFields()

        SetFormProperties()

    End Sub

    Private Sub SetFormProperties()

        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.BackColor = Color.White
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        ' The icon file name is built from AppInitials, e.g. "sa" gives "sa.ico", a relative path
        ' resolved against the process's current directory.
        Me.Icon = New System.Drawing.Icon(AppInitials + ".ico")

    End Sub

    ''' <summary>
    ''' Only the initials "sa" and "se" change the text; any other value leaves the label as the
    ''' designer set it.
    ''' </summary>
    Private Sub PopulateLabel()

        Dim thisApplication As New renveNix.ApplicationIdentity

        If AppInitials = "sa" Then
            Label1.Text = "Use this window to add default maintenance labor items. This list of items should include any labor items that the majority of vehicles will need on a regular basis. ie: Oil Change, Tune Up, etc. These default maintenance items can be added to any vehicle at the click of a button."
        ElseIf AppInitials = "se" Then
            Label1.Text = "Use this window to add default maintenance labor items. This list of items should include any labor items that the majority of your equipment will need on a regular basis. ie: Oil Change, Teardown and Rebuild, etc. These default maintenance items can be added to any equipment at the click of a button."
        End If

    End Sub

    ''' <summary>
    ''' Lists every item of the Services type, sorted by name, as VDPair entries of ID and ItemName;
    ''' any read error is swallowed and leaves the combo empty or partly filled.
    ''' </summary>
    Private Sub PopulateMaintSchedServiceCombo()

        cmbMaintSchedService.Items.Clear()
        Dim myStr As String
        myStr = "SELECT ID, ItemName from ItemsMain where ItemType=" & renveNix.Enums.ItemTypes.Services & " order by ItemName"
        Dim ds As DataSet
        Dim thisData As renveNix.GetData
        Dim thisDataRow As DataRow
        Try
            thisData = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = thisData.ReadData(myStr)
            With ds.Tables(0)
                For Each thisDataRow In .Rows
                    cmbMaintSchedService.Items.Add(New VDPair(thisDataRow("ID"), thisDataRow("ItemName")))
                Next
            End With
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The AUTOINCREMENT ID becomes the value behind each list-box entry, so list entries carry
    ''' scratch IDs rather than service IDs.
    ''' </summary>
    Private Sub CreateTempServiceTable()

        Dim thisRunSql As renveNix.RunSql
        Dim sql As String = String.Empty

        sql = "CREATE TABLE tmpSettingsEquipmentMaintSched ("
        sql = sql & "[ID] AUTOINCREMENT PRIMARY KEY,"
        sql = sql & "[ServiceID] int,"
        sql = sql & "[ServiceName] nvarchar(50)"
        sql = sql & ")"

        thisRunSql = New renveNix.RunSql(ConnectionString)
        thisRunSql.RunQueryNoError(sql, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name) ' update the SQL database.

    End Sub

    ''' <summary>
    ''' Dropping the table before CreateTempServiceTable means the scratch copy only ever holds the
    ''' current saved schedules, and the create step never meets an existing table.
    ''' </summary>
    Private Sub PopulateTempServiceTable()

        Dim ds As DataSet
        Dim thisData As renveNix.GetData
        Dim thisDataRow As DataRow

        Dim thisDBGetSetCommon As New renveNix.DBGetSetCommon(ConnectionString)
        thisDBGetSetCommon.PublicDropTable("tmpSettingsEquipmentMaintSched")

        Dim thisDBGetSetItems As New renveNix.DBGetSetItems(ConnectionString)

        CreateTempServiceTable()

        Dim sql As String = "select ID, ServiceID from SettingsEquipmentMaintSched order by ServiceName"

        Try
            thisData = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = thisData.ReadData(sql)
            With ds.Tables(0)
                For Each thisDataRow In .Rows
                    ' The item lookup is done once per schedule row, so that the scratch table can
                    ' store the service name next to its ID.
                    thisDBGetSetItems.GetInfoByID("" & thisDataRow("ServiceID"))
                    ' Prefixing "" turns a null ServiceID into an empty string, which Val reads as
                    ' 0.
                    WriteTempTable(Val("" & thisDataRow("ServiceID")), thisDBGetSetItems.ItemName)
                Next
            End With
        Catch ex As Exception
        End Try

        ' Runs even after a read error, so the list shows whatever rows were written before the
        ' failure.
        FillListBox()

    End Sub

    Private Sub WriteTempTable(ByVal ServiceID As Integer, ByVal ServiceName As String)

        Dim thisRunSql As renveNix.RunSql
        Dim sql As String = String.Empty

        sql = "Insert into tmpSettingsEquipmentMaintSched ("
        sql = sql & "ServiceID,"
        sql = sql & "ServiceName"
        sql = sql & ") Values ( "
        sql = sql & "" & ServiceID & ","
        ' Apostrophes are doubled for the SQL literal, e.g. Driver's Check is written as
        ' 'Driver''s Check'.
        sql = sql & "'" & Replace("" & ServiceName, "'", "''") & "'"
        sql = sql & ")"

        thisRunSql = New renveNix.RunSql(ConnectionString)
        thisRunSql.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name) ' update the SQL database.

    End Sub

    ''' <summary>
    ''' Any cast failure, such as no selected item, is swallowed and leaves the previous ID in
    ''' place.
    ''' </summary>
    Private Sub cmbMaintSchedService_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMaintSchedService.SelectedIndexChanged
        Try
            intMaintSchedServiceID = CType(cmbMaintSchedService.SelectedItem, VDPair).Value
            If intMaintSchedServiceID > 0 Then
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Checking the months option shows and enables the months combo and refills it with 1 to 36.
    ''' Unchecking it hides the months controls and shows the run-time text box.
    ''' </summary>
    Private Sub optMonthsMaintenance_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMonthsMaintenance.CheckedChanged

        If optMonthsMaintenance.Checked = True Then
            lblMonthsInterval.Visible = True
            cmbMonthsInterval.Visible = True
            lblMonthsInterval.Location = New System.Drawing.Point(6, 136)
            cmbMonthsInterval.Location = New System.Drawing.Point(9, 151)
            lblMonthsInterval.Text = "# of Months"
            lblMonthsInterval.Enabled = True
            cmbMonthsInterval.Enabled = True
            cmbMaintSchedService.Enabled = True
            lblService.Enabled = True
            PopulateMonthsIntervalCombo()
        Else
            lblMonthsInterval.Visible = False
            cmbMonthsInterval.Visible = False
            lblMonthsInterval.Location = New System.Drawing.Point(6, 136)
            cmbMonthsInterval.Location = New System.Drawing.Point(9, 151)
            lblMonthsInterval.Text = "# of Miles"
            lblMonthsInterval.Enabled = False
            cmbMonthsInterval.Enabled = False
            cmbMaintSchedService.Enabled = True
            lblService.Enabled = True
            txtRunTimeInterval.Visible = True
        End If

    End Sub

    Private Sub PopulateMonthsIntervalCombo()

        ' Clearing first keeps repeated toggles of the option from adding 1 to 36 again each time.
        cmbMonthsInterval.Items.Clear()
        Dim i As Integer
        For i = 1 To 36
            cmbMonthsInterval.Items.Add(i)
        Next

    End Sub

    Private Sub optMileageMaintenance_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        lblRunTimeInterval.Text = "Mileage Interval"

    End Sub

    ''' <summary>
    ''' Each entry pairs the scratch-table ID with the service name, so GetMaintServiceID is needed
    ''' to reach the real service ID.
    ''' </summary>
    Public Sub FillListBox()

        ListBox1.Items.Clear()
        Dim s As String = String.Empty
        s = "select ID, ServiceName from tmpSettingsEquipmentMaintSched order by ServiceName"
        Dim ds As DataSet
        Dim thisData As renveNix.GetData
        Dim thisDataRow As DataRow

        Try
            thisData = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = thisData.ReadData(s)
            With ds.Tables(0)
                For Each thisDataRow In .Rows
                    ListBox1.Items.Add(New VDPair(thisDataRow("ID"), thisDataRow("ServiceName")))
                Next
            End With
        Catch ex As Exception
        End Try

    End Sub

    Private Sub cmbMaintType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        SetMaintenanceType()

    End Sub

    Private Sub cmbMonthsInterval_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Any non-numeric text, including an empty box, is replaced with the default of 12 months.
        If Not IsNumeric(Me.cmbMonthsInterval.Text) Then
            Me.cmbMonthsInterval.Text = "12"
        End If

    End Sub

    Private Sub cmbMaintType_Click()

        SetMaintenanceType()

    End Sub

    ''' <summary>
    ''' The mileage option shows the run-time box and hides the months controls; any other state
    ''' does the reverse.
    ''' </summary>
    Private Sub SetMaintenanceType()

        If Me.optMileageMaintenance.Checked = True Then
            lblRunTimeInterval.Visible = True
            txtRunTimeInterval.Visible = True
            lblMonthsInterval.Visible = False
            cmbMonthsInterval.Visible = False
        Else
            lblRunTimeInterval.Visible = False
            txtRunTimeInterval.Visible = False
            lblMonthsInterval.Visible = True
            cmbMonthsInterval.Visible = True
            lblMonthsInterval.Left = 120
            lblMonthsInterval.Top = 1680
            cmbMonthsInterval.Left = 120
            cmbMonthsInterval.Top = 1920
        End If

    End Sub

    Private Sub cmbMaintType_LostFocus()

        SetMaintenanceType()

    End Sub

    Private Sub cmbMonthsInterval_LostFocus()

        If Not IsNumeric(cmbMonthsInterval.Text) Then
            cmbMonthsInterval.Text = "12"
        End If

    End Sub

    Private Sub optMileageMaintenance_Click()

        SetMaintenanceType()

    End Sub

    Private Sub optMonthsMaintenance_Click()

        SetMaintenanceType()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        btnAdd.Cursor = Cursors.WaitCursor

        ' Text that is empty or only spaces counts as no service chosen.
        If Trim(cmbMaintSchedService.Text) = String.Empty Then
            btnAdd.Cursor = Cursors.Default
            MsgBox("Choose a Service.")
            Exit Sub
        End If

        Dim intServiceIndex As Integer = cmbMaintSchedService.SelectedIndex
        ' When the user typed instead of picking, or changed the text after picking, the trimmed
        ' text is matched against the list. FindStringExact ignores case, so "oil change" finds
        ' "Oil Change".
        If intServiceIndex < 0 OrElse cmbMaintSchedService.Text <> cmbMaintSchedService.GetItemText(cmbMaintSchedService.SelectedItem) Then
            intServiceIndex = cmbMaintSchedService.FindStringExact(Trim(cmbMaintSchedService.Text))
        End If
        If intServiceIndex < 0 Then
            btnAdd.Cursor = Cursors.Default
            MsgBox("Choose a Service.")
            Exit Sub
        End If
        ' The ID comes from the matched combo entry, not from the SelectedIndexChanged handler.
        intMaintSchedServiceID = CType(cmbMaintSchedService.Items(intServiceIndex), VDPair).Value

        ' Passes only when the field for the checked option is nonzero.
        If (optMileageMaintenance.Checked = True AndAlso Val(txtRunTimeInterval.Text) = 0) OrElse (optMileageMaintenance.Checked = False AndAlso Val(cmbMonthsInterval.Text) = 0) Then
            btnAdd.Cursor = Cursors.Default
            MsgBox("Enter Months or Mileage.")
            Exit Sub
        End If

        ' Only one schedule per service is kept. The check uses the ID of the selected item, or of
        ' the first item matching the typed text, and ServiceExists shows its own message.
        If ServiceExists(intMaintSchedServiceID) = True Then
            btnAdd.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim intMonthsInterval As Integer
        Dim intRunTimeInterval As Integer
        Dim intMaintType As Integer

        ' Only the interval for the checked option is stored; the other one is written as 0, and
        ' MaintType records which one applies.
        If optMileageMaintenance.Checked = True Then
            intMonthsInterval = 0
            ' Val reads leading digits, e.g. "3000 miles" gives 3000, and the Integer assignment
            ' rounds any fraction.
            intRunTimeInterval = Val(txtRunTimeInterval.Text)
            intMaintType = renveNix.Enums.MaintenanceType.RunTime
        Else
            ' The combo text is a number from 1 to 36 unless the user typed something else;
            ' Val("12") gives 12.
            intMonthsInterval = Val(cmbMonthsInterval.Text)
            intRunTimeInterval = 0
            intMaintType = renveNix.Enums.MaintenanceType.Months
        End If

        Dim thisRunSql As renveNix.RunSql
        Dim sql As String = String.Empty

        sql = "Insert into SettingsEquipmentMaintSched ("
        sql = sql & "ServiceID,"
        sql = sql & "MonthsInterval,"
        sql = sql & "RunTimeInterval,"
        sql = sql & "MaintType"
        sql = sql & ") Values ( "
        ' Every value here is an Integer, so none of them is quoted in the SQL.
        sql = sql & "" & intMaintSchedServiceID & ","
        sql = sql & "" & intMonthsInterval & ","
        sql = sql & "" & intRunTimeInterval & ","
        sql = sql & "" & intMaintType & ""
        sql = sql & ")"

        thisRunSql = New renveNix.RunSql(ConnectionString)
        thisRunSql.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name) ' update the SQL database.

        ' True for the -1 set in the constructor, so the prompt appears on each successful add.
        If intAutoAddDefaultMaintenance = -1 Then
            Dim thisStr As String = "Add Default Maintenance to all?" & vbNewLine
            Dim thisDialogResult As DialogResult = MessageBox.Show(thisStr, "", MessageBoxButtons.YesNo)
            If thisDialogResult.Equals(DialogResult.Yes) Then
                If intAutoAddDefaultMaintenance = -1 Then
                    Dim thisMaintenanceScheduling As New renveNix.MaintenanceScheduling(ConnectionString)
                    ' Passes the same intervals as the stored row, so the interval that was not
                    ' used arrives as 0.
                    thisMaintenanceScheduling.AddDefaultMaintenanceRecordsToEachEquipment(intMaintSchedServiceID, cmbMaintSchedService.Text, intMonthsInterval, intRunTimeInterval, intMaintType)
                End If
            End If
        End If

        cmbMaintSchedService.Text = ""
        txtRunTimeInterval.Text = "0"

        Dim thisUtils As New renveNix.Utils
        thisUtils.PauseTime(0)

        ' Rebuilds the scratch table and list box, so the new service appears in its sorted place.
        PopulateTempServiceTable()
        ClearFields()
        btnAdd.Cursor = Cursors.Default

    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        ' The ID is nonzero only after a list-box click resolved to a scratch row that has a
        ' service.
        If intClickedMaintSchedServiceID = 0 Then
            MsgBox("Choose a Service by clicking on it.", MsgBoxStyle.Information)
            Exit Sub
        End If

        btnDelete.Cursor = Cursors.WaitCursor

        Dim thisDialogResult As DialogResult
        ' ListBox1.Text is the displayed name of the selected entry, i.e. the service name.
        Dim thisStr As String = "Delete Maintenance Records for Service " & ListBox1.Text & "?" & vbNewLine
        thisDialogResult = MessageBox.Show(thisStr, "", MessageBoxButtons.YesNo)
        If thisDialogResult.Equals(DialogResult.Yes) Then

            Dim sql As String

            ' The schedule row goes first; then every per-equipment maintenance row for the same
            ' service is removed, and both deletes run only on Yes.
            sql = "DELETE FROM SettingsEquipmentMaintSched where ServiceID=" & intClickedMaintSchedServiceID
            Dim thisRunSql As New renveNix.RunSql(ConnectionString)

            thisRunSql.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)

            sql = "DELETE FROM EquipmentMaintenance where ServiceID=" & intClickedMaintSchedServiceID
            thisRunSql.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)

        End If


        Dim thisUtils As New renveNix.Utils
        thisUtils.PauseTime(0)
        ' The list is rebuilt whether the user answered Yes or No.
        PopulateTempServiceTable()
        thisUtils.PauseTime(0)
        FillListBox()
        btnDelete.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Maps a scratch-table ID to its service ID; it returns 0 when no row matches or the read
    ''' fails. Since ID is the scratch table's primary key, at most one row is read.
    ''' </summary>
    Private Function GetMaintServiceID(ByVal MaintSchedID As Integer) As Integer

        Dim intMaintServiceID As Integer = 0
        Dim myStr As String = String.Empty
        myStr = "SELECT ID, ServiceID from tmpSettingsEquipmentMaintSched where ID=" & MaintSchedID
        Dim ds As DataSet
        Dim thisData As renveNix.GetData
        Dim thisDataRow As DataRow
        Try
            thisData = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = thisData.ReadData(myStr)
            With ds.Tables(0)
                For Each thisDataRow In .Rows
                    intMaintServiceID = Val("" & thisDataRow("ServiceID"))
                Next
            End With
        Catch ex As Exception
        End Try

        Return intMaintServiceID

    End Function

    ''' <summary>
    ''' Returns True and shows "Duplicate Service." once when any saved schedule uses the service
    ''' ID; it returns False for no rows or a read error.
    ''' </summary>
    Private Function ServiceExists(ByVal ServiceID As Integer) As Boolean

        Dim boolServiceExists As Boolean = False
        Dim myStr As String = String.Empty
        myStr = "SELECT ID, ServiceID from SettingsEquipmentMaintSched where ServiceID=" & ServiceID
        Dim ds As DataSet
        Dim thisData As renveNix.GetData
        Dim thisDataRow As DataRow
        Try
            thisData = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = thisData.ReadData(myStr)
            If ds.Tables(0).Rows.Count < 1 Then
                boolServiceExists = False
                Return boolServiceExists
            End If
            With ds.Tables(0)
                For Each thisDataRow In .Rows
                    MsgBox("Duplicate Service.")
                    boolServiceExists = True
                    Return boolServiceExists
                Next
            End With
        Catch ex As Exception
        End Try

        Return boolServiceExists

    End Function

    ''' <summary>
    ''' Empties the text of the inputs; the months combo keeps its 1 to 36 items.
    ''' </summary>
    Private Sub ClearFields()

        txtRunTimeInterval.Text = ""
        cmbMaintSchedService.Text = ""
        cmbMonthsInterval.Text = ""

    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        Try
            ' Converts the clicked entry's scratch ID into the service ID that the delete uses.
            intClickedMaintSchedServiceID = GetMaintServiceID(CType(ListBox1.SelectedItem, VDPair).Value)
            If intClickedMaintSchedServiceID > 0 Then
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub optMileageMaintenance_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMileageMaintenance.CheckedChanged

    End Sub

    ''' <summary>
    ''' Opens the item editor for services as a modal dialog; afterwards the combo is reloaded so
    ''' that newly added services can be chosen.
    ''' </summary>
    Private Sub btnAddServiceLabor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddServiceLabor.Click

        Dim thisForm As New Items.frmMain(ConnectionString, AppInitials, LoginID, renveNix.Enums.ItemTypes.Services, SoftwareType)
        thisForm.ShowDialog()
        PopulateMaintSchedServiceCombo()

    End Sub
End Class
