''' <summary>
''' Lets the user choose, preview or clear an image file, then passes the chosen path back to the
''' form named in PublicVars.strPublicPictureAddEditCalledFrom. The field strImageName is shared by
''' all handlers: Load fills it only in main-picture mode, the find and remove buttons change it,
''' and save reads it. Saving for "frmLogos1" updates the logo form's path and picture box. Saving
''' for "frmSettingsMain" updates that form's path and writes it to the database through
''' WriteMainImage.
''' </summary>
Public Class frmToolsPictureAddEdit

    ''' <summary>
    ''' Current image path; empty or Nothing means no picture, and save treats it as removal.
    ''' </summary>
    Dim strImageName As String
    Dim strSQL As String

    Private Sub frmToolsPictureAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CancelButton = btnClose
        PictureBox1.Image = Nothing
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

        ' For any other caller strImageName starts empty, so the preview stays blank.
        If PublicVars.strPublicPictureAddEditCalledFrom = "frmSettingsMain" Then
            Me.Text = "Main Picture"

            strImageName = frmSettingsMain.strMainImageName

            ' Skips the preview when the path is empty or the file is gone, so Load never throws.
            If Not (strImageName = "") AndAlso IO.File.Exists(strImageName) Then
                PictureBox1.Image = Image.FromFile(strImageName)
            End If

        End If

    End Sub

    Private Sub btnFindPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPicture.Click

        Dim FileOpenDialog As New OpenFileDialog
        Dim strSelected As String = ""
        ' Kept so a file that fails to load can be rolled back to the last good path.
        Dim strPreviousName As String = strImageName
        With FileOpenDialog
            .Filter = "Supported Images|*.bmp;*.jpg|Bitmap Images|*.bmp|JPEG Images|*.jpg|All Files|*.*"
            .Title = "Select Image to Open"
            ' With several files picked, only FileName, the first selection, is used.
            .Multiselect = True
            .CheckFileExists = True
            .InitialDirectory = IO.Directory.GetCurrentDirectory
            ' On cancel strImageName keeps its old value, so the block below just reloads the
            ' current picture.
            If .ShowDialog() = DialogResult.OK Then
                strImageName = .FileName
            End If

            .Dispose()
            FileOpenDialog = Nothing

        End With

        If Not (strImageName = "") Then
            Try
                ' The new image is loaded before the old one is disposed, so a failed load leaves
                ' the preview intact.
                Dim newImage As Image = Image.FromFile(strImageName)
                If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
                PictureBox1.Image = newImage
            Catch ex As Exception
                strImageName = strPreviousName
                MsgBox("The selected file could not be opened as an image.")
            End Try
        End If

    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click

        If PublicVars.strPublicPictureAddEditCalledFrom = "frmLogos1" Then

            frmSettingsLogos.strImageName1 = strImageName

            ' Trim makes a whitespace-only path count as no picture, which hides the logo box.
            If Not (Trim(strImageName) = "") Then
                If frmSettingsLogos.PictureBox1.Image IsNot Nothing Then frmSettingsLogos.PictureBox1.Image.Dispose()
                frmSettingsLogos.PictureBox1.Image = Image.FromFile(strImageName)
                frmSettingsLogos.PictureBox1.Visible = True
            Else
                If frmSettingsLogos.PictureBox1.Image IsNot Nothing Then frmSettingsLogos.PictureBox1.Image.Dispose()
                frmSettingsLogos.PictureBox1.Image = Nothing
                frmSettingsLogos.PictureBox1.Visible = False
            End If

        ElseIf PublicVars.strPublicPictureAddEditCalledFrom = "frmSettingsMain" Then

            frmSettingsMain.strMainImageName = strImageName
            WriteMainImage()

            If Not (Trim(strImageName) = "") Then
            End If

        End If

        Me.Close()
    End Sub

    Private Sub WriteMainImage()
        strSQL = "Update SettingsMain SET "
        ' Quotes are doubled so the path fits in the SQL literal; with no WHERE clause, every
        ' SettingsMain row gets it.
        strSQL = strSQL & "MainImageName='" & Replace(strImageName, "'", "''") & "'"

        ' The second argument labels the call with this form's Name and the method name.
        RunSQL(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Clears only the preview and path; nothing is saved until Save and Close.
        PictureBox1.Image = Nothing
        strImageName = ""
    End Sub
End Class
