''' <summary>
''' Lists the rows of the BaysMain table in a grid, lets the user pick one, and opens frmMod to add
''' or edit a row, or deletes the picked row after a Yes/No prompt. Shared fields pass state to
''' frmMod: BayID holds the ID from the hidden first column of the clicked row, and strButtonClicked
''' names the action ("Add", "Edit" or "Delete"). The constructor stores the connection string, app
''' initials and login in the Public* values and fills the grid once. Load then purges the user's
''' asterisk rows, refills the grid, loads the find combo and, for logins other than "admin", sets
''' Add and Delete by permission. booGridClicked gates Delete, and btnEdit is enabled only after a
''' cell click.
''' </summary>
Public Class frmMain
    Public strAppName, strPublicLogFileLocation As String
    Public booPublicSecurityAllowModify As Boolean
    Public Shared strValidateLogin As String
    ''' <summary>
    ''' Set True by a cell click and set back to False by add, find, edit and delete, so Delete acts
    ''' only on a row picked since then.
    ''' </summary>
    Dim booGridClicked As Boolean
    ''' <summary>
    ''' A value below 1 means no usable row is picked; the edit paths exit on it, and DeleteBay uses
    ''' it as the ID to remove.
    ''' </summary>
    Public Shared BayID As Integer
    ''' <summary>
    ''' Holds the full-list query, not the find query, so refreshes after a delete show all rows
    ''' again even when a find was active.
    ''' </summary>
    Public Shared DataGridSQL As String
    Public Shared strButtonClicked As String
    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String)
        MyBase.New()
        InitializeComponent()
        CancelButton = btnClose
        ' These must be set before SetFormProperties and FillDataGrid, which read the app initials
        ' and the connection string.
        PublicConnectionString = connectionString
        PublicLoginID = loginID
        PublicAppInitials = appInitials
        SetFormProperties()
        DataGridSQL = "select ID, BayName, Notes from BaysMain order by BayName"
        FillDataGrid(DataGridSQL)
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CancelButton = btnClose
        ' Runs before the security calls below, which use the connection string and login set in
        ' the constructor.
        GetArguments()
        strValidateLogin = New renveNix.Security(PublicConnectionString).GetValidateLogin()
        GetIcon()
        booGridClicked = False
        btnEdit.Enabled = False
        ' Purging before the grid fill keeps the current user's asterisk rows out of the list.
        DeleteBlankRecords()
        Dim util As New renveNix.Utils
        util.PauseTime(0)
        DataGridSQL = "select ID, BayName, Notes from BaysMain order by BayName"
        FillDataGrid(DataGridSQL)
        PopulateCombos()
        ' The admin login skips the check, so Add and Delete keep their designer state, which is
        ' enabled.
        If PublicLoginID <> "admin" Then
            ValidateSecurity()
        End If
        ' Runs after GetIcon, so an icon file found on disk replaces the embedded icon; if the
        ' file is missing, the exception is swallowed and the embedded icon stays.
        SetFormProperties()

        LoadTitle()
        Me.Text = PublicAppTitle
    End Sub

    Private Sub LoadTitle()
        Dim FI As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        ' Only the major and build parts are used, so for example a file version with major 3,
        ' minor 1 and build 7 gives "Bays ver. 3.7".
        PublicAppTitle = "Bays ver. " & FI.FileMajorPart & "." & FI.FileBuildPart
        FI = Nothing
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            ' The path is relative, so the file is looked up in the process working directory; a
            ' failure leaves the current icon unchanged.
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            booGridClicked = True
            ' Column 0 is the hidden ID column set up by SetupGrid. If there is no current row or
            ' the value can't be converted, the catch sets BayID to 0, which the edit paths treat
            ' as no selection.
            BayID = DataGridView1(0, DataGridView1.CurrentRow.Index).Value
            btnEdit.Enabled = True
        Catch ex As Exception
            BayID = 0
        End Try
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If BayID < 1 Then Exit Sub
        strButtonClicked = "Edit"
        Dim form As New frmMod
        form.ShowDialog(Me)
        booGridClicked = False
        btnEdit.Enabled = False
    End Sub

    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        ' Clears the default first-row highlight after each fill, so no row looks picked while
        ' Edit is disabled.
        DataGridView1.ClearSelection()
    End Sub
    ''' <summary>
    ''' Binds the first table of the result and then formats it. On failure the error is logged with
    ''' the assembly and method names, and the grid keeps its previous data.
    ''' </summary>
    Public Sub FillDataGrid(ByVal SQL As String)
        Try
            Dim reader As New renveNix.GetData(PublicConnectionString)
            Dim dataSet As New DataSet
            dataSet = reader.ReadData(SQL)
            DataGridView1.DataSource = dataSet.Tables(0)
            SetupGrid()
            Dim util As New renveNix.Utils
            util.PauseTime(0)
        Catch ex As Exception
            Dim myProject As String
            Dim err As New renveNix.ErrorLogging
            myProject = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            err.LogError(myProject, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub
    Private Sub SetupGrid()
        Try
            With DataGridView1
                .selectionmode = DataGridViewSelectionMode.FullRowSelect
                ' Indexes 0 to 2 assume the query's column order of ID, BayName and Notes. Hidden
                ' column 0 is still readable by CellClick.
                .Columns(0).Visible = False
                .Columns(1).Visible = True
                .Columns(2).Visible = True
                .Columns(2).Width = 175
                .multiselect = False
                .ReadOnly = True
            End With
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadMod()
    End Sub

    Private Sub ToolStripButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strButtonClicked = "Add"
        Dim form As New frmMod
        form.ShowDialog(Me)
    End Sub
    Private Sub LoadMod()
        If BayID < 1 Then Exit Sub
        strButtonClicked = "Edit"
        Dim form As New frmMod
        form.ShowDialog(Me)
        booGridClicked = False
        btnEdit.Enabled = False
    End Sub

    Private Sub ToolStripButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadMod()
    End Sub

    Private Sub ToolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
 
    Public Shared Sub DeleteBlankRecords()
        ' Matches only a BayName that is exactly an asterisk followed by the login, with single
        ' quotes doubled; login o'neil gives BayName='*o''neil'.
        Dim strSQL As String = "DELETE from BaysMain where BayName='*" & Replace(PublicLoginID, "'", "''") & "'"
        Dim runsql As New renveNix.RunSql(PublicConnectionString)
        runsql.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim util As New renveNix.Utils
        util.PauseTime(0)
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        booGridClicked = False
        btnEdit.Enabled = False
        strButtonClicked = "Add"
        Dim form As New frmMod
        form.ShowDialog(Me)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        LoadMod()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Delete needs a row clicked since the last add, edit, find or delete, because those reset the
        ' flag.
        If Not booGridClicked Then Exit Sub
        strButtonClicked = "Delete"
        Dim result As System.Windows.Forms.DialogResult
        Dim message As String
        message = Nothing
        message = "Delete?" & vbCrLf
        result = MessageBox.Show(message, "", MessageBoxButtons.YesNo)
        If result.Equals(Windows.Forms.DialogResult.Yes) Then
            ' The grid is refilled here and again below, so choosing Yes fills it twice and
            ' choosing No still refreshes it.
            DeleteBay()
        End If
        FillDataGrid(DataGridSQL)
        booGridClicked = False
        btnEdit.Enabled = False
    End Sub
    Private Sub DeleteBay()
        ' BayID is an Integer, so the concatenation produces a plain numeric literal.
        Dim strSQL As String = "DELETE FROM BaysMain where ID=" & BayID
        Dim runsql As New renveNix.RunSql(PublicConnectionString)
        runsql.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim util As New renveNix.Utils
        util.PauseTime(0)
        FillDataGrid(DataGridSQL)
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub PopulateCombos()
        cmbFind.Items.Clear()

        Dim sql As String = "select ID, BayName from BaysMain order by BayName"
        Try
            Dim reader As New renveNix.GetData(PublicConnectionString)
            Dim dataSet As New DataSet
            dataSet = reader.ReadData(sql)
            For Each dataRow As DataRow In dataSet.Tables(0).Rows
                ' Each item pairs the row ID with its name. The find path reads only the combo's
                ' text.
                cmbFind.Items.Add(New VDPair(dataRow("ID"), CStr(dataRow("BayName"))))
            Next dataRow
        Catch ex As Exception
            Dim myProject As String
            Dim err As New renveNix.ErrorLogging
            myProject = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            err.LogError(myProject, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub


    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        booGridClicked = False
        btnEdit.Enabled = False
        FillListBoxFind()
    End Sub
    Public Sub FillListBoxFind()
        ' A % on both sides matches the text anywhere in the name, so "North" finds "North Yard"
        ' and "Far North", and empty text lists every row. DataGridSQL is left unchanged.
        FillDataGrid("select ID, BayName, Notes from BaysMain where BayName like '%" & Replace(cmbFind.Text, "'", "''") & "%'")
    End Sub
    Private Sub ValidateSecurity()
        Dim sec As New renveNix.Security(PublicConnectionString)
        ' The result is also kept in the public flag, and Add and Delete follow it.
        booPublicSecurityAllowModify = sec.AllowModify("Bays", PublicLoginID)
        If booPublicSecurityAllowModify Then
            btnAdd.Enabled = True
            btnDelete.Enabled = True
        Else
            btnAdd.Enabled = False
            btnDelete.Enabled = False
        End If
    End Sub
    Private Sub GetArguments()
        Dim modArguv As New renveNix.ModuleArguments(PublicConnectionString, PublicLoginID)
        With modArguv
            .GetModuleArguments()
        End With
    End Sub
    Private Sub GetArgumentsTesting()
        PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\sa\SYSAFENApps.accdb;Persist Security Info=False;"
        PublicLoginID = "devlogin"
        Dim modArguv As New renveNix.ModuleArguments(PublicConnectionString, PublicLoginID)
        With modArguv
            .GetModuleArguments()
        End With
    End Sub
    Private Sub GetIcon()
        Try
            ' Loads an embedded resource scoped to the namespace of this form's type; on failure
            ' the designer icon stays.
            Me.Icon = New Icon(Me.GetType(), PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

    End Sub
End Class
