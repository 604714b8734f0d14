' Rebuilds a scratch report table from customer records each time the form loads, then shows that
' table in a report viewer. On load it drops rptCustomerList, recreates it, and copies each
' CustomersMain row into it with one insert per row. Only after that does it fill the table
' adapter and refresh the viewer. The connection string and app initials come from the constructor
' and are used by every step.
Imports System.Reflection
Public Class CustomerList
    ''' <summary>
    ''' Set once in the constructor and used for the drop, create, read and insert steps, and for
    ''' the table adapter's connection.
    ''' </summary>
    Private ConnectionString As String
    ''' <summary>
    ''' Used only to build the icon file name, so "AB" loads "AB.ico".
    ''' </summary>
    Private AppInitials As String
#Region " Events "
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials
    End Sub

    Private Sub CustomerList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    ''' <summary>
    ''' The order matters. The table must be recreated before rows are inserted, and the adapter
    ''' must fill only after UpdateData, or the viewer would show an empty table.
    ''' </summary>
    Private Sub CustomerList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetIcon()
        Dim RunSql As renveNix.DBGetSetCommon
        ' Pressing Esc now triggers btnClose and closes the form.
        CancelButton = btnClose
        RunSql = New renveNix.DBGetSetCommon(ConnectionString)
        RunSql.PublicDropTable("rptCustomerList")
        Me.CreateTables()
        PauseTime(1)
        UpdateData()
        PauseTime(1)
        ' This overrides the adapter's own connection so the fill reads the same database the rows
        ' were just written to.
        Me.rptCustomerListTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptCustomerListTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptCustomerList)

        Me.ReportViewer1.RefreshReport()

    End Sub
#End Region
#Region "Utilities"
    Private Sub GetIcon()
        Try
            ' The file path is relative, so it resolves against the working directory. Any failure
            ' is swallowed and the form keeps its default icon.
            Me.Icon = New System.Drawing.Icon(Me.AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Any exception stops the loop and is logged with the form and method name. Rows inserted
    ''' before the failure stay in the table.
    ''' </summary>
    Private Sub UpdateData()
        Dim SqlString As String = "select * from CustomersMain"
        Dim ds As DataSet
        Dim GetData As renveNix.GetData
        Dim dr As DataRow
        Try
            GetData = New renveNix.GetData(Me.ConnectionString)
            ds = New DataSet
            ds = GetData.ReadData(SqlString)
            For Each dr In ds.Tables(0).Rows
                ' Prefixing "" turns DBNull fields into empty strings, because VB concatenation
                ' treats DBNull as empty.
                WriteReportInfo("" & dr.Item("FullName"), _
                                "" & dr.Item("Street"), _
                                "" & dr.Item("City"), _
                                "" & dr.Item("State"), _
                                "" & dr.Item("PostalCode"), _
                                "" & dr.Item("HomePhone"), _
                                "" & dr.Item("CellPhone"), _
                                "" & dr.Item("Email")
                          )
            Next
        Catch ex As Exception
            LogError(Me.Name & ": " & MethodInfo.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try

    End Sub
    ''' <summary>
    ''' Each value is quoted with its single quotes doubled, so O'Brien becomes 'O''Brien'. Every
    ''' call opens a new RunSql and runs one statement.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal FullName As String, _
                                                ByVal Street As String, _
                                                ByVal City As String, _
                                                ByVal State As String, _
                                                ByVal PostalCode As String, _
                                                ByVal HomePhone As String, _
                                                ByVal CellPhone As String, _
                                                ByVal Email As String _
                                                )
        Dim Query As String
        Dim RunSql As renveNix.RunSql
        Query = "Insert into rptCustomerList("
        Query += "FullName, "
        Query += "Street, "
        Query += "City, "
        Query += "State, "
        Query += "PostalCode, "
        Query += "HomePhone, "
        Query += "CellPhone, "
        Query += "Email "
        Query += ") Values ( "
        Query += "'" & Replace("" & FullName, "'", "''") & "',"
        Query += "'" & Replace("" & Street, "'", "''") & "',"
        Query += "'" & Replace("" & City, "'", "''") & "',"
        Query += "'" & Replace("" & State, "'", "''") & "',"
        Query += "'" & Replace("" & PostalCode, "'", "''") & "',"
        Query += "'" & Replace("" & HomePhone, "'", "''") & "',"
        Query += "'" & Replace("" & CellPhone, "'", "''") & "',"
        Query += "'" & Replace("" & Email, "'", "''") & "'"
        Query += ")"
        RunSql = New renveNix.RunSql(ConnectionString)
        RunSql.RunQuery(Query, "")
    End Sub
    ''' <summary>
    ''' The table must not already exist, which is why the load handler drops it first.
    ''' WriteReportInfo never fills CompanyName, so that column stays empty.
    ''' </summary>
    Public Sub CreateTables()
        Dim Query As String
        Dim RunSql As renveNix.RunSql
        Query = "CREATE TABLE rptCustomerList ("
        Query += "[ID] AUTOINCREMENT PRIMARY KEY,"
        Query += "CompanyName nvarchar(100),"
        Query += "Street nvarchar(100),"
        Query += "City nvarchar(100),"
        Query += "State nvarchar(100),"
        Query += "PostalCode nvarchar(100),"
        Query += "FullName nvarchar(50),"
        Query += "HomePhone nvarchar(50),"
        Query += "CellPhone nvarchar(50),"
        Query += "Email nvarchar(50)"
        Query += ")"

        RunSql = New renveNix.RunSql(Me.ConnectionString)
        ' Unlike the inserts, this call passes the form caption and method name as its second
        ' argument.
        RunSql.RunQuery(Query, Me.Text & ":" & MethodInfo.GetCurrentMethod().Name)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


End Class
