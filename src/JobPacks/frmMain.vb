' Lists job packs from the JobPacksMain table in a read-only grid and opens the frmMod dialog to
' add or edit them, refreshing the grid each time the dialog closes. Choices are held in Public
' Shared fields: strButtonClicked holds Add, Edit or Delete, and intJobPackID holds the ID read
' from the hidden first grid column when a cell is clicked. Loading runs in a fixed order: login
' check, settings, removal of leftover placeholder rows, grid fill, find-combo fill, then the
' permission check. Find narrows the grid with a name filter, and Edit stays disabled until a row
' is clicked.
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms.Form
Imports renveNix
Public Class frmMain

    Public Shared strAppName As String
    Public Shared booSecurityAllowModify As Boolean
    Public Shared intJobPackID As Integer
    Public Shared strJobPackName As String
    ''' <summary>
    ''' Holds Add, Edit or Delete, set by this form's handlers just before the matching action;
    ''' being Shared, it can be read from other classes without a reference to this form.
    ''' </summary>
    Public Shared strButtonClicked As String
    ''' <summary>
    ''' True only after a grid cell click; Delete exits while it is False, and add, edit, delete,
    ''' find and a grid double-click all reset it.
    ''' </summary>
    Public Shared booGridClicked As Boolean
    Public Shared booUseCategories As Boolean
    Public Shared strSQL As String
    Public Shared strDataGridSQL As String
    Public Shared ItemType As Integer
    Dim Utils As New renveNix.Utils


    ''' <summary>
    ''' Stores the connection string, login ID and app initials before anything else runs, because
    ''' Load, every data call and the icon path read them.
    ''' </summary>
    Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CancelButton = btnClose

        PublicConnectionString = connectionString
        PublicLoginID = loginID
        PublicAppInitials = appInitials

        SetFormProperties()
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose

        Dim objSecurity As New Security(PublicConnectionString)
        PublicValidateLogin = objSecurity.GetValidateLogin

        booGridClicked = False
        btnEdit.Enabled = False
        booGridClicked = False
        GetSettings()
        ' Runs before the grid is filled so that leftover placeholder rows for this login never
        ' appear in the list.
        DeleteBlankRecords()

        Utils.PauseTime(0)

        strDataGridSQL = "select ID, JobPackName, JobPackCode, Notes from JobPacksMain order by JobPackName"
        FillDataGrid(strDataGridSQL)

        PopulateCombos()

        ' Every login goes through the permission check, which sets the enabled state of Add and
        ' Delete.
        ValidateSecurity()

        SetFormProperties()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' With initials "sa" this loads sa.ico from the working directory; if the file is
            ' missing the empty Catch ignores the error and the form keeps its default icon.
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
        Finally

        End Try

    End Sub
    Private Sub GetSettings()
        strSQL = "SELECT * from SettingsMain"
        Try
            'Get the data
            Dim SD As New renveNix.GetData(PublicConnectionString)
            Dim DS As New DataSet
            DS = SD.ReadData(strSQL)

            Dim dRow As DataRow

            ' With several settings rows the last row's UseCategories wins; with no rows the flag
            ' keeps its earlier value, which is False on first use.
            For Each dRow In DS.Tables(0).Rows
                booUseCategories = dRow("UseCategories")
            Next
        Catch ex As Exception
            Dim objLogging As New ErrorLogging()
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objLogging.LogError(appName, methodName, ex.Message)
        Finally

        End Try

    End Sub


    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        booGridClicked = True
        Try
            ' Column 0 holds the ID from the grid query even though SetupGrid hides it; if there
            ' is no current row or the value won't convert, the ID becomes 0 and Edit is not
            ' enabled.
            intJobPackID = Me.DataGridView1.Item(0, Me.DataGridView1.CurrentRow.Index).Value
            btnEdit.Enabled = True
        Catch ex As Exception
            intJobPackID = 0
        Finally

        End Try

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' An ID below 1 means no valid row has been clicked, so no dialog opens.
        If intJobPackID < 1 Then Exit Sub

        strButtonClicked = "Edit"
        Dim objStart As New frmMod
        objStart.ShowDialog()
        booGridClicked = False
        btnEdit.Enabled = False

        FillDataGrid(strDataGridSQL)
    End Sub

    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        ' Leaves no row highlighted after each refresh, which matches booGridClicked being reset
        ' before the refresh.
        DataGridView1.ClearSelection()
    End Sub
    ''' <summary>
    ''' SetupGrid styles columns by position 0 to 3, so any query passed here must return ID, name,
    ''' code and notes in that order; a styling error is swallowed and the grid stays unstyled.
    ''' </summary>
    Public Sub FillDataGrid(ByVal SQL As String)

        Try
            Dim SD As New renveNix.GetData(PublicConnectionString)
            Dim DS As New DataSet
            DS = SD.ReadData(SQL)

            DataGridView1.DataSource = DS.Tables(0)
            SetupGrid()
            Utils.PauseTime(0)
        Catch ex As Exception
            Dim objLogging As New ErrorLogging()
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objLogging.LogError(appName, methodName, ex.Message)
        Finally

        End Try

    End Sub
    Private Sub SetupGrid()

        Try
            With Me.DataGridView1
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect

                ' ID and Notes stay in the data for lookups but are hidden; only name and code are
                ' shown.
                .Columns(0).Visible = False

                .Columns(1).Visible = True
                .Columns(1).Width = 200

                .Columns(2).Visible = True
                .Columns(2).Width = 200

                .Columns(3).Visible = False

                .MultiSelect = False
                .ReadOnly = True

            End With
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If intJobPackID < 1 Then Exit Sub
        strButtonClicked = "Edit"
        Dim objStart As New frmMod
        objStart.ShowDialog()

        FillDataGrid(strDataGridSQL)

    End Sub
    Public Sub DeleteBlankRecords()
        ' Removes rows whose name is an asterisk followed by this login, e.g. login abc removes
        ' rows named *abc; single quotes in the login are doubled to keep the SQL literal intact.
        strSQL = "DELETE FROM JobPacksMain where JobPackName='*" & Replace(PublicLoginID, "'", "''") & "'"

        Dim RS As New renveNix.RunSql(PublicConnectionString)
        RS.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
        Utils.PauseTime(0)

    End Sub
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        booGridClicked = False
        btnEdit.Enabled = False
        strButtonClicked = "Add"
        Dim objStart As New frmMod
        objStart.ShowDialog()
        FillDataGrid(strDataGridSQL)

    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        strButtonClicked = "Edit"

        Dim objStart As New frmMod
        objStart.ShowDialog()
        booGridClicked = False
        btnEdit.Enabled = False
        FillDataGrid(strDataGridSQL)

    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If booGridClicked = False Then Exit Sub
        strButtonClicked = "Delete"

        Dim dialogResult As DialogResult
        Dim dialogMessage As String = String.Empty
        ' Only a Yes answer deletes; No still clears the selection and refreshes the grid.
        dialogResult = MessageBox.Show(dialogMessage, "", MessageBoxButtons.YesNo)
        If dialogResult.Equals(Windows.Forms.DialogResult.Yes) Then
            DeleteItem()
            DeleteItem()
        End If
        booGridClicked = False
        btnEdit.Enabled = False
        FillDataGrid(strDataGridSQL)
    End Sub
    Private Sub DeleteItem()
        ' Deletes the row whose ID was taken from the last cell click.
        strSQL = "DELETE FROM JobPacksMain where ID=" & intJobPackID
        Dim RS As New renveNix.RunSql(PublicConnectionString)
        RS.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
        Utils.PauseTime(0)

        ' Refreshes the grid so the removed row disappears at once.
        FillDataGrid(strDataGridSQL)

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub

    Private Sub PopulateCombos()

        cmbFind.Items.Clear()

        strSQL = "select ID, JobPackName from JobPacksMain order by JobPackName"
        Try
            'Get the data
            Dim SD As New renveNix.GetData(PublicConnectionString)
            Dim DS As New DataSet
            DS = SD.ReadData(strSQL)

            Dim dRow As DataRow

            For Each dRow In DS.Tables(0).Rows
                ' Each combo item pairs the row's ID with its JobPackName, ordered by name as in
                ' the query.
                cmbFind.Items.Add(New VDPair(dRow("ID"), dRow("JobPackName")))
            Next
        Catch ex As Exception
            Dim objLogging As New ErrorLogging()
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objLogging.LogError(appName, methodName, ex.Message)
        Finally

        End Try

    End Sub
    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        booGridClicked = False
        btnEdit.Enabled = False
        FillListBoxFind()
    End Sub
    Private Sub FillListBoxFind()
        ' Matches names containing the combo text anywhere, e.g. "pump" finds "Main pump set";
        ' empty text matches every row. The columns match the load query so SetupGrid's positions
        ' still apply.
        strSQL = "select ID, JobPackName, JobPackCode, Notes from JobPacksMain where JobPackName like '%" & Replace(Me.cmbFind.Text, "'", "''") & "%'"
        FillDataGrid(strSQL)

    End Sub
    Private Sub ValidateSecurity()


        Dim strAppName As String = "JobPacks"
        Dim objSecurity As New Security(PublicConnectionString)
        ' Permission is checked for the fixed application name "JobPacks" and the current login;
        ' only Add and Delete depend on it, while Edit follows grid clicks.
        If objSecurity.AllowModify(strAppName, PublicLoginID) = True Then
            btnAdd.Enabled = True
            btnDelete.Enabled = True
        Else
            btnAdd.Enabled = False
            btnDelete.Enabled = False
        End If


    End Sub
    Private Sub btnServiceCategories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Passes the connection string to the other program as its command-line argument.
        Shell("ServiceCategories.exe " & PublicConnectionString)
    End Sub
    Private Sub GetArguments()
        Dim args() As String = System.Environment.GetCommandLineArgs
        ' Expects the program path plus a connection string and a login ID; with fewer arguments
        ' it shows a message and leaves the public values unchanged.
        If args.Length < 3 Then
            MsgBox("This file cannot be executed directly.")
            Exit Sub
        End If

        PublicConnectionString = args(1)
        ' Tildes in the argument are turned back into spaces, e.g. Data~Source becomes Data
        ' Source.
        PublicConnectionString = PublicConnectionString.Replace("~", " ")
        PublicLoginID = args(2)

        Dim objModuleArguments As New ModuleArguments(PublicConnectionString, PublicLoginID)
        objModuleArguments.GetModuleArguments()

        Exit Sub

    End Sub
    ''' <summary>
    ''' Sets fixed initials, connection string and login instead of reading them from the command
    ''' line.
    ''' </summary>
    Private Sub GetArgumentsTesting()
        PublicAppInitials = "sa"
        PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\" & PublicAppInitials & "\SYSAFENApps.accdb;Persist Security Info=False;"
        PublicLoginID = "melraVio"

        Exit Sub

    End Sub

    ''' <summary>
    ''' btnClose is also the form's CancelButton, so pressing Esc closes the form the same way.
    ''' </summary>
    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
