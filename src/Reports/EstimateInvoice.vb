''' <summary>
''' Builds a set of report work tables in the database and shows them in the form's ReportViewer. On
''' load, the form drops the rptInvoiceAll work tables and rebuilds them through
''' EstimatesInvoicesProcs. It creates a blank image for any logo that fails validation, fills the
''' tables, and then loads the main table into the typed dataset that the main report uses. Four
''' SubreportProcessing handlers each read one work table whenever a subreport renders. They hand
''' its rows to the viewer under a data source name. The connection string and app initials passed
''' to the constructor feed every later step.
''' </summary>
Public Class EstimateInvoice

#Region " Class level Declarations "

    Dim ReportProcs As New ReportProcs
    Dim strSQL As String
    Dim ConnectionString As String

#End Region

    ''' <summary>
    ''' Load, GetIcon and the four subreport handlers all read the two values stored here, so they
    ''' must be set before the form is shown.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ConnectionString = classConnectionString
        AppInitials = classAppInitials

    End Sub

    ''' <summary>
    ''' The order of steps is required. The tables are dropped and recreated before
    ''' UpdateRptInvoiceAll writes to them, and the main adapter fills only after that, so the
    ''' viewer reads the rows built on this load.
    ''' </summary>
    Private Sub EstimateInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load

        Dim cRpt As New EstimatesInvoicesProcs(ConnectionString, AppInitials)

        GetIcon()

        ReportViewer1.Clear()

        ' Both blank-image flags on this new procs object are reset before the logo checks below.
        cRpt.booCreatedBlankImage1 = False
        cRpt.booCreatedBlankImage2 = False

        ' Pressing Escape now clicks btnClose, which closes the form.
        Me.CancelButton = btnClose

        Dim cGetData As New renveNix.DBGetSetCommon(ConnectionString)
        ' Each work table is dropped before CreateTables runs, including rptInvoiceAllJobPacks.
        cGetData.PublicDropTable("rptInvoiceAllMain")
        cGetData.PublicDropTable("rptInvoiceAllSymptoms")
        cGetData.PublicDropTable("rptInvoiceAllParts")
        cGetData.PublicDropTable("rptInvoiceAllLabor")
        cGetData.PublicDropTable("rptInvoiceAllOther")
        cGetData.PublicDropTable("rptInvoiceAllJobPacks")

        cRpt.CreateTables()

        PauseTime(0)

        ' Each logo is checked separately. For example, if the first logo is valid and the second
        ' fails ValidateImage, only CreateBlankImage2 runs.
        If Not ReportProcs.ValidateImage(strPublicLogo1) Then
            cRpt.CreateBlankImage1()
        End If
        If Not ReportProcs.ValidateImage(strPublicLogo2) Then
            cRpt.CreateBlankImage2()
        End If

        cRpt.UpdateRptInvoiceAll()

        PauseTime(0)

        ' This lets the local report show images that come from outside the report definition.
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' The designer's connection is replaced with the runtime connection string, so the main
        ' table is read from the database where the work tables were just built.
        rptInvoiceAllMainTableAdapter.Connection.ConnectionString = ConnectionString
        rptInvoiceAllMainTableAdapter.Fill(SYSAFENAppsDataSet.rptInvoiceAllMain)
        With ReportViewer1.LocalReport
            ' All four handlers run for every subreport. Each adds its own named source, and a
            ' subreport binds only the source whose name matches a dataset it declares.
            AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf SetSub1DataSource
            AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf SetSub2DataSource
            AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf SetSub3DataSource
            AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf SetSub4DataSource
        End With

        ReportViewer1.RefreshReport()

    End Sub


    Private Sub GetIcon()
        Try
            ' The icon file name is formed from the app initials. Any exception is swallowed, so a
            ' missing or bad file leaves the icon unchanged.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads every row of rptInvoiceAllParts and adds the rows as a ReportDataSource. The name
    ''' given must match the subreport's dataset name exactly, or that subreport gets no data from
    ''' this handler.
    ''' </summary>
    Public Sub SetSub1DataSource(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Dim strSQL = "SELECT * from rptInvoiceAllParts"
        Using oleDBDa As New OleDb.OleDbDataAdapter(strSQL, ConnectionString)

            Using ds As New DataSet
                oleDBDa.Fill(ds, "rptInvoiceAllParts")
                Dim Rds As New Microsoft.Reporting.WinForms.ReportDataSource( _
                              "SYSAFENAppsDataSet_rptInvoiceAllParts", _
                             ds.Tables("rptInvoiceAllParts"))
                e.DataSources.Add(Rds)
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Same pattern as SetSub1DataSource, applied to the labor work table.
    ''' </summary>
    Public Sub SetSub2DataSource(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Dim strSQL = "SELECT * from rptInvoiceAllLabor"
        Using oleDBDa As New OleDb.OleDbDataAdapter(strSQL, ConnectionString)

            Using ds As New DataSet
                oleDBDa.Fill(ds, "rptInvoiceAllLabor")
                Dim Rds As New Microsoft.Reporting.WinForms.ReportDataSource( _
                              "SYSAFENAppsDataSet_rptInvoiceAllLabor", _
                             ds.Tables("rptInvoiceAllLabor"))
                e.DataSources.Add(Rds)
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Same pattern, applied to the rptInvoiceAllOther work table.
    ''' </summary>
    Public Sub SetSub3DataSource(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Dim strSQL = "SELECT * from rptInvoiceAllOther"
        Using oleDBDa As New OleDb.OleDbDataAdapter(strSQL, ConnectionString)

            Using ds As New DataSet
                oleDBDa.Fill(ds, "rptInvoiceAllOther")
                Dim Rds As New Microsoft.Reporting.WinForms.ReportDataSource( _
                              "SYSAFENAppsDataSet_rptInvoiceAllOther", _
                             ds.Tables("rptInvoiceAllOther"))
                e.DataSources.Add(Rds)
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Same pattern, applied to the symptoms work table. This is the last of the four sources
    ''' attached on each subreport event.
    ''' </summary>
    Public Sub SetSub4DataSource(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Dim strSQL = "SELECT * from rptInvoiceAllSymptoms"
        Using oleDBDa As New OleDb.OleDbDataAdapter(strSQL, ConnectionString)

            Using ds As New DataSet
                oleDBDa.Fill(ds, "rptInvoiceAllSymptoms")
                Dim Rds As New Microsoft.Reporting.WinForms.ReportDataSource( _
                              "SYSAFENAppsDataSet_rptInvoiceAllSymptoms", _
                             ds.Tables("rptInvoiceAllSymptoms"))
                e.DataSources.Add(Rds)
            End Using
        End Using
    End Sub

End Class
