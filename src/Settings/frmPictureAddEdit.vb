''' <summary>
''' Lets the user pick, preview or clear an image file and then stores its path in the SettingsMain
''' table. The constructor records which form opened it, an owner ID, the application initials and
''' the connection string. The load, find, remove and save handlers share ImageName, which holds the
''' chosen path. On save, CalledFrom decides which column gets the path: MainImageName, or Logo1 or
''' Logo2 chosen by ImageOwner. For any other caller the form closes without writing anything.
''' </summary>
Public Class frmPictureAddEdit

    ''' <summary>
    ''' Only "frmSettingsMain" and "frmLogos" change behaviour on load and save.
    ''' </summary>
    Dim CalledFrom As String
    Dim ConnectionString As String
    Private _ImageName As String
    Private _AppInitials As String
    ''' <summary>
    ''' The constructor assigns an Integer owner ID to this String, relying on implicit conversion,
    ''' and save compares it with 35.
    ''' </summary>
    Private _ImageOwner As String

    Private Property ImageName() As String
        Get
            Return _ImageName
        End Get
        Set(ByVal Value As String)
            _ImageName = Value
        End Set
    End Property
    Private Property AppInitials() As String
        Get
            Return _AppInitials
        End Get
        Set(ByVal Value As String)
            _AppInitials = Value
        End Set
    End Property
    Private Property ImageOwner() As String
        Get
            Return _ImageOwner
        End Get
        Set(ByVal Value As String)
            _ImageOwner = Value
        End Set
    End Property

    Public Sub New(ByVal classCalledFrom As String, ByVal classImageOwnerEnumID As Integer, ByVal classAppInitials As String, ByVal classConnectionString As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        CalledFrom = classCalledFrom
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
        ImageOwner = classImageOwnerEnumID

    End Sub

    Private Sub frmPictureAddEdit_Load( _
       ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles MyBase.Load

        ' Pressing Escape activates btnClose.
        CancelButton = btnClose
        PictureBox1.Image = Nothing
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

        If CalledFrom = "frmSettingsMain" Then
            Me.Text = "Main Picture"
            If ImageName <> "" Then
                PictureBox1.Image = Image.FromFile(ImageName)
            End If
        End If

        SetFormProperties()

    End Sub
    Private Sub SetFormProperties()

        Try
            StartPosition = FormStartPosition.CenterScreen
            BackColor = Color.White
            FormBorderStyle = FormBorderStyle.Sizable

            ' The icon file is looked up relative to the current directory. Any failure is
            ' swallowed, so the form keeps its default icon, but the settings above it still
            ' apply.
            Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception

        End Try

    End Sub
    Private Sub btnFindPicture_Click( _
       ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles btnFindPicture.Click

        Dim ofd As OpenFileDialog = New OpenFileDialog()
        Dim filetypes As String = ""
        Dim previousName As String = ImageName

        With ofd
            .Filter = "Supported Images|*.bmp;*.jpg|Bitmap Images|*.bmp|JPEG Images|*.jpg|All Files|*.*"
            .Title = "Select Image to Open"
            ' Several files may be selected, but only FileName, the first one, is kept. Cancelling
            ' leaves ImageName unchanged, so the block below reloads the current image.
            .Multiselect = True
            .CheckFileExists = True
            .InitialDirectory = System.IO.Directory.GetCurrentDirectory
            If .ShowDialog() = DialogResult.OK Then
                ImageName = .FileName
            End If
            .Dispose()
        End With

        If ImageName <> "" Then
            Try
                Dim newImage As Image = Image.FromFile(ImageName)
                ' The old image is disposed only after the new one loads, so a failed load leaves
                ' the preview as it was.
                If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
                PictureBox1.Image = newImage
            Catch ex As Exception
                ' Restores the previous path so a file that is not an image is never saved.
                ImageName = previousName
                MessageBox.Show("The selected file could not be opened as an image.", Me.Text)
            End Try
        End If

    End Sub
    Private Sub btnSaveAndClose_Click( _
       ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles btnSaveAndClose.Click

        If CalledFrom = "frmLogos" Then
            ' For example, owner 35 writes Logo2, while 34 or any other value writes Logo1.
            Select Case ImageOwner
                Case 35
                    WriteLogo("Logo2")
                Case Else
                    WriteLogo("Logo1")
            End Select
        ElseIf CalledFrom = "frmSettingsMain" Then
            WriteMainImage()
            If Trim(ImageName) <> "" Then
            End If
        End If

        Me.Close()

    End Sub
    Private Sub WriteLogo(ByVal whichLogo As String)

        Dim sql As String
        ' There is no WHERE clause, so every row of SettingsMain is updated. Single quotes are
        ' doubled, so a path such as O'Neil.jpg becomes 'O''Neil.jpg'.
        sql = "Update SettingsMain SET " & whichLogo & " = '" & Replace(ImageName, "'", "''") & "'"

        Dim RunSql As New renveNix.RunSql(ConnectionString)
        RunSql.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub
    Private Sub WriteMainImage()


        Dim sql As String
        sql = "Update SettingsMain SET "
        sql = sql & "MainImageName='" & Replace(ImageName, "'", "''") & "'"

        Dim RunSql As New renveNix.RunSql(ConnectionString)
        RunSql.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub
    Private Sub btnRemove_Click( _
       ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles btnRemove.Click

        ' Clearing the name means a later save writes an empty path to the column.
        PictureBox1.Image = Nothing
        ImageName = ""

    End Sub
End Class
