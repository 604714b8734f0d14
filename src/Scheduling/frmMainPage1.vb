Imports System.Data.OleDb

''' <summary>
''' The appointment book: one day's appointments by employee and time slot (Schedule1). A double
''' click on a slot opens the add or edit form for it. The Shared fields carry the clicked slot and
''' the appointment being written between this page and the forms it opens, which read them
''' through the type or through an instance of their own.
''' </summary>
Public Class frmMainPage1
    'The clicked slot
    Public Shared intApptIDClicked As Integer
    Public Shared strButtonClicked As String
    Public Shared dtStartDate As Date
    Public Shared dtStartTime As Date
    Public Shared strRoom As String
    Public Shared intEmployeeID As Integer
    Public Shared booLoadAddForm As Boolean
    Public Shared booSetTimeOff As Boolean
    'The appointment being written
    Public Shared intCustomerIDAdd As Integer
    Public Shared strCustomerNameAdd As String
    Public Shared strContactPhone As String
    Public Shared strClientName As String
    Public Shared intDurationAdd As Integer
    Public Shared strRefID As String
    Public Shared intRecurringID As Integer
    Public Shared intService1IDAdd, intService2IDAdd, intService3IDAdd, intService4IDAdd, intService5IDAdd As Integer
    Public Shared strService1NameAdd, strService2NameAdd, strService3NameAdd, strService4NameAdd, strService5NameAdd As String
    Public Shared intServiceCategory1ID, intServiceCategory2ID, intServiceCategory3ID, intServiceCategory4ID, intServiceCategory5ID As Integer

    ''' <summary>
    ''' The default instance that Scheduling.exe's frmMain shows: the module's arguments are
    ''' already in PublicVars.
    ''' </summary>
    Public Sub New()
        Me.New(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID, PublicVars.PublicSoftwareType)
    End Sub

    ''' <summary>
    ''' The caller's connection, application, login and software type become this module's
    ''' PublicVars, which every form of the module reads. The grid is filled at once, so an
    ''' instance that is never shown can still be printed.
    ''' </summary>
    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String, ByVal softwareType As String)
        PublicVars.PublicConnectionString = connectionString
        PublicVars.PublicAppInitials = appInitials
        PublicVars.PublicLoginID = loginID
        PublicVars.PublicSoftwareType = softwareType
        InitializeComponent()
        If dtStartDate = Nothing Then dtStartDate = Date.Today
        RefreshGrid()
    End Sub

    Private Sub frmMainPage1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpDate.Value = dtStartDate
        chkSimpleAppointments.Checked = My.Settings.SimpleAppointments
        Try
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rows run from the workday's start to its end in steps of the default appointment interval
    ''' (8:00 AM, 6:00 PM and 15 minutes where the settings hold none). Columns are the employees
    ''' shown in the notebook. An appointment fills the cells of its employee from its start for
    ''' its length, in its colour; the first cell shows its description.
    ''' </summary>
    Public Sub RefreshGrid()
        Schedule1.Rows.Clear()
        Schedule1.Columns.Clear()
        Try
            Dim dbSettings As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
            Dim intSlot As Integer = dbSettings.DefaultApptInterval
            If intSlot < 5 Then intSlot = 15
            Dim dtFirst As Date = dtStartDate.Date.Add(CDate(If(IsDate(dbSettings.WorkdayStartTime), dbSettings.WorkdayStartTime, "8:00 AM")).TimeOfDay)
            Dim dtLast As Date = dtStartDate.Date.Add(CDate(If(IsDate(dbSettings.WorkdayEndTime), dbSettings.WorkdayEndTime, "6:00 PM")).TimeOfDay)

            Dim dbRead As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dsEmployees As DataSet = dbRead.ReadData("select ID, FullName from EmployeesMain where IncludeInApptNotebook=True order by NotebookSortOrder")
            For Each dRow As DataRow In dsEmployees.Tables(0).Rows
                Dim col As Integer = Schedule1.Columns.Add("Employee" & dRow("ID"), "" & dRow("FullName"))
                Schedule1.Columns(col).Tag = CInt(dRow("ID"))
                Schedule1.Columns(col).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            Dim dtSlot As Date = dtFirst
            Do While dtSlot < dtLast And Schedule1.ColumnCount > 0
                Dim row As Integer = Schedule1.Rows.Add()
                Schedule1.Rows(row).HeaderCell.Value = dtSlot.ToString("t")
                Schedule1.Rows(row).Tag = dtSlot
                dtSlot = dtSlot.AddMinutes(intSlot)
            Loop

            Dim dbConn As New OleDbConnection(PublicVars.PublicConnectionString)
            dbConn.Open()
            Dim dbCmd As New OleDbCommand("select ID, StartTime, EmployeeName, Length, CellColor, ServiceDescription from AppointmentsMain where StartDate=? and Deleted=False order by StartTime", dbConn)
            dbCmd.Parameters.AddWithValue("@StartDate", dtStartDate.Date)
            Dim dbReader As OleDbDataReader = dbCmd.ExecuteReader()
            While dbReader.Read()
                Dim col As Integer = -1
                For Each column As DataGridViewColumn In Schedule1.Columns
                    If column.HeaderText = "" & dbReader("EmployeeName") Then col = column.Index
                Next
                Dim first As Integer = CInt(Math.Floor((CDate(dbReader("StartTime")).TimeOfDay - dtFirst.TimeOfDay).TotalMinutes / intSlot))
                Dim slots As Integer = Math.Max(1, CInt(Math.Ceiling(Val("" & dbReader("Length")) / intSlot)))
                Dim color As Integer = Val("" & dbReader("CellColor"))
                For row As Integer = Math.Max(first, 0) To Math.Min(first + slots, Schedule1.RowCount) - 1
                    If col < 0 Then Exit For
                    Schedule1(col, row).Tag = dbReader("ID")
                    Schedule1(col, row).Value = If(row = first, "" & dbReader("ServiceDescription"), "")
                    Schedule1(col, row).Style.BackColor = If(color = 0, Drawing.Color.LightSteelBlue, Drawing.Color.FromArgb(255, Drawing.Color.FromArgb(color)))
                Next
            End While
            dbReader.Close()
            dbConn.Close()
        Catch ex As Exception
            Dim elog As New renveNix.ErrorLogging
            elog.LogError(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Books the clicked slot off for the given minutes (frmEdit's Set Time Off).
    ''' </summary>
    Public Sub SetTimeOff(ByVal minutes As Integer)
        Dim apptProcs As New renveNix.ApptProcs(PublicVars.PublicConnectionString)
        apptProcs.SetTimeOff(minutes, dtStartDate, dtStartTime, PublicVars.PublicLoginID, intEmployeeID, strRoom)
    End Sub

    ''' <summary>
    ''' An empty slot opens the add form, a booked one the edit form of its appointment; the simple
    ''' form when Simple appointments is on. A save marked recurring goes on to frmRecurring.
    ''' </summary>
    Private Sub Schedule1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Schedule1.CellDoubleClick
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        dtStartTime = CDate(Schedule1.Rows(e.RowIndex).Tag)
        strRoom = Schedule1.Columns(e.ColumnIndex).HeaderText
        intEmployeeID = CInt(Schedule1.Columns(e.ColumnIndex).Tag)
        intApptIDClicked = Val("" & Schedule1(e.ColumnIndex, e.RowIndex).Tag)
        strButtonClicked = If(intApptIDClicked = 0, "Add", "Edit")
        booLoadAddForm = True
        PublicVars.booPublicSetupRecurringAppointment = False
        If My.Settings.SimpleAppointments Then
            Dim frm As New frmEditSimple
            frm.ShowDialog()
        Else
            Dim frm As New frmEdit
            frm.ShowDialog()
        End If
        If PublicVars.booPublicSetupRecurringAppointment Then
            Dim frm As New frmRecurring
            frm.ShowDialog()
        End If
        RefreshGrid()
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        dtStartDate = dtpDate.Value.Date
        RefreshGrid()
    End Sub

    Private Sub chkSimpleAppointments_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSimpleAppointments.CheckedChanged
        My.Settings.SimpleAppointments = chkSimpleAppointments.Checked
        My.Settings.Save()
    End Sub

    Private Sub btnAddEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Dim frm As New frmEmployeeQuickAdd
        frm.ShowDialog()
        RefreshGrid()
    End Sub

    Private Sub btnWaitingList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWaitingList.Click
        Dim frm As New frmWaitingListMain
        frm.ShowDialog()
        RefreshGrid()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim frm As New frmPrintSchedule
        frm.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
