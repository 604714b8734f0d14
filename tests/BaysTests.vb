Imports Xunit

''' <summary>
''' 015 Bays: the bay list as 005's Tech Bays button opens it (New frmMain(cs, "sa", login)), with its editor.
''' </summary>
Public Class BaysTests

    ''' <summary>
    ''' Reads in ID order, which is the order the rows were written. That differs from the list's
    ''' name order, so the two checks can disagree on purpose. Each row comes back as
    ''' "name|notes|sort order".
    ''' </summary>
    Private Shared Function Rows(ByVal cs As String) As String()
        Return New renveNix.GetData(cs).ReadData("select BayName, Notes, NotebookSortOrder from BaysMain order by ID").Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0) & "|" & r(1) & "|" & r(2))).ToArray()
    End Function

    Private Shared Function Listed(ByVal list As Form) As String()
        ' Takes the name from column 1 of each row and skips the grid's empty new-row line.
        Return UI.Ctl(Of DataGridView)(list, "DataGridView1").Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    Private Shared Sub NewBay(ByVal cs As String, ByVal name As String)
        ' Writes straight to the table and bypasses the editor, so an open list shows the bay only
        ' once it reloads.
        Call New renveNix.RunSql(cs).RunQuery("insert into BaysMain (BayName, Notes, NotebookSortOrder) values ('" & name & "', '', 0)", "BaysTests")
    End Sub

    ''' <summary>A click on a row of the grid, as the user picks a bay.</summary>
    Private Shared Sub PickRow(ByVal list As Form, ByVal row As Integer)
        Dim grid = UI.Ctl(Of DataGridView)(list, "DataGridView1")
        ' Clicks the name cell, which is the same column that Listed reads.
        UI.ClickCell(grid, 1, row)
    End Sub

    <Fact>
    Public Sub AddNeedsANameRefusesADuplicateAndSavesTheBayInNameOrder()
        Dim cs = TestDb.NewDatabase()
        Dim list As New Bays.frmMain(cs, "sa", "admin")
        UI.Open(list)
        NewBay(cs, "Bay 2")
        ' Cleared after the list opens, so the check below counts only the messages from the
        ' editor's saves.
        UI.Messages.Clear()
        ' The editor is handed to this action. Each refused save must leave it visible: the empty
        ' name first, then "Bay 2", which already exists. Only the third save, "Bay 1", closes it.
        UI.Click(list, "btnAdd", Sub(editor)
                                     UI.Click(editor, "btnSaveAndClose")
                                     Assert.True(editor.Visible)
                                     UI.SetText(editor, "txtBayName", "Bay 2")
                                     UI.Click(editor, "btnSaveAndClose")
                                     Assert.True(editor.Visible)
                                     UI.SetText(editor, "txtBayName", "Bay 1")
                                     UI.SetText(editor, "txtNotes", "lift")
                                     UI.Click(editor, "btnSaveAndClose")
                                 End Sub)
        ' Only the empty name records a message. The duplicate is refused without adding one.
        Assert.Equal({"Invalid Bay Name."}, UI.Messages)
        ' Bay 2 was inserted with sort order 0 but now reads 1. Saving Bay 1 renumbers
        ' NotebookSortOrder in name order, giving Bay 1 0 and Bay 2 1.
        Assert.Equal({"Bay 2||1", "Bay 1|lift|0"}, Rows(cs))
        ' The list shows Bay 2, which was written behind its back, so the save reloads the list
        ' from the table.
        Assert.Equal({"Bay 1", "Bay 2"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub EditShowsTheBayAndSavesTheChange()
        Dim cs = TestDb.NewDatabase()
        ' Inserted before the list opens, so the list shows it from its Load.
        NewBay(cs, "Bay 1")
        Dim list As New Bays.frmMain(cs, "sa", "admin")
        UI.Open(list)
        ' Edit acts on the picked row, and the editor opens filled with that bay's name.
        PickRow(list, 0)
        UI.Click(list, "btnEdit", Sub(editor)
                                      Assert.Equal("Bay 1", UI.Ctl(Of TextBox)(editor, "txtBayName").Text)
                                      UI.SetText(editor, "txtBayName", "Front bay")
                                      UI.SetText(editor, "txtNotes", "alignment")
                                      UI.Click(editor, "btnSaveAndClose")
                                  End Sub)
        Assert.Equal({"Front bay|alignment|0"}, Rows(cs))
        Assert.Equal({"Front bay"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub FindListsTheMatchesDeleteRemovesThePickedBayAndAnUnsavedAddLeavesNoRow()
        Dim cs = TestDb.NewDatabase()
        NewBay(cs, "Bay 1")
        NewBay(cs, "Wash")
        Dim list As New Bays.frmMain(cs, "sa", "admin")
        UI.Open(list)
        ' Closing an add without saving writes nothing. The unchanged list here and the single row
        ' left after the delete show this.
        UI.Click(list, "btnAdd", Sub(editor) UI.Click(editor, "btnClose"))
        Assert.Equal({"Bay 1", "Wash"}, Listed(list))
        ' The lowercase "was" finds "Wash", so the search ignores case and needs only part of the
        ' name.
        UI.SetText(list, "cmbFind", "was")
        UI.Click(list, "btnFind")
        Assert.Equal({"Wash"}, Listed(list))
        ' Row 0 of the filtered list is Wash, not Bay 1, so Delete follows the row picked in the
        ' filtered view.
        PickRow(list, 0)
        UI.Click(list, "btnDelete")
        Assert.Equal({"Bay 1||0"}, Rows(cs))
        ' Bay 1 is listed again after the delete, so the list reloads without the find filter.
        Assert.Equal({"Bay 1"}, Listed(list))
        list.Close()
    End Sub

    <Fact>
    Public Sub AddDeleteAndSaveFollowTheLoginsBaysRight()
        Dim cs = TestDb.NewDatabase()
        NewBay(cs, "Bay 1")
        Dim common As New renveNix.DBGetSetCommon(cs)
        ' Login checking is switched on by this encrypted setting. The next two calls then give
        ' SecuritySettings a row whose LoginID is jane.
        common.WriteTextSetting("SettingsMain", "ValidateLogin", New renveNix.NcryptDcrypt().Ncrypt("validateloginyes"))
        common.GetMainID("SecuritySettings", "LoginID", "jane")
        common.WriteTextSetting("SecuritySettings", "LoginID", "jane")
        For Each allowed In {False, True}
            ' No WHERE clause, so the right is set on every SecuritySettings row. The Boolean
            ' joins into the SQL as its text, False or True.
            Call New renveNix.RunSql(cs).RunQuery("Update SecuritySettings SET BaysModify=" & allowed, "BaysTests")
            Dim list As New Bays.frmMain(cs, "sa", "jane")
            UI.Open(list)
            ' Add and Delete follow the right. Edit stays open to every login, and only the
            ' editor's save button follows the right.
            Assert.Equal({allowed, allowed}, {UI.Ctl(Of Button)(list, "btnAdd").Enabled, UI.Ctl(Of Button)(list, "btnDelete").Enabled})
            PickRow(list, 0)
            UI.Click(list, "btnEdit", Sub(editor)
                                          Assert.Equal(allowed, UI.Ctl(Of Button)(editor, "btnSaveAndClose").Enabled)
                                          UI.Click(editor, "btnClose")
                                      End Sub)
            ' Each pass opens a new list, so the form reads the right again as it loads.
            list.Close()
        Next
    End Sub

End Class
