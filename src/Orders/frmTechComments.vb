''' <summary>
''' Dialog for technician comments. Save and Close copies the text into
''' frmLineItems.strTechComments, where the line-items form saves it. Both buttons and the Esc key
''' close the form.
''' </summary>
Public Class frmTechComments
    Dim strSQL As String

    Private Sub frmTechComments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()

        'set esc button to btnclose
        Me.CancelButton = btnClose
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon path is relative, so it resolves against the current directory. Any failure
            ' in these settings is swallowed so the form still opens.
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception
            'do nothing
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click

        'this save is saved in frmlineitems code
        Dim fl As New frmLineItems
        frmLineItems.strTechComments = txtComments.Text

        Me.Close()
    End Sub

    Private Sub txtComments_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComments.LostFocus
        ' Leading and trailing spaces are removed whenever the box loses focus, so the text saved
        ' by Save and Close is normally already trimmed.
        txtComments.Text = Trim(txtComments.Text)
    End Sub
    Private Sub txtComments_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComments.TextChanged

    End Sub
End Class
