''' <summary>
''' Lists suppliers from the SuppliersMain table and lets the user find, add, edit and delete them.
''' On load it removes placeholder rows tied to the current login, fills the list box and the find
''' combo, and, unless the login is admin, enables Add and Delete according to the login's modify
''' right. Selecting a row stores its ID and name in shared fields and enables Edit and Delete
''' through btnEdit and booGridClicked. Add and Edit record the action in strButtonClicked, open
''' frmMod modally, then reload the list. The connection string, login and application initials live
''' in PublicVars, set by the constructor or by GetArguments.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' These fields are Shared, so each holds one value for the whole application rather than one
    ''' per form instance. intSupplierID and strSupplierName describe the last selected row, and
    ''' strButtonClicked names the pending action.
    ''' </summary>
    Public Shared intSupplierID As Integer
    Public Shared strSupplierName As String
    Public Shared strButtonClicked As String
    Public Shared strSQL As String
    Public Shared strCaption As String
    ''' <summary>
    ''' Set only when a row with an ID above zero is selected. It is cleared on load, by btnAdd,
    ''' btnEdit, the double-click and btnDelete, and btnDelete_Click checks it.
    ''' </summary>
    Private booGridClicked As Boolean
    Public Shared strAppName As String
    Public Shared strPublicLogFileLocation As String
    Public Shared booPublicSecurityAllowModify As Boolean

    Dim Utils As New renveNix.Utils

    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String)

        InitializeComponent()
        Me.CancelButton = btnClose

        ' PublicVars must be filled before SetFormProperties runs, because the icon file name is
        ' built from PublicAppInitials.
        PublicVars.PublicConnectionString = connectionString
        PublicVars.PublicLoginID = loginID
        PublicVars.PublicAppInitials = appInitials
        SetFormProperties()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose
        Dim objSecurity As New renveNix.Security(PublicVars.PublicConnectionString)

        PublicVars.PublicValidateLogin = objSecurity.GetValidateLogin()

        Me.Width = 508
        Me.Height = 360

        Me.CancelButton = btnClose
        btnEdit.Enabled = False
        booGridClicked = False
        ' Runs before the list is shown, so placeholder rows for this login never appear; it fills
        ' the list itself, and the next call fills it again.
        DeleteBlankRecords()
        Dim objUtils As New renveNix.Utils
        objUtils.PauseTime(0)

        strSQL = "select ID, CompanyName from SuppliersMain order by CompanyName"
        FillListBox()
        ' PopulateCombos reads whatever query strSQL holds, so it must come after FillListBox,
        ' which leaves the full list query there.
        PopulateCombos()

        ' The admin login skips the rights check and keeps Add and Delete as designed.
        If PublicVars.PublicLoginID <> "admin" Then
            ValidateSecurity()
        End If

        SetFormProperties()

    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file is named from the initials, so "sa" gives sa.ico, resolved against the
            ' working directory. A missing file throws and the catch below ignores it.
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials + ".ico")
        Catch ex As Exception
            ' Swallow exceptions to allow the form to complete loading.
        End Try
    End Sub

    Public Sub FillListBox(Optional ByVal listSQL As String = "select ID, CompanyName from SuppliersMain order by CompanyName")
        ListBox1.Items.Clear()
        ' The query is kept in shared strSQL. Each row becomes a VDPair of ID and company name,
        ' and a failed read is logged with the form and method name.
        strSQL = listSQL
        Try
            Dim objReadData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim objDataSetTables As New DataSet

            objDataSetTables = objReadData.ReadData(strSQL)

            For Each myDataRow As DataRow In objDataSetTables.Tables(0).Rows
                ListBox1.Items.Add(New VDPair(myDataRow("ID"), CStr(myDataRow("CompanyName"))))
            Next


        Catch ex As Exception
            modLogFile.LogError(Me.Name + ": " + System.Reflection.MethodBase.GetCurrentMethod().Name + ": " + ex.Message + " ")
        End Try
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick

        strButtonClicked = "Edit"
        Dim f As New frmMod
        f.ShowDialog()
        ' The list is rebuilt after the dialog, so the old selection is dropped: Delete is
        ' disarmed and Edit disabled until a new row is chosen.
        booGridClicked = False
        btnEdit.Enabled = False
        FillListBox()

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            ' When the list is cleared, SelectedItem becomes Nothing and reading Value throws. The
            ' empty catch ignores this, and intSupplierID keeps its previous value.
            intSupplierID = (CType(ListBox1.SelectedItem, VDPair)).Value
            strSupplierName = ListBox1.Text
            ' An ID of zero or less leaves Edit and Delete as they were.
            If intSupplierID > 0 Then
                booGridClicked = True
                btnEdit.Enabled = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if attached with AddHandler. Unlike
    ''' btnAdd_Click, it leaves booGridClicked and btnEdit unchanged.
    ''' </summary>
    Private Sub ToolStripButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strButtonClicked = "Add"
        Dim f As New frmMod
        f.ShowDialog()
        FillListBox()
    End Sub

    Private Sub ToolStripButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strButtonClicked = "Edit"
        Dim f As New frmMod
        f.ShowDialog()
        FillListBox()
    End Sub

    Private Sub ToolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Public Sub DeleteBlankRecords()
        ' Placeholder rows have a CompanyName of '*' followed by the login ID. Single quotes are
        ' doubled for the SQL literal, so the login ab'c matches '*ab''c'.
        strSQL = "DELETE from SuppliersMain where CompanyName='*" & Replace(PublicVars.PublicLoginID, "'", "''") & "'"
        Dim objRunQuery As New renveNix.RunSql(PublicVars.PublicConnectionString)
        objRunQuery.RunQuery(strSQL, Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim objUtils As New renveNix.Utils
        objUtils.PauseTime(0)
        FillListBox()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        booGridClicked = False
        strButtonClicked = "Add"
        btnEdit.Enabled = False
        Dim f As New frmMod
        f.ShowDialog()
        FillListBox()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        strButtonClicked = "Edit"
        Dim f As New frmMod
        f.ShowDialog()
        booGridClicked = False
        btnEdit.Enabled = False
        FillListBox()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Delete needs a row chosen since the last add, edit or delete; otherwise it does nothing.
        If Not booGridClicked Then
            Exit Sub
        End If
        strButtonClicked = "Delete"
        Dim strPrompt As String
        Dim result As DialogResult

        strPrompt = ""
        result = MessageBox.Show(strPrompt, "", MessageBoxButtons.YesNo)

        If result.Equals(DialogResult.Yes) Then
            ' The ID comes from the last selection. The row is removed only when the user answers
            ' Yes, but Delete is disarmed either way.
            strSQL = "DELETE from SuppliersMain where ID=" & intSupplierID
            Dim objRunQuery As New renveNix.RunSql(PublicVars.PublicConnectionString)
            objRunQuery.RunQuery(strSQL, Me.Text + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name)
            Utils.PauseTime(0)
            FillListBox()

        End If
        booGridClicked = False
        btnEdit.Enabled = False
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub PopulateCombos()
        cmbFind.Items.Clear()
        Dim strComboSQL = "select ID, CompanyName from SuppliersMain order by CompanyName"
        Try
            Dim objReadData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim objDataSetTables As New DataSet

            ' Runs the query held in shared strSQL; on load, that is the full list query that
            ' FillListBox has just stored.
            objDataSetTables = objReadData.ReadData(strSQL)

            For Each myDataRow As DataRow In objDataSetTables.Tables(0).Rows
                cmbFind.Items.Add(New VDPair(myDataRow("ID"), CStr(myDataRow("CompanyName"))))
            Next


        Catch ex As Exception
            modLogFile.LogError(Me.Name + ": " + System.Reflection.MethodBase.GetCurrentMethod().Name + ": " + ex.Message + " ")
        End Try

    End Sub


    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Matches any company name containing the combo text, so abc gives like '%abc%'. This
        ' local strSQL hides the shared one, and FillListBox then stores this query in the shared
        ' field.
        Dim strSQL = "select ID, CompanyName from SuppliersMain where CompanyName like '%" & cmbFind.Text & "%'"

        ' Edit is disabled because the list is about to be rebuilt.
        btnEdit.Enabled = False

        FillListBox(strSQL)

    End Sub


    Private Sub ValidateSecurity()

        Dim objSecurity As New renveNix.Security(PublicVars.PublicConnectionString)
        ' Add and Delete follow the login's Suppliers modify right, and Edit is not affected.
        If objSecurity.AllowModify("Suppliers", PublicVars.PublicLoginID) Then
            btnAdd.Enabled = True
            btnDelete.Enabled = True
        Else
            btnAdd.Enabled = False
            btnDelete.Enabled = False
        End If

    End Sub

    Friend Shared Sub GetArguments()

        ' Read arguments from the command line. Arguments should be are:
        ' 1) Connection string.
        ' 2) User login ID
        ' If there are no arguments display a message.
        Dim args As String() = Environment.GetCommandLineArgs()
        If args.Length = 1 Then
            MsgBox("This file cannot be executed directly.")
        End If
        ' Read argument 1. 
        PublicVars.PublicConnectionString = args(1)
        ' A tilde in the passed connection string stands for a space, so Data~Source becomes Data
        ' Source.
        PublicVars.PublicConnectionString = PublicVars.PublicConnectionString.Replace("~", " ")

        ' Read argument 2.
        PublicVars.PublicLoginID = args(2)

        ' Determine the application initials based on the connection string and login ID.
        Dim objModuleArguments As New renveNix.ModuleArguments(PublicVars.PublicConnectionString, PublicVars.PublicLoginID)
        ' The initials come from ModuleArguments, given the connection string and the login.
        PublicVars.PublicAppInitials = objModuleArguments.AppInitials

    End Sub

    ''' <summary>
    ''' Fills PublicVars with fixed values instead of values from the command line.
    ''' </summary>
    Private Sub GetArgumentsTesting()
        PublicVars.PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\sa\SYSAFENApps.accdb;Persist Security Info=False;"
        PublicVars.PublicLoginID = "sysdev"
        PublicVars.PublicAppInitials = "sa"

    End Sub

End Class
