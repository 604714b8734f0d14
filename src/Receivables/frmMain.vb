' Main receivables window. The constructor copies the connection string, login ID and app initials
' into the shared PublicVars and then styles the form. Its buttons open the payment forms, or
' frmMod, as modal dialogs. The shared fields keep values at class level, so other code can read
' them without a frmMain instance.
Imports renveNix
Public Class frmMain

    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String)
        InitializeComponent()

        ' Setting CancelButton makes Escape raise btnClose.Click, which closes the form.
        Me.CancelButton = btnClose
        ' These must be set before SetFormProperties, which builds the icon file name from
        ' PublicAppInitials; for example, "AR" gives "AR.ico".
        PublicVars.PublicConnectionString = connectionString
        PublicVars.PublicLoginID = loginID
        PublicVars.PublicAppInitials = appInitials

        SetFormProperties()
    End Sub

    Public Shared intTmpReceivablesID As Integer
    Public Shared intCustomerID As Integer
    Public Shared strFullName As String
    ''' <summary>
    ''' Holds "Add" or "Edit", set just before frmMod is shown.
    ''' </summary>
    Public Shared strButtonClicked As String


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load applies the same settings a second time; repeating them is harmless.
        SetFormProperties()

        Me.CancelButton = btnClose
        Me.Text = "Receivables"
    End Sub

    Private Sub SetFormProperties()
        Try
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False ' don't support for now
            BackColor = Color.White
            FormBorderStyle = FormBorderStyle.FixedSingle
            ' The relative path resolves against the working directory. If the file is missing,
            ' the exception is swallowed, and the settings above it stay applied.
            Icon = New Icon(PublicVars.PublicAppInitials & ".ico")

        Catch ex As Exception
        End Try


    End Sub

   

    Private Sub ToolStripButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ShowDialog blocks until frmMod closes.
        strButtonClicked = "Add"
        Dim frmMMod As New frmMod()
        frmMMod.ShowDialog()
    End Sub

    Private Sub ToolStripButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strButtonClicked = "Edit"
        Dim frmMMod As New frmMod()
        frmMMod.ShowDialog()
    End Sub

    Private Sub ToolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Sub DeleteBlankRecords()
        Dim utilities As New Utils
        utilities.PauseTime(0)
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnViewPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewPayments.Click
        Dim frmViewPayments As New frmViewPayments()
        ' A form shown with ShowDialog is not disposed when it closes, so Dispose is called
        ' explicitly.
        frmViewPayments.ShowDialog()
        frmViewPayments.Dispose()
    End Sub

    Private Sub btnEnterPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterPayment.Click
        Dim frmEnterPayment As New frmEnterPayment()
        frmEnterPayment.ShowDialog()
        frmEnterPayment.Dispose()
    End Sub


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
End Class
