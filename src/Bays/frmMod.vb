' Add/edit dialog for one bay record, opened from the main form. Load picks the mode from
' frmMain.strButtonClicked. Edit reads the existing row by frmMain.BayID. Add reserves a new
' BaysMain ID up front. Saving runs PassValidations, then WriteData, then closes. Every close
' purges blank records and refills the owner's grid, so a row reserved by an abandoned Add is
' removed.
Imports System.Data.SqlClient

Public Class frmMod
    ''' <summary>
    ''' Bay being edited, or the ID reserved for a new bay in Add mode; ReadData and WriteData both
    ''' use it.
    ''' </summary>
    Public intBayID As Integer
    Public strButtonClicked As String
    Public booGridClicked As Boolean
    Public strSQL As String
    Public strDataGridSQL As String
    Private SecurityProcs As New renveNix.Security(PublicConnectionString)
    Private Utils As New renveNix.Utils
    Private booEditRecord As Boolean

    ''' <summary>
    ''' Owner must be the main form, since it is cast here to refresh that form's grid after the
    ''' blank-record cleanup.
    ''' </summary>
    Private Sub frmMod_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'fill the datagrid when form closes
        Dim frmMain As frmMain = Owner
        frmMain.DeleteBlankRecords()
        frmMain.FillDataGrid(frmMain.DataGridSQL)
    End Sub

    Private Sub frmMod_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Escape clicks btnClose, which closes without saving.
        CancelButton = btnClose

        'just in case id was assigned but no data was entered.
        frmMain.DeleteBlankRecords()

        'this form is being called in either Add/Edit mode
        If frmMain.strButtonClicked = "Edit" Then
            Me.Text = "Edit Bay"
            booEditRecord = True
            intBayID = frmMain.BayID
            ReadData()
        Else
            Me.Text = "Add Bay"
            booEditRecord = False
            Dim DBGetSetCommon As New renveNix.DBGetSetCommon(PublicConnectionString)
            ' Reserves a new BaysMain ID tied to the login before anything is typed, so WriteData
            ' can save under it.
            intBayID = DBGetSetCommon.GetMainID("BaysMain", "BayName", PublicLoginID)
        End If

        ' The admin login skips the permission check, so Save stays enabled for it.
        If PublicLoginID <> "admin" Then ValidateSecurity()
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            BackColor = System.Drawing.Color.White
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon path is relative to the working directory; if loading fails, the settings
            ' above have already applied and the error is ignored.
            Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ReadData()
        'populate screen with data
        Dim DBGetSetBays As New renveNix.DBGetSetBays(PublicConnectionString)
        DBGetSetBays.GetInfo(intBayID)

        txtBayName.Text = DBGetSetBays.BayName
        txtNotes.Text = DBGetSetBays.Notes
    End Sub

    Private Function PassValidations() As Boolean
        PassValidations = True
        ' Returns True unless the name is blank or, when adding, a BaysMain row already has that
        ' name; edits skip the duplicate check.
        If Trim(txtBayName.Text) = "" Then
            'verify bay name presence
            PassValidations = False
        Else
            ' check if bay name is not already on database
            If frmMain.strButtonClicked = "Add" Then
                ' Single quotes are doubled so a name containing an apostrophe stays inside the
                ' SQL string literal.
                strSQL = "SELECT * FROM BaysMain where BayName='" & txtBayName.Text.Replace("'", "''") & "'"
                Try
                    Dim GetData As New renveNix.GetData(PublicConnectionString)
                    Dim DsValidate As New DataSet
                    DsValidate = GetData.ReadData(strSQL)
                    ' Any returned row means a duplicate, and one is enough to fail.
                    For Each DtRow As DataRow In DsValidate.Tables(0).Rows
                        PassValidations = False
                        MsgBox("Invalid Bay Name.")
                        Exit For
                    Next
                Catch ex As Exception
                    Dim ErrorLogging As New renveNix.ErrorLogging()
                    Dim strError As String = ex.Message
                    Dim strName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                    Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                    ErrorLogging.LogError(strName, strMethod, strError)
                End Try
            End If
        End If
    End Function

    Private Sub WriteData()
        Dim DBGetSet As New DBGetSet
        DBGetSet.WriteData(intBayID, txtBayName.Text, txtNotes.Text)
        ' The sort order is recomputed only after the write and the pause from Utils.PauseTime.
        Utils.PauseTime(1)
        DBGetSet.UpdateSortOrder()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If PassValidations() = True Then
            WriteData()
            Dim frmMain As New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID)
            frmMain.FillDataGrid(frmMain.DataGridSQL)
            Close()
        End If
    End Sub

    Private Sub ValidateSecurity()
        Dim SecurityProcs As New renveNix.Security(PublicConnectionString)
        ' When login validation is off, the Save button keeps whatever state it already has.
        If Not CBool(frmMain.strValidateLogin) Then Exit Sub
        If SecurityProcs.AllowModify("Bays", PublicLoginID) = True Then
            btnSaveAndClose.Enabled = True
        Else
            btnSaveAndClose.Enabled = False
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
