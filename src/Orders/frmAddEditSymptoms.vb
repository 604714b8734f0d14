' Maintains the rows of the SymptomsMain table. A list box shows each symptom name in name order,
' and picking one loads its name and detail into the text boxes, where the Add, Update and Delete
' buttons act on it. Adding takes two steps: GetMainID inserts a row named '*' and reads its ID
' back, then WriteData updates that row by ID with the typed values. The shared field intSymptomID
' carries the current row from the list selection or from GetMainID into WriteData, ReadData and
' the delete. Leftover '*' rows are removed on load and on close, and closing tells each open
' frmMod to reload its symptoms.
Imports renveNix.Misc
Public Class frmAddEditSymptoms

#Region "Variables"
    ''' <summary>
    ''' strButtonClicked tells Validations whether to run the duplicate check, which happens only
    ''' for "Add". strSQL is scratch text that every query method overwrites.
    ''' </summary>
    Dim strButtonClicked, strSQL As String
    ''' <summary>
    ''' booPassValidation is read straight after each Validations call. booGridClicked becomes True
    ''' once a list item with an ID above zero is chosen, and Delete does nothing until then.
    ''' </summary>
    Dim booPassValidation, booGridClicked As Boolean
    ''' <summary>
    ''' ID of the row being edited, set either by the list selection or by GetMainID.
    ''' </summary>
    Dim intSymptomID As Integer
#End Region

#Region "Constructors/Form Load/Close"
    'Load Method
    Private Sub frmAddEditSymptoms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetFormProperties()
        Me.Text = "Edit Symptoms"
        ' Removes any '*' placeholder rows before the list is shown, so half-finished adds do not
        ' appear as symptoms.
        DeleteBlankRecords()
        ClearFields()
        FillListBox()

        Dim obj As New frmMod
        If obj.cmbCommonSymptoms.Text <> "" Then
        End If
    End Sub

    'Form Closes
    Private Sub frmOrdersAddEditSymptoms_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Drops any placeholder that GetMainID inserted but that never received its name.
        DeleteBlankRecords()
    End Sub
#End Region

#Region "Set Form Properties"
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon file is opened by name from PublicAppInitials. Any failure in this block is
            ' swallowed, so the form still opens with default settings.
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Delete Blank Records"
    Public Sub DeleteBlankRecords()
        ' Only rows that still carry the placeholder name '*' from GetMainID are deleted.
        strSQL = "DELETE from SymptomsMain where SymptomName='*'"
        Dim sql As New renveNix.RunSql(PublicConnectionString)
        sql.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim oUtils As New renveNix.Utils
        oUtils.PauseTime(0)

        FillListBox()
    End Sub
#End Region

#Region "Write Data"
    Private Sub WriteData()
        Dim strWorking As String = "Update SymptomsMain SET "
        ' Single quotes are doubled so they stay inside the SQL literals. For example, O'Neil is
        ' written as 'O''Neil'. The target row comes from intSymptomID, so that field must already
        ' hold the intended ID.
        strWorking = strWorking & "SymptomName='" & Replace(txtSymptomName.Text, "'", "''") & "', Detail='" & Replace(txtSymptomDetail.Text, "'", "''") & "' where ID =" & intSymptomID
        'Run the Query
        Dim sql As New renveNix.RunSql(PublicConnectionString)
        sql.RunQuery(strWorking, System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
#End Region

#Region "Add"
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        strButtonClicked = "Add"
        ' Validations has to run first because it sets booPassValidation.
        Validations()
        If booPassValidation = True Then
            ' GetMainID creates the row and sets intSymptomID, and WriteData then fills in that
            ' row. Swapping the two calls would update the previously selected row instead.
            GetMainID()
            WriteData()
            FillListBox()
            txtSymptomName.Text = ""
            txtSymptomDetail.Text = ""
        End If
    End Sub
#End Region

#Region "Close"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        For Each frm As Form In Application.OpenForms
            ' Each open frmMod reloads its symptoms so it reflects the edits made here.
            If TypeOf frm Is frmMod Then DirectCast(frm, frmMod).PopulateSymptoms()
        Next
        Me.Close()
    End Sub
#End Region

#Region "Delete"
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Guards against deleting before any list item has been picked.
        If booGridClicked = False Then
            Exit Sub
        End If
        strButtonClicked = "Delete"
        Dim result As System.Windows.Forms.DialogResult
        result = MessageBox.Show("Delete?", "", MessageBoxButtons.YesNo)
        If result.Equals(Windows.Forms.DialogResult.Yes) Then
            ' Deletes the last selected row, or the last row added if an Add ran after the
            ' selection.
            strSQL = "DELETE FROM SymptomsMain where ID=" & intSymptomID
            Dim sql As New renveNix.RunSql(PublicConnectionString)
            sql.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod.Name)

            Dim oUtils As New renveNix.Utils
            oUtils.PauseTime(0)

            FillListBox()
        End If
    End Sub
#End Region

#Region "Fill List Box"
    Public Sub FillListBox()
        strSQL = "select ID, SymptomName from SymptomsMain order by SymptomName"
        ' The list is cleared before the query, so a failed read leaves it empty or partly filled,
        ' and the error is logged.
        ListBox1.Items.Clear()
        Try
            Dim oData As New renveNix.GetData(PublicConnectionString)
            Dim TheResults As New DataSet
            TheResults = oData.ReadData(strSQL)
            Dim tr As DataRow
            For Each tr In TheResults.Tables(0).Rows
                ' Each item pairs the ID with the name, and the selection handler reads the ID
                ' back from it.
                ListBox1.Items.Add(New VDPair(tr("ID"), tr("SymptomName")))
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim assemblyName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(assemblyName, MethodName, ex.Message)
        End Try
    End Sub
#End Region

#Region "Update"
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        strButtonClicked = "Update"
        Validations()
        If booPassValidation = True Then
            WriteData()
            FillListBox()
        End If
    End Sub
#End Region

#Region "Validations"
    ''' <summary>
    ''' A blank or whitespace-only name fails at once. If the duplicate query throws, the error is
    ''' logged and validation still passes.
    ''' </summary>
    Private Sub Validations()
        booPassValidation = True
        If Trim(txtSymptomName.Text) = "" Then
            MsgBox("Symptom Name should not be blank", MsgBoxStyle.Information, "")
            booPassValidation = False : Exit Sub
        End If

        booPassValidation = True

        'Check dupe
        If strButtonClicked = "Add" Then
            strSQL = "select ID, SymptomName from SymptomsMain where SymptomName='" & Replace(txtSymptomName.Text, "'", "''") & "'"
            Try
                Dim oData As New renveNix.GetData(PublicConnectionString)
                Dim TheResults As New DataSet
                TheResults = oData.ReadData(strSQL)
                ' Any existing row with the same name blocks the add. For example, a second
                ' "Fever" is rejected.
                If TheResults.Tables(0).Rows.Count > 0 Then
                    booPassValidation = False
                    MsgBox("Duplicate Symptom. Please reenter") : Exit Sub
                Else
                    ''ok to add - its not a dupe
                End If
            Catch ex As Exception
                Dim objError As New renveNix.ErrorLogging
                Dim assemblyName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim MethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
                objError.LogError(assemblyName, MethodName, ex.Message)
            End Try

        End If
        ' Reached only when neither check exited early.
        FillListBox()
    End Sub
#End Region

#Region "Get Main ID"
    Private Sub GetMainID()
        ' Inserts a placeholder row whose only job is to obtain a new ID.
        strSQL = "Insert into SymptomsMain (SymptomName ) Values ( '*')"
        Dim sql As New renveNix.RunSql(PublicConnectionString)
        sql.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim oUtils As New renveNix.Utils
        oUtils.PauseTime(0)

        strSQL = "select ID from SymptomsMain where SymptomName='*'"
        Try
            Dim oData As New renveNix.GetData(PublicConnectionString)
            Dim TheResults As New DataSet
            TheResults = oData.ReadData(strSQL)
            Dim tr As DataRow
            ' If several '*' rows exist, the ID of the last row returned wins. If none are found,
            ' intSymptomID keeps its earlier value.
            For Each tr In TheResults.Tables(0).Rows
                intSymptomID = tr("ID")
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim assemblyName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(assemblyName, MethodName, ex.Message)
        End Try
    End Sub
#End Region

#Region "Replace Leading and Trailing Quotes"
    Private Sub txtSymptomName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSymptomName.LostFocus
        ' Every apostrophe in the name is removed, not only those at the ends. For example, "Can't
        ' sleep" becomes "Cant sleep".
        txtSymptomName.Text = Replace(txtSymptomName.Text, "'", "")
    End Sub
#End Region

#Region "ListBox Click"
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        ' Value is the ID that FillListBox stored with the name.
        intSymptomID = DirectCast(ListBox1.SelectedItem, VDPair).Value
        ' An item with an ID of zero or less still loads its fields but does not enable Delete.
        If intSymptomID > 0 Then
            booGridClicked = True
        End If
        ' The fields are cleared first, so a row that is missing or fails to read leaves the boxes
        ' empty.
        ClearFields()
        ReadData()
    End Sub
#End Region

#Region "Clear Fiends"
    Private Sub ClearFields()
        txtSymptomName.Text = ""
        txtSymptomDetail.Text = ""
    End Sub
#End Region

#Region "Read Data"
    Private Sub ReadData()
        strSQL = "select * from SymptomsMain where ID=" & intSymptomID
        Try
            Dim oData As New renveNix.GetData(PublicConnectionString)
            Dim TheResults As New DataSet
            TheResults = oData.ReadData(strSQL)
            Dim tr As DataRow
            For Each tr In TheResults.Tables(0).Rows
                ' Prefixing "" makes a DBNull column show as empty text. If several rows match,
                ' the last one read fills the boxes.
                txtSymptomName.Text = "" & tr("SymptomName")
                txtSymptomDetail.Text = "" & tr("Detail")
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim assemblyName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(assemblyName, MethodName, ex.Message)
        End Try
    End Sub
#End Region

End Class
