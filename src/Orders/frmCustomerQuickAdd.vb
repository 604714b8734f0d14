' Adds a customer from just a first and last name, starting with names read from a newly created
' frmFindCustomer. Save runs Validations, which sets booPassValidations; only if it passes does
' WriteData insert the row into CustomersMain. The search box of every open frmFindCustomer is
' then set to the full name, and the form closes. Leaving either name box strips its non-letters.
Imports renveNix
Imports System.Linq

Public Class frmCustomerQuickAdd
    Private FormattingProcs As New FormattingProcs
    Private booPassValidations As Boolean
    Private Sub frmCustomerQuickAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call SetFormProperties()

        ' This is a new instance, not one of the forms already open.
        Dim frmFindCustomer As New frmFindCustomer

        txtFirstName.Text = frmFindCustomer.strClientAddFirstName
        txtLastName.Text = frmFindCustomer.strClientAddLastName

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Call Me.Close()
    End Sub

    Private Sub SetFormProperties()

        Try

            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon file name is PublicAppInitials plus ".ico"; the empty Catch ignores any
            ' failure here, such as a missing icon, so the form still opens.
            Me.Icon = New Icon(PublicAppInitials & ".ico")

        Catch ex As Exception
        End Try

    End Sub


    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Call Validations()

        ' The flag is reset to True on each Validations call, so a failed earlier attempt does not
        ' block a later save.
        If booPassValidations = True Then
            Call WriteData()

            ' Runs after the insert, so the search text names the row just added, e.g. "Ann Lee".
            For Each frmOpenFind As frmFindCustomer In Application.OpenForms.OfType(Of frmFindCustomer)()
                frmOpenFind.cmbFind.Text = txtFirstName.Text & " " & txtLastName.Text
            Next
            Me.Close()
        End If
    End Sub

    Private Sub Validations()
        booPassValidations = True

        ' A name of only spaces trims to "" and fails.
        If Trim(txtFirstName.Text) = "" Or Trim(txtLastName.Text) = "" Then
            Call MsgBox("Invalid name.")
            booPassValidations = False
            Exit Sub
        End If

    End Sub

    Private Sub txtFirstName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.LostFocus
        txtFirstName.Text = FormattingProcs.RemoveNonAlpha(txtFirstName.Text)
    End Sub


    Private Sub txtFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged

    End Sub


    Private Sub txtLastName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.LostFocus
        txtLastName.Text = FormattingProcs.RemoveNonAlpha(txtLastName.Text)
    End Sub

    Private Sub WriteData()
        Dim DBGetSetCommon As New DBGetSetCommon(PublicConnectionString)
        Dim ID As Integer = CInt(DBGetSetCommon.GetMainID("CustomersMain", "FirstName", PublicLoginID))

        Dim strSql As String
        Dim RunSql As RunSql

        strSql = "Insert into CustomersMain ("
        strSql = strSql & "FirstName, "
        strSql = strSql & "LastName, "
        strSql = strSql & "FullName "
        strSql = strSql & ") Values ( "
        ' Single quotes are doubled for SQL, so O'Neil is written as 'O''Neil'; FullName joins
        ' both names with one space.
        strSql = strSql & "'" & Replace(Me.txtFirstName.Text, "'", "''") & "',"
        strSql = strSql & "'" & Replace(Me.txtLastName.Text, "'", "''") & "',"
        strSql = strSql & "'" & Replace(Me.txtFirstName.Text, "'", "''") & " " & Replace(Me.txtLastName.Text, "'", "''") & "')"

        RunSql = New RunSql(PublicConnectionString)
        ' The caller's method name, WriteData, is passed along with the SQL.
        RunSql.RunQuery(strSql, System.Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLastName.Click

    End Sub
End Class
