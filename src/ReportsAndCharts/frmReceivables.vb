''' <summary>
''' Offers customer statement reports, opening Reports.CustomerStatement as a modal dialog with the
''' stored connection string and application initials. Construction, window styling and the
''' Escape-to-Close mapping follow the same pattern as the main menu. Each dialog sits in a Using
''' block so it is disposed after ShowDialog returns.
''' </summary>
Public Class frmReceivables

#Region " Class level variables "
    Private Property ConnectionString() As String
    Private Property AppInitials() As String
#End Region

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        InitializeComponent()
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
    End Sub

#Region " Form Load Routines "

    Private Sub frmReceivables_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CancelButton = btnClose
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            BackColor = Color.White
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' A missing or unreadable icon file leaves the form without the custom icon, because
            ' the exception is caught and ignored.
            Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub btnAllTransactions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAllTransactions.Click
        ' The two statement buttons differ only in the Boolean third argument, which is True here
        ' and False in btnSpecificTransactions_Click.
        Using frmChildObj As New Reports.CustomerStatement(ConnectionString, AppInitials, True)
            frmChildObj.ShowDialog()
        End Using
    End Sub

    Private Sub btnSpecificTransactions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecificTransactions.Click
        Using frmChildObj As New Reports.CustomerStatement(ConnectionString, AppInitials, False)
            frmChildObj.ShowDialog()
        End Using
    End Sub

    Private Sub btnOutstandingBalances_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOutstandingBalances.Click

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
