' Lists the current login's reminders by subject in a grid and a find combo, and opens a separate
' edit dialog to add or change one. The constructor stores the connection string, app initials and
' login ID, which every query and dialog here reuses. On load, rows matching the blank-record
' pattern are purged, then one shared SQL string fills both the grid and the combo. Clicking a
' cell records the hidden ID into ReminderID and sets GridClicked, which Delete requires; Delete
' and Find clear that state again. After each edit or delete, the grid is reloaded with the shared
' SQL.
Imports System.Reflection
Imports renveNix.GeneralStuff
Public Class frmMain
    ''' <summary>
    ''' Set by a cell click and cleared after Delete or Find; while false, Delete does nothing.
    ''' </summary>
    Private GridClicked As Boolean
    ''' <summary>
    ''' ID read from the hidden first column of the clicked row; it is passed to the edit dialog and
    ''' used by DeleteItem.
    ''' </summary>
    Private Property ReminderID As Integer
    Private Property DataGridSQL As String
    Private Property ConnectionString As String
    Private Property LoginID As String
    Private Property AppInitials As String
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classLoginID As String)
        InitializeComponent()
        Me.ConnectionString = classConnectionString
        Me.LoginID = classLoginID
        Me.AppInitials = classAppInitials
    End Sub
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose
        Me.GridClicked = False
        ' Edit stays disabled until a cell click supplies a ReminderID.
        Me.btnEdit.Enabled = False
        ' Purged before the first read so matching rows never appear in the grid or combo.
        DeleteBlankRecords()
        Dim ut As New renveNix.Utils
        ut.PauseTime(0)
        ' this sql is used for Combos and Grid
        Me.DataGridSQL = "select ID, Subject" + _
                    " from RemindersMain" + _
                    " where LoginID='" + Replace(Me.LoginID, "'", "''") + "'" + _
                    " order by Subject"
        ' The same SQL later feeds PopulateCombos, so the grid and the find list start with
        ' identical rows.
        FillDataGrid(Me.DataGridSQL)
        PopulateCombos()
        SetFormProperties()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = System.Drawing.Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon file is named from the app initials, e.g. "XY" loads "XY.ico"; a load
            ' failure is swallowed, and the settings above it still apply.
            Me.Icon = New System.Drawing.Icon(Me.AppInitials + ".ico")
        Catch ex As Exception
        End Try
    End Sub
    Public Sub DeleteBlankRecords()
        ' Matches Subject equal to an asterisk followed by the login ID, with quotes doubled, e.g.
        ' login ab'c gives Subject='*ab''c'.
        Dim strSQL As String = "DELETE from RemindersMain where Subject='*" + Replace(Me.LoginID, "'", "''") + "'"
        Dim rs As New renveNix.RunSql(Me.ConnectionString)
        rs.RunQuery(strSQL, MethodInfo.GetCurrentMethod().Name)
        Dim ut As New renveNix.Utils
        ut.PauseTime(0)

    End Sub
    Public Sub FillDataGrid(ByVal SQL As String)
        Try

            Dim rs1 As New renveNix.GetData(Me.ConnectionString)
            Dim ds1 As New DataSet
            ds1 = rs1.ReadData(SQL)
            ' SetupGrid expects column 0 to be ID and column 1 Subject, as every query here
            ' selects.
            Me.DataGridView1.DataSource = ds1.Tables(0)
            SetupGrid()
            Dim ut As New renveNix.Utils
            ut.PauseTime(0)
        Catch ex As Exception
            ' On failure, the assembly name, method name and message are logged, and the grid
            ' keeps its previous data.
            Dim strName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Dim ErrLog As New renveNix.ErrorLogging
            ErrLog.LogError(strName, s, ex.Message)
        End Try
    End Sub
    Private Sub SetupGrid()
        Try
            With DataGridView1
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                ' Hidden but still read by CellClick to get the reminder ID.
                .Columns(0).Visible = False
                .Columns(1).Visible = True
                .Columns(1).Width = 175
                .MultiSelect = False
                ' With a single full-row selection, CurrentRow identifies exactly one reminder.
                .ReadOnly = True
            End With
        Catch ex As Exception
        End Try

    End Sub
    Private Sub PopulateCombos()
        cmbFind.Items.Clear()
        Try
            Dim rs1 As New renveNix.GetData(Me.ConnectionString)
            Dim ds1 As New DataSet
            Dim dr As DataRow
            ds1 = rs1.ReadData(Me.DataGridSQL)
            ' combo boxes (find)
            For Each dr In ds1.Tables(0).Rows
                ' Each item pairs the row's ID with its Subject text.
                cmbFind.Items.Add(New VDPair(dr.Item("ID"), CStr(dr.Item("Subject"))))
            Next

        Catch ex As Exception
            Dim strName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Dim ErrLog As New renveNix.ErrorLogging
            ErrLog.LogError(strName, s, ex.Message)
        End Try
    End Sub
    Private Sub LoadMod(ByVal edit As Boolean)
        ' When adding, ReminderID still holds the last clicked ID, or 0 if no row was clicked.
        Dim frm As New frmModGeneral(Me.ConnectionString, Me.AppInitials, edit, ReminderID, Me.LoginID)
        frm.ShowDialog()
        ' Purge again after the dialog closes, then reload; the find combo is not refreshed here.
        Me.DeleteBlankRecords()
        FillDataGrid(Me.DataGridSQL)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        LoadMod(True)
    End Sub

    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        LoadMod(True)
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            GridClicked = True
            ' If this throws, e.g. with no current row, ReminderID becomes 0 while GridClicked is
            ' already true.
            ReminderID = CInt(DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value)
            Me.btnEdit.Enabled = True
        Catch ex As Exception
            ReminderID = Nothing
        End Try

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        LoadMod(True)
    End Sub
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        LoadMod(False)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Not GridClicked Then
            Exit Sub
        End If
        Dim strPrompt As String = Nothing

        strPrompt = "Delete?" & ControlChars.CrLf
        Dim msg As DialogResult
        msg = MessageBox.Show(strPrompt, "", MessageBoxButtons.YesNo)
        If msg.Equals(DialogResult.Yes) Then
            DeleteItem()
        End If
        ' variables set here
        FillDataGrid(Me.DataGridSQL)
        GridClicked = False
        Me.btnEdit.Enabled = False
    End Sub
    Private Sub DeleteItem()
        ' ReminderID is an Integer, so it is concatenated without quoting.
        Dim strSQL As String = "DELETE FROM RemindersMain where ID=" + CStr(Me.ReminderID)
        Dim rs1 As New renveNix.RunSql(Me.ConnectionString)
        rs1.RunQuery(strSQL, Me.Name + ":" + MethodInfo.GetCurrentMethod().Name)
        Dim ut As New renveNix.Utils
        ut.PauseTime(0)
        FillDataGrid(Me.DataGridSQL)
    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click

        ' The grid's rows change, so the previous selection no longer applies.
        GridClicked = False
        Me.btnEdit.Enabled = False
        ' Keeps subjects containing the combo text, e.g. "tax" matches "Pay tax"; empty text
        ' returns all of this login's reminders.
        Me.FillDataGrid("select ID, Subject" + _
                        " from RemindersMain" + _
                        " where LoginID='" + Replace(Me.LoginID, "'", "''") + "'" + _
                        " and Subject LIKE '%" + _
                        Replace(cmbFind.Text, "'", "''") + "%'")
    End Sub
End Class
