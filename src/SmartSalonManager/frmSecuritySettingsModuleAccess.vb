' Lets an administrator grant or revoke module permissions for each login, stored as one row per
' login in the SecuritySettings table. When the form loads, it first makes sure every employee in
' EmployeesMain with a non-blank LoginID has a SecuritySettings row, then fills the login combo
' from SecuritySettings. Picking a login fetches the employee's FullName and copies that row's
' permission columns into the checkboxes; Save writes every checkbox back in one UPDATE. The
' combo's Text is the key shared by lookup, load and save. PublicVars.strPublicProcedureName is
' set at the start of most routines so that LogError messages name the routine that failed.
Imports System.Data.OleDb

''' <summary>
''' Form whose checkboxes mirror SecuritySettings columns, mostly as View/Modify pairs per module. A
''' few columns have only a View box: ClientIDView, FinancialReportsView and OtherReportsView.
''' </summary>
Public Class frmSecuritySettingsModuleAccess

    ''' <summary>
    ''' The order of steps matters here: the table sync must run before PopulateCombos, or employees
    ''' given a LoginID since the last run would have no row yet and would be missing from the
    ''' combo.
    ''' </summary>
    Private Sub frmSecuritySettingsModuleAccess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Esc now acts like clicking btnClose.
        Me.CancelButton = Me.btnClose
        PopulateSecuritySettingsTable()
        PopulateCombos()
        SetFormProperties()
    End Sub


    ''' <summary>
    ''' Fixed, centred, non-resizable white window. Any failure is swallowed, so a styling problem
    ''' never stops the form from opening.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False

            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The relative path is resolved against the process's current directory. If the icon
            ' file is missing there, the exception lands in the empty Catch; every property set
            ' above has already been applied by then.
            Me.Icon = New System.Drawing.Icon("ss.ico")
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Runs on every load, so it must stay idempotent: InsertEmployeeInfo checks for an existing
    ''' row first, so repeated loads add nothing twice.
    ''' </summary>
    Private Sub PopulateSecuritySettingsTable()
        ' when form loads, cycle through employees main. if LoginID is filled in and not in _securityinfo then insert LoginID and ID

        ' inefficient! better if when login id is saved in employeesmain, it populates a securityinfo record then anytime that record is deleted or the login id changes, then it deletes or updates securityinfo. but this works.

        PublicVars.strPublicProcedureName = System.Reflection.MethodInfo.GetCurrentMethod.Name

        ' There is no Try here, so a failure to open or read propagates out of the Load handler,
        ' and PopulateCombos and SetFormProperties do not run.
        Dim tmpcon As New OleDbConnection(PublicVars.strPublicConnectionString)
        tmpcon.Open()
        Dim tmpcom As New OleDbCommand("Select ID, LoginID from EmployeesMain", tmpcon)
        Dim tmpDR As OleDbDataReader
        tmpDR = tmpcom.ExecuteReader
        Do While tmpDR.Read
            ' A LoginID of "  " trims to "" and is skipped, as is a NULL one. "" & DBNull yields
            ' "", so the second test cannot throw even though And evaluates both sides.
            If Not IsDBNull(tmpDR("LoginID")) And Trim("" & tmpDR("LoginID")) <> "" Then
                ' Called while this reader is still open; InsertEmployeeInfo opens its own
                ' connection for its lookup.
                InsertEmployeeInfo(tmpDR("LoginID"), tmpDR("ID"))
            End If
        Loop
        tmpDR.Close()
        tmpcon.Close()

    End Sub
    ''' <summary>
    ''' Adds a SecuritySettings row for one employee only when no row with that TechnicianID exists.
    ''' A row that already exists is left unchanged, even if its LoginID no longer matches the one
    ''' now in EmployeesMain. New rows get only TechnicianID and LoginID, so their permission
    ''' columns keep whatever defaults the table gives them. Errors are logged rather than raised,
    ''' so one bad employee does not stop the sync loop in the caller.
    ''' </summary>
    Private Sub InsertEmployeeInfo(ByVal LoginID As Object, ByVal EmployeeID As Object)
        Try
            Dim tmpcmdtext As String, tmpconS As OleDbConnection, tmpcomS As OleDbCommand, tmpDEmployees As OleDbDataReader
            ' First check if the record already exists.
            tmpcmdtext = "select ID, LoginID" & _
                        " from SecuritySettings" & _
                        " where TechnicianID = ?"
            ' Create a new connection to the database.
            tmpconS = New OleDbConnection(PublicVars.strPublicConnectionString)
            ' Open the database.
            tmpconS.Open()
            ' Create a new temporary command object.
            tmpcomS = New OleDbCommand(tmpcmdtext, tmpconS)
            ' OleDb binds parameters by position, not by name, so "?" here simply fills the single
            ' placeholder in the WHERE clause.
            tmpcomS.Parameters.AddWithValue("?", EmployeeID)
            ' Create a data reader.
            tmpDEmployees = tmpcomS.ExecuteReader()
            ' Read returning False means no matching row. Only that existence test is used; the
            ' selected columns are never read.
            If Not tmpDEmployees.Read Then
                ' doesn't exist so insert a record
                tmpcmdtext = "Insert into SecuritySettings ("
                tmpcmdtext = tmpcmdtext + "TechnicianID, "
                tmpcmdtext = tmpcmdtext + "LoginID "
                tmpcmdtext = tmpcmdtext + ") Values ( "
                ' Values are built into the SQL text with single quotes doubled. For example, an
                ' ID of 7 becomes '7' and a login of O'Neil becomes 'O''Neil', so an apostrophe
                ' cannot end the literal early.
                tmpcmdtext += "'" & Replace("" & EmployeeID, "'", "''") & "',"
                tmpcmdtext += "'" & Replace("" & LoginID, "'", "''") & "'"

                tmpcmdtext = tmpcmdtext + ")"
                ' The second argument tags the statement with form and routine name, e.g.
                ' "frmSecuritySettingsModuleAccess:InsertEmployeeInfo".
                RunSQL(tmpcmdtext, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
            End If
            ' Close the data reader.
            tmpDEmployees.Close()
            ' Close the connection to the database.
            tmpconS.Close()
        Catch ex As Exception
            ' Overwrites the shared procedure name, which PopulateSecuritySettingsTable had set,
            ' so that the logged message names this routine.
            PublicVars.strPublicProcedureName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError(Me.Name & ": " & PublicVars.strPublicProcedureName & ": " & ex.Message & " ")
        End Try

    End Sub


    ''' <summary>
    ''' Fills cmbLoginID from SecuritySettings rather than EmployeesMain, so a login remains
    ''' selectable after its employee record is gone. Each item carries the row ID together with the
    ''' LoginID.
    ''' </summary>
    Private Sub PopulateCombos()
        PublicVars.strPublicProcedureName = System.Reflection.MethodInfo.GetCurrentMethod.Name

        ' Clearing first means a repeat call rebuilds the list instead of appending duplicates.
        cmbLoginID.Items.Clear()

        ' Can't see security info records in case a previously selected login ID has been deleted from employees main
        '  and they are no longer in the combo list. 

        Try
            Dim tmpcmdtext As String, tmpCon As OleDbConnection, tmpCom As OleDbCommand, tmpDR As OleDbDataReader
            ' Sorting by LoginID gives an alphabetical combo list without needing the combo's own
            ' Sorted property.
            tmpcmdtext = "select ID, LoginID from SecuritySettings order by LoginID"

            tmpCon = New OleDbConnection(PublicVars.strPublicConnectionString)
            ' Open the database.
            tmpCon.Open()
            ' Create a new temporary command object.
            tmpCom = New OleDbCommand(tmpcmdtext, tmpCon)
            ' Create a data reader.
            tmpDR = tmpCom.ExecuteReader()
            Do While tmpDR.Read
                ' Rows whose LoginID is empty or all spaces are not listed, so a blank login can
                ' never be selected and saved.
                If Trim(tmpDR("LoginID")) <> "" Then
                    ' Later queries match on cmbLoginID.Text, so they use whatever text the combo
                    ' shows for the chosen item.
                    cmbLoginID.Items.Add(New VDPair(tmpDR("ID"), tmpDR("LoginID")))
                End If
            Loop
            ' Close the data reader.
            tmpDR.Close()
            ' Close the connection to the database.
            tmpCon.Close()

        Catch ex As Exception
            LogError(Me.Name & ": " & PublicVars.strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' The name lookup runs first, then the permission load. Each opens its own connection, keyed
    ''' by the same combo text.
    ''' </summary>
    Private Sub cmbLoginID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoginID.SelectedIndexChanged
        GetLoginName()
        ReadData()
    End Sub
    ''' <summary>
    ''' Shows the FullName of the first EmployeesMain row whose LoginID equals the combo text. If no
    ''' employee matches, for example one removed after the login was set up, the name box is
    ''' cleared instead of keeping the previous login's name.
    ''' </summary>
    Private Sub GetLoginName()
        PublicVars.strPublicProcedureName = System.Reflection.MethodInfo.GetCurrentMethod.Name
        Try
            Dim tmpcmdtext As String, tmpcon As OleDbConnection, tmpcom As OleDbCommand, tmpDR As OleDbDataReader
            tmpcmdtext = "select ID, FullName from EmployeesMain where LoginID=?"
            tmpcon = New OleDbConnection(PublicVars.strPublicConnectionString)
            ' Open the database.
            tmpcon.Open()
            ' Create a new temporary command object.
            tmpcom = New OleDbCommand(tmpcmdtext, tmpcon)
            tmpcom.Parameters.AddWithValue("?", cmbLoginID.Text)
            ' Create a data reader.
            tmpDR = tmpcom.ExecuteReader()
            ' Select the first record in the data reader object.
            If tmpDR.Read() Then txtLoginName.Text = tmpDR("FullName") Else txtLoginName.Text = ""
            ' Close the data reader.
            tmpDR.Close()
            ' Close the connection to the database.
            tmpcon.Close()
        Catch ex As Exception
            LogError(Me.Name & ": " & PublicVars.strPublicProcedureName & ": " & ex.Message & " ")

        End Try

    End Sub

    ''' <summary>
    ''' Loads the chosen login's permission columns into the checkboxes. A NULL column gives an
    ''' unchecked box; otherwise the box is checked only when the value compares equal to True. If
    ''' no row matches, the loop never runs and every box keeps its previous state. If several rows
    ''' share the LoginID, the last one read decides each box.
    ''' </summary>
    Private Sub ReadData()
        PublicVars.strPublicProcedureName = System.Reflection.MethodInfo.GetCurrentMethod.Name

        Dim tmpcmdtext As String, tmpCon As OleDbConnection = Nothing, tmpCom As OleDbCommand, tmpDR As OleDbDataReader = Nothing
        Try
            ' SELECT * is used, so each column referenced below must exist in the table. A missing
            ' one throws and sends control to the Catch.
            tmpcmdtext = "select * from SecuritySettings where LoginID=?"
            tmpCon = New OleDbConnection(PublicVars.strPublicConnectionString)
            ' Open the database.
            tmpCon.Open()
            ' Create a new temporary command object.
            tmpCom = New OleDbCommand(tmpcmdtext, tmpCon)
            tmpCom.Parameters.AddWithValue("?", cmbLoginID.Text)
            ' Create a data reader.
            tmpDR = tmpCom.ExecuteReader()
            Do While tmpDR.Read
                ' populate the checkboxes.
                If Not IsDBNull(tmpDR("SchedulingView")) Or Trim("" & tmpDR("SchedulingView")) <> "" Then
                    If tmpDR("SchedulingView") = True Then
                        chkAppointmentsView.Checked = True
                    Else
                        chkAppointmentsView.Checked = False
                    End If
                Else
                    chkAppointmentsView.Checked = False
                End If
                If Not IsDBNull(tmpDR("SchedulingModify")) Or Trim("" & tmpDR("SchedulingModify")) <> "" Then
                    If tmpDR("SchedulingModify") = True Then
                        chkAppointmentsModify.Checked = True
                    Else
                        chkAppointmentsModify.Checked = False
                    End If
                Else
                    chkAppointmentsModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("CustomersModify")) Or Trim("" & tmpDR("CustomersModify")) <> "" Then
                    If tmpDR("CustomersModify") = True Then
                        chkClientsModify.Checked = True
                    Else
                        chkClientsModify.Checked = False
                    End If
                Else
                    chkClientsModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("CustomersView")) Or Trim("" & tmpDR("CustomersView")) <> "" Then
                    If tmpDR("CustomersView") = True Then
                        chkClientsView.Checked = True
                    Else
                        chkClientsView.Checked = False
                    End If
                Else
                    chkClientsView.Checked = False
                End If
                If Not IsDBNull(tmpDR("PackagesModify")) Or Trim("" & tmpDR("PackagesModify")) <> "" Then
                    If tmpDR("PackagesModify") = True Then
                        chkPackagesModify.Checked = True
                    Else
                        chkPackagesModify.Checked = False
                    End If
                Else
                    chkPackagesModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("PackagesView")) Or Trim("" & tmpDR("PackagesView")) <> "" Then
                    If tmpDR("PackagesView") = True Then
                        chkPackagesView.Checked = True
                    Else
                        chkPackagesView.Checked = False
                    End If
                Else
                    chkPackagesView.Checked = False
                End If
                If Not IsDBNull(tmpDR("ClientIDView")) Or Trim("" & tmpDR("ClientIDView")) <> "" Then
                    If tmpDR("ClientIDView") = True Then
                        chkClientIDView.Checked = True
                    Else
                        chkClientIDView.Checked = False
                    End If
                Else
                    chkClientIDView.Checked = False
                End If
                If Not IsDBNull(tmpDR("LaborView")) Or Trim("" & tmpDR("LaborView")) <> "" Then
                    If tmpDR("LaborView") = True Then
                        chkServicesView.Checked = True
                    Else
                        chkServicesView.Checked = False
                    End If
                Else
                    chkServicesView.Checked = False
                End If
                If Not IsDBNull(tmpDR("LaborModify")) Or Trim("" & tmpDR("LaborModify")) <> "" Then
                    If tmpDR("LaborModify") = True Then
                        chkServicesModify.Checked = True
                    Else
                        chkServicesModify.Checked = False
                    End If
                Else
                    chkServicesModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("PackagesView")) Or Trim("" & tmpDR("PackagesView")) <> "" Then
                    If tmpDR("PackagesView") = True Then
                        chkPackagesView.Checked = True
                    Else
                        chkPackagesView.Checked = False
                    End If
                Else
                    chkPackagesView.Checked = False
                End If

                If Not IsDBNull(tmpDR("PackagesModify")) Or Trim("" & tmpDR("PackagesModify")) <> "" Then
                    If tmpDR("PackagesModify") = True Then
                        chkPackagesModify.Checked = True
                    Else
                        chkPackagesModify.Checked = False
                    End If
                Else
                    chkPackagesModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("EmployeesModify")) Or Trim("" & tmpDR("EmployeesModify")) <> "" Then
                    If tmpDR("EmployeesModify") = True Then
                        chkEmployeesModify.Checked = True
                    Else
                        chkEmployeesModify.Checked = False
                    End If
                Else
                    chkEmployeesModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("EmployeesView")) Or Trim("" & tmpDR("EmployeesView")) <> "" Then
                    If tmpDR("EmployeesView") = True Then
                        chkEmployeesView.Checked = True
                    Else
                        chkEmployeesView.Checked = False
                    End If
                Else
                    chkEmployeesView.Checked = False
                End If
                If Not IsDBNull(tmpDR("PartsModify")) Or Trim("" & tmpDR("PartsModify")) <> "" Then
                    If tmpDR("PartsModify") = True Then
                        chkProductsModify.Checked = True
                    Else
                        chkProductsModify.Checked = False
                    End If
                Else
                    chkProductsModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("PartsView")) Or Trim("" & tmpDR("PartsView")) <> "" Then
                    If tmpDR("PartsView") = True Then
                        chkProductsView.Checked = True
                    Else
                        chkProductsView.Checked = False
                    End If
                Else
                    chkProductsView.Checked = False
                End If

                If Not IsDBNull(tmpDR("TanApptsView")) Or Trim("" & tmpDR("TanApptsView")) <> "" Then
                    If tmpDR("TanApptsView") = True Then
                        chkTanApptsView.Checked = True
                    Else
                        chkTanApptsView.Checked = False
                    End If
                Else
                    chkTanApptsView.Checked = False
                End If
                If Not IsDBNull(tmpDR("TanApptsModify")) Or Trim("" & tmpDR("TanApptsModify")) <> "" Then
                    If tmpDR("TanApptsModify") = True Then
                        chkTanApptsModify.Checked = True
                    Else
                        chkTanApptsModify.Checked = False
                    End If
                Else
                    chkTanApptsModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("TanSvcesView")) Or Trim("" & tmpDR("TanSvcesView")) <> "" Then
                    If tmpDR("TanSvcesView") = True Then
                        chkTanSvcesView.Checked = True
                    Else
                        chkTanSvcesView.Checked = False
                    End If
                Else
                    chkTanSvcesView.Checked = False
                End If
                If Not IsDBNull(tmpDR("TanSvcesModify")) Or Trim("" & tmpDR("TanSvcesModify")) <> "" Then
                    If tmpDR("TanSvcesModify") = True Then
                        chkTanSvcesModify.Checked = True
                    Else
                        chkTanSvcesModify.Checked = False
                    End If
                Else
                    chkTanSvcesModify.Checked = False
                End If

                If Not IsDBNull(tmpDR("TanPkgsView")) Or Trim("" & tmpDR("TanPkgsView")) <> "" Then
                    If tmpDR("TanPkgsView") = True Then
                        chkTanPkgsView.Checked = True
                    Else
                        chkTanPkgsView.Checked = False
                    End If
                Else
                    chkTanPkgsView.Checked = False
                End If
                If Not IsDBNull(tmpDR("TanPkgsModify")) Or Trim("" & tmpDR("TanPkgsModify")) <> "" Then
                    If tmpDR("TanPkgsModify") = True Then
                        chkTanPkgsModify.Checked = True
                    Else
                        chkTanPkgsModify.Checked = False
                    End If
                Else
                    chkTanPkgsModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("TanBedsView")) Or Trim("" & tmpDR("TanBedsView")) <> "" Then
                    If tmpDR("TanBedsView") = True Then
                        chkTanBedsView.Checked = True
                    Else
                        chkTanBedsView.Checked = False
                    End If
                Else
                    chkTanBedsView.Checked = False
                End If
                If Not IsDBNull(tmpDR("TanBedsModify")) Or Trim("" & tmpDR("TanBedsModify")) <> "" Then
                    If tmpDR("TanBedsModify") = True Then
                        chkTanBedsModify.Checked = True
                    Else
                        chkTanBedsModify.Checked = False
                    End If
                Else
                    chkTanBedsModify.Checked = False
                End If

                If Not IsDBNull(tmpDR("ResourcesModify")) Or Trim("" & tmpDR("ResourcesModify")) <> "" Then
                    If tmpDR("ResourcesModify") = True Then
                        chkResourcesModify.Checked = True
                    Else
                        chkResourcesModify.Checked = False
                    End If
                Else
                    chkResourcesModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("ResourcesView")) Or Trim("" & tmpDR("ResourcesView")) <> "" Then
                    If tmpDR("ResourcesView") = True Then
                        chkResourcesView.Checked = True
                    Else
                        chkResourcesView.Checked = False
                    End If
                Else
                    chkResourcesView.Checked = False
                End If
                If Not IsDBNull(tmpDR("ResourcesApptsModify")) Or Trim("" & tmpDR("ResourcesApptsModify")) <> "" Then
                    If tmpDR("ResourcesApptsModify") = True Then
                        chkResApptsModify.Checked = True
                    Else
                        chkResApptsModify.Checked = False
                    End If
                Else
                    chkResApptsModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("ResourcesApptsView")) Or Trim("" & tmpDR("ResourcesApptsView")) <> "" Then
                    If tmpDR("ResourcesApptsView") = True Then
                        chkResApptsView.Checked = True
                    Else
                        chkResApptsView.Checked = False
                    End If
                Else
                    chkResApptsView.Checked = False
                End If
                If Not IsDBNull(tmpDR("SalesTicketsModify")) Or Trim("" & tmpDR("SalesTicketsModify")) <> "" Then
                    If tmpDR("SalesTicketsModify") = True Then
                        chkSalesModify.Checked = True
                    Else
                        chkSalesModify.Checked = False
                    End If
                Else
                    chkSalesModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("SalesTicketsView")) Or Trim("" & tmpDR("SalesTicketsView")) <> "" Then
                    If tmpDR("SalesTicketsView") = True Then
                        chkSalesView.Checked = True
                    Else
                        chkSalesView.Checked = False
                    End If
                Else
                    chkSalesView.Checked = False
                End If
                If Not IsDBNull(tmpDR("SuppliersView")) Or Trim("" & tmpDR("SuppliersView")) <> "" Then
                    If tmpDR("SuppliersView") = True Then
                        chkSuppliersView.Checked = True
                    Else
                        chkSuppliersView.Checked = False
                    End If
                Else
                    chkSuppliersView.Checked = False
                End If
                If Not IsDBNull(tmpDR("SuppliersModify")) Or Trim("" & tmpDR("SuppliersModify")) <> "" Then
                    If tmpDR("SuppliersModify") = True Then
                        chkSuppliersModify.Checked = True
                    Else
                        chkSuppliersModify.Checked = False
                    End If
                Else
                    chkSuppliersModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("GiftCertsView")) Or Trim("" & tmpDR("GiftCertsView")) <> "" Then
                    If tmpDR("GiftCertsView") = True Then
                        chkGiftCertsView.Checked = True
                    Else
                        chkGiftCertsView.Checked = False
                    End If
                Else
                    chkGiftCertsView.Checked = False
                End If
                If Not IsDBNull(tmpDR("GiftCertsModify")) Or Trim("" & tmpDR("GiftCertsModify")) <> "" Then
                    If tmpDR("GiftCertsModify") = True Then
                        chkGiftCertsModify.Checked = True
                    Else
                        chkGiftCertsModify.Checked = False
                    End If
                Else
                    chkGiftCertsModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("MarketingView")) Or Trim("" & tmpDR("MarketingView")) <> "" Then
                    If tmpDR("MarketingView") = True Then
                        chkMarketingView.Checked = True
                    Else
                        chkMarketingView.Checked = False
                    End If
                Else
                    chkMarketingView.Checked = False
                End If
                If Not IsDBNull(tmpDR("MarketingModify")) Or Trim("" & tmpDR("MarketingModify")) <> "" Then
                    If tmpDR("MarketingModify") = True Then
                        chkMarketingModify.Checked = True
                    Else
                        chkMarketingModify.Checked = False
                    End If
                Else
                    chkMarketingModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("OnlineView")) Or Trim("" & tmpDR("OnlineView")) <> "" Then
                    If tmpDR("OnlineView") = True Then
                        chkOnlineView.Checked = True
                    Else
                        chkOnlineView.Checked = False
                    End If
                Else
                    chkOnlineView.Checked = False
                End If
                If Not IsDBNull(tmpDR("OnlineModify")) Or Trim("" & tmpDR("OnlineModify")) <> "" Then
                    If tmpDR("OnlineModify") = True Then
                        chkOnlineModify.Checked = True
                    Else
                        chkOnlineModify.Checked = False
                    End If
                Else
                    chkOnlineModify.Checked = False
                End If
                If Not IsDBNull(tmpDR("FinancialReportsView")) Or Trim("" & tmpDR("FinancialReportsView")) <> "" Then
                    If tmpDR("FinancialReportsView") = True Then
                        chkFinancialReportsView.Checked = True
                    Else
                        chkFinancialReportsView.Checked = False
                    End If
                Else
                    chkFinancialReportsView.Checked = False
                End If
                If Not IsDBNull(tmpDR("OtherReportsView")) Or Trim("" & tmpDR("OtherReportsView")) <> "" Then
                    If tmpDR("OtherReportsView") = True Then
                        chkOtherReportsView.Checked = True
                    Else
                        chkOtherReportsView.Checked = False
                    End If
                Else
                    chkOtherReportsView.Checked = False
                End If
            Loop
            ' Close the data reader.
            tmpDR.Close()
            ' Close the connection to the database.
            tmpCon.Close()
        Catch ex As Exception
            LogError(Me.Name & ": " & PublicVars.strPublicProcedureName & ": " & ex.Message & " ")
            ' The reader and connection were declared outside the Try as Nothing, so here they are
            ' closed only if they were created before the failure.
            If tmpDR IsNot Nothing Then tmpDR.Close()
            If tmpCon IsNot Nothing Then tmpCon.Close()
            ' After a failed load, every box is reset and the combo and name are blanked, so a
            ' half-filled set of permissions cannot be saved against the selected login.
            ClearFields()
        End Try


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        WriteData()
    End Sub

    ''' <summary>
    ''' Builds one UPDATE that writes all permission columns for the login in the combo, then runs
    ''' it with RunSQL. There is no Try, so any exception RunSQL raises reaches the click handler.
    ''' </summary>
    Private Sub WriteData()
        PublicVars.strPublicProcedureName = System.Reflection.MethodInfo.GetCurrentMethod.Name
        Dim strSQL As String
        ' CheckState concatenates as its numeric value, so each column gets 0 for Unchecked or 1
        ' for Checked, e.g. "SchedulingView=1, CustomersView=0, ". None of these boxes is
        ' three-state in the designer, so 2 (Indeterminate) cannot come from a click.
        strSQL = "Update SecuritySettings SET "
        ' Update the data.
        strSQL = strSQL & "SchedulingView=" & chkAppointmentsView.CheckState & ", "
        strSQL = strSQL & "SchedulingModify=" & chkAppointmentsModify.CheckState & ", "
        strSQL = strSQL & "CustomersView=" & chkClientsView.CheckState & ", "
        strSQL = strSQL & "CustomersModify=" & chkClientsModify.CheckState & ", "
        strSQL = strSQL & "ClientIDView=" & chkClientIDView.CheckState & ", "
        strSQL = strSQL & "PackagesModify=" & chkPackagesModify.CheckState & ", "
        strSQL = strSQL & "PackagesView=" & chkPackagesView.CheckState & ", "
        strSQL = strSQL & "LaborView=" & chkServicesView.CheckState & ", "
        strSQL = strSQL & "LaborModify=" & chkServicesModify.CheckState & ", "
        strSQL = strSQL & "EmployeesView=" & chkEmployeesView.CheckState & ", "
        strSQL = strSQL & "EmployeesModify=" & chkEmployeesModify.CheckState & ", "
        strSQL = strSQL & "PartsView=" & chkProductsView.CheckState & ", "
        strSQL = strSQL & "PartsModify=" & chkProductsModify.CheckState & ", "

        strSQL = strSQL & "TanApptsView=" & chkTanApptsView.CheckState & ", "
        strSQL = strSQL & "TanApptsModify=" & chkTanApptsModify.CheckState & ", "
        strSQL = strSQL & "TanSvcesView=" & chkTanSvcesView.CheckState & ", "
        strSQL = strSQL & "TanSvcesModify=" & chkTanSvcesModify.CheckState & ", "
        strSQL = strSQL & "TanPkgsView=" & chkTanPkgsView.CheckState & ", "
        strSQL = strSQL & "TanPkgsModify=" & chkTanPkgsModify.CheckState & ", "
        strSQL = strSQL & "TanBedsView=" & chkTanBedsView.CheckState & ", "
        strSQL = strSQL & "TanBedsModify=" & chkTanBedsModify.CheckState & ", "


        strSQL = strSQL & "ResourcesView=" & chkResourcesView.CheckState & ", "
        strSQL = strSQL & "ResourcesModify=" & chkResourcesModify.CheckState & ", "

        strSQL = strSQL & "ResourcesApptsView=" & chkResApptsView.CheckState & ", "
        strSQL = strSQL & "ResourcesApptsModify=" & chkResApptsModify.CheckState & ", "


        strSQL = strSQL & "SalesTicketsView=" & chkSalesView.CheckState & ", "
        strSQL = strSQL & "SalesTicketsModify=" & chkSalesModify.CheckState & ", "
        strSQL = strSQL & "SuppliersView=" & chkSuppliersView.CheckState & ", "
        strSQL = strSQL & "SuppliersModify=" & chkSuppliersModify.CheckState & ", "
        strSQL = strSQL & "GiftCertsView=" & chkGiftCertsView.CheckState & ", "
        strSQL = strSQL & "GiftCertsModify=" & chkGiftCertsModify.CheckState & ", "
        strSQL = strSQL & "MarketingView=" & chkMarketingView.CheckState & ", "
        strSQL = strSQL & "MarketingModify=" & chkMarketingModify.CheckState & ", "
        strSQL = strSQL & "OnlineView=" & chkOnlineView.CheckState & ", "
        strSQL = strSQL & "OnlineModify=" & chkOnlineModify.CheckState & ", "
        strSQL = strSQL & "FinancialReportsView=" & chkFinancialReportsView.CheckState & ", "
        ' The last assignment ends with a space instead of a comma, so the WHERE clause that
        ' follows produces valid SQL.
        strSQL = strSQL & "OtherReportsView=" & chkOtherReportsView.CheckState & " "
        ' The login is matched as text with apostrophes doubled. If the combo is blank, the
        ' statement targets LoginID='', a value PopulateCombos never lists.
        strSQL = strSQL & "where LoginID='" & Replace(cmbLoginID.Text, "'", "''") & "'"
        RunSQL(strSQL, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        ' Shown once RunSQL returns, whether or not any row matched the WHERE clause.
        MsgBox("Security Settings Saved.")
    End Sub

    ''' <summary>
    ''' Unchecks every permission box and blanks the login and name. Its only caller is ReadData's
    ''' Catch, after a load fails.
    ''' </summary>
    Private Sub ClearFields()
        chkOnlineModify.Checked = False
        chkOnlineView.Checked = False
        chkMarketingModify.Checked = False
        chkMarketingView.Checked = False
        chkPackagesModify.Checked = False
        chkPackagesView.Checked = False
        chkGiftCertsModify.Checked = False
        chkGiftCertsView.Checked = False
        chkAppointmentsView.Checked = False
        chkAppointmentsModify.Checked = False
        chkClientsView.Checked = False
        chkClientsModify.Checked = False
        chkServicesView.Checked = False
        chkServicesModify.Checked = False
        chkEmployeesView.Checked = False
        chkEmployeesModify.Checked = False
        chkProductsView.Checked = False
        chkProductsModify.Checked = False

        chkTanApptsView.Checked = False
        chkTanApptsModify.Checked = False
        chkTanSvcesView.Checked = False
        chkTanSvcesModify.Checked = False
        chkTanBedsView.Checked = False
        chkTanBedsModify.Checked = False
        chkTanPkgsView.Checked = False
        chkTanPkgsModify.Checked = False

        chkTanApptsView.Checked = False
        chkTanApptsModify.Checked = False

        chkTanApptsView.Checked = False
        chkTanApptsModify.Checked = False

        chkTanApptsView.Checked = False

        chkResApptsView.Checked = False
        chkResApptsModify.Checked = False
        chkResourcesView.Checked = False
        chkResourcesModify.Checked = False

        chkSalesView.Checked = False
        chkSalesModify.Checked = False
        chkSuppliersView.Checked = False
        chkSuppliersModify.Checked = False
        chkFinancialReportsView.Checked = False
        chkOtherReportsView.Checked = False
        chkClientIDView.Checked = False
        chkFinancialReportsView.Checked = False
        chkOtherReportsView.Checked = False

        ' Blanking the combo text means a later Save would target LoginID='' until a login is
        ' chosen again.
        cmbLoginID.Text = ""
        txtLoginName.Text = ""
    End Sub


    ''' <summary>
    ''' Sets every permission box to chkSelectAll's new state, so unchecking it also clears boxes
    ''' that were ticked one by one. ReadData never sets chkSelectAll, so after a login is loaded
    ''' its state need not match the boxes.
    ''' </summary>
    Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        Dim tmpboolean As Boolean
        ' tmpboolean simply copies chkSelectAll.Checked and is applied to each box below.
        If chkSelectAll.Checked = True Then
            tmpboolean = True
        Else
            tmpboolean = False
        End If
        chkOnlineModify.Checked = tmpboolean
        chkOnlineView.Checked = tmpboolean
        chkMarketingModify.Checked = tmpboolean
        chkMarketingView.Checked = tmpboolean
        chkPackagesModify.Checked = tmpboolean
        chkPackagesView.Checked = tmpboolean
        chkGiftCertsModify.Checked = tmpboolean
        chkGiftCertsView.Checked = tmpboolean
        chkAppointmentsView.Checked = tmpboolean
        chkAppointmentsModify.Checked = tmpboolean
        chkClientsView.Checked = tmpboolean
        chkClientsModify.Checked = tmpboolean
        chkServicesView.Checked = tmpboolean
        chkServicesModify.Checked = tmpboolean
        chkEmployeesView.Checked = tmpboolean
        chkEmployeesModify.Checked = tmpboolean
        chkProductsView.Checked = tmpboolean
        chkProductsModify.Checked = tmpboolean


        chkTanApptsView.Checked = tmpboolean
        chkTanApptsModify.Checked = tmpboolean
        chkTanSvcesView.Checked = tmpboolean
        chkTanSvcesModify.Checked = tmpboolean
        chkTanPkgsView.Checked = tmpboolean
        chkTanPkgsModify.Checked = tmpboolean
        chkTanBedsView.Checked = tmpboolean
        chkTanBedsModify.Checked = tmpboolean

        chkTanApptsView.Checked = tmpboolean
        chkTanApptsModify.Checked = tmpboolean

        chkTanApptsView.Checked = tmpboolean
        chkTanApptsModify.Checked = tmpboolean

        chkTanApptsView.Checked = tmpboolean

        chkResApptsView.Checked = tmpboolean
        chkResApptsModify.Checked = tmpboolean

        chkResourcesView.Checked = tmpboolean
        chkResourcesModify.Checked = tmpboolean

        chkSalesView.Checked = tmpboolean
        chkSalesModify.Checked = tmpboolean

        chkSuppliersView.Checked = tmpboolean
        chkSuppliersModify.Checked = tmpboolean

        chkFinancialReportsView.Checked = tmpboolean

        chkOtherReportsView.Checked = tmpboolean

        chkClientIDView.Checked = tmpboolean
        chkFinancialReportsView.Checked = tmpboolean
        chkOtherReportsView.Checked = tmpboolean

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub


End Class
