Imports Xunit

''' <summary>
''' 021 ImageTracking: the pictures of one owner (frmMain), a picture record (frmMod), a picture shown large
''' (frmBigPicture), opened as 018 and 022 open them.
''' </summary>
Public Class ImageTrackingTests

    Private Const MissingFileMessage As String = "Invalid Image. Make sure the file location is correct."

    ''' <summary>A real picture file, 40 by 30.</summary>
    Private Shared Function NewPicture() As String
        ' Each call writes a new uniquely named PNG to the temp folder, so tests never share a
        ' file. The 40-pixel width is checked again by the big-picture test.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        Using b As New Drawing.Bitmap(40, 30)
            b.Save(path, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return path
    End Function

    ''' <summary>
    ''' Column 1 is the one the assertions read as the title or name, so clicking there selects the
    ''' row the assertions refer to.
    ''' </summary>
    Private Shared Sub ClickRow(ByVal grid As DataGridView, ByVal row As Integer)
        UI.ClickCell(grid, 1, row)
    End Sub

    ''' <summary>
    ''' ReadData returns a DataSet, and only its first table is used.
    ''' </summary>
    Private Shared Function Rows(ByVal cs As String, ByVal sql As String) As DataRowCollection
        Return New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows
    End Function

    <Fact>
    Public Sub ListShowsOneOwnersPicturesAndPreviewsTheClickedOne()
        Dim cs As String = TestDb.NewDatabase()
        Dim picture As String = NewPicture()
        For Each p In {New With {.Type = 10, .Ref = 7, .Title = "B", .Location = picture, .Main = True},
                       New With {.Type = 10, .Ref = 7, .Title = "A", .Location = picture & ".gone", .Main = False},
                       New With {.Type = 10, .Ref = 8, .Title = "C", .Location = picture, .Main = False},
                       New With {.Type = 25, .Ref = 7, .Title = "D", .Location = picture, .Main = False}}
            ' Every seeded picture gets its own row ID from GetMainID before WriteData fills that
            ' row.
            Dim id As Integer = New renveNix.DBGetSetCommon(cs).GetMainID("ImagesMain", "ImageTitle", "admin")
            Call New renveNix.DBGetSetImages(cs).WriteData(id, CStr(p.Type), p.Ref, p.Location, p.Title, "", p.Main)
        Next

        ' The list is opened for image type 10 and reference 7, so of the four seeded rows only A
        ' and B qualify. C has reference 8 and D has type 25.
        Dim frm As New ImageTracking.frmMain(cs, "se", "admin", 10, 7)
        UI.Open(frm)
        Dim grid = UI.Ctl(Of DataGridView)(frm, "DataGridView1")
        ' B was written first, yet A is listed first, so the grid is expected to be ordered by
        ' title.
        Assert.Equal({"A", "B"}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray())

        ' B is clicked first because its file exists and it is the main picture. This makes the
        ' image and the main-image label visible, so the next click can prove both are cleared.
        ClickRow(grid, 1)
        Assert.NotNull(UI.Ctl(Of PictureBox)(frm, "PictureBox1").Image)
        Assert.True(UI.Ctl(Of Label)(frm, "lblMainImage").Visible)

        UI.Messages.Clear()
        ' Row A points at a path ending in ".gone" that was never written. Clicking it must record
        ' exactly one message and no other dialog.
        UI.Run(Sub() ClickRow(grid, 0), {})
        Assert.Equal({MissingFileMessage}, UI.Messages)
        ' The failed load must also drop B's earlier image and hide the label, since A is not
        ' marked as main.
        Assert.Null(UI.Ctl(Of PictureBox)(frm, "PictureBox1").Image)
        Assert.False(UI.Ctl(Of Label)(frm, "lblMainImage").Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub AddThenEditPictureRecordOfAVehicle()
        Dim cs As String = TestDb.NewDatabase()
        Dim picture As String = NewPicture()
        Dim frm As New ImageTracking.frmMain(cs, "se", "admin", 10, 7)
        UI.Open(frm)

        UI.Messages.Clear()
        UI.Click(frm, "btnAdd", Sub(dlg)
                                    ' The first save runs with an empty title. It must only record
                                    ' the title message and leave the dialog open for the
                                    ' following edits.
                                    UI.Click(dlg, "btnSaveAndClose")
                                    UI.SetText(dlg, "txtImageTitle", "Front")
                                    UI.SetText(dlg, "txtLocation", picture)
                                    UI.SetText(dlg, "txtNotes", "dent")
                                    UI.Ctl(Of CheckBox)(dlg, "chkMainImage").Checked = True
                                    UI.Click(dlg, "btnSaveAndClose")
                                End Sub)
        Assert.Equal({"Invalid Image Title."}, UI.Messages)
        Dim row As DataRow = Rows(cs, "select * from ImagesMain").Cast(Of DataRow).Single()
        ' The type 10 and reference 7 in the saved row come from the list's constructor arguments,
        ' not from anything typed in the dialog.
        Assert.Equal({"10", "7", picture, "Front", "dent", "True"},
                     {CStr(row("ImageType")), CStr(row("RefID")), CStr(row("Location")), CStr(row("ImageTitle")), CStr(row("Notes")), CStr(CBool(row("IsMainImage")))})
        Dim grid = UI.Ctl(Of DataGridView)(frm, "DataGridView1")
        Assert.Equal(1, grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))

        ClickRow(grid, 0)
        UI.Click(frm, "btnEdit", Sub(dlg)
                                     ' The notes typed at add time must come back when the same
                                     ' row is opened for edit.
                                     Assert.Equal("dent", UI.Ctl(Of TextBox)(dlg, "txtNotes").Text)
                                     UI.SetText(dlg, "txtImageTitle", "Front left")
                                     UI.Ctl(Of CheckBox)(dlg, "chkMainImage").Checked = False
                                     UI.Click(dlg, "btnSaveAndClose")
                                 End Sub)
        row = Rows(cs, "select * from ImagesMain").Cast(Of DataRow).Single()
        Assert.Equal({"Front left", "False"}, {CStr(row("ImageTitle")), CStr(CBool(row("IsMainImage")))})
        ' The grid must show the new title without being reopened.
        Assert.Equal("Front left", CStr(grid.Rows(0).Cells(1).Value))
        frm.Close()
    End Sub

    <Fact>
    Public Sub BigPictureShowsTheFileOrSaysItIsMissing()
        Dim frm As New ImageTracking.frmBigPicture(NewPicture(), "se")
        UI.Open(frm)
        Assert.Equal(40, UI.Ctl(Of PictureBox)(frm, "PictureBox1").Image.Width)
        frm.Close()

        UI.Messages.Clear()
        ' The file is never created, so opening the form must record the missing-file message and
        ' leave the picture box empty.
        frm = New ImageTracking.frmBigPicture(IO.Path.Combine(IO.Path.GetTempPath(), "no such picture.png"), "se")
        UI.Open(frm)
        Assert.Equal({MissingFileMessage}, UI.Messages)
        Assert.Null(UI.Ctl(Of PictureBox)(frm, "PictureBox1").Image)
        frm.Close()
    End Sub

End Class
