' Settings dialog that shows two logo images and lets the user replace or clear either one. The
' constructor stores the app initials and connection string, and later steps rely on them. On
' load, ReadData reads both stored image paths and shows them in the two picture boxes, then the
' window styling is applied. Every change ends with ReadData, so the boxes always match what is
' stored. This covers picking a new image in frmPictureAddEdit and clearing a path with an SQL
' update.
Option Explicit On

Public Class frmLogos

#Region " Windows Code "
    Private strSQL As String

    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As String)
            _ConnectionString = Value
        End Set
    End Property
    Private _ConnectionString As String

    Private Property AppInitials() As String
        Get
            Return _AppInitials
        End Get
        Set(ByVal Value As String)
            _AppInitials = Value
        End Set
    End Property
    Private _AppInitials As String

    ''' <summary>
    ''' The initials set the icon file name and are passed on to the picture editor, and the
    ''' connection string is used for every settings read and update.
    ''' </summary>
    Public Sub New(ByVal classAppInitials As String, ByVal classConnectionString As String)
        InitializeComponent()
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
    End Sub

#End Region

    Private Sub frmSettingsLogos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Escape closes the form through btnClose.
        Me.CancelButton = btnClose
        lblMessage.Text = "Logos will be displayed on Estimates, Repair Orders, Invoices and Payment Receipts." & vbCrLf
        ReadData()
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file is looked up as "<initials>.ico" relative to the working directory. If
            ' it is missing, the error is swallowed and the form keeps its default icon, with the
            ' earlier properties already applied.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub ReadData()
        Dim classGetSet As renveNix.DBGetSetSettings = New renveNix.DBGetSetSettings(ConnectionString)
        LoadLogo1(classGetSet.Logo1)
        LoadLogo2(classGetSet.Logo2)
    End Sub
    Private Sub LoadLogo1(ByVal imageLocation As String)
        ' Image.FromFile keeps its file locked until the image is disposed. So the old image is
        ' detached first, which stops the box painting a disposed image, and is then released,
        ' which lets the same file be replaced and reloaded.
        Dim oldImage As Image = PictureBox1.Image
        PictureBox1.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Try
            ' An empty, missing or unreadable path throws here and is ignored, so the box stays
            ' blank. This is the case after RemoveLogo stores ''.
            PictureBox1.Image = Image.FromFile(imageLocation)
        Catch
        End Try
    End Sub
    Private Sub LoadLogo2(ByVal imageLocation As String)
        Dim oldImage As Image = PictureBox2.Image
        PictureBox2.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Try
            ' Concatenating with "" turns a Nothing path into an empty string, which then fails
            ' and leaves the box blank.
            PictureBox2.Image = Image.FromFile("" & imageLocation)
        Catch
        End Try
    End Sub

    Private Sub btnFindLogo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindLogo1.Click
        ' The editor is modal, so the reload below runs only after it closes, whether or not
        ' anything was saved.
        Dim pictureAddEdit As New frmPictureAddEdit("frmLogos", renveNix.Enums.ImageOwnerTypes.Logo1, AppInitials, ConnectionString)
        pictureAddEdit.ShowDialog()
        ReadData()
    End Sub

    Private Sub btnFindLogo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindLogo2.Click
        Dim pictureAddEdit As New frmPictureAddEdit("frmLogos", renveNix.Enums.ImageOwnerTypes.Logo2, AppInitials, ConnectionString)
        pictureAddEdit.ShowDialog()
        ReadData()
    End Sub

    Private Sub btnRemoveLogo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveLogo1.Click
        RemoveLogo("Logo1")
    End Sub

    Private Sub btnRemoveLogo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveLogo2.Click
        RemoveLogo("Logo2")
    End Sub
    Private Sub RemoveLogo(ByVal fieldName As String)
        ' The path column is set to an empty string and no WHERE clause is used. The field name is
        ' inserted as text, and here it comes only from the two fixed button handlers.
        Dim strSQL As String = "Update SettingsMain SET " & fieldName & " = ''"
        Dim runSQL As New renveNix.RunSql(ConnectionString)
        ' The second argument labels the query with the form name and "RemoveLogo", taken by
        ' reflection.
        runSQL.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
        ReadData()
    End Sub
End Class
