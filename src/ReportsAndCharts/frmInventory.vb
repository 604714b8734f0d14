' Shows a small fixed-size menu form for opening inventory reports. The constructor stores the
' connection string and application initials. On Load, the form applies its window styling and
' maps Escape to the Close button. Each report button builds a report form from the stored values,
' shows it modally and disposes of it after it closes.
Imports System.ComponentModel

Public Class frmInventory
    Private Property ConnectionString As String
    Private Property AppInitials As String

    Public Sub New(ByVal classConnectionString As String, _
                    ByVal classAppInitials As String)
        '  This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The report buttons and the icon lookup read these values later, after the constructor
        ' has finished.
        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials
    End Sub

    Private Sub frmInventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        ' Pressing Escape now clicks btnClose, which closes the form.
        Me.CancelButton = Me.btnClose
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon path is the initials plus ".ico", resolved relative to the current
            ' directory. If the file is missing, the exception is swallowed, and the settings
            ' above are already applied.
            Me.Icon = New System.Drawing.Icon(Me.AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Dim frmIL As New Reports.ItemsList(Me.ConnectionString, Me.AppInitials, renveNix.Enums.ItemTypes.Parts)
        frmIL.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        frmIL.Dispose()
    End Sub

    Private Sub btnReorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReorder.Click
        Dim frmPR As New Reports.PartsReorder(Me.ConnectionString, Me.AppInitials)
        frmPR.ShowDialog()
        frmPR.Dispose()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
