' A Windows form that builds a report of deleted appointments between two chosen dates. Clicking
' Generate drops and recreates the rptDeletedAppointments table. It then copies each matching
' AppointmentsMain row into that table, one insert per row, tagged with the business name from
' settings. Finally it fills the report's table adapter from that table and refreshes the viewer.
' Every database call uses the connection string given to the constructor, so that database must
' hold both tables.
Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports renveNix
Imports System.Reflection

Public Class DeletedAppointments
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Converts short date strings into the month-first form that Access date literals between #
    ''' marks expect.
    ''' </summary>
    Dim TranslateDates As New TranslateDates
    Dim booCreatedBlankImage1 As Boolean

    Private intCombobox1ID As Integer
    Private ConnectionString As String
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        ' AppInitials picks the icon file loaded in GetIcon.
        AppInitials = classAppInitials
    End Sub

    Private Sub DeletedAppointments_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


    End Sub

    Private Sub DeletedAppointments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetIcon()
        Me.ReportViewer1.RefreshReport()

        ' Pressing Esc now triggers btnClose and closes the form.
        Me.CancelButton = btnClose
    End Sub
    Private Sub GetIcon()
        Try
            ' The file name is relative, so it resolves against the current working directory. Any
            ' failure, such as a missing file, is swallowed and the default icon stays.
            Me.Icon = New System.Drawing.Icon(AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    'Methods
    Public Sub CreateTables()
        Dim sql As String

        ' The columns here must match the ones WriteReportInfo inserts. CREATE TABLE fails if the
        ' table already exists, which is why btnGenerate drops it first.
        sql = "CREATE TABLE rptDeletedAppointments ("
        sql = sql & "[ID] AUTOINCREMENT PRIMARY KEY,"
        sql = sql & "StartDate datetime,"
        sql = sql & "CustomerName nvarchar(100),"
        sql = sql & "EmployeeName nvarchar(100),"
        sql = sql & "Service1Name nvarchar(50),"
        sql = sql & "BusinessName nvarchar(50)"
        sql = sql & ")"

        Dim RunSQL As New renveNix.RunSql(ConnectionString)
        RunSQL.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Private Sub UpdateData()

        Dim DBGSSettings As New DBGetSetSettings(ConnectionString)
        Dim Logo1 As String
        Dim BusinessName As String
        Logo1 = String.Empty
        BusinessName = String.Empty

        BusinessName = DBGSSettings.BusinessName


        Dim dbConnection As OleDbConnection = Nothing
        Dim dbCommand As OleDbCommand
        Dim reader As OleDbDataReader = Nothing

        Try
            Dim strSQL As String
            ' Access date literals between # marks are read month first, so both ends are
            ' converted to US form. StartDate holds only the date, so BETWEEN includes the chosen
            ' last day and none of the following day.
            strSQL = "select * from AppointmentsMain where StartDate BETWEEN #" & _
            Me.TranslateDates.MakeUSDate(Me.dtStartDate.Value.ToShortDateString) & "# AND #" & _
            Me.TranslateDates.MakeUSDate(dtEndDate.Value.ToShortDateString) & "# And Deleted = True"

            dbConnection = New OleDbConnection(ConnectionString)
            dbConnection.Open()
            dbCommand = New OleDbCommand(strSQL, dbConnection)


            reader = dbCommand.ExecuteReader()
            While reader.Read()

                ' Text columns go through ToString, so a null value becomes an empty string rather
                ' than failing.
                Me.WriteReportInfo(reader.Item("StartDate"), reader.Item("CustomerName").ToString, reader.Item("EmployeeName").ToString, reader.Item("Service1Name").ToString, BusinessName, Logo1)
            End While
            reader.Close()
            dbConnection.Close()
        Catch ex As Exception
            Dim objErr As New ErrorLogging
            Dim strModName As String

            strModName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name

            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            objErr.LogError(strModName, strMethodName, ex.Message)
            ' Rows inserted before the failure stay in the table, so the report still shows those
            ' partial results.
            MessageBox.Show("The deleted appointments could not be loaded; the report may be incomplete." & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This also runs after an exception. On the normal path it closes objects that are
            ' already closed, which is harmless.
            If reader IsNot Nothing Then reader.Close()
            If dbConnection IsNot Nothing Then dbConnection.Close()
        End Try
    End Sub

    Private Sub WriteReportInfo(ByVal StartDate As Date, ByVal CustomerName As String, ByVal EmployeeName As String, ByVal Service1Name As String, ByVal BusinessName As String, ByVal Logo1 As String)
        Dim sql As String


        sql = "Insert into rptDeletedAppointments ("
        sql = sql & "StartDate, "
        sql = sql & "CustomerName, "
        sql = sql & "EmployeeName, "
        sql = sql & "Service1Name, "
        sql = sql & "BusinessName"

        sql = sql & ") Values ( "
        ' Only the date part is written, so any time of day in StartDate is lost. Single quotes in
        ' the text values are doubled below, so a name containing an apostrophe does not end the
        ' SQL string early.
        sql = sql & "#" & Me.TranslateDates.MakeUSDate(StartDate.ToShortDateString) & "#,"
        sql = sql & "'" & Replace(CustomerName, "'", "''") & "',"
        sql = sql & "'" & Replace(EmployeeName, "'", "''") & "',"
        sql = sql & "'" & Replace(Service1Name, "'", "''") & "',"
        sql = sql & "'" & Replace(BusinessName, "'", "''") & "'"
        sql = sql & ")"
        Dim RunSQL As New renveNix.RunSql(ConnectionString)

        RunSQL.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        Dim DBGSC As New DBGetSetCommon(ConnectionString)
        ' These steps must run in this order: drop, create, copy the rows, then bind the report.
        DBGSC.PublicDropTable("rptDeletedAppointments")
        CreateTables()
        PauseTime(1)
        UpdateData()
        PauseTime(1)


        ' This lets the report load images from paths outside the report itself.
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' The designer connection is replaced so the adapter reads the same database the rows were
        ' just written to.
        Me.rptDeletedAppointmentsTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptDeletedAppointmentsTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptDeletedAppointments)
        Me.ReportViewer1.RefreshReport()


    End Sub
End Class
