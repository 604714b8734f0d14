' Lets the user choose a cost report by item type and opens it. The connection string and
' application initials given to the constructor are kept in private properties and passed
' unchanged to each Reports.Cost dialog. On load the form sets its own appearance and makes Esc
' act as the close button. Each category button shows one report modally and disposes it once it
' closes.
Imports System.Data.SqlClient

Public Class frmCost

#Region "Class Properties"

    Private Property ConnectionString() As String
    Private Property AppInitials() As String

#End Region

#Region "New Method"

    ''' <summary>
    ''' Both values must be stored here, because the click handlers read them later and nothing else
    ''' sets them.
    ''' </summary>
    Public Sub New( _
    ByVal classConnectionString As String, _
    ByVal classAppInitials As String)

        ' The InitializeComponent() call is required for Windows Forms designer support.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials

    End Sub

#End Region

#Region "frmCostModule Methods"

    Private Sub frmCost_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load

        ' With btnClose as CancelButton, pressing Esc raises btnClose.Click, which closes the
        ' form.
        Me.CancelButton = Me.btnClose
        Call SetFormProperties()

    End Sub

    Private Sub SetFormProperties()

        Try

            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            BackColor = Color.White
            FormBorderStyle = FormBorderStyle.FixedSingle
            ' AppInitials names the icon file, so "ABC" gives "ABC.ico" as a relative path. If the
            ' icon cannot be loaded, the exception is ignored and the settings above remain in
            ' effect.
            Icon = New Icon(AppInitials & ".ico")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAll.Click

        ' ShowDialog blocks until the report closes. A dialog shown this way is not disposed on
        ' close, so Dispose follows. The other buttons repeat this with a different item type.
        Dim objCost As New Reports.Cost(ConnectionString, AppInitials, renveNix.Enums.ItemTypes.All)
        objCost.ShowDialog()
        objCost.Dispose()

    End Sub

    Private Sub btnParts_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnParts.Click

        Dim objCost As New Reports.Cost(ConnectionString, AppInitials, renveNix.Enums.ItemTypes.Parts)
        objCost.ShowDialog()
        objCost.Dispose()

    End Sub

    Private Sub btnLabor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLabor.Click

        Dim objCost As New Reports.Cost(ConnectionString, AppInitials, renveNix.Enums.ItemTypes.Labor)
        objCost.ShowDialog()
        objCost.Dispose()

    End Sub

    Private Sub btnMiscItems_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMiscItems.Click

        Dim objCost As New Reports.Cost(ConnectionString, AppInitials, renveNix.Enums.ItemTypes.MiscItems)
        objCost.ShowDialog()
        objCost.Dispose()

    End Sub

    Private Sub btnSublets_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSublets.Click

        Dim objCost As New Reports.Cost(ConnectionString, AppInitials, renveNix.Enums.ItemTypes.Sublets)
        objCost.ShowDialog()
        objCost.Dispose()

    End Sub

    Private Sub btnFuelOil_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFuelOil.Click

        Dim objCost As New Reports.Cost(ConnectionString, AppInitials, renveNix.Enums.ItemTypes.FuelOil)
        objCost.ShowDialog()
        objCost.Dispose()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

#End Region


End Class
