''' <summary>
''' Maintains the make and model pairs that a part applies to, linked to the item currently open in
''' frmMain. Load fills the make list from the distinct makes in EquipmentMakesModels and shows the
''' PartsAppliesTo rows in the grid. Choosing a make refills the model list. Clicking a grid row
''' stores that row's ID in the shared field intPartsAppliesToID and copies its make and model into
''' the combos. Update and Delete then act on that stored ID, while Add gets a new one. The button
''' handlers set strButtonClicked before calling WriteData, because WriteData uses it to choose
''' between a new ID and the stored one. After each write or delete the grid is reloaded with the
''' query kept in strDataGridSQL.
''' </summary>
Public Class frmItemPartsAppliesTo
    Dim intPartsAppliesToID As Integer
    Dim strSQL, strDataGridSQL, strButtonClicked As String
    Dim booGridClicked As Boolean

    Private Sub frmItemPartsAppliesTo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid query is saved in a field so that WriteData and the delete handler can reload
        ' the grid with the same query.
        Me.CancelButton = btnClose
        Call PopulateCombos()
        strDataGridSQL = ("select ID, Make, Model from PartsAppliesTo order by Make")
        FillDataGrid(strDataGridSQL)
        SetFormProperties()
    End Sub
    ''' <summary>
    ''' The icon file name is built from PublicAppInitials plus ".ico". Any failure is swallowed,
    ''' and because the icon is set last, the earlier style settings stay applied.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Errors are logged with the assembly and method names instead of being raised, so the make
    ''' list can be left empty or partly filled.
    ''' </summary>
    Private Sub PopulateCombos()
        cmbMake.Items.Clear()
        strSQL = ("select Distinct Make from EquipmentMakesModels order by Make")
        Try
            Dim dtables As DataSet
            Dim results As New renveNix.GetData(PublicVars.PublicConnectionString)
            dtables = New DataSet
            dtables = results.ReadData(strSQL)
            'add a new entry to the combobox for each row in the database

            Dim r0 As DataRow
            For Each r0 In dtables.Tables(0).Rows
                Me.cmbMake.Items.Add(r0.Item("Make"))
            Next
        Catch ex As Exception
            Dim elog As New renveNix.ErrorLogging
            Dim asm As String = Reflection.Assembly.GetExecutingAssembly().GetName.Name
            Dim meth As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            elog.LogError(asm, meth, ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The mode is set before validation so that WriteData takes the new-ID branch. Unlike Update,
    ''' the combos are not cleared afterwards.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        strButtonClicked = "Add"
        If PassValidations() = False Then Exit Sub
        Call WriteData()
        Dim eqproc As New renveNix.EquipmentProcs
        ' Runs only after the row is written, with the make and model passed as a Vehicle
        ' equipment type. In Update this call comes before the write.
        eqproc.CheckAddToEquipmentDB(cmbMake.Text, cmbModel.Text, renveNix.Enums.EquipmentTypes.Vehicle, PublicVars.PublicConnectionString)

    End Sub

    ''' <summary>
    ''' Acts on whichever ID the last grid click stored. The combos are cleared once the write
    ''' finishes.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        strButtonClicked = "Update"
        If PassValidations() = True Then
            Dim eqproc As New renveNix.EquipmentProcs
            eqproc.CheckAddToEquipmentDB(cmbMake.Text, cmbModel.Text, renveNix.Enums.EquipmentTypes.Vehicle, PublicVars.PublicConnectionString)
            Call WriteData()
            ClearFields()
        End If
    End Sub
    Private Sub ClearFields()
        cmbMake.Text = ""
        cmbModel.Text = ""

    End Sub
    ''' <summary>
    ''' Only the Add mode fetches an ID, from GetMainID with the table name, the Make column and the
    ''' login ID. Any other mode reuses the stored ID.
    ''' </summary>
    Private Sub WriteData()
        'get a main id
        Dim results As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        If strButtonClicked = "Add" Then
            intPartsAppliesToID = CInt(results.GetMainID("PartsAppliesTo", "Make", PublicVars.PublicLoginID))
        End If
        Dim setdata As New DBGetSetItemAppliesTo
        ' frmMain.intItemID ties the written row to the item open in the main form.
        setdata.WriteData(intPartsAppliesToID, cmbMake.Text, cmbModel.Text, frmMain.intItemID)
        FillDataGrid(strDataGridSQL)
    End Sub

    ''' <summary>
    ''' The clear and the grid reload run whether or not the user answers Yes.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim confirm As DialogResult
        Dim strMessage As String = "Delete?"
        confirm = MessageBox.Show(strMessage, "", MessageBoxButtons.YesNo)

        If confirm.Equals(DialogResult.Yes) Then
            Dim strSQL As String = ("delete from PartsAppliesTo where ID=" & intPartsAppliesToID)
            Dim results As New renveNix.RunSql(PublicVars.PublicConnectionString)
            ' The caller tag is built by reflection and resolves to
            ' "frmItemPartsAppliesTo:btnDelete_Click".
            results.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
        End If
        ClearFields()
        FillDataGrid(strDataGridSQL)
    End Sub
    ''' <summary>
    ''' Returns a boxed Boolean. Both combos need text after trimming, so Make "A" with Model " "
    ''' fails.
    ''' </summary>
    Private Function PassValidations() As Object
        Dim returnvalue As Object = True
        If Trim(cmbMake.Text) = "" Or Trim(cmbModel.Text) = "" Then returnvalue = False
        Return returnvalue
    End Function
    Private Sub ReadData()
        'put data into form controls
        strSQL = ("select * from PartsAppliesTo where ID=" & intPartsAppliesToID)
        Try
            Dim dtables As DataSet
            Dim results As New renveNix.GetData(PublicVars.PublicConnectionString)
            dtables = New DataSet
            dtables = results.ReadData(strSQL)
            Dim r0 As DataRow
            For Each r0 In dtables.Tables(0).Rows
                ' Prefixing "" turns a DBNull field into an empty string. If several rows match,
                ' the last one wins; if none match, the combos keep their previous text.
                Me.cmbMake.Text = ("" & r0.Item("Make"))
                Me.cmbModel.Text = ("" & r0.Item("Model"))
            Next
        Catch ex As Exception
            Dim elog As New renveNix.ErrorLogging
            Dim asm As String = Reflection.Assembly.GetExecutingAssembly().GetName.Name
            Dim meth As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            elog.LogError(asm, meth, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The flag is set even if reading the ID fails.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        booGridClicked = True
        Try
            ' Column 0 holds the hidden ID. Any failure here, such as having no current row,
            ' resets the stored ID to 0.
            intPartsAppliesToID = CInt(Me.DataGridView1(0, DataGridView1.CurrentRow.Index).Value)
            Call ReadData()
        Catch ex As Exception
            intPartsAppliesToID = 0
        End Try

    End Sub
    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        ' Rebinding would otherwise leave the first row highlighted as if the user had chosen it.
        DataGridView1.ClearSelection() 'deselect the 1st row
    End Sub

    ''' <summary>
    ''' Binds the first table of the result, then reapplies the column layout, because a new
    ''' DataSource rebuilds the columns. Failures are logged, not raised.
    ''' </summary>
    Public Sub FillDataGrid(ByVal SQL As String)
        Try
            Dim results As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = results.ReadData(SQL)
            Me.DataGridView1.DataSource = ds.Tables(0)
            SetupGrid()
            Dim utils As New renveNix.Utils
            utils.PauseTime(0)
        Catch ex As Exception
            Dim elog As New renveNix.ErrorLogging
            Dim asm As String = Reflection.Assembly.GetExecutingAssembly().GetName.Name
            Dim meth As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            elog.LogError(asm, meth, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Hides the first column, which holds the ID, and makes the grid read-only with single,
    ''' full-row selection. Any exception is swallowed.
    ''' </summary>
    Private Sub SetupGrid()
        Try
            With Me.DataGridView1
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .Columns(0).Visible = False
                .Columns(1).Visible = True
                .Columns(1).Width = 75
                .Columns(2).Visible = True
                .Columns(2).Width = 75
                .Columns(3).Visible = True
                .Columns(3).Width = 75
                .MultiSelect = False
                .ReadOnly = True
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbMake_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMake.SelectedIndexChanged
        ' The old models are removed first so that the list only shows models of the newly chosen
        ' make.
        cmbModel.Items.Clear()
        ' Apostrophes in the make are doubled before it goes into the query, so A'B becomes A''B.
        strSQL = ("select DISTINCT Model from EquipmentMakesModels where Make='" & Replace(cmbMake.Text, "'", "''") & "' order by Model")
        Try
            Dim dtables As DataSet
            Dim results As New renveNix.GetData(PublicVars.PublicConnectionString)
            dtables = New DataSet
            dtables = results.ReadData(strSQL)
            'add a new entry to the combobox for each row in the database
            Dim r0 As DataRow
            For Each r0 In dtables.Tables(0).Rows
                Me.cmbModel.Items.Add(r0.Item("Model"))
            Next
        Catch ex As Exception
            Dim elog As New renveNix.ErrorLogging
            Dim asm As String = Reflection.Assembly.GetExecutingAssembly().GetName.Name
            Dim meth As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            elog.LogError(asm, meth, ex.Message)
        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
