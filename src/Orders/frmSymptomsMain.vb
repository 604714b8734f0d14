' Maintains the SymptomsMain table through a single form: a list box shows every symptom by name,
' and two text boxes edit the selected or newly added row's name and detail. Selecting a list
' entry stores its ID in intSymptomID. The Add, Update and Delete handlers then act on that ID
' through SQL built here and run by RunSql. Add and Update first record which button was pressed
' and call Validations, which sets booPassValidations for the caller to read before WriteData
' runs. Every path that changes data ends by removing blank records for the current login and
' reloading the list.
Imports renveNix
Imports renveNix.GetData
Imports renveNix.DBGetSetCommon
Imports renveNix.DBGetSet
Imports renveNix.RunSql
Imports renveNix.FormattingProcs
Imports System.Data.OleDb
Imports renveNix.ErrorLogging


Public Class frmSymptomsMain
    ''' <summary>
    ''' Instance used only by the symptom-name LostFocus handler to strip characters from the name.
    ''' </summary>
    Private FormattingProcs As New renveNix.FormattingProcs
    ''' <summary>
    ''' Shared scratch buffer for SQL text; each method overwrites it before running a query, so its
    ''' value never carries meaning between calls.
    ''' </summary>
    Private strSQL As String
    ''' <summary>
    ''' Holds "Add", "Update" or "Delete"; Validations reads it to pick which extra check to run.
    ''' </summary>
    Private strButtonClicked As String
    ''' <summary>
    ''' ID of the row that WriteData and Delete act on, set either by a list selection or by
    ''' GetMainID in the Add handler.
    ''' </summary>
    Private intSymptomID As Integer
    ''' <summary>
    ''' Result of the last Validations call; callers must call Validations before reading it.
    ''' </summary>
    Private booPassValidations As Boolean

    Private Sub frmSymptomsMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetFormProperties()
        ' Makes the Escape key trigger the Close button.
        Me.CancelButton = Me.btnClose
        FillListBox()
    End Sub
    Private Sub ClearFields()
        txtSymptomName.Text = ""
        txtDetail.Text = ""

    End Sub
    Private Sub SetFormProperties()

        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon file name is the application initials plus ".ico", e.g. "AB.ico", looked up
            ' relative to the working directory; if loading fails, the settings above it stay in
            ' effect.
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")

        Catch ex As Exception
            ' just leave it set to the default (am only doing this because my computer here wants to set the border to  2-d instead of fixed)
        End Try


    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        strButtonClicked = "Delete"
        Dim Answer As DialogResult
        Dim Message = "Delete?"
        ' Only a Yes answer deletes; on No the blank-record cleanup and list refresh below still
        ' run.
        Answer = MessageBox.Show(Message, "", MessageBoxButtons.YesNo)
        If Answer.Equals(Windows.Forms.DialogResult.Yes) Then
            Dim cn As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)

            ' Deletes by the ID of the last selected or added row, not by whatever is typed in the
            ' name box.
            Dim strSQL As String = "DELETE FROM SymptomsMain where ID=" & intSymptomID
            Dim query1 As renveNix.RunSql = New RunSql(PublicVars.PublicConnectionString)
            query1.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Dim u As New renveNix.Utils
            u.PauseTime(0)
        End If
        ' ensure that we dont have any blank records showing up ever.
        Dim DBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        DBGetSetCommon.DeleteBlankRecords("SymptomsMain", "SymptomName", PublicVars.PublicLoginID)

        FillListBox()
    End Sub

    Private Sub FillListBox()
        ListBox1.Items.Clear()

        ' Sorting by name keeps the list alphabetical; the ID travels with each entry so selection
        ' can recover it.
        strSQL = "select ID, SymptomName from SymptomsMain order by SymptomName"

        Try
            Dim symptomsMain_data As renveNix.GetData = New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim SymptomsMains As New DataSet()
            SymptomsMains = symptomsMain_data.ReadData(strSQL)
            For Each SymptomsMain As DataRow In SymptomsMains.Tables(0).Rows
                ' Each entry pairs the row ID as its value with the name as its display text,
                ' which the selection handler casts back to read the ID.
                ListBox1.Items.Add(New VDPair(SymptomsMain("ID"), SymptomsMain("SymptomName")))


            Next

        Catch ex As Exception
            Dim ErrorLogging As renveNix.ErrorLogging = New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ErrorLogging.LogError(strAssemblyName, strMethodName, ex.Message)
        End Try

        ' ensure that we dont have any blank records showing up ever.
        Dim DBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        ' Runs after the list has already been filled, using the current login ID to scope the
        ' cleanup.
        DBGetSetCommon.DeleteBlankRecords("SymptomsMain", "SymptomName", PublicVars.PublicLoginID)
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        strButtonClicked = "Update"
        Validations()
        If booPassValidations = True Then
            WriteData()
        End If
        Dim u As New renveNix.Utils
        u.PauseTime(0)
        FillListBox()
        ' The message and field clearing happen only on a passing validation, but the list
        ' refresh happens either way.
        If booPassValidations = True Then
            MsgBox("Item Updated.")
            ClearFields()
        End If

    End Sub

    Private Sub WriteData()

        ' Builds an UPDATE for the row in intSymptomID; single quotes are doubled so a name like
        ' O'Brien becomes O''Brien inside the SQL literal.
        strSQL = "Update SymptomsMain SET "
        strSQL = strSQL & "SymptomName='" & Replace(txtSymptomName.Text, "'", "''") & "', "
        strSQL = strSQL & "Detail='" & Replace(txtDetail.Text, "'", "''") & "' "
        strSQL = strSQL & "where ID=" & intSymptomID
        Dim query1 As renveNix.RunSql = New RunSql(PublicVars.PublicConnectionString)
        query1.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)


    End Sub

    Private Sub Validations()
        booPassValidations = True
        ' An empty name fails every action, including Add, before any database check runs.
        If txtSymptomName.Text = "" Then
            booPassValidations = False
            MsgBox("Invalid Symptom name.")
            Exit Sub
        End If

        If strButtonClicked = "Update" Then
            Try
                Using cn As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
                    cn.Open()
                    ' ExecuteScalar returns Nothing when no row has this ID, for example when
                    ' nothing has been selected and intSymptomID is still 0.
                    Dim cmd As New OleDb.OleDbCommand("select ID from SymptomsMain where ID=?", cn)
                    cmd.Parameters.AddWithValue("?", intSymptomID)
                    If cmd.ExecuteScalar() Is Nothing Then
                        booPassValidations = False
                        MsgBox("No Symptom selected.")
                        Exit Sub
                    End If
                End Using
            Catch ex As Exception
                Dim ErrorLogging As renveNix.ErrorLogging = New renveNix.ErrorLogging
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                ' When the check throws, the error is only logged and booPassValidations keeps its
                ' True value, so the caller still writes.
                ErrorLogging.LogError(strAssemblyName, strMethodName, ex.Message)
            End Try
        End If

        If strButtonClicked = "Add" Then

            ' Any existing row with the same name, compared after quote doubling, counts as a
            ' duplicate.
            strSQL = "select ID from SymptomsMain where SymptomName='" & Replace(txtSymptomName.Text, "'", "''") & "'"

            Try
                Dim symptomsMain_data As renveNix.GetData = New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim SymptomsMains As New DataSet()
                SymptomsMains = symptomsMain_data.ReadData(strSQL)
                If SymptomsMains.Tables(0).Rows.Count > 0 Then
                    booPassValidations = False
                    MsgBox("Duplicate Symptom Name.")
                    Exit Sub
                End If
            Catch ex As Exception
                Dim ErrorLogging As renveNix.ErrorLogging = New renveNix.ErrorLogging
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                ErrorLogging.LogError(strAssemblyName, strMethodName, ex.Message)
            End Try
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim DBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)

        strButtonClicked = "Add"
        'first get the ID from this login and the symptomsname field.  Original plan was to check it from the form itself, but a new entry
        ' isn't given an ID till the window loses focus and since the person is clicking a button that will still be unavailable (even though
        ' lost focus is fired before the buttonclick event.  don't want to broaden the windows lost focus to doing things like this.
        'otherwise repaints cause  problems.
        intSymptomID = DBGetSetCommon.GetMainID("SymptomsMain", "SymptomName", PublicVars.PublicLoginID)
        Validations()
        If booPassValidations = True Then
            WriteData()

            Dim u As New renveNix.Utils
            u.PauseTime(0)


            ' ensure that we dont have any blank records showing up ever.
            DBGetSetCommon.DeleteBlankRecords("SymptomsMain", "SymptomName", PublicVars.PublicLoginID)
            ClearFields()
            FillListBox()
        End If
    End Sub

    Private Sub txtSymptomName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSymptomName.LostFocus
        ' Rewrites the name with whatever RemoveNonAlpha returns, before any button handler reads
        ' it.
        txtSymptomName.Text = FormattingProcs.RemoveNonAlpha(txtSymptomName.Text)
    End Sub

    Private Sub txtDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDetail.LostFocus
        ' Strips apostrophes from the detail text outright rather than escaping them.
        txtDetail.Text = Replace(txtDetail.Text, "'", "")

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        Try
            ' Casting the selected item to VDPair fails when nothing is selected, and the Catch
            ' below swallows that case.
            intSymptomID = CType(ListBox1.SelectedItem, VDPair).Value

            If intSymptomID > 0 Then
                ' ListBox1.Text is the display name of the selected entry, which is then used to
                ' look the detail up by name.
                txtSymptomName.Text = ListBox1.Text
                txtDetail.Text = GetSymptomDetails(txtSymptomName.Text)
            End If
        Catch ex As Exception
            ' just left a potential for an occasional error here on postback when someone clicks a save button and the focus remains in the listbox
        End Try

    End Sub

    Private Sub txtSymptomName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSymptomName.TextChanged

    End Sub
    Private Function GetSymptomDetails(ByVal SymptomName As String) As String
        GetSymptomDetails = "'"

        ' Looks up by name, not by ID; when several rows share a name, the loop leaves the last
        ' row's detail as the result.
        strSQL = "select ID, Detail from SymptomsMain where SymptomName='" & Replace(SymptomName, "'", "''") & "'"

        Try
            Dim symptomsMain_data As renveNix.GetData = New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim SymptomsMains As New DataSet()
            SymptomsMains = symptomsMain_data.ReadData(strSQL)
            For Each SymptomsMain As DataRow In SymptomsMains.Tables(0).Rows
                ' Prefixing with "" turns a null Detail into an empty string instead of failing
                ' the assignment.
                GetSymptomDetails = "" & SymptomsMain("Detail")
            Next

        Catch ex As Exception
            ' On a query error the function logs it and returns the value it already held.
            Dim ErrorLogging As renveNix.ErrorLogging = New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ErrorLogging.LogError(strAssemblyName, strMethodName, ex.Message)
        End Try
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
