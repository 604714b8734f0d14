''' <summary>
''' Lets the user pick a bitmap or JPEG file, previews it, and saves the chosen file path to the
''' EquipmentMain row of the owning editor's item. The editor then reloads its own image. The path
''' picked in the find step is held in strImageName, which the remove step clears and the save step
''' requires to be non-blank. The form must be shown with an Equipment.frmAddEditEquipment as its
''' Owner, because saving reads EquipmentID from it and calls its LoadImage.
''' </summary>
Public Class frmVehiclesPictures
    ''' <summary>
    ''' Stays Nothing until a file is picked; VB's Trim turns Nothing into "", so the blank checks
    ''' treat that as no selection.
    ''' </summary>
    Dim strImageName As String

    ''' <summary>
    ''' The vehicle/equipment editor (Equipment.frmAddEditEquipment) that owns this window; the
    ''' picture set here is its item's.
    ''' </summary>
    Private ReadOnly Property frmAddEditEquipment As Equipment.frmAddEditEquipment
        Get
            ' If Owner is Nothing, this returns Nothing; if Owner is some other form type, the
            ' cast throws.
            Return CType(Owner, Equipment.frmAddEditEquipment)
        End Get
    End Property

    Private Sub frmVehiclesPictures_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormProperties()  ' Set specific form requirements
        Me.CancelButton = btnClose ' Set Esc key for close button
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.BackgroundImage = Nothing  ' clear any background images
    End Sub

    Private Sub SetFormProperties()
        Try     ' set form properties
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon is set last, so if its file cannot be loaded, the catch keeps all the
            ' earlier settings.
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
            Return
        End Try
    End Sub


    Private Sub btnFindPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPicture.Click
        Dim imageDialog As New OpenFileDialog
        Dim strImageFileToOpen As String = ""
        With imageDialog
            .Filter = "Supported Images|*.bmp;*.jpg|Bitmap Images|*.bmp|JPEG Images|*.jpg|All Files|*.*"
            .Title = "Select Image to Open"
            .Multiselect = True
            .CheckFileExists = True
            .InitialDirectory = System.IO.Directory.GetCurrentDirectory
            ' Cancelling leaves strImageName as it was, so the previous pick is reloaded below.
            ' With several files selected, only FileName, the first, is used.
            If .ShowDialog() = DialogResult.OK Then
                strImageName = .FileName
            End If
            .Dispose()
        End With
        If Trim(strImageName) <> "" Then
            Try
                Dim oldImage As System.Drawing.Image = PictureBox1.Image
                Using fs As New System.IO.FileStream(strImageName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    Using img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                        ' The image is copied into a new Bitmap so it no longer needs the stream
                        ' that the Using blocks close.
                        PictureBox1.Image = New System.Drawing.Bitmap(img) ' set picture box with image
                    End Using
                End Using
                ' The old image is disposed only after the new one replaces it, so the box never
                ' holds a disposed image.
                If oldImage IsNot Nothing Then oldImage.Dispose()
            Catch ex As Exception
                MessageBox.Show("The selected file could not be opened as an image.", "Select Image to Open")
            End Try
        End If
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' The editor gets the name before the row is updated, then reloads its image by ID
        ' afterwards.
        If Trim(strImageName) = "" Then Exit Sub
        frmAddEditEquipment.strImageName = strImageName
        Call WriteData()
        frmAddEditEquipment.LoadImage(frmAddEditEquipment.EquipmentID)
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        PictureBox1.Image = Nothing  ' clear any image
        ' Only the preview and the pending name are cleared; the stored row is untouched, and a
        ' later save exits early.
        strImageName = ""
    End Sub

    Private Sub WriteData()
        Dim strSql As String = "Update EquipmentMain SET "
        strSql = strSql & _
        "ImageName='" & Replace(strImageName, "'", "''") & "' "
        strSql = strSql & _
        "where ID=" & frmAddEditEquipment.EquipmentID
        Dim RunSql = New renveNix.RunSql(PublicConnectionString)
        RunSql.RunQuery(strSql, System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
