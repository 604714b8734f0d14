''' <summary>
''' Edits the appointment message of the customer whose ID is held in frmMain.intCustomerID. On
''' load, the stored message is read into the text box, and then Save is enabled or disabled from
''' the user's modify rights. Save and Close writes the text back with an UPDATE on CustomersMain
''' and then closes the form.
''' </summary>
Public Class frmApptMsg

    Private Sub frmApptMsg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Esc triggers btnClose, which leaves without saving any edits.
        CancelButton = btnClose
        ReadData()

        ' The admin login skips the rights check, so Save stays enabled for it.
        If PublicLoginID <> "admin" Then
            ValidateSecurity()
        End If

        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try


            StartPosition = Windows.Forms.FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            BackColor = Color.White
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' If the icon file is missing, the empty Catch leaves the default icon, and the
            ' settings above still apply.
            Icon = New Icon(PublicAppInitials & ".ico")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        WriteData()
        Me.Close()
    End Sub

    Private Sub ReadData()
        Dim clsDBGetInfo As New renveNix.DBGetSetCustomers(PublicConnectionString)
        clsDBGetInfo.GetInfo(frmMain.intCustomerID)
        txtApptMsg.Text = clsDBGetInfo.ApptMessage
    End Sub

    Private Sub WriteData()
        Dim strSql As String = String.Empty
        strSql = "Update CustomersMain SET "
        ' Doubling quotes keeps apostrophes inside the literal, so O'Brien is sent as 'O''Brien'.
        strSql = strSql & "ApptMessage='" & txtApptMsg.Text.Replace("'", "''") & "' "
        strSql = strSql & "where ID=" & frmMain.intCustomerID
        Dim clsDB As New renveNix.RunSql(PublicConnectionString)
        ' The label passed here evaluates to "frmApptMsg:WriteData".
        clsDB.RunQuery(strSql, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub

    Private Sub ValidateSecurity()
        'Make sure the user has permissions to modify
        If PublicValidateLogin = True Then
            Dim clsSecurity As New renveNix.Security(PublicConnectionString)
            If clsSecurity.AllowModify("Customers", PublicLoginID) = True Then
                btnSaveAndClose.Enabled = True
            Else
                'Disable Save Button
                btnSaveAndClose.Enabled = False
            End If
        End If
    End Sub
End Class
