' Shows a wide estimate or invoice in a ReportViewer, built from scratch tables that are rebuilt
' on every load. The constructor keeps the connection string and writes the app initials into the
' shared PublicVars. Load then drops the six rptInvoiceAll tables, recreates and fills them
' through EstimatesInvoicesProcs, and binds the main table through the designer adapter. It also
' attaches four handlers that feed the subreports from the parts, labor, other and symptoms
' tables. The order matters, because the tables must exist and be filled before the adapter Fill
' and RefreshReport read them.
Imports Microsoft.Reporting.WinForms
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports renveNix
Public Class EstimateInvoiceWide1

    Private ConnectionString As String

    Public Sub New(ByVal classConnectionString As String, _
        ByVal classAppInitials As String)

        InitializeComponent()

        'set classes
        ConnectionString = classConnectionString

        'set public vars
        PublicVars.AppInitials = classAppInitials

    End Sub


    Private Sub EstimateInvoiceWide1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Its CreateTables, CreateBlankImage and UpdateRptInvoiceAll calls below run in that
        ' order, against the connection string and initials given here.
        Dim clsRptInvoice As New EstimatesInvoicesProcs(ConnectionString, PublicVars.AppInitials)

        Me.ReportViewer1.Clear()
        ' PrintLayout shows pages as they will print instead of the interactive view.
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

        'get icon
        GetIcon()

        'setup public vars for logos on reports and initialize
        clsRptInvoice.booCreatedBlankImage1 = False
        clsRptInvoice.booCreatedBlankImage2 = False

        ' Pressing Esc now clicks btnClose, which closes the form.
        Me.CancelButton = btnClose

        'empty tables
        Dim clsSet As New renveNix.DBGetSetCommon(ConnectionString)
        clsSet.PublicDropTable("rptInvoiceAllMain")
        clsSet.PublicDropTable("rptInvoiceAllSymptoms")
        clsSet.PublicDropTable("rptInvoiceAllParts")
        clsSet.PublicDropTable("rptInvoiceAllLabor")
        clsSet.PublicDropTable("rptInvoiceAllOther")
        clsSet.PublicDropTable("rptInvoiceAllJobPacks")

        'create tables 
        clsRptInvoice.CreateTables()

        'pause to allow tables to create
        PauseTime(0)

        'create blank image just in case its needed
        Dim clsProcs As New ReportProcs
        ' A blank image is made only for a logo path that ValidateImage rejects; a valid logo is
        ' used as it is.
        If clsProcs.ValidateImage(PublicVars.strPublicLogo1) = False Then
            clsRptInvoice.CreateBlankImage1()
        End If
        If clsProcs.ValidateImage(PublicVars.strPublicLogo2) = False Then
            clsRptInvoice.CreateBlankImage2()
        End If

        'update report
        clsRptInvoice.UpdateRptInvoiceAll()

        'pause to allow tables to create
        PauseTime(0)

        'main report -----------------
        ReportViewer1.LocalReport.EnableExternalImages = True

        ' The adapter's connection is pointed at the runtime connection string before Fill, so it
        ' does not use its designed connection.
        Me.rptInvoiceAllMainTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptInvoiceAllMainTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptInvoiceAllMain)

        Dim lr As LocalReport = Me.ReportViewer1.LocalReport
        'sub reports -----------------

        AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf SetSub1DataSource
        ' All four handlers are attached to the same SubreportProcessing event, so every subreport
        ' that is processed runs all four and receives all four data sources; each subreport uses
        ' the one whose name matches its dataset.
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf SetSub2DataSource
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf SetSub3DataSource
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf SetSub4DataSource

        'refresh report
		Me.ReportViewer1.RefreshReport()

    End Sub

    Private Sub GetIcon()

		Try
			' The icon file is looked up by name relative to the working directory; if it is
			' missing or unreadable, the exception is swallowed and the form keeps its default
			' icon.
			Me.Icon = New Icon(PublicVars.AppInitials & ".ico")
		Catch ex As Exception
		End Try

    End Sub
    Public Sub SetSub1DataSource(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)

        Dim SqlQuery As String = "SELECT * from rptInvoiceAllParts"

        Using da As OleDbDataAdapter = New OleDbDataAdapter(SqlQuery, ConnectionString)

            Using dataSet1 As DataSet = New DataSet

                ' The query has no WHERE clause, so each subreport event refills the whole table
                ' from the database.
                da.Fill(dataSet1, "rptInvoiceAllParts")

                ' This name must match the dataset name in the subreport definition, or that
                ' subreport finds no data under it.
                Dim objrptDataSource As ReportDataSource = New ReportDataSource("SYSAFENAppsDataSet_rptInvoiceAllParts", dataSet1.Tables("rptInvoiceAllParts"))
                e.DataSources.Add(objrptDataSource)

            End Using
        End Using

    End Sub
    Public Sub SetSub2DataSource(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)

        Dim SqlQuery As String = "SELECT * from rptInvoiceAllLabor"

        Using da As OleDbDataAdapter = New OleDbDataAdapter(SqlQuery, ConnectionString)

            Using dataSet1 As DataSet = New DataSet

                da.Fill(dataSet1, "rptInvoiceAllLabor")

                Dim objrptDataSource As ReportDataSource = New ReportDataSource("SYSAFENAppsDataSet_rptInvoiceAllLabor", dataSet1.Tables("rptInvoiceAllLabor"))
                e.DataSources.Add(objrptDataSource)

            End Using
        End Using

    End Sub
    Public Sub SetSub3DataSource(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)

        Dim SqlQuery As String = "SELECT * from rptInvoiceAllOther"

        Using da As OleDbDataAdapter = New OleDbDataAdapter(SqlQuery, ConnectionString)

            Using dataSet1 As DataSet = New DataSet

                da.Fill(dataSet1, "rptInvoiceAllOther")

                Dim objrptDataSource As ReportDataSource = New ReportDataSource("SYSAFENAppsDataSet_rptInvoiceAllOther", dataSet1.Tables("rptInvoiceAllOther"))
                e.DataSources.Add(objrptDataSource)

            End Using
        End Using

    End Sub
    ''' <summary>
    ''' Same pattern as SetSub1DataSource, for the symptoms subreport.
    ''' </summary>
    Public Sub SetSub4DataSource(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)

        Dim SqlQuery As String = "SELECT * from rptInvoiceAllSymptoms"

        Using da As OleDbDataAdapter = New OleDbDataAdapter(SqlQuery, ConnectionString)

            Using dataSet1 As DataSet = New DataSet

                da.Fill(dataSet1, "rptInvoiceAllSymptoms")

                Dim objrptDataSource As ReportDataSource = New ReportDataSource("SYSAFENAppsDataSet_rptInvoiceAllSymptoms", dataSet1.Tables("rptInvoiceAllSymptoms"))
                e.DataSources.Add(objrptDataSource)

            End Using
        End Using

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
