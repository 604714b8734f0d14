''' <summary>
''' Opens each area of the program as a modal dialog, handing it the connection string and
''' application initials given to the constructor. The Load handler styles the window and maps
''' Escape to the Close button. Each button handler creates its child form in a Using block so the
''' form is disposed when ShowDialog returns.
''' </summary>
Public Class frmMainMenuSalon

#Region " Class level variables "
    Private Property ConnectionString() As String
    Private Property AppInitials() As String
#End Region

    ''' <summary>
    ''' Both values are stored here because the Load handler reads AppInitials for the icon and
    ''' every button passes both values to its child form.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        InitializeComponent()
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
    End Sub

#Region " Form Load Routines "

    Private Sub frmMainMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Escape now clicks btnClose, which closes this menu.
        CancelButton = btnClose
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        ' The icon is set last, from a path relative to the working directory, such as "AB.ico"
        ' for initials "AB". If loading it throws, the exception is swallowed and the settings
        ' above stay applied.
        Try
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            BackColor = Color.White
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub btnScheduling_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScheduling.Click
        Using frmChildObj As New frmScheduling(ConnectionString, AppInitials)
            frmChildObj.ShowDialog()
        End Using
    End Sub

    Private Sub btnCustomers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomers.Click
        Using frmChildObj As New frmCustomers(ConnectionString, AppInitials)
            frmChildObj.ShowDialog()
        End Using
    End Sub

    Private Sub btnFinancial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinancial.Click
        Using frmChildObj As New frmFinancial(ConnectionString, AppInitials)
            frmChildObj.ShowDialog()
        End Using
    End Sub

    Private Sub btnLabor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLabor.Click
        Using frmChildObj As New frmLabor(ConnectionString, AppInitials)
            frmChildObj.ShowDialog()
        End Using
    End Sub

    Private Sub btnInventory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInventory.Click
        Using frmChildObj As New frmInventory(ConnectionString, AppInitials)
            frmChildObj.ShowDialog()
        End Using
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
