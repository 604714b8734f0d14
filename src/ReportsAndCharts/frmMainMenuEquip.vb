''' <summary>
''' Main menu form for an equipment area: each button opens another form as a modal dialog, passing
''' on the connection string and application initials this form received when it was built. The Load
''' handler makes Escape trigger the Close button and applies fixed window styling. Each child form
''' is disposed as soon as its dialog closes.
''' </summary>
Public Class frmMainMenuEquip

    Private Property ConnectionString As String
    Private Property AppInitials As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials
    End Sub

    Private Sub frmMainMenuEquip_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting CancelButton makes pressing Escape click btnClose, which closes this menu.
        Me.CancelButton = btnClose

        Call SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        ' Any exception here is swallowed, so styling problems never stop the menu from opening.
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon is loaded from a file named after the initials, for example "ABC" gives
            ' "ABC.ico". Because this line runs last, a missing file only leaves the default icon
            ' and keeps the styling set above.
            Me.Icon = New Drawing.Icon(AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnScheduling_Click(sender As Object, e As EventArgs) Handles btnScheduling.Click
        ' ShowDialog blocks until the child form closes, and Using then disposes it, so each click
        ' builds a fresh form.
        Using objfrmScheduling As New frmScheduling(Me.ConnectionString, Me.AppInitials)
            objfrmScheduling.ShowDialog()
        End Using
    End Sub

    Private Sub btnCustomers_Click(sender As Object, e As EventArgs) Handles btnCustomers.Click
        Using objfrmCustomers As New frmCustomers(Me.ConnectionString, Me.AppInitials)
            objfrmCustomers.ShowDialog()
        End Using
    End Sub

    Private Sub btnFinancial_Click(sender As Object, e As EventArgs) Handles btnFinancial.Click
        Using objfrmFinancial As New frmFinancial(Me.ConnectionString, Me.AppInitials)
            objfrmFinancial.ShowDialog()
        End Using
    End Sub

    Private Sub btnItems_Click(sender As Object, e As EventArgs) Handles btnItems.Click
        Using objfrmItems As New frmItems(Me.ConnectionString, Me.AppInitials)
            objfrmItems.ShowDialog()
        End Using
    End Sub

    Private Sub btnEquipmentVehicles_Click(sender As Object, e As EventArgs) Handles btnEquipmentVehicles.Click
        ' This button opens a report form rather than a menu form, built with the same two
        ' arguments.
        Using objfrmEquipmentVehicles As New Reports.VehicleHistory(Me.ConnectionString, Me.AppInitials)
            objfrmEquipmentVehicles.ShowDialog()
        End Using
    End Sub

    Private Sub btnCost_Click(sender As Object, e As EventArgs) Handles btnCost.Click
        Using objfrmCost As New frmCost(Me.ConnectionString, Me.AppInitials)
            objfrmCost.ShowDialog()
        End Using
    End Sub

    Private Sub btnReceivables_Click(sender As Object, e As EventArgs) Handles btnReceivables.Click
        Using objfrmReceivables As New frmReceivables(Me.ConnectionString, Me.AppInitials)
            objfrmReceivables.ShowDialog()
        End Using
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub
End Class
