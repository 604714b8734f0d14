''' <summary>
''' Lists the wild cards that FormattingProcs.WildCardReplacement fills in reminder messages.
''' Opened by Tools.exe (LoadForm frmWildCards) from the text messaging settings.
''' </summary>
Public Class frmWildCards
    Private Property AppInitials As String

    ''' <summary>
    ''' The initials name the icon file that SetFormProperties loads from the working directory:
    ''' "ss" loads ss.ico.
    ''' </summary>
    Public Sub New(ByVal classAppInitials As String)
        InitializeComponent()
        AppInitials = classAppInitials
    End Sub

    Private Sub frmWildCards_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose
        ' Each line is a token, a tab, then its meaning, so the list lines up in the text box.
        ' Editing a token here changes only this help text, not how messages are filled.
        txtWildCards.Text = "<**date**>" & vbTab & "Appointment date" & vbCrLf &
            "<**time**>" & vbTab & "Appointment time" & vbCrLf &
            "<**customer**>" & vbTab & "Customer name" & vbCrLf &
            "<**employee**>" & vbTab & "Employee name" & vbCrLf &
            "<**service**>" & vbTab & "Service" & vbCrLf &
            "<**phone**>" & vbTab & "Customer phone" & vbCrLf &
            "<**email**>" & vbTab & "Customer email"
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' A missing or unreadable icon file throws inside the Try. The empty Catch then keeps
            ' the default icon, and the properties set above it stay in effect.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
