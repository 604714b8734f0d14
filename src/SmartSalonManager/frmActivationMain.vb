''' <summary>
''' Offers the user a choice of activation method. On load it switches the culture, fills the
''' captions from the resource strings and then sets a fixed, centred window style; Close (or
''' Escape) dismisses it, and manual activation opens frmActivation modally.
''' </summary>
Public Class frmActivationMain

    Private Sub frmActivationMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose
        ' Runs before SetUIChanges, so the captions are read after the culture switch.
        Call Language.ChangeCulture()
        SetUIChanges()
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon path is relative to the working directory; if loading fails, the exception
            ' is swallowed and the properties already set are kept.
            Me.Icon = New Global.System.Drawing.Icon("ss.ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetUIChanges()
        Me.Text = Language.rm.GetString("527")
        lblMsg.Text = Language.rm.GetString("1137")
        btnClose.Text = Language.rm.GetString("3")
        btnInstantActivation.Text = Language.rm.GetString("1140")
        btnManualActivation.Text = Language.rm.GetString("1141")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnInstantActivation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstantActivation.Click

    End Sub

    Private Sub btnManualActivation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManualActivation.Click
        ' Blocks this form until frmActivation closes.
        frmActivation.ShowDialog()
    End Sub
End Class
