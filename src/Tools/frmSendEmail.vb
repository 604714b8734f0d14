''' <summary>
''' Sends one e-mail from the company address in Settings through EmailProcs. Opened by Tools.exe
''' (LoadForm frmSendEmail) and by renveNix ApptProcs for an appointment reminder.
''' </summary>
Public Class frmSendEmail
    Private Property ConnectionString As String
    Private Property AppInitials As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal subject As String, ByVal body As String, ByVal email As String)
        InitializeComponent()
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
        txtTo.Text = email
        txtSubject.Text = subject
        txtBody.Text = body
    End Sub

    Private Sub frmSendEmail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' EmailProcs names a missing setting, and logs a failed send.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim emailProcs As New renveNix.EmailProcs(ConnectionString)
        If emailProcs.CheckEmailSettings = False Then Exit Sub
        Dim settings As New renveNix.DBGetSetSettings(ConnectionString)
        emailProcs.SendEmail(txtTo.Text, settings.EmailAddress, settings.EmailPassword, txtSubject.Text, txtBody.Text, settings.SMTPHost)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
