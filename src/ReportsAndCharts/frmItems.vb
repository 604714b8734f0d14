' Shows a menu form that opens the item list report for one item category at a time. The
' constructor stores the connection string and initials, and turns the initials into a numeric
' application id through renveNix.ApplicationIdentity. Each category button passes that id to
' ItemsList, with the connection string and its own ItemTypes value. Load maps Escape to Close and
' applies fixed window styling. Each report is shown modally and disposed of after it closes.
Imports System.ComponentModel

Public Class frmItems
    Private Property ConnectionString As String
    Private Property AppInitials As String
    Private Property AppEnumID As Integer

    Public Sub New(ByVal classConnectionString As String, _
                    ByVal classAppInitials As String)
        '  This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials

        Dim objbbt As New renveNix.ApplicationIdentity
        ' The id is worked out once, here, and every category button reuses it. Any exception from
        ' AppInitialsToAppID is not caught and would come out of New.
        Me.AppEnumID = objbbt.AppInitialsToAppID(Me.AppInitials)


    End Sub

    Private Sub frmItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Escape now triggers btnClose.
        Me.CancelButton = Me.btnClose
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon comes from the initials plus ".ico". If loading it fails, the error is
            ' ignored and the earlier style settings stay in place.
            Me.Icon = New System.Drawing.Icon(Me.AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParts.Click
        Dim frmIL As New Reports.ItemsList(Me.ConnectionString, Me.AppEnumID, renveNix.Enums.ItemTypes.Parts)
        ' ShowDialog blocks until the report closes, and the report is then disposed because modal
        ' forms are not disposed on close.
        frmIL.ShowDialog()
        frmIL.Dispose()
    End Sub

    Private Sub btnLabor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLabor.Click
        Dim frmIL As New Reports.ItemsList(Me.ConnectionString, Me.AppEnumID, renveNix.Enums.ItemTypes.Labor)
        frmIL.ShowDialog()
        frmIL.Dispose()
    End Sub

    Private Sub btnSublets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSublets.Click
        Dim frmIL As New Reports.ItemsList(Me.ConnectionString, Me.AppEnumID, renveNix.Enums.ItemTypes.Sublets)
        frmIL.ShowDialog()
        frmIL.Dispose()
    End Sub

    Private Sub btnFuelOil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFuelOil.Click
        Dim frmIL As New Reports.ItemsList(Me.ConnectionString, Me.AppEnumID, renveNix.Enums.ItemTypes.FuelOil)
        frmIL.ShowDialog()
        frmIL.Dispose()
    End Sub

    Private Sub btnMiscItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiscItems.Click
        ' All five category handlers follow the same pattern and differ only in the ItemTypes
        ' value.
        Dim frmIL As New Reports.ItemsList(Me.ConnectionString, Me.AppEnumID, renveNix.Enums.ItemTypes.MiscItems)
        frmIL.ShowDialog()
        frmIL.Dispose()
    End Sub
End Class
