''' <summary>
''' Tells the user the software is unregistered and offers four buttons: Continue closes this form,
''' Exit ends the application, Order Online opens a web page, and the activation button starts
''' registration. Registration first reads the business name from the database through
''' PublicConnectionString. It opens the activation dialog only when that name is not empty, and
''' otherwise points the user to Tools/Settings.
''' </summary>
Public Class frmUnregisteredSoftware

    Private Sub frmToolsUnregisteredSoftware_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strMessage As String = String.Empty

        strMessage = "This software is unregistered.  If you have purchased a license to use this software, then you must register it immediately. You may register it on line via our registration server. If you have not purchased a license to use this software, you have 30 days to evaluate the software from the time of installation."

        Label2.Text = strMessage
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler is wired to btnActivation. An empty business name stops activation before any
    ''' dialog opens.
    ''' </summary>
    Private Sub btnRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivation.Click
        Dim obj As New renveNix.ActivationProcs2(PublicConnectionString)
        Dim strBusinessName As String = obj.GetBusinessName

        If strBusinessName = String.Empty Then
            MsgBox("You have not entered a business name.  Please click Tools/Settings and enter a business name.")
        Else
            ' ShowDialog keeps this form waiting until the activation window closes.
            Dim fAct = New Tools.frmActivationsMain(PublicConnectionString, PublicAppInitials, PublicAppEnumID, PublicVersionYear)
            fAct.ShowDialog()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
    End Sub

    Private Sub btnOrderOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrderOnline.Click
        Dim objU As New renveNix.Utils
        objU.DisplayURL("http://www.orders.example")
    End Sub
End Class
