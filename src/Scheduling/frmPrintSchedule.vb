' Sets up a fixed-size, centered, white dialog on load; the print-all button builds a schedule
' page from the shared connection and login values and opens its preview.
Option Explicit On

Public Class frmPrintSchedule
    Private Sub frmPrintSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set form properties.
        Me.CancelButton = btnClose
        SetFormProperties()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' Set last, so a missing icon file only leaves the default icon, and the swallowed
            ' exception keeps earlier settings.
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnPrintAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintAll.Click
        ' Using disposes the page once GoPreview returns.
        Using ScheduleDailyA As New frmMainPage1(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID, PublicVars.PublicSoftwareType)
            ScheduleDailyA.Schedule1.GoPreview()
        End Using
    End Sub

    Private Sub btnPrintSingleEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSingleEmployee.Click
    End Sub

End Class
