' Builds a report of customers whose last visit falls within a chosen date range. Clicking Run
' Report drops and recreates the scratch table rptCustomerLastVisit. It then copies matching rows
' from CustomersMain into that table one insert at a time, adding the business name to each row.
' Finally it fills the dataset's table adapter from the scratch table and refreshes the viewer.
' The connection string given to the constructor is used for every database step, and the steps
' must run in order: drop, create, load, then fill.
Imports Microsoft.Reporting.WinForms '-- Add reference

Imports System.Data.OleDb '-- Add reference
Imports System.windows.forms.screen '-- Add reference

Imports System
Imports System.Reflection
Imports renveNix

Imports System.Drawing.Printing

Public Class LastVisit

    ''' <summary>
    ''' Set only by the constructor and reused for every helper object, connection and the table
    ''' adapter.
    ''' </summary>
    Dim ConnectionString As String '-- computer_user/database

    Private Sub LastVisit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Public Sub New(ByVal classConnectionString As String, _
                   ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        '-- Get passed variables
        ConnectionString = classConnectionString
        ' Shared value that GetIcon later turns into an icon file name, so initials "AB" load
        ' "AB.ico".
        PublicVars.AppInitials = classAppInitials
    End Sub

    Private Sub LastVisit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '-- Clear Report
        Me.ReportViewer1.Clear()

        '-- Close form if escape is pressed
        Me.CancelButton = btnClose

        '-- Clear report
        ReportViewer1.Clear()
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' Renders an empty viewer until Run Report has filled the scratch table.
        ReportViewer1.RefreshReport()

    End Sub


    Private Sub btnRunReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunReport.Click
        '-- Get Icon
        GetIcon()
        ReportViewer1.LocalReport.EnableExternalImages = True

        '-- Clear report temp table
        Dim tbl As New renveNix.DBGetSetCommon(ConnectionString)
        ' Dropping first means each run shows only the current date range, instead of adding rows
        ' to the previous run's table.
        tbl.PublicDropTable("rptCustomerLastVisit")

        '--Create report temp tables
        CreateTables()
        ' PauseTime sleeps on the UI thread, so the form stops responding for one second after
        ' each step.
        PauseTime(1)

        '-- Load current data
        UpdateData()
        PauseTime(1)

        '-- Update Report
        Me.rptCustomerLastVisitTableAdapter.Connection.ConnectionString = ConnectionString
        ' Fill reads the scratch table, so it must come after UpdateData has inserted the rows.
        Me.rptCustomerLastVisitTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptCustomerLastVisit)
        Me.ReportViewer1.RefreshReport()



    End Sub

    Private Sub GetIcon()
        Try
            ' Any failure here, such as a missing icon file, is ignored and the form keeps its
            ' current icon.
            Me.Icon = New System.Drawing.Icon(PublicVars.AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateData()

        '-- Translate Dates
        Dim TranslateDates As New renveNix.TranslateDates
        '-- Get Business Name
        Dim g As New DBGetSetSettings(ConnectionString)


        ' Any error while querying or inserting is logged with the assembly and method name and
        ' ends the load; rows inserted before the error stay in the table.
        Try
            '-- Get data from DB
            '-- Build query string
            Dim sSQL As String = "select FullName, ContactPhone, LastVisit from CustomersMain" & _
                            " where LastVisit BETWEEN #" & TranslateDates.MakeUSDate(Me.dtStartDate.Value.ToShortDateString) & _
                            "# and #" & TranslateDates.MakeUSDate(Me.dtEndDate.Value.ToShortDateString) & _
                            "# Order By LastVisit"

            '-- Load report temp table from live database
            Using liveCon As New OleDbConnection(ConnectionString)
                liveCon.Open()
                Dim liveCmd As New OleDbCommand(sSQL, liveCon)
                Using liveReader As OleDbDataReader = liveCmd.ExecuteReader()
                    ' Each customer row becomes one insert that carries the same BusinessName and
                    ' an empty Logo1.
                    While liveReader.Read
                        '-- Load report temp table
                        WriteReportInfo(liveReader("FullName").ToString(), _
                                         liveReader("ContactPhone").ToString(), _
                                        liveReader("LastVisit"), _
                                        "", g.BusinessName)
                    End While
                    liveReader.Close()
                End Using
                liveCon.Close()
            End Using

        Catch ex As Exception
            Dim err As New renveNix.ErrorLogging
            Dim app As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim func As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            err.LogError(app, func, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the text stays inside its SQL literal, so O'Brien is written
    ''' as 'O''Brien'. LastVisit is quoted using the default Date-to-String conversion.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal FullName As String, _
                                   ByVal ContactPhone As String, _
                                   ByVal LastVisit As Date, _
                                   ByVal Logo1 As String, _
                                   ByVal BusinessName As String)
        Dim sSQL As String = "Insert into rptCustomerLastVisit ("
        sSQL += "FullName, "
        sSQL += "ContactPhone, "
        sSQL += "LastVisit, "
        sSQL += "BusinessName,"
        sSQL += "Logo1"
        sSQL += ") Values ( "
        sSQL += "'" & Replace(FullName, "'", "''") & "',"
        sSQL += "'" & Replace(ContactPhone, "'", "''") & "',"
        sSQL += "'" & LastVisit & "',"
        sSQL += "'" & Replace(BusinessName, "'", "''") & "',"
        sSQL += "'" & Replace(Logo1, "'", "''") & "'"
        sSQL += ")"

        Dim u As New renveNix.RunSql(ConnectionString)
        u.RunQuery(sSQL, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Defines the columns that WriteReportInfo inserts and the table adapter reads; ID is numbered
    ''' by the database.
    ''' </summary>
    Sub CreateTables()

        Dim sSQL As String = "CREATE TABLE rptCustomerLastVisit ("
        sSQL += "[ID] AUTOINCREMENT PRIMARY KEY,"
        sSQL += "FullName nvarchar(50),"
        sSQL += "ContactPhone nvarchar(50),"
        sSQL += "LastVisit datetime,"
        sSQL += "BusinessName nvarchar(50),"
        sSQL += "Logo1 ntext"
        sSQL += ")"

        Dim u As New renveNix.RunSql(ConnectionString)
        u.RunQuery(sSQL, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Also runs when Escape is pressed, because Load sets CancelButton to this button.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
