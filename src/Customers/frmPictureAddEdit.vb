' Lets the user view, choose or clear one of three customer pictures (main, before or after) and
' saves the chosen file path to that customer's row. On load, the module-wide
' PublicPictureAddEditCalledFrom string picks the slot, sets the caption, reads the stored path
' from a frmModSalon instance and shows the file if it exists. ImageName is the state shared by
' every handler: Find replaces it, Remove blanks it, and Save writes it to the matching
' frmModSalon property and to CustomersMain for frmMain.intCustomerID.
' PublicPictureAddEditCalledFrom must be set before the form opens, or no slot matches.
Imports System.IO

Public Class frmPictureAddEdit
    ''' <summary>
    ''' Path of the current picture; stays Nothing if no slot matches, and becomes "" after Remove.
    ''' </summary>
    Dim ImageName As String

    Private Sub frmPictureAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose

        Dim FormModSalon As New frmModSalon
        PictureBox1.Image = Nothing
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

        ' For example, "frmModSalon-Before" gives the BeforePicture caption and ImageNameBefore; a
        ' blank or missing path leaves the box empty because Image.FromFile throws on a missing
        ' file.
        If PublicPictureAddEditCalledFrom = "frmModSalon-Main" Then
            Me.Text = "Customers Main Picture"
            ImageName = FormModSalon.ImageNameMain
            If ImageName <> "" AndAlso File.Exists(ImageName) Then
                PictureBox1.Image = Image.FromFile(ImageName)
            End If
        ElseIf PublicPictureAddEditCalledFrom = "frmModSalon-Before" Then
            Me.Text = "Customers BeforePicture"
            ImageName = FormModSalon.ImageNameBefore
            If ImageName <> "" AndAlso File.Exists(ImageName) Then
                PictureBox1.Image = Image.FromFile(ImageName)
            End If
        ElseIf PublicPictureAddEditCalledFrom = "frmModSalon-After" Then
            Me.Text = "Customers After Picture"
            ImageName = FormModSalon.ImageNameAfter
            If ImageName <> "" AndAlso File.Exists(ImageName) Then
                PictureBox1.Image = Image.FromFile(ImageName)
            End If
        End If

        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file name is the app initials plus ".ico"; any failure in this block is
            ' ignored so the form still opens.
            Me.Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnFindPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPicture.Click
        Dim OFD As New System.Windows.Forms.OpenFileDialog
        Dim imagePath As String = ""
        With OFD
            .Filter = "Supported Images|*.bmp;*.jpg|Bitmap Images|*.bmp|JPEG Images|*.jpg|All Files|*.*"
            .Title = "Select Image to Open"
            .Multiselect = True
            .CheckFileExists = True
            .InitialDirectory = Directory.GetCurrentDirectory
            ' ImageName changes only on OK, so Cancel keeps the earlier picture; only FileName,
            ' the first selection, is used.
            If .ShowDialog() = DialogResult.OK Then
                ImageName = .FileName
            End If
            .Dispose()
        End With

        If ImageName <> "" AndAlso File.Exists(ImageName) Then
            ' The old image is disposed after the swap, because Image.FromFile keeps its file open
            ' until disposal.
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = Image.FromFile(ImageName)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Dim FormModSalon As New frmModSalon

        ' The slot string chooses both the frmModSalon property and the column suffix passed to
        ' WriteCustomerImage.
        If PublicPictureAddEditCalledFrom = "frmModSalon-Main" Then
            FormModSalon.ImageNameMain = ImageName
            WriteCustomerImage("main", frmMain.intCustomerID)
        ElseIf modPublicVars.PublicPictureAddEditCalledFrom = "frmModSalon-Before" Then
            FormModSalon.ImageNameBefore = ImageName
            WriteCustomerImage("before", frmMain.intCustomerID)
        ElseIf modPublicVars.PublicPictureAddEditCalledFrom = "frmModSalon-After" Then
            FormModSalon.ImageNameAfter = ImageName
            WriteCustomerImage("after", frmMain.intCustomerID)
        End If

        Me.Close()
    End Sub

    Private Sub WriteMainImage()
        Dim strQuery As String = String.Empty

        strQuery = "Update SettingsMain SET "
        ' Doubling single quotes keeps the path a valid SQL literal, for example O'Neil.jpg
        ' becomes O''Neil.jpg; with no WHERE clause, the update applies to every SettingsMain row.
        strQuery = strQuery & "MainImageName='" & Replace(ImageName, "'", "''") & "'"

        Dim RunSql As New renveNix.RunSql(modPublicVars.PublicConnectionString)
        ' The second argument is the tag "frmPictureAddEdit:WriteMainImage", built by reflection.
        RunSql.RunQuery(strQuery, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub WriteCustomerImage(ByVal imageType As String, ByVal customerID As Integer)
        Dim strQuery As String = String.Empty

        strQuery = "Update CustomersMain SET "
        ' The column name is "ImageName" plus imageType, so "main" for customer 42 gives: Update
        ' CustomersMain SET ImageNamemain='path' where ID=42.
        strQuery = strQuery & "ImageName" & imageType & "='" & Replace(ImageName, "'", "''") & "' "
        strQuery = strQuery & "where ID=" & customerID

        Dim RunSql As New renveNix.RunSql(modPublicVars.PublicConnectionString)
        RunSql.RunQuery(strQuery, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Only the display and ImageName are cleared; Save then stores an empty string.
        PictureBox1.Image = Nothing
        ImageName = ""
    End Sub


End Class
