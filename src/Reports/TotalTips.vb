' Builds the total-tips report on a form. Generating drops and recreates the rptTotalTips table,
' then copies every TipsMain purchase in the chosen date range into it with employee and customer
' names looked up by ID. Finally the table adapter refills the report dataset and the viewer
' refreshes. Every step reaches the database through the connection string stored by the
' constructor.
Imports System.Data.OleDb
Imports renveNix
Imports System.Data.SqlClient

Public Class TotalTips
    ''' <summary>
    ''' Set once in the constructor and shared by every query, table rebuild and the table adapter.
    ''' </summary>
    Dim ConnectionString As String
    Dim AppInitials As String

    Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        AppInitials = classAppInitials

    End Sub

    Private Sub TotalTips_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CancelButton = btnClose
        GetIcon()
    End Sub

    ''' <summary>
    ''' A missing or unreadable icon file is ignored, so the form keeps its default icon.
    ''' </summary>
    Private Sub GetIcon()
        Try
            Me.Icon = New System.Drawing.Icon(AppInitials + ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateData()
        Dim DBGetSettings As New DBGetSetSettings(ConnectionString)
        Dim DBGetEmployees As New DBGetSetEmployees(ConnectionString)
        Dim DBGetCustomers As New DBGetSetCustomers(ConnectionString)
        Dim SqlStr As String
        Dim Trans As New TranslateDates
        Dim TipsData As DataSet
        Dim GetData As GetData
        Dim Row As DataRow
        ' The end date is pushed one day forward so purchases later on the last chosen day still
        ' fall in range; for example, an end of 3/10 queries up to 3/11.
        SqlStr = "select * from TipsMain where DatePurchased between #" & _
            Trans.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# and  #" & _
            Trans.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & "#"
        Try
            GetData = New GetData(ConnectionString)
            TipsData = New DataSet
            TipsData = GetData.ReadData(SqlStr)
            ' Any exception stops the loop and is logged, and rows already inserted stay in the
            ' report table.
            For Each Row In TipsData.Tables(0).Rows
                ' Prefixing an empty string turns a null ID into "", which Val reads as 0.
                Call DBGetEmployees.GetInfoByID(Val("" & Row("EmployeeID")))
                Call DBGetCustomers.GetInfo(Val("" & Row("CustomerID")))

                Call WriteReportInfo(Row("DatePurchased"), DBGetEmployees.FullName, _
                    DBGetCustomers.FullName, Val("" & Row("Amount")), _
                    DBGetSettings.BusinessName, String.Empty)
            Next
        Catch ex As Exception
            Call modLogFile.LogError(Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Single quotes in text values are doubled so names such as O'Brien stay inside their SQL
    ''' literals.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal DatePurchased As Date, ByVal EmployeeName As String, _
        ByVal CustomerName As String, _
        ByVal Amount As Double, ByVal BusinessName As String, ByVal Logo1 As String)
        Dim Trans As New TranslateDates
        Dim sqlstr As String
        ' ID is left out because the identity column created in CreateTables numbers each row
        ' itself.
        sqlstr = "Insert into rptTotalTips ("
        sqlstr += "DatePurchased, "
        sqlstr += "EmployeeName, "
        sqlstr += "CustomerName, "
        sqlstr += "Amount, "
        sqlstr += "BusinessName,"
        sqlstr += "Logo1"
        sqlstr += ") Values ( "

        sqlstr = sqlstr & "'" & Trans.MakeUSDate(DatePurchased.ToShortDateString) & "',"
        sqlstr = sqlstr & "'" & Replace(EmployeeName, "'", "''") & "',"
        sqlstr = sqlstr & "'" & Replace(CustomerName, "'", "''") & "',"
        sqlstr = sqlstr & "" & CStr(Amount) & ","
        sqlstr = sqlstr & "'" & Replace(BusinessName, "'", "''") & "',"
        sqlstr = sqlstr & "'" & Replace(Logo1, "'", "''") & "'"

        sqlstr += ")"

        Dim RunSQL As New RunSql(ConnectionString)
        RunSQL.RunQuery(sqlstr, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Must run after the old table is dropped and before UpdateData inserts rows.
    ''' </summary>
    Public Sub CreateTables()
        Dim sqlStr As String
        sqlStr = "CREATE TABLE rptTotalTips ("
        sqlStr = sqlStr & "ID INTEGER IDENTITY(1,1) NOT NULL, "
        sqlStr = sqlStr & "DatePurchased datetime,"
        sqlStr = sqlStr & "EmployeeName nvarchar(50),"
        sqlStr = sqlStr & "CustomerName nvarchar(50),"
        sqlStr = sqlStr & "Amount money,"
        sqlStr = sqlStr & "BusinessName nvarchar(50),"
        sqlStr = sqlStr & "Logo1 ntext"
        sqlStr = sqlStr & ")"

        Dim RunSQL As New RunSql(ConnectionString)
        RunSQL.RunQuery(sqlStr, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    ''' <summary>
    ''' This handler also handles MyBase.Load, so it runs alongside TotalTips_Load and starts the
    ''' viewer empty.
    ''' </summary>
    Private Sub frmRptTotalTips_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReportViewer1.Clear()
        CancelButton = btnClose
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub btnGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        Dim DBCommon As New DBGetSetCommon(ConnectionString)
        ' The table is rebuilt on each click so rows from an earlier date range never carry over.
        Call DBCommon.PublicDropTable("rptTotalTips")

        Call CreateTables()
        Call PauseTime(0)
        Call UpdateData()
        Call PauseTime(0)

        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' The adapter is pointed at the same database the rows were just written to.
        rptTotalTipsTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptTotalTipsTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptTotalTips)
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
