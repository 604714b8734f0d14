''' <summary>
''' Sends one text message through the carrier's e-mail gateway (MessagingProcs). Opened by
''' Tools.exe (LoadForm frmSendSMS) with the phone number and the message.
''' </summary>
Public Class frmSendSMS
    Private Property ConnectionString As String
    Private Property AppInitials As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal phone As String, ByVal message As String)
        InitializeComponent()
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
        txtPhone.Text = phone
        txtMessage.Text = message
    End Sub

    Private Sub frmSendSMS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose
        ' The carriers that MessagingProcs.GetSMSSuffix knows.
        cmbCarrier.Items.AddRange(New String() {"Aliant", "Alltel", "Ameritech", "AT&T", "Bell Mobility Canada", "Bellsouth",
            "Bellsouth Mobility", "Cellular South", "CellularOne (Dobson)", "CellularOne West", "Cincinnati Bell",
            "Manitoba Telecom Systems", "Metro PCS", "MobileOne", "Nextel", "Pagenet", "PSC Wireless", "Qualcomm", "Qwest",
            "Sprint PCS", "T-Mobile UK", "T-Mobile USA", "US Cellular", "Verizon Wireless", "Virgin Mobile Canada"})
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
    ''' A text message carries no subject. MessagingProcs checks the number and the mail settings,
    ''' and logs a failed send.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim messaging As New renveNix.MessagingProcs(ConnectionString)
        messaging.SendSMSMessage(txtPhone.Text, messaging.GetSMSSuffix(cmbCarrier.Text), txtMessage.Text, String.Empty)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
