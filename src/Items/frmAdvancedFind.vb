' Search dialog for service items. The user chooses Part Number or Category, enters text and
' clicks Find, which runs a contains-style LIKE query on ItemsMain and shows the results in a
' read-only grid. Clicking a row reads the hidden ID from column 0 and stores it in
' frmMain.intItemID. The form then asks its owner to refill its grid from frmMain.strDataGridSQL
' and closes. The form must be shown with a frmMain as Owner, because FillItemsMainListBox casts
' Owner to that type.
Imports renveNix

Public Class frmAdvancedFind
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds "Part Number" or "Category"; FillDataGrid compares against these exact strings to
    ''' choose the column in the WHERE clause.
    ''' </summary>
    Dim strSearchType As String
    Dim strSQL, strMsg As String
    ''' <summary>
    ''' intCurrentRowDBID is the clicked row's database ID, or 0 when none could be read; SelectPart
    ''' acts only on a nonzero value.
    ''' </summary>
    Dim intCurrentRowIndex, intCurrentRowDBID As Integer
    Dim Utils As New Utils

    Private Sub frmAdvancedFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUIChanges()
        PopulateLabel()
        ' Pressing Escape triggers btnClose, which closes the dialog.
        Me.CancelButton = btnClose
        ClearFields()
        strSearchType = "Part Number"
        lblMsg.Text = "Enter Part Number."
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = System.Drawing.Color.White
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon path is the app initials plus .ico, relative to the working directory; any
            ' failure is swallowed so the form still opens.
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials + ".ico")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SetUIChanges()
    End Sub

    Private Sub radFindByPartNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFindByPartNumber.CheckedChanged
        ' Unchecking this button leaves strSearchType unchanged; only checking it switches the
        ' mode back to part numbers.
        If radFindByPartNumber.Checked Then strSearchType = "Part Number"
        lblMsg.Text = strMsg
    End Sub

    Private Sub radFindByCategory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFindByCategory.CheckedChanged
        strSearchType = "Category"
        lblMsg.Text = strMsg
    End Sub
    Private Sub FillDataGrid()
        ' PauseTime(1) here is paired with PauseTime(0) after the grid is built; an exception
        ' skips that second call.
        Utils.PauseTime(1)
        If strSearchType = "Part Number" Then
            ' Surrounding percent signs make this a substring match, so typing 12 finds codes such
            ' as A123 and 912, and doubling quotes keeps the text inside the literal.
            strSQL = "select ID, ItemCode, ItemName, Loc1QtyOnHand from ItemsMain where ItemType=" & ItemType.Service & " and ItemCode LIKE '%" & Replace(txtSearch.Text, "'", "''") & "%'"
        ElseIf strSearchType = "Category" Then
            strSQL = "select ID, ItemCode, ItemName, Loc1QtyOnHand from ItemsMain where ItemType=" & ItemType.Service & " and Category LIKE '%" & Replace(txtSearch.Text, "'", "''") & "%'"
        End If
        Dim objGetData As renveNix.GetData
        Dim dsItems As DataSet
        Dim strCoreModuleName As String
        Dim objErrorProcessing As renveNix.ErrorLogging
        Dim ex As Exception
        Dim strCurrentMethodInfo As String
        Try
            objGetData = New renveNix.GetData(PublicVars.PublicConnectionString)
            dsItems = New DataSet
            dsItems = objGetData.ReadData(strSQL)
            ' The columns arrive in the order ID, ItemCode, ItemName, Loc1QtyOnHand, and SetupGrid
            ' refers to them by that index.
            Me.DataGridView1.DataSource = dsItems.Tables(0)
            SetupGrid()
            Utils.PauseTime(0)
        Catch ex
            objErrorProcessing = New renveNix.ErrorLogging
            strCoreModuleName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strCurrentMethodInfo = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorProcessing.LogError(strCoreModuleName, strCurrentMethodInfo, ex.Message)
        End Try
    End Sub

    Private Sub SetupGrid()
        Dim dgv As DataGridView = Me.DataGridView1
        ' Column 0 is the database ID; it is hidden from the user but still read by the cell-click
        ' handler.
        dgv.Columns(0).Visible = False
        dgv.Columns(1).Visible = True
        dgv.Columns(1).Width = 200
        dgv.Columns(2).Visible = True
        dgv.Columns(2).Width = 200
        ' Full-row, single, read-only selection means a click anywhere in a row selects that whole
        ' item.
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.MultiSelect = False
        dgv.ReadOnly = True
        dgv = Nothing
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
   
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim f As New frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID, PublicVars.PublicItemType, PublicVars.PublicSoftwareType)
        frmMain.intItemID = 0
        Try
            intCurrentRowIndex = Me.DataGridView1.CurrentRow.Index
            ' If there is no current row, or the cell value cannot be converted to an Integer, the
            ' catch sets the ID to 0, which SelectPart then ignores.
            intCurrentRowDBID = Me.DataGridView1.Item(0, intCurrentRowIndex).Value
        Catch ex As Exception
            intCurrentRowDBID = 0
        End Try
        frmMain.intItemID = intCurrentRowDBID
        SelectPart()
    End Sub

    Private Sub SelectPart()
        Dim f As New frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID, PublicVars.PublicItemType, PublicVars.PublicSoftwareType)
        If intCurrentRowDBID <> 0 Then
            frmMain.intItemID = intCurrentRowDBID
            ' The owner grid is refilled before the dialog closes so that it reflects the newly
            ' chosen item, and clearing the search box resets it for the next search.
            FillItemsMainListBox()
            ClearFields()
            Me.Close()
        End If
    End Sub

    Private Sub FillItemsMainListBox()
        Dim frm As frmMain = Owner
        frm.FillDataGrid(frmMain.strDataGridSQL)
    End Sub

    Private Sub ClearFields()
        txtSearch.Text = ""
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        FillDataGrid()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    Private Sub PopulateLabel()
        lblInstructions.Text = "Enter your selection criteria in the field below, then click the Find button." & ControlChars.NewLine
        lblInstructions.Text = lblInstructions.Text & "Choose the correct item by clicking its' row in the grid."
    End Sub

End Class
