''' <summary>
''' Shows the maintenance that is due on one item: the text its caller builds (customer, item and
''' the services from MaintenanceScheduling.GetMaintenanceRequired).
''' </summary>
Public Class frmMaintenanceRequired
    Public Sub New(ByVal maintenanceRequired As String, ByVal appInitials As String)
        InitializeComponent()
        txtMaintenanceRequired.Text = maintenanceRequired
        Me.CancelButton = btnClose
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.Icon = New Icon(appInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
