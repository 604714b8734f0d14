''' <summary>
''' Maintains the DepartmentsMain table through a list box of departments. On load it deletes rows
''' whose name is an asterisk plus the current login ID, then lists every department by name.
''' Selecting an item stores its ID in the shared intDepartmentID and enables Edit. Add and Edit set
''' the shared strButtonClicked mode before opening frmDepartmentsMod modally, and the list is
''' reloaded once that dialog closes. Delete asks for confirmation and removes the row by the stored
''' ID, and Find replaces the list with names containing the text typed in cmbFind. booGridClicked
''' gates Delete and is reset after each action that reloads the list.
''' </summary>
Public Class frmDepartmentsMain
    ''' <summary>
    ''' Shared, so it can be read through the class name without a form instance, and it keeps the
    ''' last selected ID even after the list is reloaded or the form is reopened.
    ''' </summary>
    Public Shared intDepartmentID As Integer
    ''' <summary>
    ''' Shared like intDepartmentID; set to "Add", "Edit" or "Delete" before the matching action
    ''' runs, and before frmDepartmentsMod is shown.
    ''' </summary>
    Public Shared strButtonClicked As String
    ''' <summary>
    ''' True only after an item with an ID above zero is selected; btnDelete_Click returns early
    ''' while it is False.
    ''' </summary>
    Public booGridClicked As Boolean
    Public strSQL As String

    Private Sub frmDepartmentsMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Departments Maintenance"
        Me.CancelButton = btnClose ' allows the ESC key on the keyboard to close the form
        booGridClicked = False
        btnEdit.Enabled = False

        ' Runs before the list is filled so the removed rows never appear; it also fills the list
        ' itself.
        DeleteBlankRecords()

        Dim objUtils As New renveNix.Utils
        objUtils.PauseTime(0)

        FillListBox()
        ' PopulateCombos clears and refills ListBox1 with the same ordered query, so after load
        ' the list holds all departments sorted by name.
        PopulateCombos()

        SetFormProperties()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Dim strIconFilePath As String
            strIconFilePath = PublicAppInitials & ".ico"
            ' The icon is set last, so if PublicAppInitials plus ".ico" cannot be loaded from the
            ' working directory, the empty Catch skips only this step and the earlier properties
            ' stay applied.
            Me.Icon = New Icon(strIconFilePath)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub FillListBox()
        ListBox1.Items.Clear()

        strSQL = "select ID, DepartmentName from DepartmentsMain " + _
        "order by DepartmentName"

        ' On any failure the error is logged with the assembly and method names, and the list
        ' stays empty because it was cleared first.
        Try
            Dim objGetData As New renveNix.GetData(PublicConnectionString)
            Dim objDataSet As New DataSet
            Dim dRow As DataRow
            objDataSet = objGetData.ReadData(strSQL)
            If objDataSet.Tables(0).Rows.Count > 0 Then
                For Each dRow In objDataSet.Tables(0).Rows
                    ListBox1.Items.Add(New VDPair(dRow("ID"), dRow("DepartmentName")))

                Next
            End If
        Catch ex As Exception
            Dim objLogging As New renveNix.ErrorLogging()
            Dim strProjectName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call objLogging.LogError(strProjectName, strMethod, ex.Message)
        End Try
    End Sub
    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        strButtonClicked = "Edit"
        Dim frmEdit As New frmDepartmentsMod
        ' ShowDialog blocks, so the list is reloaded only after the edit form closes, and the
        ' selection state is then cleared.
        frmEdit.ShowDialog()
        Call FillListBox()
        booGridClicked = False
        btnEdit.Enabled = False
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            ' Clearing or reloading the list also raises this event. With no selected item, the
            ' cast or the .Value access can throw, and the empty Catch then leaves intDepartmentID
            ' and the buttons unchanged.
            intDepartmentID = CType(ListBox1.SelectedItem, VDPair).Value
            ' Edit and Delete stay locked unless the ID is positive.
            If intDepartmentID > 0 Then
                booGridClicked = True
                btnEdit.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strButtonClicked = "Add"
        Dim frmAdd As New frmDepartmentsMod
        frmAdd.ShowDialog()
        FillListBox()
    End Sub
    Private Sub ToolStripButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strButtonClicked = "Edit"
        Dim frmEdit As New frmDepartmentsMod
        frmEdit.ShowDialog()
        FillListBox()
    End Sub
    Private Sub ToolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Public Sub DeleteBlankRecords()
        ' Removes only rows whose name is exactly an asterisk followed by the login ID. Single
        ' quotes are doubled, so a login ID ab'c becomes '*ab''c' inside the literal.
        strSQL = "DELETE from DepartmentsMain where DepartmentName='*" & Replace(PublicLoginID, "'", "''") & "'"
        Dim objrunsql As New renveNix.RunSql(PublicConnectionString)
        objrunsql.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.Name + ":" + System.Reflection.MethodInfo.GetCurrentMethod().Name)
        Dim objUtils As New renveNix.Utils
        objUtils.PauseTime(0)

        Call FillListBox()
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        booGridClicked = False
        btnEdit.Enabled = False
        strButtonClicked = "Add"
        Dim frmAdd As New frmDepartmentsMod
        frmAdd.ShowDialog()
        FillListBox()
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        strButtonClicked = "Edit"
        Dim frmEdit As New frmDepartmentsMod
        frmEdit.ShowDialog()
        FillListBox()
        booGridClicked = False
        btnEdit.Enabled = False
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Delete does nothing unless a list item was selected since the last Add, Edit, Find or Delete.
        If booGridClicked = False Then
            Exit Sub
        Else
            strButtonClicked = "Delete"
            ' ListBox1.Text is the display text of the selected item, so the prompt names the
            ' department about to be removed.
            Dim strDeleteMessage As String = "Delete" & ListBox1.Text & "?" & vbCrLf
            Dim answer As DialogResult = MessageBox.Show(strDeleteMessage, "", MessageBoxButtons.YesNo)
            If answer.Equals(DialogResult.Yes) Then
                Call DeleteDepartment()
            End If
            ' Runs whether or not the user confirmed, then clears the selection state so another
            ' Delete needs a new selection.
            FillListBox()
            booGridClicked = False
            btnEdit.Enabled = False
        End If
    End Sub
    Private Sub DeleteDepartment()
        ' Uses the ID stored by the last selection. DeleteDepartment also reloads the list, so
        ' after a confirmed delete FillListBox runs twice.
        strSQL = "DELETE FROM DepartmentsMain where ID=" & intDepartmentID
        Dim objrunsql As New renveNix.RunSql(PublicConnectionString)
        objrunsql.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.Name + ":" + System.Reflection.MethodInfo.GetCurrentMethod().Name)
        Dim objUtils As New renveNix.Utils
        objUtils.PauseTime(0)
        Call FillListBox()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub PopulateCombos()
        ListBox1.Items.Clear()

        strSQL = "select ID, DepartmentName from DepartmentsMain " + _
        "order by DepartmentName"

        Try
            Dim objGetData As New renveNix.GetData(PublicConnectionString)
            Dim objDataSet As New DataSet
            Dim dRow As DataRow
            objDataSet = objGetData.ReadData(strSQL)
            For Each dRow In objDataSet.Tables(0).Rows
                ListBox1.Items.Add(New VDPair(dRow("ID"), dRow("DepartmentName")))

            Next
        Catch ex As Exception
            Dim objLogging As New renveNix.ErrorLogging()
            Dim strProjectName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call objLogging.LogError(strProjectName, strMethod, ex.Message)
        End Try

    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Reset before the search because the list is replaced and the old selection no longer
        ' applies.
        booGridClicked = False
        btnEdit.Enabled = False
        FillListBoxFind()
    End Sub
    Public Sub FillListBoxFind()
        ListBox1.Items.Clear()

        ' Matches names containing cmbFind's text anywhere, without ordering. Quotes are doubled,
        ' so typing ab'c searches like '%ab''c%', and empty text gives '%%', which matches every
        ' non-null name.
        strSQL = "select ID, DepartmentName from DepartmentsMain " + _
        "where DepartmentName like '%" & Replace(cmbFind.Text, "'", "''") & "%'"

        Try
            Dim objGetData As New renveNix.GetData(PublicConnectionString)
            Dim objDataSet As New DataSet
            Dim dRow As DataRow
            objDataSet = objGetData.ReadData(strSQL)
            For Each dRow In objDataSet.Tables(0).Rows
                ListBox1.Items.Add(New VDPair(dRow("ID"), dRow("DepartmentName")))

            Next
        Catch ex As Exception
            Dim objLogging As New renveNix.ErrorLogging()
            Dim strProjectName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call objLogging.LogError(strProjectName, strMethod, ex.Message)
        End Try

    End Sub
End Class
