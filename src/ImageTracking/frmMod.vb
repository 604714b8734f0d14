''' <summary>
''' Form for editing or adding one image record. On load it asks its own frmMain instance to delete
''' blank records. If frmMain's ButtonClicked is "Edit", it copies frmMain's ImageID and fills the
''' fields and preview from the database; otherwise it takes an ID from GetMainID. Save validates
''' the title and location, writes through DBGetSetImages, refreshes frmMain's grid and closes.
''' </summary>
Public Class frmMod
    ''' <summary>
    ''' A new frmMain is constructed from the shared Public values when this form is created, and
    ''' load and save use that instance.
    ''' </summary>
    Private frmMain As New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID, PublicImageType, PublicRefID)
    Private _ImageID As Integer
    Public Property ImageID() As Integer
        Get
            Return _ImageID
        End Get
        Set(ByVal value As Integer)
            _ImageID = value
        End Set
    End Property

    Private Sub frmMod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CancelButton = btnClose
        frmMain.DeleteBlankRecords()

        If frmMain.ButtonClicked = "Edit" Then
            Me.Text = "Pictures"
            Me.ImageID = frmMain.ImageID
            ReadData()
        Else
            Me.Text = "Pictures"
            ' For a new record the ID comes from GetMainID on ImagesMain, ImageTitle and the login
            ' ID, and WriteData later saves under it.
            Me.ImageID = New renveNix.DBGetSetCommon(PublicConnectionString).GetMainID("ImagesMain", "ImageTitle", PublicLoginID)
        End If

        SetFormProperties()

    End Sub

    Private Sub SetFormProperties()
        Try

            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            BackColor = Color.White
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' Icon is set last and its file is looked up relative to the working directory, so if
            ' it is missing the settings above still apply.
            Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ReadData()
        With New renveNix.DBGetSetImages(PublicConnectionString)
            .GetInfoByID(Me.ImageID)

            txtImageTitle.Text = .ImageTitle
            txtLocation.Text = .Location
            txtNotes.Text = .Notes
            chkMainImage.Checked = .IsMainImage

            GetImage(txtLocation.Text)
        End With
    End Sub

    Private Sub GetImage(ByVal fileLocation As String)
        PictureBox1.Visible = True
        ' The old image is detached before disposal so the box never holds a disposed image;
        ' disposal also releases the file lock taken by Image.FromFile.
        Dim oldImage As Image = PictureBox1.Image
        PictureBox1.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Try
            PictureBox1.Image = Image.FromFile(fileLocation)
        Catch
            MsgBox("Invalid Image. Make sure the file location is correct.")
            PictureBox1.Image = Nothing
        End Try
    End Sub

    Private Function PassValidations() As Boolean
        ' Title is checked before location, so at most one message shows, and whitespace-only text
        ' counts as empty.
        PassValidations = True

        If txtImageTitle.Text.Trim() = String.Empty Then
            PassValidations = False
            MsgBox("Invalid Image Title.")
        ElseIf txtLocation.Text.Trim() = String.Empty Then
            PassValidations = False
            MsgBox("Invalid Image Location.")
        End If
    End Function

    Private Sub WriteData()
        With New renveNix.DBGetSetImages(PublicConnectionString)
            ' CheckState is passed rather than a Boolean.
            .WriteData(Me.ImageID, PublicImageType, PublicRefID, txtLocation.Text, txtImageTitle.Text, txtNotes.Text, chkMainImage.CheckState)
        End With
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If PassValidations() Then
            WriteData()
            frmMain.FillDataGrid(frmMain.DataGridSQL)
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim dialog As New OpenFileDialog
        With dialog
            .Filter = "Supported Images|*.jpg;*.bmp;*.png|Bitmap Images|*.bmp|JPEG Images|*.jpg|PNG Images|*.png|All Files|*.*"
            .Title = "Select Image to Open"
            ' With Multiselect on, FileName returns only the first selected file.
            .Multiselect = True
            .CheckFileExists = True
            .InitialDirectory = System.IO.Directory.GetCurrentDirectory
            If .ShowDialog() = DialogResult.OK Then
                txtLocation.Text = .FileName
            End If
            .Dispose()
        End With

        ' After a cancelled dialog, any existing location is loaded again, so the preview shows
        ' the current path.
        If txtLocation.Text.Trim() <> String.Empty Then
            GetImage(txtLocation.Text)
        End If
    End Sub
End Class
