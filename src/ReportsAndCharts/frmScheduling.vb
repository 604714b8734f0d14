''' <summary>
''' Fixed-size menu window that opens scheduling reports. The constructor stores a connection string
''' and app initials, and every button handler passes both unchanged to a new report window shown
''' modelessly. Loading maps Escape to closing and applies the window styling. Report windows are
''' not tracked, so each click opens a further instance.
''' </summary>
Public Class frmScheduling
    Private Property ConnectionString As String
    Private Property AppInitials As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        InitializeComponent()
        ' The values must be set here because the report buttons read them later and nothing else
        ' assigns them.
        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials
    End Sub

    Private Sub frmScheduling_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Escape now triggers btnClose's click handler, closing the window.
        Me.CancelButton = btnClose
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        ' The icon is set last, so a failure there leaves the earlier properties already applied.
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = System.Drawing.Color.White
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file name comes from the initials, so "AB" loads "AB.ico" relative to the
            ' working directory; any failure is ignored.
            Me.Icon = New Global.System.Drawing.Icon(Me.AppInitials & ".ico")
        Catch ex As Exception
            Exit Try
        End Try
        
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNoShows_Click(sender As Object, e As EventArgs) Handles btnNoShows.Click
        Dim rptNoShows As New Reports.NoShows(Me.ConnectionString, Me.AppInitials)
        rptNoShows.Show()
    End Sub

    Private Sub btnLastVisit_Click(sender As Object, e As EventArgs) Handles btnLastVisit.Click
        Dim rptLastVisit As New Reports.LastVisit(Me.ConnectionString, Me.AppInitials)
        rptLastVisit.Show()
    End Sub

    Private Sub btnDeleteAppts_Click(sender As Object, e As EventArgs) Handles btnDeleteAppts.Click
        Dim rptDeletedAppointments As New Reports.DeletedAppointments(Me.ConnectionString, Me.AppInitials)
        rptDeletedAppointments.Show()
    End Sub

    Private Sub btnVisits_Click(sender As Object, e As EventArgs) Handles btnVisits.Click
        Dim rptVisits As New Reports.Visits(Me.ConnectionString, Me.AppInitials)
        rptVisits.Show()
    End Sub

    Private Sub btnEmployeeSchedule_Click(sender As Object, e As EventArgs) Handles btnEmployeeSchedule.Click
        Dim rptApptEmployeeSchedule As New Reports.ApptEmployeeSchedule(Me.ConnectionString, Me.AppInitials)
        rptApptEmployeeSchedule.Show()
    End Sub
End Class
