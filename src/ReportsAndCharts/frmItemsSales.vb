' Offers a menu of sales reports. Each button opens the same Sales report window modally, changing
' only the report name it passes along with the connection string and app initials stored at
' construction. Load maps Esc to the Close button and applies fixed window styling, including an
' icon file named after the app initials.
Option Strict On
Option Explicit On

Imports Reports

Public Class frmItemsSales
    ''' <summary>
    ''' Set once in the constructor and passed unchanged to every report window this form opens.
    ''' </summary>
    Private Property ConnectionString As String
    Private Property AppInitials As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ConnectionString = classConnectionString
        ' AppInitials also forms the icon file name; initials "XY" load "XY.ico".
        Me.AppInitials = classAppInitials

    End Sub

    Private Sub frmItemsSales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Assigning CancelButton makes Esc act like a click on btnClose, which closes the form.
        Me.CancelButton = Me.btnClose

        Me.SetFormProperties()

    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            ' Loaded last so that a missing or unreadable icon file, whose exception is swallowed
            ' below, leaves the earlier style settings in place; the relative path resolves
            ' against the process working directory.
            Me.Icon = New Icon(Me.AppInitials & ".ico")

        Catch ex As Exception
            'ignore
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        Dim reports As New Sales(Me.ConnectionString, Me.AppInitials, renveNix.Enums.ReportNames.AllSales)
        ' ShowDialog blocks until the report window closes, then Dispose releases it, so each
        ' click builds a fresh window.
        reports.ShowDialog()
        reports.Dispose()

    End Sub

    Private Sub btnParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParts.Click
        Dim reports As New Sales(Me.ConnectionString, Me.AppInitials, renveNix.Enums.ReportNames.PartsSales)
        reports.ShowDialog()
        reports.Dispose()
    End Sub

    Private Sub btnLabor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLabor.Click
        Dim reports As New Sales(Me.ConnectionString, Me.AppInitials, renveNix.Enums.ReportNames.ServicesSales)
        reports.ShowDialog()
        reports.Dispose()
    End Sub

    Private Sub btnSublets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSublets.Click
        Dim reports As New Sales(Me.ConnectionString, Me.AppInitials, renveNix.Enums.ReportNames.SubletsSales)
        reports.ShowDialog()
        reports.Dispose()
    End Sub

    Private Sub btnFuelOil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFuelOil.Click
        Dim reports As New Sales(Me.ConnectionString, Me.AppInitials, renveNix.Enums.ReportNames.FuelOilSales)
        reports.ShowDialog()
        reports.Dispose()
    End Sub

    Private Sub btnMiscItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiscItems.Click
        Dim reports As New Sales(Me.ConnectionString, Me.AppInitials, renveNix.Enums.ReportNames.MiscItemsSales)
        reports.ShowDialog()
        reports.Dispose()
    End Sub
End Class
