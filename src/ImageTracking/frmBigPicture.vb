''' <summary>
''' Shows one image file at full size in a dialog: the constructor stores the path, Load styles the
''' form and loads the picture from that path, and closing the form disposes the loaded image.
''' </summary>
Public Class frmBigPicture
    Private Property ImageLocation() As String
    Private Property AppInitials() As String

    Public Sub New(ByVal classImageLocation As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ImageLocation = classImageLocation
        AppInitials = classAppInitials
    End Sub

    Private Sub frmBigPicture_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()

        ' Pressing Escape now clicks btnClose, which closes the form.
        Me.CancelButton = CType(Me.btnClose, Windows.Forms.IButtonControl)

        GetImage(Me.ImageLocation)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub frmBigPicture_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Me.PictureBox1.Image IsNot Nothing Then
            Me.PictureBox1.Image.Dispose()
            Me.PictureBox1.Image = Nothing
        End If
    End Sub

    Private Sub GetImage(ByVal fileLocation As String)

        Me.PictureBox1.Visible = True
        Try
            ' Image.FromFile keeps the file open until the image is disposed, which happens in
            ' FormClosed.
            Me.PictureBox1.Image = Image.FromFile(fileLocation)
        Catch
            MsgBox("Invalid Image. Make sure the file location is correct.")
            Me.PictureBox1.Image = Nothing
        End Try

    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = System.Drawing.Color.White
            ' With PublicAppInitials "ABC" this loads "ABC.ico" relative to the working directory.
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try

    End Sub
End Class
