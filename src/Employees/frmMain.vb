''' <summary>
''' Lists employee records in a grid and routes add, edit, delete and search actions on them.
''' Startup stores the connection string, login and app initials in modPublicVars, deletes rows
''' tagged with the login, fills the grid and the find combo, and limits Add and Delete by
''' permission. A grid click records the row's ID in the shared intEmployeeID and sets
''' booGridClicked, and Edit, double-click and Delete all rely on that pair. Each add, edit, find or
''' delete ends by refilling the grid and clearing the selection state.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Shared ID of the row last clicked in the grid, read by LoadMod and DeleteEmployee; 0 means
    ''' no usable row.
    ''' </summary>
    Public Shared intEmployeeID As Integer
    ''' <summary>
    ''' Gate for Delete: set by a grid click and reset after every refresh, add, find or delete.
    ''' </summary>
    Public Shared booGridClicked As Boolean
    ''' <summary>
    ''' DataGridSQL holds the default list query reused for every refresh; strSQL is overwritten by
    ''' each method that builds a statement.
    ''' </summary>
    Public Shared strSQL, DataGridSQL As String

    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String)
        InitializeComponent()
        Me.CancelButton = btnClose

        ' The globals must be set before SetFormProperties, which builds the icon file name from
        ' PublicAppInitials, e.g. "sa" gives "sa.ico" in the working folder.
        modPublicVars.PublicConnectionString = connectionString
        modPublicVars.PublicLoginID = loginID
        modPublicVars.PublicAppInitials = appInitials

        SetFormProperties()
        DataGridSQL = "select ID, FullName, HomePhone, CellPhone, Email from EmployeesMain order by LastName"
        FillDataGrid(DataGridSQL)

    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose


        Dim securityManager As New renveNix.Security(modPublicVars.PublicConnectionString)
        modPublicVars.PublicValidateLogin = securityManager.GetValidateLogin()
        Me.CancelButton = Me.btnClose
        booGridClicked = False
        btnEdit.Enabled = False

        ' Runs before the grid fill so that rows removed here never appear in the list.
        DeleteBlankRecords()
        Dim utilities As New renveNix.Utils
        utilities.PauseTime(0)

        FillDataGrid(DataGridSQL)
        PopulateCombos()

        ' The admin login skips the permission check, so Add and Delete keep their
        ' designer state, which is enabled.
        If Not modPublicVars.PublicLoginID = "admin" Then
            ValidateSecurity()
        End If
        SetFormProperties()

    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' Any failure here, such as a missing icon file, is swallowed, and the position,
            ' colour and border set above are kept.
            Me.Icon = New Icon(PublicAppInitials + ".ico")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        booGridClicked = True
        Try
            ' Column 0 is the hidden ID column of every grid query. If there is no current row or
            ' the value is not numeric, the catch sets 0, which the double-click handler rejects.
            intEmployeeID = CInt(DataGridView1(0, DataGridView1.CurrentRow.Index).Value)
            btnEdit.Enabled = True
        Catch ex As Exception
            intEmployeeID = 0
        End Try


    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If intEmployeeID < 1 Then
            Exit Sub
        End If
        LoadMod(True)

    End Sub

    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        ' Clearing the selection that binding applies keeps the grid in step with booGridClicked,
        ' which every refresh resets to False.
        DataGridView1.ClearSelection()
    End Sub


    Public Sub FillDataGrid(ByVal SQL As String)


        strSQL = "select ID, FullName, LastName from CustomersMain order by SortName"

        Try
            Dim ReadData As New renveNix.GetData(modPublicVars.PublicConnectionString)
            Dim ds As New DataSet

            ' Any select may be passed in, but SetupGrid assumes at least five columns with the ID
            ' first.
            ds = ReadData.ReadData(SQL)
            DataGridView1.DataSource = ds.Tables(0)

            SetupGrid()
            Dim utilities As New renveNix.Utils
            utilities.PauseTime(0)

        Catch exp As Exception
            ' Failures are logged under the assembly name and this method's name, and the grid
            ' keeps its previous contents.
            Dim strApplication As String
            Dim strProcedure As String
            Dim objLogger As New renveNix.ErrorLogging
            strApplication = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strProcedure = System.Reflection.MethodBase.GetCurrentMethod.Name
            objLogger.LogError(strApplication, strProcedure, exp.Message)


        End Try


    End Sub

    Private Sub SetupGrid()

        Try
            With DataGridView1
                .Columns(0).Visible = False
                .Columns(1).Visible = True
                .Columns(2).Visible = True
                .Columns(3).Visible = True
                .Columns(4).Visible = True
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                ' Full-row, single, read-only selection means a click always maps to one row whose
                ' first cell is the ID.
                .ReadOnly = True

            End With
        Catch ex As Exception

        End Try

    End Sub


    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If intEmployeeID < 1 Then
            Exit Sub
        End If
        LoadMod(True)

    End Sub

    Private Sub ToolStripButtonAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadMod(False)

    End Sub

    Private Sub ToolStripButtonEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadMod(True)

    End Sub
    Private Sub ToolStripButtonClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub

    Public Shared Sub DeleteBlankRecords()
        ' Removes rows whose FullName is an asterisk followed by the current login; quotes are
        ' doubled, so login O'Neil gives FullName='*O''Neil'.
        strSQL = "DELETE from EmployeesMain where FullName='*" + Replace(PublicLoginID, "'", "''") + "'"
        Dim runQuery As New renveNix.RunSql(PublicConnectionString)
        ' The second argument evaluates to "frmMain:DeleteBlankRecords" and is passed to RunQuery
        ' as the caller label.
        runQuery.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name + ":" + System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Dim ut As New renveNix.Utils
        ut.PauseTime(0)

    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        booGridClicked = False
        btnEdit.Enabled = False
        ' Add passes edit False together with whatever ID is still stored in intEmployeeID.
        LoadMod(False)

    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        LoadMod(True)
    End Sub

    Private Sub LoadMod(edit As Boolean)


        ' App initials "pc" choose frmModPC, and any other value uses frmMod; both get the edit
        ' flag and the stored ID.
        If PublicAppInitials = "pc" Then
            Dim editPC As New frmModPC(edit, intEmployeeID)
            editPC.ShowDialog()

        Else

            Dim editEmployee As New frmMod(edit, intEmployeeID)
            editEmployee.ShowDialog()
        End If
        ' Runs after the modal dialog closes, so the grid shows changes made there, and the
        ' selection state is reset to match the cleared grid.
        FillDataGrid(DataGridSQL)
        booGridClicked = False
        btnEdit.Enabled = False

    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Without a grid click since the last refresh nothing happens, not even the confirmation
        ' prompt.
        If booGridClicked = False Then
            Exit Sub
        End If

        Dim result As DialogResult
        Dim strMsg As String
        strMsg = "Delete?" + vbCrLf

        result = MessageBox.Show(strMsg, "", MessageBoxButtons.YesNo)
        If result = Windows.Forms.DialogResult.Yes Then
            DeleteEmployee()
        End If
        FillDataGrid(DataGridSQL)
        booGridClicked = False

        btnEdit.Enabled = False
    End Sub
    Private Sub DeleteEmployee()

        ' The ID is converted to text, e.g. 42 gives "DELETE FROM EmployeesMain where ID=42".
        strSQL = "DELETE FROM EmployeesMain where ID=" + CStr(intEmployeeID)

        Dim runQuery As New renveNix.RunSql(modPublicVars.PublicConnectionString)

        runQuery.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name + ":" + System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim ut As New renveNix.Utils
        ut.PauseTime(0)
        FillDataGrid(DataGridSQL)

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub PopulateCombos()
        cmbFind.Items.Clear()

        Try
            Dim ReadData As New renveNix.GetData(modPublicVars.PublicConnectionString)
            Dim ds As New DataSet

            ds = ReadData.ReadData("select ID, FullName, HomePhone,CellPhone,Email from EmployeesMain order by LastName")
            For Each row As DataRow In ds.Tables(0).Rows
                ' Each item pairs the employee ID with the display name, so the combo lists names
                ' in LastName order.
                cmbFind.Items.Add(New VDPair(row("ID"), row("FullName").ToString()))

            Next
        Catch exp As Exception
            Dim strApplication As String
            Dim strProcedure As String
            Dim objLogger As New renveNix.ErrorLogging
            strApplication = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strProcedure = System.Reflection.MethodBase.GetCurrentMethod.Name
            objLogger.LogError(strApplication, strProcedure, exp.Message)


        End Try


    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        booGridClicked = False
        btnEdit.Enabled = False
        FillListBoxFind()
    End Sub
    Public Sub FillListBoxFind()
        ' Matches any FullName containing the combo text; quotes are doubled, so O'B becomes like
        ' '%O''B%'. This query has no order by, unlike DataGridSQL.
        FillDataGrid("select ID, FullName, HomePhone,CellPhone,Email from EmployeesMain where FullName like '%" + cmbFind.Text.Replace("'", "''") + "%'")

    End Sub


    Private Sub ValidateSecurity()

        Dim securityManager As New renveNix.Security(modPublicVars.PublicConnectionString)

        ' One permission check drives both Add and Delete, while Edit depends only on grid clicks.
        If securityManager.AllowModify("Employees", PublicLoginID) Then
            btnAdd.Enabled = True
            btnDelete.Enabled = True
        Else
            btnAdd.Enabled = False
            btnDelete.Enabled = False
        End If
    End Sub

    Private Sub btnDepartments_Click(sender As Object, e As EventArgs) Handles btnDepartments.Click
        Dim frm As frmDepartmentsMain
        frm = New frmDepartmentsMain
        frm.ShowDialog()
    End Sub

    Friend Shared Sub GetArguments()
        Dim args() As String

        args = System.Environment.GetCommandLineArgs()
        ' Index 0 is the program path, so a length of 1 means no arguments were given.
        If args.Length = 1 Then
            MsgBox("This file cannot be executed directly.")
            Exit Sub
        End If
        PublicConnectionString = args(1)
        ' The connection string arrives with ~ in place of spaces, e.g. Data~Source=x becomes Data
        ' Source=x.
        PublicConnectionString = PublicConnectionString.Replace("~", " ")

        PublicLoginID = args(2)
        Dim objArguments As New renveNix.ModuleArguments(modPublicVars.PublicConnectionString, PublicLoginID)
        objArguments.GetModuleArguments()
        ' App initials come from the ModuleArguments lookup, not from the command line.
        PublicAppInitials = objArguments.AppInitials

    End Sub

    Private Sub GetArgumentsTesting()

        modPublicVars.PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\sa\SYSAFENApps.accdb;Persist Security Info=False;"
        PublicLoginID = "devlogin"
        PublicAppInitials = "sa"

    End Sub
End Class
