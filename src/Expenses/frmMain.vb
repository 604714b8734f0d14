''' <summary>
''' The expense list, opened by 005's Expenses button. frmMod reads the mode from strButtonClicked
''' and is handed the chosen expense's ID.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Shared, so frmMod can read it without a reference to this form. ShowMod sets it before
    ''' creating frmMod, and frmMod treats any value other than "Edit" as an add.
    ''' </summary>
    Public Shared strButtonClicked As String
    ''' <summary>
    ''' Zero means no row is chosen. A grid click sets it, while FillDataGrid and Add reset it.
    ''' </summary>
    Private intExpenseID As Integer
    Private ConnectionString, AppInitials, LoginID As String

    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String)
        InitializeComponent()
        Me.CancelButton = btnClose
        Me.ConnectionString = connectionString
        Me.AppInitials = appInitials
        Me.LoginID = loginID
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The icon is read by relative path. If the file is missing, the failure is swallowed
            ' and the default icon stays.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception

        End Try
        FillDataGrid()
        ' The admin login skips the permission check, as in frmMod.
        If LoginID <> "admin" Then
            ValidateSecurity()
        End If
    End Sub

    ''' <summary>
    ''' Lists the expenses whose name holds the Find text, after removing this login's blank rows
    ''' (an add that was closed without saving).
    ''' </summary>
    Private Sub FillDataGrid()
        Call New renveNix.DBGetSetCommon(ConnectionString).DeleteBlankRecords("ExpensesMain", "ExpenseName", LoginID)
        ' The reloaded grid has no selection, so the ID and the Edit button are reset to match it.
        intExpenseID = 0
        btnEdit.Enabled = False
        Try
            Using connection As New OleDb.OleDbConnection(ConnectionString)
                Dim cmd As OleDb.OleDbCommand = connection.CreateCommand()
                cmd.CommandText = "select ID, DatePaid, ExpenseName, Category, AmountPaid from ExpensesMain where ExpenseName like ? order by DatePaid desc, ExpenseName"
                ' The Find text is wrapped in wildcards, so "fuel" becomes "%fuel%". Empty text
                ' gives "%%", which matches every non-null name.
                cmd.Parameters.AddWithValue("ExpenseName", "%" & txtFind.Text & "%")
                Dim ds As New DataSet()
                connection.Open()
                Call New OleDb.OleDbDataAdapter(cmd).Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
            End Using
            ' Indexes follow the select order: 0 is the hidden ID, 1 is DatePaid shown as a short
            ' date, and 4 is AmountPaid with two decimals, so 1234.5 shows as 1,234.50 in an en-US
            ' culture.
            DataGridView1.Columns(0).Visible = False
            DataGridView1.Columns(1).DefaultCellStyle.Format = "d"
            DataGridView1.Columns(4).DefaultCellStyle.Format = "n2"
            ' Leaves no row looking chosen while intExpenseID is 0 and Edit is disabled.
            DataGridView1.ClearSelection()
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            objError.LogError(Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A click on the column header arrives with RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        intExpenseID = CInt(DataGridView1(0, e.RowIndex).Value)
        btnEdit.Enabled = True
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A double-click raises CellClick first, so intExpenseID already holds this row's ID.
        If intExpenseID > 0 Then ShowMod("Edit")
    End Sub

    Private Sub ShowMod(ByVal buttonClicked As String)
        strButtonClicked = buttonClicked
        Dim f As New frmMod(ConnectionString, AppInitials, LoginID, intExpenseID)
        ' ShowDialog blocks until frmMod closes, so the reload that follows sees its save and
        ' drops a blank row left by an unsaved add.
        f.ShowDialog()
        FillDataGrid()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Passing 0 lets frmMod fetch a new ID on load rather than reuse the last row clicked.
        intExpenseID = 0
        ShowMod("Add")
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ShowMod("Edit")
    End Sub

    ''' <summary>
    ''' Removes the chosen expense and the transaction rows that its saves recorded.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If intExpenseID < 1 Then Exit Sub
        If MessageBox.Show("Delete?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Using connection As New OleDb.OleDbConnection(ConnectionString)
                Dim cmd As OleDb.OleDbCommand = connection.CreateCommand()
                cmd.CommandText = "DELETE from ExpensesMain where ID = ?"
                cmd.Parameters.AddWithValue("ID", intExpenseID)
                connection.Open()
                cmd.ExecuteNonQuery()
            End Using
            ' Removes the transaction rows filed under the same ID, after the expense row itself
            ' is deleted.
            Call New renveNix.DBGetSetTransactions(ConnectionString).DeleteTransaction(intExpenseID, renveNix.Enums.TransactionTypes.Expenses)
        End If
        ' Runs whether or not the delete was confirmed, which also clears the selection.
        FillDataGrid()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        FillDataGrid()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub ValidateSecurity()
        Dim MySecurity As New renveNix.Security(ConnectionString)
        ' As frmMod's Save: with login validation on, Add and Delete follow the Expenses modify right.
        If MySecurity.GetValidateLogin = True Then
            btnAdd.Enabled = MySecurity.AllowModify("Expenses", LoginID)
            ' Delete mirrors Add, so both follow the same right.
            btnDelete.Enabled = btnAdd.Enabled
        End If
    End Sub
End Class
