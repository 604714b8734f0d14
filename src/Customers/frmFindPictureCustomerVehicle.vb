''' <summary>
''' Lets the user view, choose or clear the picture of the equipment item open in the owning editor
''' form. On load it reads the item's current image path from the owner and displays it. Find
''' replaces the path through a file dialog, Remove clears both the shown image and the path, and
''' Save writes the path to the item's EquipmentMain row and asks the owner to reload its image.
''' strImageName is the state these handlers share, and only the file path is stored, not the image
''' data.
''' </summary>
Public Class frmFindPictureCustomerVehicle

    ''' <summary>
    ''' Path of the picture to show and save; an empty or blank value means no picture, and Save
    ''' then does nothing.
    ''' </summary>
    Private strImageName As String

    ''' <summary>
    ''' The vehicle/equipment editor (Equipment.frmAddEditEquipment) that owns this window; the
    ''' picture set here is its item's.
    ''' </summary>
    Private ReadOnly Property frmAddEditEquipment As Equipment.frmAddEditEquipment
        Get
            ' The form must be shown with the editor as its Owner, otherwise this returns Nothing
            ' or the cast throws, and Load fails when it reads the path.
            Return CType(Owner, Equipment.frmAddEditEquipment)
        End Get
    End Property

    Private Sub frmFindPictureCustomerVehicle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        Me.CancelButton = btnClose
        ' StretchImage fills the box with the picture, so its aspect ratio is not kept.
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.BackgroundImage = Nothing
        PictureBox1.Image = Nothing
        Me.Text = "Vehicle Picture"

        '	check for image first

        strImageName = frmAddEditEquipment.strImageName
        If Not strImageName = "" Then
            ShowPicture(strImageName)
        End If
    End Sub

    Private Sub ShowPicture(ByVal strPath As String)
        Dim oldImage As System.Drawing.Image = PictureBox1.Image
        ' Copying into a new Bitmap and disposing the loaded image releases the file on disk while
        ' the picture stays on screen; a missing or unreadable file throws here.
        Using img As System.Drawing.Image = System.Drawing.Image.FromFile(strPath)
            PictureBox1.Image = New System.Drawing.Bitmap(img)
        End Using
        ' The old image is disposed only after the new one is assigned, so the box never points at
        ' a disposed image.
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub frmFindPictureCustomerVehicle_FormClosed(ByVal sender As System.Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = Nothing
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        PictureBox1.BackgroundImage = Nothing
        Me.Close()
    End Sub

    Private Sub SetFormProperties()
        'setting the properties of the form
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = System.Drawing.Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon file is looked up relative to the working directory; if loading fails, the
            ' catch leaves the default icon.
            Me.Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnFindPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPicture.Click

        Dim fbSingle As OpenFileDialog
        fbSingle = New OpenFileDialog()

        Dim AttachInsert As String = ""
        With fbSingle
            .Filter = "Supported Images|*.jpg;*.bmp;*.png|Bitmap Images|*.bmp|JPEG Images|*.jpg|PNG Images|*.png|All Files|*.*"
            .Title = "Select Image to Open"
            .Multiselect = True
            .CheckFileExists = True
            .InitialDirectory = System.IO.Directory.GetCurrentDirectory()
            ' FileName gives only the first selected file; cancelling keeps the earlier path,
            ' which is shown again.
            If .ShowDialog() = DialogResult.OK Then
                strImageName = .FileName
            End If
            .Dispose()
            fbSingle = Nothing
        End With

        If Not Trim(strImageName) = "" Then
            ShowPicture(strImageName)
        End If
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If Not Trim(strImageName) = "" Then
            WriteData()
            ' The owner reloads from the database so its view matches what was just written.
            frmAddEditEquipment.LoadImage(frmAddEditEquipment.EquipmentID)
            Me.Close()
        End If

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = Nothing
        ' Only the path is cleared; the saved database value stays as it is, because Save ignores
        ' an empty path.
        strImageName = ""
    End Sub

    Private Sub WriteData()
        Dim strSQL As String
        strSQL = "Update EquipmentMain SET "
        ' Single quotes are doubled so that a path containing an apostrophe stays inside the SQL
        ' string literal.
        strSQL = strSQL & "ImageName='" & Replace(strImageName, "'", "''") & "' "
        strSQL = strSQL & "where ID=" & CStr(frmAddEditEquipment.EquipmentID)
        With New renveNix.RunSql(PublicConnectionString)
            .RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End With
    End Sub

End Class
