' A date-range report form lists appointments from AppointmentsMain that are neither marked
' CustomerInService nor Deleted. On load and on each run it drops and recreates the scratch table
' rptNoShows. A run then reads the matching appointments, looks up each customer's full name, and
' inserts one row per appointment. Finally it fills the dataset from that table and refreshes the
' viewer.
Imports renveNix

Public Class NoShows
    ''' <summary>
    ''' Set only by the constructor; every database helper and the table adapter use it.
    ''' </summary>
    Private ConnectionString As String
    Private Sub NoShows_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        ' GetIcon builds its file name from this shared value, so initials "AB" load "AB.ico".
        PublicVars.AppInitials = classAppInitials
    End Sub

    Private Sub NoShows_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GetIcon()
        ' Pressing Escape now acts like clicking btnClose.
        CancelButton = btnClose
        ReportViewer1.Clear()
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' drop temp tables
        Dim DBExecute As New DBGetSetCommon(ConnectionString)
        ' Dropping before creating leaves an empty rptNoShows in place before the first run.
        DBExecute.PublicDropTable("rptNoShows")
        CreateTables()
    End Sub
    Private Sub GetIcon()
        Try
            ' A missing or unreadable icon file is ignored, and the form keeps its default icon.
            Me.Icon = New Icon(PublicVars.AppInitials & ".ico")  'windows icon
        Catch ex As Exception
            'nothing
        End Try
    End Sub

    Private Sub btnRunReport_Click(sender As System.Object, e As System.EventArgs) Handles btnRunReport.Click
        Dim DBExecute As New DBGetSetCommon(ConnectionString)
        ' Recreating the table discards rows from any earlier run, so only the current range is
        ' shown.
        DBExecute.PublicDropTable("rptNoShows")
        CreateTables()
        UpdateData()
        Call modUtils.PauseTime(1)
        ' The adapter is pointed at the same database that UpdateData just wrote, so Fill reads
        ' those rows.
        Me.rptNoShowsTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptNoShowsTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptNoShows)
        Me.ReportViewer1.RefreshReport()
    End Sub
    Private Sub UpdateData()
        Dim DTTranslate = New TranslateDates
        Dim DBGet = New DBGetSetSettings(ConnectionString)
        Dim BusName = DBGet.BusinessName
        Dim DBGetCust As New DBGetSetCustomers(ConnectionString)
        Dim Cmd As OleDb.OleDbCommand
        Dim Conn As OleDb.OleDbConnection = Nothing
        Dim RS As OleDb.OleDbDataReader = Nothing
        ' Dates pass through MakeUSDate and are wrapped in # as date literals; rows come back
        ' oldest first.
        Dim Sql As String = "select CustomerID, StartDate, StartTime, Service1Name " _
            & "from AppointmentsMain where CustomerInService=False and Deleted=False and StartDate between #" _
            & DTTranslate.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# and #" _
            & DTTranslate.MakeUSDate(dtEndDate.Value.ToShortDateString) & "# order by StartDate"
        Try
            Conn = New OleDb.OleDbConnection(ConnectionString)
            Conn.Open()
            Cmd = New OleDb.OleDbCommand(Sql, Conn)
            RS = Cmd.ExecuteReader
            Do While RS.Read
                ' Prefixing "" makes a null CustomerID read as "", which Val turns into 0.
                DBGetCust.GetInfo(Val("" & RS.Item("CustomerID")))
                WriteReportInfo(RS.Item("StartDate"), RS.Item("StartTime"), DBGetCust.FullName, "" & RS.Item("Service1Name"), BusName, "")
            Loop
            RS.Close()
            Conn.Close()
        Catch ex As Exception
            Dim ELog As New ErrorLogging
            Call ELog.LogError(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, _
                Reflection.MethodBase.GetCurrentMethod.Name, _
                ex.Message)
        Finally
            ' Runs after the normal path closes too; a second Close on a closed reader or
            ' connection does nothing.
            If RS IsNot Nothing Then RS.Close()
            If Conn IsNot Nothing Then Conn.Close()
        End Try
    End Sub
    Private Sub WriteReportInfo(ByVal NoShowDate As Date, ByVal NoShowTime As Date, ByVal FullName As String, ByVal Services As String, ByVal BusinessName As String, ByVal Logo1 As String)
        Dim DTTranslate = New TranslateDates
        Dim Sql As String = "Insert into rptNoShows ("
        Sql &= "NoShowDate, "
        Sql &= "NoShowTime, "
        Sql &= "FullName, "
        Sql &= "Services, "
        Sql &= "Logo1, "
        Sql &= "BusinessName"
        Sql &= ") Values ( "
        Sql &= "#" & DTTranslate.MakeUSDate(CStr(NoShowDate)) & "#,"
        Sql &= "'" & CStr(NoShowTime) & "',"
        ' Doubling quotes keeps names intact, so O'Brien is written as 'O''Brien'.
        Sql &= "'" & Replace(FullName, "'", "''") & "',"
        Sql &= "'" & Replace(Services, "'", "''") & "',"
        Sql &= "'" & Replace(Logo1, "'", "''") & "',"
        Sql &= "'" & Replace(BusinessName, "'", "''") & "'"
        Sql &= ")"
        Dim DBExecute As New RunSql(ConnectionString)
        DBExecute.RunQuery(Sql, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name _
            & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    Public Sub CreateTables()
        Dim Sql As String
        ' Jet DDL: AUTOINCREMENT gives each inserted row its own ID without the insert naming it.
        Sql = "CREATE TABLE rptNoShows ("
        Sql &= "[ID] AUTOINCREMENT PRIMARY KEY,"
        Sql &= "NoShowDate datetime,"
        Sql &= "NoShowTime datetime,"
        Sql &= "FullName nvarchar(75),"
        Sql &= "Services nvarchar(50),"
        Sql &= "BusinessName nvarchar(75), "
        Sql &= "Logo1 longtext"
        Sql &= ")"
        Dim DBExecute As New RunSql(ConnectionString)
        DBExecute.RunQuery(Sql, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name _
            & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


End Class
