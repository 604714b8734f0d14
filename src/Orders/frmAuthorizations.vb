' Manages the authorizations for the order whose ID frmMain.intOrderID holds: it lists them, loads
' a selected one into the editing controls, and adds, updates or deletes rows in the
' Authorizations table through SQL built from the control values. On load it clears the controls,
' fills the list, and fills the service combo with the order's labor items and the employee combo
' with all employees. Selection handlers keep three form fields in step with the controls (the
' authorization ID, the employee ID and the order item ID), and Validations and WriteData then
' read those fields. Add and Update set strButtonClicked before calling Validations, which reports
' through booPassValidations, and WriteData runs only when that flag is True. Failures while
' reading data are logged with the assembly and method name instead of being shown to the user.
Imports System.Reflection

Public Class frmAuthorizations
    Dim FormattingProcs As New renveNix.FormattingProcs
    Dim strSQL As String
    ''' <summary>
    ''' Holds "Add" or "Update"; Validations runs the duplicate check only for "Add", and WriteData
    ''' fetches a new row ID only for "Add".
    ''' </summary>
    Dim strButtonClicked As String
    ''' <summary>
    ''' ID of the record being edited; set by a list selection or by GetMainID on Add, and it is the
    ''' target of both the UPDATE and the DELETE.
    ''' </summary>
    Dim intAuthorizationID As Integer
    Dim intEmployeeID As Integer
    Dim intOrdersItemsID As Integer
    ''' <summary>
    ''' Output of Validations; each button handler must call Validations first and then read this
    ''' flag.
    ''' </summary>
    Dim booPassValidations As Boolean

    Private Sub frmAuthorizations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ClearFields runs before the list and combos are filled, so the form opens with empty
        ' controls, zero IDs and the date reset.
        SetFormProperties()
        CancelButton = btnClose
        ClearFields()
        Me.Text = "Customer Authorizations"
        FillListBox()
        PopulateCombos()
    End Sub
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
    Private Sub FillListBox()
        ListBox1.Items.Clear()
        ' Only authorizations of the order currently open in frmMain are listed; each list entry
        ' keeps the row ID as its value and the description as its text.
        strSQL = "select ID, AuthorizedServiceDescription from Authorizations where OrderID=" & frmMain.intOrderID
        Try
            Dim oGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dsList As New DataSet
            dsList = oGetData.ReadData(strSQL)
            For Each row As DataRow In dsList.Tables(0).Rows
                ListBox1.Items.Add(New VDPair(row.Item("ID"), row.Item("AuthorizedServiceDescription")))
            Next
        Catch ex As Exception
            Dim strAppName As String
            Dim strProcName As String
            Dim strError As String
            Dim oLogError As New renveNix.ErrorLogging
            strAppName = [Assembly].GetExecutingAssembly.GetName.Name
            strProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            strError = ex.Message
            oLogError.LogError(strAppName, strProcName, strError)
        End Try
    End Sub
    Private Sub ClearFields()
        Dim oTranslateDates As New renveNix.TranslateDates
        cmbAuthorizedServiceDescription.Text = ""
        txtAuthorizedAmount.Text = ""
        txtApprovedBy.Text = ""
        cmbApprovalMethod.Text = ""
        ' Resetting the IDs matters: a stale employee or item ID would otherwise pass validation
        ' or be written into the next record.
        intEmployeeID = 0
        intOrdersItemsID = 0
        dtDateApproved.Value = oTranslateDates.MakeUSDateLongDate(Date.Now)
        txtNotes.Text = ""
        cmbEmployee.Text = ""
    End Sub
    Private Sub PopulateCombos()

        cmbApprovalMethod.Items.Clear()
        cmbApprovalMethod.Items.Add("Telephone")
        cmbApprovalMethod.Items.Add("In Person")

        cmbAuthorizedServiceDescription.Items.Clear()
        ' Only labor items of the current order are offered, sorted by name, and each entry keeps
        ' the OrdersItems ID for the selection handler.
        strSQL = "select ID, ItemName from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.Labor & " and OrderID=" & frmMain.intOrderID & " order by ItemName"
        Try
            Dim oGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dsList As New DataSet
            dsList = oGetData.ReadData(strSQL)
            For Each row As DataRow In dsList.Tables(0).Rows
                cmbAuthorizedServiceDescription.Items.Add(New VDPair(row.Item("ID"), row.Item("ItemName")))
            Next
        Catch ex As Exception
            Dim strAppName As String
            Dim strProcName As String
            Dim strError As String
            Dim oLogError As New renveNix.ErrorLogging
            strAppName = [Assembly].GetExecutingAssembly.GetName.Name
            strProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            strError = ex.Message
            oLogError.LogError(strAppName, strProcName, strError)
        End Try

        ' Each query has its own Try, so a failure loading services still lets the employee list
        ' load.
        cmbEmployee.Items.Clear()
        strSQL = "select ID, Lastname, FullName from EmployeesMain order by LastName"
        Try
            Dim oGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dsList As New DataSet
            dsList = oGetData.ReadData(strSQL)
            For Each row As DataRow In dsList.Tables(0).Rows
                ' Prefixing "" turns a null FullName into an empty string, so the concatenation
                ' does not fail on DBNull; rows are ordered by last name but display the full
                ' name.
                cmbEmployee.Items.Add(New VDPair(row.Item("ID"), "" & row.Item("FullName")))
            Next
        Catch ex As Exception
            Dim strAppName As String
            Dim strProcName As String
            Dim strError As String
            Dim oLogError As New renveNix.ErrorLogging
            strAppName = [Assembly].GetExecutingAssembly.GetName.Name
            strProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            strError = ex.Message
            oLogError.LogError(strAppName, strProcName, strError)
        End Try
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            ' Clearing the list can raise this event with no selected item; reading Value then
            ' throws, and the empty Catch leaves intAuthorizationID unchanged.
            intAuthorizationID = CType(ListBox1.SelectedItem, VDPair).Value
            If intAuthorizationID > 0 Then
                ReadData()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        strButtonClicked = "Add"
        Validations()
        If booPassValidations = False Then Exit Sub
        WriteData()
    End Sub
    Private Sub WriteData()
        Dim oDBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        If strButtonClicked = "Add" Then
            ' On Add, the ID returned here becomes the WHERE target of the UPDATE below, so a new
            ' authorization is written by filling in that row rather than by an INSERT.
            intAuthorizationID = oDBGetSetCommon.GetMainID("Authorizations", "AuthorizedServiceDescription", PublicVars.PublicLoginID)
        End If
        strSQL = "Update Authorizations SET "
        strSQL = strSQL & "OrderID=" & frmMain.intOrderID & ", "
        strSQL = strSQL & "OrdersItemsID=" & intOrdersItemsID & ", "
        ' Doubling single quotes keeps typed text inside the SQL literal, for example it's becomes
        ' it''s.
        strSQL = strSQL & "AuthorizedServiceDescription='" & cmbAuthorizedServiceDescription.Text.Replace("'", "''") & "', "
        ' Commas are stripped so Val reads the whole number: "1,234.50" becomes "1234.50", Val
        ' gives 1234.5, and Str writes " 1234.5" with a period whatever the user's locale; an
        ' empty box gives 0, and "12abc" gives 12.
        strSQL = strSQL & "AuthorizedAmount=" & Str(Val(txtAuthorizedAmount.Text.Replace(",", ""))) & ", "
        strSQL = strSQL & "ApprovedBy='" & txtApprovedBy.Text.Replace("'", "''") & "', "
        strSQL = strSQL & "ApprovalMethod='" & cmbApprovalMethod.Text.Replace("'", "''") & "', "
        strSQL = strSQL & "EmployeeID=" & intEmployeeID & ", "
        ' Invariant culture formats the date month-first with a 24-hour time, independent of the
        ' user's regional settings.
        strSQL = strSQL & "DateApproved='" & dtDateApproved.Value.ToString(Globalization.CultureInfo.InvariantCulture) & "', "
        strSQL = strSQL & "Notes='" & txtNotes.Text.Replace("'", "''") & "' "
        strSQL = strSQL & "where ID=" & intAuthorizationID
        Dim oRunSql As New renveNix.RunSql(PublicVars.PublicConnectionString)
        oRunSql.RunQuery(strSQL, "ActivationProcs:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)

        ' The controls are cleared and the list reloaded so that a newly added record appears.
        ClearFields()
        FillListBox()
    End Sub
    Private Sub Validations()
        booPassValidations = True
        ' Each comparison is evaluated first and then tested against False, so the method must be
        ' exactly one of the two combo entries; typed variants fail.
        If cmbApprovalMethod.Text = "Telephone" = False And cmbApprovalMethod.Text = "In Person" = False Then
            booPassValidations = False
            MsgBox("Invalid approval method.")
            Exit Sub
        End If
        ' The employee ID is set only by picking from the employee combo or by ReadData, so typed
        ' employee text alone does not pass this check.
        If intEmployeeID = 0 Then
            booPassValidations = False
            MsgBox("Invalid received by.")
            Exit Sub
        End If
        If cmbAuthorizedServiceDescription.Text.Trim = "" Then
            booPassValidations = False
            MsgBox("Invalid service.")
            Exit Sub
        End If
        If txtApprovedBy.Text.Trim = "" Then
            booPassValidations = False
            MsgBox("Invalid approval by.")
            Exit Sub
        End If
        'Check for duplicate items in Authorizations.
        If strButtonClicked = "Add" Then

            ' An item that already has an authorization blocks a second one, but only when adding;
            ' an update may keep its own item.
            strSQL = "select ID from Authorizations where OrdersItemsID=" & intOrdersItemsID
            Try
                Dim oGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim dsCheck As New DataSet
                dsCheck = oGetData.ReadData(strSQL)
                If dsCheck.Tables(0).Rows.Count > 0 Then
                    booPassValidations = False
                    MsgBox("Approval for this item already exists.")
                    Exit Sub
                End If
            Catch ex As Exception
                Dim strAppName As String
                Dim strProcName As String
                Dim strError As String
                Dim oLogError As New renveNix.ErrorLogging
                strAppName = [Assembly].GetExecutingAssembly.GetName.Name
                strProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
                strError = ex.Message
                oLogError.LogError(strAppName, strProcName, strError)
            End Try
        End If
    End Sub
    Private Sub cmbEmployee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEmployee.SelectedIndexChanged
        Try
            ' Throws when the selection is cleared; the empty Catch keeps the previous employee
            ' ID.
            intEmployeeID = CType(cmbEmployee.SelectedItem, VDPair).Value
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        strButtonClicked = "Update"
        Validations()
        ' Unlike Add, the update reuses intAuthorizationID from the last list selection or the
        ' last Add.
        If booPassValidations = True Then
            WriteData()
            ClearFields()
        End If
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim strQuest As String
        Dim msgAns As DialogResult
        strQuest = "Delete?"
        msgAns = MessageBox.Show(strQuest, "", MessageBoxButtons.YesNo)
        If msgAns.Equals(DialogResult.Yes) Then
            Dim strSQLdelete As String
            ' Deletes whichever record intAuthorizationID last pointed to; the confirmation text
            ' does not name it.
            strSQLdelete = "DELETE FROM Authorizations where ID=" & intAuthorizationID
            Dim oRunSql As New renveNix.RunSql(PublicVars.PublicConnectionString)
            oRunSql.RunQuery(strSQLdelete, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            Dim oPause As New renveNix.Utils
            oPause.PauseTime(0)
            FillListBox()
        End If
        ' Clearing and reloading run whether or not the delete was confirmed, so No also discards
        ' unsaved edits in the controls.
        ClearFields()
        FillListBox()
    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ClearFields()
    End Sub
    Private Sub ReadData()
        ' This object is used only to turn the stored EmployeeID into the full name shown in the
        ' employee combo.
        Dim oDBGetSet As New renveNix.DBGetSetEmployees(PublicVars.PublicConnectionString)
        strSQL = "select * from Authorizations where ID=" & intAuthorizationID
        Try
            Dim oGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dsList As New DataSet
            dsList = oGetData.ReadData(strSQL)
            ' The query filters on the row ID, so this loop copies at most one record into the
            ' controls.
            For Each row As DataRow In dsList.Tables(0).Rows
                cmbAuthorizedServiceDescription.Text = "" & row.Item("AuthorizedServiceDescription")
                txtAuthorizedAmount.Text = FormattingProcs.FormatNumber2("" & row.Item("AuthorizedAmount"))
                txtApprovedBy.Text = "" & row.Item("ApprovedBy")
                cmbApprovalMethod.Text = "" & row.Item("ApprovalMethod")
                ' Val with a "" prefix turns a null EmployeeID into 0 before the lookup.
                oDBGetSet.GetInfoByID(Val("" & row.Item("EmployeeID")))
                cmbEmployee.Text = oDBGetSet.FullName
                ' A null DateApproved is skipped, and the picker keeps whatever value it held before.
                If Not IsDBNull(row.Item("DateApproved")) Then
                    dtDateApproved.Value = row.Item("DateApproved")
                End If
                txtNotes.Text = "" & row.Item("Notes")
                ' The IDs are copied from the record itself, so a later Update writes back the
                ' same employee and item unless the user picks new ones.
                intEmployeeID = row.Item("EmployeeID")
                intOrdersItemsID = row.Item("OrdersItemsID")
            Next
        Catch ex As Exception
            Dim strAppName As String
            Dim strProcName As String
            Dim strError As String
            Dim oLogError As New renveNix.ErrorLogging
            strAppName = [Assembly].GetExecutingAssembly.GetName.Name
            strProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            strError = ex.Message
            oLogError.LogError(strAppName, strProcName, strError)
        End Try

    End Sub
    Private Sub cmbAuthorizedServiceDescription_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAuthorizedServiceDescription.LostFocus
        ' The amount is refilled each time the service combo loses focus, whether the service was
        ' picked from the list or typed.
        GetPrice()
    End Sub
    Private Sub GetPrice()
        ' The item is matched by its name within the current order; if several items share that
        ' name, the last row's price is used, and if none match the amount is left unchanged.
        strSQL = "select ID, TotalPrice from OrdersItems where ItemName='" & cmbAuthorizedServiceDescription.Text.Replace("'", "''") & "' and OrderID=" & frmMain.intOrderID
        Try
            Dim oGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dsList As New DataSet
            dsList = oGetData.ReadData(strSQL)
            For Each row As DataRow In dsList.Tables(0).Rows
                ' Val turns a null or non-numeric TotalPrice into 0 before formatting.
                txtAuthorizedAmount.Text = FormattingProcs.FormatNumber2(Val("" & row.Item("TotalPrice")))
            Next
        Catch ex As Exception
            Dim strAppName As String
            Dim strProcName As String
            Dim strError As String
            Dim oLogError As New renveNix.ErrorLogging
            strAppName = [Assembly].GetExecutingAssembly.GetName.Name
            strProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            strError = ex.Message
            oLogError.LogError(strAppName, strProcName, strError)
        End Try
    End Sub
    Private Sub cmbAuthorizedServiceDescription_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAuthorizedServiceDescription.SelectedIndexChanged
        Try
            ' This ID feeds the duplicate check and is written as OrdersItemsID. It changes only
            ' when an item is picked, when ReadData loads a record, or when ClearFields resets it.
            intOrdersItemsID = CType(cmbAuthorizedServiceDescription.SelectedItem, VDPair).Value
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbApprovalMethod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbApprovalMethod.SelectedIndexChanged

    End Sub
End Class
