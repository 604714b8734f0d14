Public Class frmFullNameDefaults
    Private frmMod As New frmMod
    Private Sub frmFullNameDefaults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set general form layout options
        SetFormProperties()
        ' Escape closes the dialog without storing the choice.
        Me.CancelButton = btnClose

        ReadData()
        PopulateLabel()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' The choice is stored before validation, so it stays stored even when validation fails
        ' and the dialog remains open.
        WriteData()

        If PassValidations() = True Then
            Me.Close()
        End If
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' Any failure here, such as a missing icon file, is ignored; properties set before it
            ' stay applied.
            Me.Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub WriteData()
        If radDefaultToCompanyName.Checked = True Then
            frmMod.booCompanyNameDefault = True
        Else
            frmMod.booCompanyNameDefault = False
        End If
    End Sub
    Private Sub ReadData()
        If frmMod.booCompanyNameDefault = True Then
            Me.radDefaultToCompanyName.Checked = True
            txtFullName.Text = frmMod.txtCompanyName.Text
        Else
            Me.radDefaultToFirstLastName.Checked = True
            txtFullName.Text = frmMod.txtFirstName.Text & " " & frmMod.txtLastName.Text
        End If
    End Sub
    Private Sub ClearFields()
        Me.radDefaultToFirstLastName.Checked = True
        Me.txtFullName.Text = ""
    End Sub
    Private Function PassValidations() As Boolean
        ' Whitespace counts as empty. With blank first and last names the individual name is " ",
        ' which trims to "" and fails.
        If txtFullName.Text.Trim = "" Then
            PassValidations = False
            MsgBox("Invalid Name.")
        Else
            PassValidations = True
        End If
    End Function
    Private Sub PopulateLabel()
        lblCustomerType.Text = "Use this window to specify whether to use the First/Last" & vbCrLf
        lblCustomerType.Text += "Name for Customer Identification or the Company Name."
    End Sub
End Class
