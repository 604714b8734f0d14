''' <summary>
''' A dialog for adding or editing one department name. On load it asks a new frmDepartmentsMain
''' instance for its button state. In edit mode it takes that form's department ID and loads the
''' row; otherwise it gets an ID from GetMainID. Saving validates the name, writes it with an UPDATE
''' keyed on that ID, and closes the dialog. Every close, whether by save, the close button or
''' Escape, refreshes the list on a new frmDepartmentsMain instance.
''' </summary>
Public Class frmDepartmentsMod

    ''' <summary>
    ''' Key of the row being edited, used by ReadData and WriteData; it is set during Load and reset
    ''' to 0 by ClearFields.
    ''' </summary>
    Private intDepartmentID As Integer
    ''' <summary>
    ''' Set by Validations and read right after it in btnSaveAndClose_Click.
    ''' </summary>
    Private booPassValidations As Boolean
    Public strImageName As String
    Public strContactPhone As String
    Public strDepartmentName As String
    Private strSQL As String

    Private Sub frmDepartmentsMod_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim frmParent As New frmDepartmentsMain
        frmParent.booGridClicked = False
        frmParent.btnEdit.Enabled = False
        frmParent.strSQL = "select ID, DepartmentName from DepartmentsMain order by DepartmentName"
        frmParent.FillListBox()
    End Sub

    Private Sub frmDepartmentsMod_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim frmParent As frmDepartmentsMain
        frmParent = New frmDepartmentsMain
        Me.CancelButton = Me.btnClose 'allow escape key to close form
        frmParent.DeleteBlankRecords()
        If frmParent.strButtonClicked = "Edit" Then
            Me.Text = "Edit Department"
            intDepartmentID = frmParent.intDepartmentID
            If frmParent.strButtonClicked = "Edit" Then ReadData()
        Else
            Me.Text = "Add Department"
            Dim dbGetSet As New renveNix.DBGetSetCommon(PublicConnectionString)
            ' In add mode the ID comes from GetMainID, and WriteData later updates the row with
            ' that ID.
            intDepartmentID = dbGetSet.GetMainID("DepartmentsMain", "DepartmentName", PublicLoginID)
        End If
        SetFormProperties()
        ' Only logins other than admin go through ValidateSecurity; admin keeps
        ' the save button as it is.
        If PublicLoginID <> "admin" Then ValidateSecurity()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle 'no resizing of the form
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub ReadData()
        strSQL = "SELECT * FROM DepartmentsMain where ID=" & intDepartmentID
        Try
            Dim dBase As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = dBase.ReadData(strSQL)
            ' If no row matches, the textbox keeps whatever it held.
            If ds.Tables(0).Rows.Count > 0 Then 'verify that there is at least one record
                Dim dr As DataRow
                For Each dr In ds.Tables(0).Rows
                    intDepartmentID = dr("ID")
                    ' VB concatenation turns a DBNull value into an empty string, so a null name
                    ' shows as blank.
                    txtDepartmentName.Text = "" & dr("DepartmentName")


                Next 'next record
            End If 'no records found
        Catch ex As Exception
            Dim errmsg As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strContext As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            errmsg.LogError(strAppName, strContext, ex.Message)
        End Try
    End Sub

    Private Sub Validations()
        booPassValidations = True
        ' Trim makes a name made only of spaces fail as well.
        If Trim(txtDepartmentName.Text) = "" Then
            booPassValidations = False
            MsgBox("Invalid Department Name")
        End If
    End Sub

    Private Sub WriteData()
        strSQL = "Update DepartmentsMain SET "

        ' Doubling quotes keeps the literal intact, so O'Neil is written as 'O''Neil'.
        strSQL += "DepartmentName='" & Replace(txtDepartmentName.Text, "'", "''") & "'"

        ' With ID 5 and the name Sales, the text becomes: Update DepartmentsMain SET
        ' DepartmentName='Sales'where ID=5.
        strSQL += "where ID=" & intDepartmentID
        Dim runSql As New renveNix.RunSql(PublicConnectionString)
        ' The second argument labels the query as "frmDepartmentsMod:WriteData".
        runSql.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub ClearFields()
        intDepartmentID = 0
        txtDepartmentName.Text = ""
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveAndClose.Click
        Validations()
        ' When validation fails, the message has already been shown and the dialog stays open for
        ' correction.
        If Me.booPassValidations = True Then
            WriteData()
            ClearFields()
            Dim frmParent As New frmDepartmentsMain
            frmParent.FillListBox()
            Me.Close()
        End If
    End Sub

    Private Sub ValidateSecurity()
        ' When login validation is off, the save button keeps its design-time state.
        If PublicValidateLogin = False Then
            'do nothing
        Else
            Dim security As New renveNix.Security(PublicConnectionString)
            Dim booSecurity As Boolean = security.AllowModify("Employees", PublicLoginID)
            If booSecurity = True Then
                btnSaveAndClose.Enabled = True
            Else
                btnSaveAndClose.Enabled = False
            End If
        End If
    End Sub

End Class
