''' <summary>
''' The service category list. Shared so frmMod reads the mode and the chosen ID from its own
''' instance of this form.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Holds the ID of the selected list item; Edit stays disabled unless this is greater than
    ''' zero.
    ''' </summary>
    Public Shared intCategoryID As Integer
    ''' <summary>
    ''' Set to "Add" or "Edit" by ShowMod just before frmMod opens.
    ''' </summary>
    Public Shared strButtonClicked As String
    ''' <summary>
    ''' FillListBox runs whatever query is stored here, so callers set it before calling
    ''' FillListBox.
    ''' </summary>
    Public Shared strSQL As String

    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String)
        InitializeComponent()
        ' Pressing Escape now clicks btnClose, which closes the form.
        Me.CancelButton = btnClose

        ' Stored in PublicVars so frmMod, which reads these values from there, uses the same
        ' connection, login and initials.
        PublicVars.PublicConnectionString = connectionString
        PublicVars.PublicLoginID = loginID
        PublicVars.PublicAppInitials = appInitials
        ' Runs after PublicAppInitials is stored, because the icon file name is built from it.
        SetFormProperties()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Nothing is selected yet, so Edit starts disabled.
        btnEdit.Enabled = False
        ' Runs before the list is filled, so this login's leftover blank rows never appear.
        DeleteBlankRecords()
        strSQL = "select ID, CategoryName from ServiceCategoriesMain order by CategoryName"
        FillListBox()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials + ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Public Sub FillListBox()
        ' Cleared outside the Try, so a failed query leaves the list empty and only logs the
        ' error.
        ListBox1.Items.Clear()
        Try
            Dim objReadData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim objDataSetTables As DataSet = objReadData.ReadData(strSQL)
            For Each myDataRow As DataRow In objDataSetTables.Tables(0).Rows
                ' Each item carries the row ID as its value, which ListBox1_SelectedIndexChanged
                ' reads back.
                ListBox1.Items.Add(New VDPair(myDataRow("ID"), "" & myDataRow("CategoryName")))
            Next
        Catch ex As Exception
            Dim objLogging As New renveNix.ErrorLogging
            objLogging.LogError(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
        End Try
    End Sub

    Public Sub DeleteBlankRecords()
        ' Blank rows are named '*' followed by the login ID, as DBGetSetCommon.GetMainID makes them.
        Dim strDeleteSQL As String = "DELETE from ServiceCategoriesMain where CategoryName='*" & Replace(PublicVars.PublicLoginID, "'", "''") & "'"
        Dim objRunQuery As New renveNix.RunSql(PublicVars.PublicConnectionString)
        objRunQuery.RunQuery(strDeleteSQL, Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim objUtils As New renveNix.Utils
        objUtils.PauseTime(0)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            ' When the selection is cleared, this cast fails and the empty Catch keeps the
            ' previous ID and button state.
            intCategoryID = CType(ListBox1.SelectedItem, VDPair).Value
            btnEdit.Enabled = intCategoryID > 0
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ShowMod(ByVal buttonClicked As String)
        strButtonClicked = buttonClicked
        Dim f As New frmMod
        ' ShowDialog blocks until frmMod closes; refilling the list then drops the selection, so
        ' Edit is disabled.
        f.ShowDialog()
        btnEdit.Enabled = False
        FillListBox()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ShowMod("Add")
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ShowMod("Edit")
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ' Double-clicking edits only under the same condition as the Edit button.
        If btnEdit.Enabled Then ShowMod("Edit")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
