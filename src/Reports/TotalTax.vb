''' <summary>
''' The form builds a tax report for a chosen date range. On generate it drops and recreates the
''' rptTotalTax table, copies each sale's tax amounts into it, then fills the report viewer's table
''' adapter from that table and refreshes the viewer. The constructor fields hold the connection
''' string used by every query, the prefix of the icon file name, and the report kind that decides
''' which tax columns are kept. The steps must run in the order drop, create, insert, fill, because
''' the adapter reads only the rows UpdateData inserted.
''' </summary>
Public Class TotalTax
    Dim ConnectionString As String
    Dim AppInitials As String
    Dim ReportNameEnum As Integer

    Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classReportNameEnum As Integer)
        InitializeComponent()
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
        ReportNameEnum = classReportNameEnum
    End Sub

    ''' <summary>
    ''' This handler and frmRptTotalTax_Load both handle the same Load event, and both point
    ''' CancelButton at btnClose so Esc closes the form.
    ''' </summary>
    Private Sub TotalTax_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetIcon()
        Me.CancelButton = btnClose
    End Sub

    ''' <summary>
    ''' If the file named by the initials plus ".ico" cannot be loaded, the exception is swallowed
    ''' and the form keeps its default icon.
    ''' </summary>
    Private Sub GetIcon()
        Try
            Me.Icon = New Drawing.Icon(AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UpdateData()
        Dim GetSettings As New renveNix.DBGetSetSettings(ConnectionString)
        Dim ds As DataSet
        Dim gData As renveNix.GetData
        Dim DT As New renveNix.TranslateDates
        Dim Sql As String = String.Empty
        Dim row As DataRow
        Dim TotalTax1 As Double
        Dim TotalTax2 As Double
        'Track the sales for each day
        Sql = "select * from SalesMain where DateOfSale >= #" & DT.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# AND DateOfSale < #" & DT.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & "#"
        ' Any failure stops the loop and is only logged, so rows already inserted stay and the
        ' report shows a partial range. The query above moves the end date forward one day and
        ' excludes that bound: an end date of 5 Mar reads up to but not including 6 Mar 00:00,
        ' covering all of 5 Mar.
        Try
            gData = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = gData.ReadData(Sql)
            For Each row In ds.Tables(0).Rows
                If ReportNameEnum = renveNix.Enums.ReportNames.TaxAll Then
                    ' Prefixing "" turns a DBNull column into an empty string, which Val reads as
                    ' 0. Val also keeps only the leading numeric part of the text.
                    TotalTax1 = Val("" & row("TotalTax1"))
                    TotalTax2 = Val("" & row("TotalTax2"))
                ElseIf ReportNameEnum = renveNix.Enums.ReportNames.Tax1 Then
                    TotalTax1 = Val("" & row("TotalTax1"))
                    TotalTax2 = 0
                Else
                    ' Any report kind other than TaxAll or Tax1 is written back to the field as
                    ' Tax2, so the field stays Tax2 for later generates on this form.
                    ReportNameEnum = renveNix.Enums.ReportNames.Tax2
                    TotalTax1 = 0
                    TotalTax2 = Val("" & row("TotalTax2"))
                End If
                ' Each sale row becomes one report row, and Logo1 is always passed as an empty
                ' string.
                WriteReportInfo(row("DateOfSale"), TotalTax1, TotalTax2, GetSettings.BusinessName, String.Empty)
            Next
        Catch ex As Exception
            LogError(Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Invariant culture keeps the decimal point in the SQL text, so 12.5 is written as 12.5 even
    ''' under a culture that shows 12,5. Single quotes are doubled, so O'Neil is inserted as
    ''' O''Neil.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal DateOfSale As Date, ByVal TotalTax1 As Double, ByVal TotalTax2 As Double, ByVal BusinessName As String, ByVal Logo1 As String)
        Dim RunSql As renveNix.RunSql
        Dim Sql As String
        Dim trans As New renveNix.TranslateDates

        Sql = "Insert into rptTotalTax ("
        Sql &= "DateOfSale, "
        Sql &= "TotalTax1, "
        Sql &= "TotalTax2, "
        Sql &= "BusinessName,"
        Sql &= "Logo1"
        Sql &= ") Values ( "
        Sql &= "'" & trans.MakeUSDate(CStr(DateOfSale)) & "',"
        Sql &= "" & TotalTax1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        Sql &= "" & TotalTax2.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        Sql &= "'" & Replace(BusinessName, "'", "''") & "',"
        Sql &= "'" & Replace(Logo1, "'", "''") & "'"
        Sql &= ")"
        RunSql = New renveNix.RunSql(ConnectionString)
        RunSql.RunQuery(Sql, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' CreateTables expects the table to be absent; btnGenerate_Click drops it first, and the
    ''' identity column numbers the rows from 1.
    ''' </summary>
    Sub CreateTables()
        Dim RunSql As renveNix.RunSql
        Dim Sql As String
        Sql = "CREATE TABLE rptTotalTax ("
        Sql &= "ID INTEGER IDENTITY(1,1) NOT NULL, "
        Sql &= "DateOfSale datetime,"
        Sql &= "TotalTax1 money,"
        Sql &= "TotalTax2 money,"
        Sql &= "BusinessName nvarchar(50),"
        Sql &= "Logo1 ntext"
        Sql &= ")"
        RunSql = New renveNix.RunSql(ConnectionString)
        RunSql.RunQuery(Sql, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub frmRptTotalTax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ReportViewer1.Clear()
        Me.CancelButton = btnClose
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub btnGenerateReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        Dim Common As New renveNix.DBGetSetCommon(ConnectionString)

        ' Dropping and recreating the table clears the rows left by the previous run before new
        ' ones are inserted.
        Common.PublicDropTable("rptTotalTax")
        CreateTables()
        PauseTime(0)
        UpdateData()
        PauseTime(0)
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' The adapter's connection is switched to the runtime connection string before Fill, so it
        ' reads the same database that the inserts wrote to.
        Me.rptTotalTaxTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptTotalTaxTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptTotalTax)
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
