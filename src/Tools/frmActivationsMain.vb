''' <summary>
''' Acts as a launcher form that stores the connection string, app initials, app ID and version year
''' given at construction and passes them on to whichever activation dialog the user picks. Each
''' dialog opens modally, so this form waits until it closes. The form closes through its close
''' button or the Escape key.
''' </summary>
Public Class frmActivationsMain
    Private Property ConnectionString As String
    Private Property AppInitials As String
    ''' <summary>
    ''' Holds the integer from the constructor as text, so the CInt calls below always convert it
    ''' back to the same integer.
    ''' </summary>
    Private Property AppEnumID As String
    Private Property VersionYear As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classAppEnumID As Integer, ByVal classVersionYear As String)
        Me.InitializeComponent()
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
        AppEnumID = CStr(classAppEnumID)
        VersionYear = classVersionYear
    End Sub

    Private Sub frmActivationsMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        ' Makes Escape trigger btnClose, which closes the form.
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
            ' Icon file name is AppInitials plus ".ico", resolved against the working directory;
            ' any exception ends this block silently.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnInstantActivation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnInstantActivation.Click
        Dim activateInstant As New frmActivationsInstant(ConnectionString, AppInitials, CInt(AppEnumID), VersionYear)
        activateInstant.ShowDialog()
    End Sub

    Private Sub btnManualActivation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnManualActivation.Click
        ' This constructor takes the version year before the app ID, the reverse of the instant
        ' dialog's order.
        Dim activateManual As New frmActivationsManual(ConnectionString, AppInitials, VersionYear, CInt(AppEnumID))
        activateManual.ShowDialog()
    End Sub

End Class
