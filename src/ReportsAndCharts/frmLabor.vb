' Offers a labor menu whose single report button opens a modal ItemsList window for the Labor item
' type, using the connection string and app initials kept from construction; Load styles the
' window and lets Esc trigger the Close button.
Option Strict On
Option Explicit On

Imports Reports

Public Class frmLabor
    Private Property ConnectionString As String
    Private Property AppInitials As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials

    End Sub

    Private Sub frmLabor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.SetFormProperties()

        ' Set after SetFormProperties, which swallows its own exceptions, so a failed icon load
        ' cannot stop Esc from closing the form.
        Me.CancelButton = Me.btnClose

    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            Me.Icon = New Icon(Me.AppInitials & ".ico")

        Catch ex As Exception
            'ignore
        End Try
    End Sub


    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Dim reports As ItemsList
        ' Each click constructs a new ItemsList and disposes it once the modal dialog returns.
        reports = New ItemsList(Me.ConnectionString, Me.AppInitials, renveNix.Enums.ItemTypes.Labor)
        reports.ShowDialog()
        reports.Dispose()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
