''' <summary>
''' Builds a customer visits report by copying appointment rows into a scratch table that the report
''' viewer reads. On Load, the customer combo gets an All Customers entry plus one VDPair per
''' customer, and choosing a customer stores its ID in intCustomerID. Run Report then drops and
''' recreates rptCustomerVisits and has UpdateData insert one row per visited appointment through
''' WriteReportInfo. Finally it fills the dataset and refreshes the viewer. Every step uses the
''' connection string given to the constructor.
''' </summary>
Public Class Visits

    Private intCustomerID As Integer
    Private TranslateDates As New renveNix.TranslateDates
    ''' <summary>
    ''' Set once in the constructor and reused for every query, the table rebuild and the table
    ''' adapter.
    ''' </summary>
    Private ConnectionString As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        InitializeComponent()
        ConnectionString = classConnectionString
        ' Stored in the shared module so GetIcon can build the icon file name; this replaces
        ' whatever value the module held before.
        PublicVars.AppInitials = classAppInitials
    End Sub
    Private Sub Visits_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub Visits_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetIcon()

        Me.CancelButton = Me.btnClose
        ReportViewer1.Clear()

        PopulateCombos()

        ReportViewer1.RefreshReport()
    End Sub
    Private Sub GetIcon()
        Try
            ' With initials ABC this loads ABC.ico from the working directory; a missing or
            ' unreadable file is ignored and the default icon stays.
            Me.Icon = New System.Drawing.Icon(PublicVars.AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Expects rptCustomerVisits to exist already, which btnRunReport_Click ensures by recreating
    ''' it first.
    ''' </summary>
    Private Sub UpdateData()
        Dim objGetSet As New renveNix.DBGetSetSettings(ConnectionString)
        Dim BusinessName As String = objGetSet.BusinessName
        Dim strSQL As String
        ' The choice is made on the combo text, so the unfiltered query runs only when the text is
        ' exactly All Customers.
        If cmbCustomerName.Text = "All Customers" Then
            ' Rows named Time Off are excluded in this mode; the per-customer query has no such
            ' filter.
            strSQL = "select ID, CustomerName, StartDate, StartTime, Service1Name from AppointmentsMain where CustomerArrived=True and Deleted=False And CustomerName <> 'Time Off' order by StartDate"
        Else
            ' intCustomerID is 0 when no customer entry has been selected.
            strSQL = "select ID, CustomerName, StartDate, StartTime, Service1Name from AppointmentsMain where CustomerID = " & intCustomerID & " and CustomerArrived=True and Deleted=False order by StartDate"
        End If
        Dim cnn As System.Data.OleDb.OleDbConnection = Nothing
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim dtr As System.Data.OleDb.OleDbDataReader = Nothing
        Try
            cnn = New System.Data.OleDb.OleDbConnection(ConnectionString)
            cnn.Open()
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cnn)
            dtr = cmd.ExecuteReader()
            Do While dtr.Read()
                ' The t format gives short time text, such as 2:30 PM, stored in the 10-character
                ' TimeVisited column.
                Dim strStartTime As String = Format(dtr.Item("StartTime"), "t")
                ' A null column makes CStr or CDate throw, which jumps to the Catch and ends the
                ' loop; rows already inserted stay. Logo1 is always written empty here.
                WriteReportInfo(CStr(dtr.Item("CustomerName")), CDate(dtr.Item("StartDate")), strStartTime, CStr(dtr.Item("Service1Name")), BusinessName, "")
            Loop
            dtr.Close()
            cnn.Close()
        Catch ex As Exception
            Dim objclsErrorLogging As New renveNix.ErrorLogging
            Dim AppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            objclsErrorLogging.LogError(AppName, MethodName, ex.Message)
        Finally
            ' Covers the path where an exception skipped the closes above; closing an already
            ' closed reader or connection has no effect.
            If dtr IsNot Nothing Then dtr.Close()
            If cnn IsNot Nothing Then cnn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a literal INSERT for one report row; text values have single quotes doubled, so
    ''' O'Neil becomes 'O''Neil', and the date passes through MakeUSDate.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal FullName As String, ByVal DateVisited As Date, ByVal TimeVisited As String, _
     ByVal Service As String, ByVal BusinessName As String, ByVal Logo1 As String)
        Dim strSQL As String = "Insert into rptCustomerVisits ("
        strSQL = strSQL & "FullName, "
        strSQL = strSQL & "DateVisited, "
        strSQL = strSQL & "TimeVisited, "
        strSQL = strSQL & "Service, "
        strSQL = strSQL & "BusinessName,"
        strSQL = strSQL & "Logo1"
        strSQL = strSQL & ") Values ( "
        strSQL = strSQL & "'" & Replace(FullName, "'", "''") & "',"
        strSQL = strSQL & "'" & TranslateDates.MakeUSDate(DateVisited.ToShortDateString) & "',"
        strSQL = strSQL & "'" & Replace(TimeVisited, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(Service, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(BusinessName, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(Logo1, "'", "''") & "'"
        strSQL = strSQL & ")"

        Dim objRunSQL As New renveNix.RunSql(ConnectionString)
        objRunSQL.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Column names here must match those WriteReportInfo inserts and those the table adapter
    ''' fills.
    ''' </summary>
    Public Sub CreateTables()
        Dim strSQL As String = "CREATE TABLE rptCustomerVisits ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "FullName nvarchar(75),"
        strSQL = strSQL & "DateVisited datetime,"
        strSQL = strSQL & "TimeVisited nvarchar(10),"
        strSQL = strSQL & "Service ntext,"
        strSQL = strSQL & "BusinessName nvarchar(75),"
        strSQL = strSQL & "Logo1 ntext"
        strSQL = strSQL & ")"

        Dim objRunSQL As New renveNix.RunSql(ConnectionString)
        objRunSQL.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnRunReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunReport.Click

        Dim objDelete As New renveNix.DBGetSetCommon(ConnectionString)
        ' Dropping and recreating the table clears rows from the previous run, so each report
        ' holds only the current selection.
        objDelete.PublicDropTable("rptCustomerVisits")
        CreateTables()
        modUtils.PauseTime(1L)

        UpdateData()
        modUtils.PauseTime(1L)

        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' Points the designer-generated table adapter at the constructor's connection string
        ' before filling.
        Me.rptCustomerVisitsTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptCustomerVisitsTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptCustomerVisits)

        ReportViewer1.RefreshReport()
    End Sub
    Private Sub PopulateCombos()

        ' Clearing first keeps repeated loads from duplicating entries; All Customers sits at
        ' index 0 as a plain string, not a VDPair.
        cmbCustomerName.Items.Clear()
        cmbCustomerName.Items.Add("All Customers")
        Try
            Dim cnn As System.Data.OleDb.OleDbConnection
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim dtr As System.Data.OleDb.OleDbDataReader

            Dim strSQL As String = "select ID, FullName from CustomersMain order by LastName"
            cnn = New System.Data.OleDb.OleDbConnection(ConnectionString)
            cnn.Open()
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cnn)
            dtr = cmd.ExecuteReader()
            Do While dtr.Read()
                ' Prefixing an empty string turns a null FullName into empty text.
                cmbCustomerName.Items.Add(New VDPair(dtr.Item("ID"), CStr("" & dtr.Item("FullName"))))
            Loop
            dtr.Close()
            cnn.Close()
        Catch ex As Exception
            Dim objclsErrorLogging As New renveNix.ErrorLogging
            Dim AppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            objclsErrorLogging.LogError(AppName, MethodName, ex.Message)
        End Try

    End Sub
    Private Sub cmbCustomerName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomerName.SelectedIndexChanged
        ' The reset comes first so that choosing All Customers, a String that makes the cast
        ' throw, leaves the ID at 0.
        intCustomerID = 0
        Try
            intCustomerID = CInt(CType(cmbCustomerName.SelectedItem, VDPair).Value)
        Catch ex As Exception
        End Try
    End Sub

End Class
