Public Class EmployeeList
  Private ConnectionString As String

  Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
    InitializeComponent()
    ' GetIcon builds the icon file name from this value, so "ABC" gives "ABC.ico".
    ConnectionString = classConnectionString
    PublicVars.AppInitials = classAppInitials
  End Sub

  Private Sub EmployeeList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

  End Sub

  Private Sub EmployeeList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Me.CancelButton = Me.btnClose
    GetIcon()

    Me.CancelButton = btnClose

    'We need to drop the tables before we fill them.
    Dim dbGet As New renveNix.DBGetSetCommon(ConnectionString)
    ' The drop must come first, since CREATE TABLE fails when rptTechnicianList already exists.
    dbGet.PublicDropTable("rptTechnicianList")

    'Create the tables
    CreateTables()

    'Sleep for one time to ensure the tables are updated
    PauseTime(1)

    'Update all techs and their profile data
    UpdateData()

    'Sleep for one time to ensure the tables are updated
    PauseTime(1)

    'Populate the list for viewing
    rptTechnicianListTableAdapter.Connection.ConnectionString = ConnectionString
    ' This runs only after UpdateData has inserted every row; ClearBeforeFill is on, so earlier
    ' rows in the dataset are replaced.
    Me.rptTechnicianListTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptTechnicianList)
    Me.ReportViewer1.RefreshReport()

  End Sub

  Private Sub GetIcon()
    Try
      Me.Icon = New System.Drawing.Icon(PublicVars.AppInitials & ".ico")
    Catch ex As Exception
      'No Icon found, so leave the form iconless.
    End Try
  End Sub

  Private Sub UpdateData()

    'Alter the SQL
    Dim SQL As String = "select * from EmployeesMain"

    ' Any failure is logged and the load goes on, so the report shows only the rows inserted
    ' before it.
    Dim Con As OleDb.OleDbConnection = Nothing
    Dim rs As OleDb.OleDbDataReader = Nothing
    Try
      Dim ObjCommand As OleDb.OleDbCommand

      'Create Connection
      Con = New OleDb.OleDbConnection(ConnectionString)

      'Open it!
      Con.Open()

      'Set SQL action
      ObjCommand = New OleDb.OleDbCommand(SQL, Con)

      'Execute the read
      rs = ObjCommand.ExecuteReader()

      'Read the first record and load into the table as a loop
      Do While rs.Read()

        'Write the tech data into the table for reporting
        WriteReportInfo("" & rs.Item("FullName"), "" & rs.Item("HomePhone"), "" & rs.Item("CellPhone"), "" & rs.Item("Email"))

      Loop

      rs.Close()

      Con.Close()

    Catch ex As Exception
      LogError(Me.Name & ": : " & ex.Message & " ")
    Finally
      If rs IsNot Nothing Then rs.Close()
      If Con IsNot Nothing Then Con.Dispose()
    End Try

  End Sub

  ''' <summary>
  ''' Null fields arrive as empty strings, because the caller joins each field onto "" and DBNull
  ''' becomes an empty string.
  ''' </summary>
  Private Sub WriteReportInfo(ByVal FullName As String, ByVal HomePhone As String, ByVal CellPhone As String, ByVal Email As String)
    Dim SQL As String = "Insert into rptTechnicianList("
    SQL += "FullName, "
    SQL += "HomePhone, "
    SQL += "CellPhone, "
    SQL += "Email "
    SQL += ") Values ( "
    ' Single quotes are doubled so a value containing an apostrophe stays inside its string
    ' literal.
    SQL += "'" & Replace(FullName, "'", "''") & "',"
    SQL += "'" & Replace(HomePhone, "'", "''") & "',"
    SQL += "'" & Replace(CellPhone, "'", "''") & "',"
    SQL += "'" & Replace(Email, "'", "''") & "'"
    SQL += ")"

    Dim RunSQL = New renveNix.RunSql(ConnectionString)
    RunSQL.RunQuery(SQL, "")

  End Sub

  Public Sub CreateTables()
    Dim SQL As String = "CREATE TABLE rptTechnicianList("
    SQL += "[ID] AUTOINCREMENT PRIMARY KEY,"
    SQL += "FullName varchar(50),"
    SQL += "HomePhone varchar(50),"
    SQL += "CellPhone varchar(50),"
    SQL += "Email varchar(50)"
    SQL += ")"

    Dim RunSQL = New renveNix.RunSql(ConnectionString)
    RunSQL.RunQuery(SQL, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub
End Class
