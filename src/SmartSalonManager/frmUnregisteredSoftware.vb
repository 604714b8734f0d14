' Shows the notice that the software is unregistered. On load it first calls
' Language.ChangeCulture, which creates Language.rm, and only then reads the caption and button
' texts from rm by their resource keys; this order matters because rm does not exist before that
' call. The message label is filled from a fixed English string, which is not translated. The
' buttons either close the notice, open the activation dialog, open the ordering page through
' UtilProcs, or end the program.
Option Explicit On

Public Class frmUnregisteredSoftware

    Private Sub frmUnregisteredSoftware_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ******************************************************************************************
        ' ***** TRANSLATION RELATED *****
        ' ******************************************************************************************
        Language.ChangeCulture()
        ' ChangeCulture uses en-US when PublicVars.strPublicCulture is empty, so the caption and
        ' button texts come from the resource.en-US file in the startup folder unless another
        ' culture was set.
        Me.Text = Language.rm.GetString("493")
        ' ******************************************************************************************
        Call SetUIChanges()

        Dim strMessage As String

        strMessage = "This software is unregistered.  If you have purchased a license to use this software, then you must register it immediately. You may register it on line via our registration server. If you have not purchased a license to use this software, you have 30 days to evaluate the software from the time of installation."

        Label2.Text = strMessage

        Call SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            With Me
                .StartPosition = FormStartPosition.CenterScreen
                .MaximizeBox = False
                .MinimizeBox = False
                .BackColor = Color.White
                .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                ' The icon path is relative to the working directory. If the file is not there,
                ' the exception is caught after the settings above have already been applied, so
                ' only the icon is lost.
                .Icon = New Icon("ss.ico")
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetUIChanges()
        Me.btnContinue.Text = Language.rm.GetString("480")
        Me.btnExit.Text = Language.rm.GetString("481")
        Me.btnOrderOnline.Text = Language.rm.GetString("490")
        Me.btnActivation.Text = Language.rm.GetString("491")
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Me.Close()
    End Sub

    Private Sub btnRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivation.Click
        ' ShowDialog blocks until the activation form closes, and then control returns to this
        ' notice.
        frmActivation.ShowDialog()
    End Sub

    ''' <summary>
    ''' End stops the whole application at once. btnContinue only closes this form and lets the
    ''' caller carry on.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
    End Sub

    Private Sub btnOrderOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrderOnline.Click
        Dim UtilProcsObj As New UtilProcs

        UtilProcsObj.DisplayURL("http://www.order-software.example")

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub
End Class
