' A form that builds a single-employee appointment schedule report. On load, ComboBox1 is filled
' with employees from EmployeesMain. Generate drops and recreates the
' rptApptSingleEmployeeSchedule table. It then copies the chosen employee's appointments for the
' picked date range into that table, one row at a time. Finally it fills the dataset's table
' adapter from that table and refreshes the ReportViewer. Every query uses the connection string
' passed to the constructor, and the drop, create, copy and fill must run in that order because
' the fill reads only what the copy wrote.
Imports renveNix

Public Class ApptEmployeeSchedule

    Dim TranslateDates As New renveNix.TranslateDates
    Dim intComboBox1ID As Integer
    Dim ConnectionString As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        ' GetIcon runs during Load and builds the icon file name from this value, so it must be
        ' set here first; for example, "AB" leads to loading "AB.ico".
        PublicVars.AppInitials = classAppInitials

    End Sub
    Private Sub ApptEmployeeSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetIcon()
        Me.CancelButton = btnClose
        Me.ReportViewer1.Clear()
        PopulateCombos()

        Me.ReportViewer1.RefreshReport()

    End Sub
    Private Sub GetIcon()

        Try
            ' Any failure, such as a missing file, is ignored and the form keeps the icon it
            ' already has.
            Me.Icon = New Drawing.Icon(PublicVars.AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub PopulateCombos()

        ' Clearing first means a repeated call replaces the list rather than appending a second
        ' copy of every employee.
        ComboBox1.Items.Clear()
        Try
            Dim strSQL As String = "select ID, FullName from EmployeesMain order by LastName"
            Dim sqlCommand As OleDb.OleDbCommand
            Dim sqlConnection As New OleDb.OleDbConnection(ConnectionString)
            sqlConnection.Open()
            sqlCommand = New OleDb.OleDbCommand(strSQL, sqlConnection)
            Dim sqlReader As OleDb.OleDbDataReader = sqlCommand.ExecuteReader
            While sqlReader.Read
                ' Joining with "" turns a null FullName into an empty string instead of throwing.
                ' Items arrive sorted by LastName even though FullName is what is shown.
                ComboBox1.Items.Add(New VDPair(sqlReader("ID"), "" & sqlReader("FullName")))
            End While
            sqlReader.Close()
            sqlConnection.Close()
        Catch ex As Exception
            Dim objErrorLogging As New renveNix.ErrorLogging
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            ' The error is logged with the assembly and method names, and the combo keeps whatever
            ' rows were added before the failure.
            objErrorLogging.LogError(strAppName, strMethodName, ex.Message)
        End Try

    End Sub
    Private Sub UpdateData()

        Dim objDBGetSetSettings As New renveNix.DBGetSetSettings(ConnectionString)
        Dim BusinessName As String = objDBGetSetSettings.BusinessName

        ' Build the sql statement
        Dim strSQL As String = _
            "select * from AppointmentsMain " & _
            "where StartDate BETWEEN #" & TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# AND #" & TranslateDates.MakeUSDate(dtEndDate.Value.ToShortDateString) & "# " & _
            "And EmployeeName = ? " & _
            "order by StartDate, StartTime"
        ' StartDate holds only the date, so BETWEEN includes appointments on the end date itself
        ' and none from the following day.
        Dim sqlCommand As OleDb.OleDbCommand
        Dim sqlConnection As OleDb.OleDbConnection = Nothing
        Dim sqlReader As OleDb.OleDbDataReader = Nothing

        Try

            sqlConnection = New OleDb.OleDbConnection(ConnectionString)
            sqlConnection.Open()
            sqlCommand = New OleDb.OleDbCommand(strSQL, sqlConnection)
            ' OleDb binds parameters by position, so this value fills the single ? and its name
            ' plays no part. The value is the combo's displayed FullName, matched against
            ' EmployeeName, not the selected ID.
            sqlCommand.Parameters.AddWithValue("@EmployeeName", ComboBox1.Text)
            sqlReader = sqlCommand.ExecuteReader

            While sqlReader.Read

                ' Each appointment becomes its own INSERT, so report rows get their autoincrement
                ' IDs in StartDate, StartTime order. Val turns a null or non-numeric Length into
                ' 0, so "90" gives 90 and an empty value gives 0.
                WriteReportInfo( _
                    "" & sqlReader("EmployeeName"), _
                    sqlReader("StartDate"), _
                    sqlReader("StartTime"), _
                    "" & sqlReader("CustomerName"), _
                    "" & sqlReader("Phone"), _
                    CInt(Val("" & sqlReader("Length"))), _
                    "" & sqlReader("ServiceDescription"))

            End While

            sqlReader.Close()
            sqlConnection.Close()

        Catch ex As Exception
            Dim objErrorLogging As New renveNix.ErrorLogging
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            objErrorLogging.LogError(strAppName, strMethodName, ex.Message)

        Finally
            ' These checks close the reader and connection even when an exception skipped the
            ' closes above. Calling Close again on an already closed reader or connection does
            ' nothing.
            If sqlReader IsNot Nothing Then sqlReader.Close()
            If sqlConnection IsNot Nothing Then sqlConnection.Close()
        End Try

    End Sub
    Private Sub WriteReportInfo( _
        ByVal EmployeeName As String, _
        ByVal StartDate As Date, _
        ByVal StartTime As Date, _
        ByVal CustomerName As String, _
        ByVal Phone As String, _
        ByVal Length As Integer, _
        ByVal ServiceDescription As String)

        ' Minutes become hours rounded to two places, so 90 gives "1.5 hrs" and 50 gives "0.83
        ' hrs". The result is text, matching the nvarchar Length column created in CreateTables.
        Dim LengthText As String = CStr(Math.Round(Length / 60, 2)) & " hrs"

        'Build Sql statement
        Dim strSQL As String = "Insert into rptApptSingleEmployeeSchedule("
        strSQL = strSQL & "EmployeeName, "
        strSQL = strSQL & "StartDate, "
        strSQL = strSQL & "StartTime, "
        strSQL = strSQL & "CustomerName, "
        strSQL = strSQL & "Phone,"
        strSQL = strSQL & "Length,"
        strSQL = strSQL & "ServiceDescription"
        strSQL = strSQL & ") Values ( "
        ' Each single quote is doubled so that text such as it's becomes it''s and stays inside
        ' the quoted SQL literal.
        strSQL = strSQL & "'" & Replace(EmployeeName, "'", "''") & "',"
        ' Both dates are written as their default string form inside quotes and are left for the
        ' database to convert to its datetime columns.
        strSQL = strSQL & "'" & StartDate & "',"
        strSQL = strSQL & "'" & StartTime & "',"
        strSQL = strSQL & "'" & Replace(CustomerName, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(Phone, "'", "''") & "',"
        strSQL = strSQL & "'" & LengthText & "',"
        strSQL = strSQL & "'" & Replace(ServiceDescription, "'", "''") & "'"
        strSQL = strSQL & ")"
        Dim objRunSQL As New renveNix.RunSql(ConnectionString)
        objRunSQL.RunQuery(strSQL, "WriteReportInfo")

    End Sub
    Sub CreateTables()

        ' Build Sql statement
        Dim strSQL As String = "CREATE TABLE rptApptSingleEmployeeSchedule ("
        ' The column names here must match the INSERT in WriteReportInfo. ID is autoincrement, so
        ' the inserts leave it out.
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "EmployeeName nvarchar(100),"
        strSQL = strSQL & "StartDate datetime,"
        strSQL = strSQL & "StartTime datetime,"
        strSQL = strSQL & "CustomerName nvarchar(100),"
        strSQL = strSQL & "Phone nvarchar(50),"
        strSQL = strSQL & "Length nvarchar(10),"
        strSQL = strSQL & "ServiceDescription ntext"
        strSQL = strSQL & ")"
        Dim objRunSQL As New renveNix.RunSql(ConnectionString)
        objRunSQL.RunQuery(strSQL, "")

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub
    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click

        Dim objDBGetSetCommon As New renveNix.DBGetSetCommon(ConnectionString)

        'Rebuild rptApptSingleEmployeeSchedule
        objDBGetSetCommon.PublicDropTable("rptApptSingleEmployeeSchedule")
        CreateTables()

        modUtils.PauseTime(0)

        UpdateData()

        modUtils.PauseTime(1)

        ' The adapter is pointed at the same database that UpdateData just wrote to before it
        ' reads the rebuilt table.
        Me.rptApptSingleEmployeeScheduleTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptApptSingleEmployeeScheduleTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptApptSingleEmployeeSchedule)

        Me.ReportViewer1.RefreshReport()

    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        Try
            ' If the selected item can't be cast, the exception is ignored and intComboBox1ID
            ' keeps its previous value.
            intComboBox1ID = CInt(CType(ComboBox1.SelectedItem, VDPair).Value)

        Catch ex As Exception

        End Try

    End Sub

End Class
