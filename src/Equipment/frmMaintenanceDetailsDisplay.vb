' Shows maintenance notes in txtNotes. On load it fills the text box and then applies fixed window
' settings, and Escape or the Close button closes it.
Option Explicit On
Imports System.Data.SqlClient

Public Class frmMaintenanceDetailsDisplay

    Private Sub frmMaintenanceDetailsDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = Me.btnClose
        ReadData()
        SetFormProperties()
    End Sub

    ''' <summary>
    ''' The icon file is named after the application initials. Any failure is swallowed, so the
    ''' settings made before it remain.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Drawing.Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills txtNotes from the local notes variable.
    ''' </summary>
    Private Sub ReadData()
        Dim f As New frmMod

        Dim notes As String = ""

        txtNotes.Text = notes
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
