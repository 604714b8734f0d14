' Edits per-login permission flags in the SecuritySettings table: each module has a View and a
' Modify flag, and there is one more ReportsRun flag. On load the form first makes sure every
' employee in EmployeesMain with a non-blank LoginID has a SecuritySettings row, and only then
' fills the login combo from SecuritySettings, so new employees show up in the list. Picking a
' login fills the name box from EmployeesMain and the checkboxes from that login's row. Save
' writes every checkbox back in one UPDATE keyed on the combo text. All database access goes
' through renveNix GetData and RunSql, built from the connection string given to the constructor.
' Failures in the loading methods are logged through renveNix.ErrorLogging, while btnSave_Click
' has no handler of its own.
Imports renveNix
Public Class frmSecurityModuleAccess
    ''' <summary>
    ''' Connection string passed to every renveNix GetData and RunSql this form creates. Only the
    ''' constructor assigns it, so every query the form runs uses the same database.
    ''' </summary>
    Private Property ConnectionString() As String
    ''' <summary>
    ''' Application initials, used twice: to build the icon file name (initials "XY" load "XY.ico")
    ''' and as the value ApplicationTypeDisables passes to
    ''' ApplicationIdentity.IsASalonTypeApplication.
    ''' </summary>
    Private Property AppInitials() As String

    ''' <summary>
    ''' Both values are stored as given, with no checks, before Load fires. This matters because the
    ''' Load handler's database calls, icon lookup and salon test all read them.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
    End Sub

    Private Sub frmSecurityModuleAccess_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Order matters here. PopulateSecuritySettingsTable must run before PopulateCombos so that
    ''' rows it inserts for new employees already appear in the login list. ApplicationTypeDisables
    ''' runs last. PopulateCombos selects no item, so the checkboxes keep their designer state until
    ''' a login is picked.
    ''' </summary>
    Private Sub frmSecurityModuleAccess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Esc then acts as a click on btnClose.
        Me.CancelButton = btnClose
        SetFormProperties()
        PopulateSecuritySettingsTable()
        PopulateCombos()
        ApplicationTypeDisables()
    End Sub

    ''' <summary>
    ''' The empty Catch ignores any failure. Settings applied before the failing line stay in
    ''' effect, and later ones are skipped.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The file name is relative, so it resolves against the process's current directory.
            ' If "XY.ico" is missing or unreadable, the exception is swallowed and the form keeps
            ' its default icon.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds a single UPDATE that covers all 33 flag columns for the chosen login. It reads every
    ''' checkbox regardless of Enabled, so flags that ApplicationTypeDisables greyed out are still
    ''' written with whatever state they hold.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim strSql As String = "Update SecuritySettings SET "
        ' A CheckState enum joined with & is written as its numeric value: Unchecked 0, Checked 1,
        ' Indeterminate 2. With only Estimates view ticked, this begins "EstimatesView=1,
        ' EstimatesModify=0, ".
        strSql = strSql & "EstimatesView=" & chkEstimatesView.CheckState & ", "
        strSql = strSql & "EstimatesModify=" & chkEstimatesModify.CheckState & ", "
        strSql = strSql & "InvoicesView=" & chkInvoicesView.CheckState & ", "
        strSql = strSql & "InvoicesModify=" & chkInvoicesModify.CheckState & ", "
        strSql = strSql & "CustomersView=" & chkCustomersView.CheckState & ", "
        strSql = strSql & "CustomersModify=" & chkCustomersModify.CheckState & ", "
        ' The Technicians checkboxes are stored in the Employees columns; ReadData maps them back
        ' the same way.
        strSql = strSql & "EmployeesView=" & chkTechniciansView.CheckState & ", "
        strSql = strSql & "EmployeesModify=" & chkTechniciansModify.CheckState & ", "
        strSql = strSql & "LaborView=" & chkLaborView.CheckState & ", "
        strSql = strSql & "LaborModify=" & chkLaborModify.CheckState & ", "
        strSql = strSql & "PartsView=" & chkPartsView.CheckState & ", "
        strSql = strSql & "PartsModify=" & chkPartsModify.CheckState & ", "
        strSql = strSql & "SuppliersView=" & chkSuppliersView.CheckState & ", "
        strSql = strSql & "SuppliersModify=" & chkSuppliersModify.CheckState & ", "
        strSql = strSql & "SubletsView=" & chkSubletsView.CheckState & ", "
        strSql = strSql & "SubletsModify=" & chkSubletsModify.CheckState & ", "
        strSql = strSql & "MiscItemsView=" & chkMiscItemsView.CheckState & ", "
        strSql = strSql & "MiscItemsModify=" & chkMiscItemsModify.CheckState & ", "
        strSql = strSql & "FuelOilView=" & chkFuelOilView.CheckState & ", "
        strSql = strSql & "FuelOilModify=" & chkfuelOilModify.CheckState & ", "
        strSql = strSql & "JobPacksView=" & chkJobPacksView.CheckState & ", "
        strSql = strSql & "JobPacksModify=" & chkJobPacksModify.CheckState & ", "
        strSql = strSql & "BaysView=" & chkBaysView.CheckState & ", "
        strSql = strSql & "BaysModify=" & chkBaysModify.CheckState & ", "
        strSql = strSql & "PurchaseOrdersView=" & chkPurchaseOrdersView.CheckState & ", "
        strSql = strSql & "PurchaseOrdersModify=" & chkPurchaseOrdersModify.CheckState & ", "
        strSql = strSql & "ExpensesView=" & chkExpensesView.CheckState & ", "
        strSql = strSql & "ExpensesModify=" & chkExpensesModify.CheckState & ", "
        strSql = strSql & "SalesTicketsView=" & chkSalesTicketsView.CheckState & ", "
        strSql = strSql & "SalesTicketsModify=" & chkSalesTicketsModify.CheckState & ", "
        strSql = strSql & "SchedulingView=" & chkSchedulingView.CheckState & ", "
        strSql = strSql & "SchedulingModify=" & chkSchedulingModify.CheckState & ", "
        ' The last column ends with a space instead of a comma, so the WHERE clause follows a
        ' well-formed SET list.
        strSql = strSql & "ReportsRun=" & chkReportsRun.CheckState & " "
        ' The row is chosen by the combo's Text, not by the ID held in the selected item. Single
        ' quotes are doubled, so O'Neil becomes 'O''Neil'. If no row has that LoginID, nothing
        ' changes; if several do, they all get the same flags.
        strSql = strSql & "where LoginID='" & Replace(cmbLoginID.Text, "'", "''") & "'"
        Dim runSql As New renveNix.RunSql(ConnectionString)
        ' The label argument is built by reflection and reads
        ' "frmSecurityModuleAccess:btnSave_Click", so it follows any rename of the class or
        ' method.
        runSql.RunQuery(strSql, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)
        ' Shown as soon as RunQuery returns. No row count is checked, so the message also appears
        ' when the WHERE clause matched nothing, for example after ClearFields blanked the combo.
        MsgBox("Security Settings Saved.")
    End Sub

    ''' <summary>
    ''' GetLoginName and ReadData both look up by cmbLoginID.Text. If ReadData finds no row, it
    ''' changes no checkbox, so the previous login's ticks stay on screen and would be saved to this
    ''' login.
    ''' </summary>
    Private Sub cmbLoginID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoginID.SelectedIndexChanged
        GetLoginName()
        ReadData()
    End Sub


    ''' <summary>
    ''' Clearing first lets this run again without duplicating items. Rows whose LoginID is empty or
    ''' only spaces are skipped. On failure the error is logged and the combo keeps whatever items
    ''' were added before the exception.
    ''' </summary>
    Private Sub PopulateCombos()
        cmbLoginID.Items.Clear()
        Dim ds As New DataSet
        Dim sqlSelect As String = "select ID, LoginID from SecuritySettings order by LoginID"

        Try
            Dim readData As New renveNix.GetData(ConnectionString)
            Dim dr As DataRow
            ds = New DataSet
            ds = readData.ReadData(sqlSelect)
            For Each dr In ds.Tables(0).Rows
                If dr.Item("LoginID").ToString.Trim <> "" Then
                    ' Each item pairs the row's ID with its LoginID, but ReadData, GetLoginName
                    ' and btnSave_Click all work from the combo Text rather than that ID.
                    cmbLoginID.Items.Add(New VDPair(dr.Item("ID"), dr.Item("LoginID")))
                End If
            Next
        Catch ex As Exception
            ' The same logging pattern is used in every loading method: the component name is the
            ' executing assembly's name, the method name comes from reflection, and only
            ' ex.Message is recorded, not the stack trace.
            Dim errorLogging As New renveNix.ErrorLogging
            Dim componentName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim thisMethod As String = Reflection.MethodBase.GetCurrentMethod.Name
            errorLogging.LogError(componentName, thisMethod, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies one login's flags into the checkboxes. Every returned row is applied in turn, so if
    ''' LoginIDs are duplicated the last row's flags are what show. Any exception, such as a missing
    ''' column or a value that cannot be compared with True, logs the error and calls ClearFields,
    ''' which blanks the whole form.
    ''' </summary>
    Private Sub ReadData()
        Dim sqlSelect As String = String.Empty
        Dim readData As renveNix.GetData
        Dim ds As DataSet
        Dim dr As DataRow
        ' select * is used, so every column name read below must exist in SecuritySettings. A
        ' renamed or missing column throws on its dr.Item call and sends control to the Catch.
        sqlSelect = "select * from SecuritySettings where LoginID='" & Replace(cmbLoginID.Text, "'", "''") & "'"
        Try
            readData = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = readData.ReadData(sqlSelect)
            For Each dr In ds.Tables(0).Rows

                'Estimates
                If Not IsDBNull(dr.Item("EstimatesView")) Or Trim("" & dr.Item("EstimatesView")) <> "" Then
                    ' dr.Item returns Object, so the comparison with True is late-bound. A stored
                    ' True checks the box, False unticks it, and a value that cannot convert to
                    ' Boolean throws into the Catch.
                    If dr.Item("EstimatesView") = True Then
                        chkEstimatesView.Checked = True
                    Else
                        chkEstimatesView.Checked = False
                    End If
                Else
                    chkEstimatesView.Checked = False
                End If

                If Not IsDBNull(dr.Item("EstimatesModify")) Or Trim("" & dr.Item("EstimatesModify")) <> "" Then
                    If dr.Item("EstimatesModify") = True Then
                        chkEstimatesModify.Checked = True
                    Else
                        chkEstimatesModify.Checked = False
                    End If
                Else
                    chkEstimatesModify.Checked = False
                End If


                If Not IsDBNull(dr.Item("InvoicesView")) Or Trim("" & dr.Item("InvoicesView")) <> "" Then
                    If dr.Item("InvoicesView") = True Then
                        chkInvoicesView.Checked = True
                    Else
                        chkInvoicesView.Checked = False
                    End If
                Else
                    chkInvoicesView.Checked = False
                End If

                If Not IsDBNull(dr.Item("InvoicesModify")) Or Trim("" & dr.Item("InvoicesModify")) <> "" Then
                    If dr.Item("InvoicesModify") = True Then
                        chkInvoicesModify.Checked = True
                    Else
                        chkInvoicesModify.Checked = False
                    End If
                Else
                    chkInvoicesModify.Checked = False
                End If

                If Not IsDBNull(dr.Item("InvoicesView")) Or Trim("" & dr.Item("InvoicesView")) <> "" Then
                    If dr.Item("InvoicesView") = True Then
                        chkInvoicesView.Checked = True
                    Else
                        chkInvoicesView.Checked = False
                    End If
                Else
                    chkInvoicesView.Checked = False
                End If

                If Not IsDBNull(dr.Item("InvoicesModify")) Or Trim("" & dr.Item("InvoicesModify")) <> "" Then
                    If dr.Item("InvoicesModify") = True Then
                        chkInvoicesModify.Checked = True
                    Else
                        chkInvoicesModify.Checked = False
                    End If
                Else
                    chkInvoicesModify.Checked = False
                End If

                'Customers
                If Not IsDBNull(dr.Item("CustomersModify")) Or Trim("" & dr.Item("CustomersModify")) <> "" Then
                    If dr.Item("CustomersModify") = True Then
                        chkCustomersModify.Checked = True
                    Else
                        chkCustomersModify.Checked = False
                    End If
                Else
                    chkCustomersModify.Checked = False
                End If

                If Not IsDBNull(dr.Item("CustomersView")) Or Trim("" & dr.Item("CustomersView")) <> "" Then
                    If dr.Item("CustomersView") = True Then
                        chkCustomersView.Checked = True
                    Else
                        chkCustomersView.Checked = False
                    End If
                Else
                    chkCustomersView.Checked = False
                End If

                If Not IsDBNull(dr.Item("CustomersModify")) Or Trim("" & dr.Item("CustomersModify")) <> "" Then
                    If dr.Item("CustomersModify") = True Then
                        chkCustomersModify.Checked = True
                    Else
                        chkCustomersModify.Checked = False
                    End If
                Else
                    chkCustomersModify.Checked = False
                End If

                'Employees/Technicians
                If Not IsDBNull(dr.Item("EmployeesView")) Or Trim("" & dr.Item("EmployeesView")) <> "" Then
                    If dr.Item("EmployeesView") = True Then
                        chkTechniciansView.Checked = True
                    Else
                        chkTechniciansView.Checked = False
                    End If
                Else
                    chkTechniciansView.Checked = False
                End If

                If Not IsDBNull(dr.Item("EmployeesModify")) Or Trim("" & dr.Item("EmployeesModify")) <> "" Then
                    If dr.Item("EmployeesModify") = True Then
                        chkTechniciansModify.Checked = True
                    Else
                        chkTechniciansModify.Checked = False
                    End If
                Else
                    chkTechniciansModify.Checked = False
                End If

                'Parts
                If Not IsDBNull(dr.Item("PartsView")) Or Trim("" & dr.Item("PartsView")) <> "" Then
                    If dr.Item("PartsView") = True Then
                        chkPartsView.Checked = True
                    Else
                        chkPartsView.Checked = False
                    End If
                Else
                    chkPartsView.Checked = False
                End If

                If Not IsDBNull(dr.Item("PartsModify")) Or Trim("" & dr.Item("PartsModify")) <> "" Then
                    If dr.Item("PartsModify") = True Then
                        chkPartsModify.Checked = True
                    Else
                        chkPartsModify.Checked = False
                    End If
                Else
                    chkPartsModify.Checked = False
                End If
                'Labor/Services
                If Not IsDBNull(dr.Item("LaborView")) Or Trim("" & dr.Item("LaborView")) <> "" Then
                    If dr.Item("LaborView") = True Then
                        chkLaborView.Checked = True
                    Else
                        chkLaborView.Checked = False
                    End If
                Else
                    chkLaborView.Checked = False
                End If

                If Not IsDBNull(dr.Item("LaborModify")) Or Trim("" & dr.Item("LaborModify")) <> "" Then
                    If dr.Item("LaborModify") = True Then
                        chkLaborModify.Checked = True
                    Else
                        chkLaborModify.Checked = False
                    End If
                Else
                    chkLaborModify.Checked = False
                End If

                'Fuel Oil
                If Not IsDBNull(dr.Item("FuelOilView")) Or Trim("" & dr.Item("FuelOilView")) <> "" Then
                    If dr.Item("FuelOilView") = True Then
                        chkFuelOilView.Checked = True
                    Else
                        chkFuelOilView.Checked = False
                    End If
                Else
                    chkFuelOilView.Checked = False
                End If

                If Not IsDBNull(dr.Item("FuelOilModify")) Or Trim("" & dr.Item("FuelOilModify")) <> "" Then
                    If dr.Item("FuelOilModify") = True Then
                        chkfuelOilModify.Checked = True
                    Else
                        chkfuelOilModify.Checked = False
                    End If
                Else
                    chkfuelOilModify.Checked = False
                End If

                'Sublets
                If Not IsDBNull(dr.Item("SubletsView")) Or Trim("" & dr.Item("SubletsView")) <> "" Then
                    If dr.Item("SubletsView") = True Then
                        chkSubletsView.Checked = True
                    Else
                        chkSubletsView.Checked = False
                    End If
                Else
                    chkSubletsView.Checked = False
                End If

                If Not IsDBNull(dr.Item("SubletsModify")) Or Trim("" & dr.Item("SubletsModify")) <> "" Then
                    If dr.Item("SubletsModify") = True Then
                        chkSubletsModify.Checked = True
                    Else
                        chkSubletsModify.Checked = False
                    End If
                Else
                    chkSubletsModify.Checked = False
                End If

                'Misc Items
                If Not IsDBNull(dr.Item("MiscItemsView")) Or Trim("" & dr.Item("MiscItemsView")) <> "" Then
                    If dr.Item("MiscItemsView") = True Then
                        chkMiscItemsView.Checked = True
                    Else
                        chkMiscItemsView.Checked = False
                    End If
                Else
                    chkMiscItemsView.Checked = False
                End If

                If Not IsDBNull(dr.Item("MiscItemsModify")) Or Trim("" & dr.Item("MiscItemsModify")) <> "" Then
                    If dr.Item("MiscItemsModify") = True Then
                        chkMiscItemsModify.Checked = True
                    Else
                        chkMiscItemsModify.Checked = False
                    End If
                Else
                    chkMiscItemsModify.Checked = False
                End If

                'JobPacks
                If Not IsDBNull(dr.Item("JobPacksView")) Or Trim("" & dr.Item("JobPacksView")) <> "" Then
                    If dr.Item("JobPacksView") = True Then
                        chkJobPacksView.Checked = True
                    Else
                        chkJobPacksView.Checked = False
                    End If
                Else
                    chkJobPacksView.Checked = False
                End If

                If Not IsDBNull(dr.Item("JobPacksModify")) Or Trim("" & dr.Item("JobPacksModify")) <> "" Then
                    If dr.Item("JobPacksModify") = True Then
                        chkJobPacksModify.Checked = True
                    Else
                        chkJobPacksModify.Checked = False
                    End If
                Else
                    chkJobPacksModify.Checked = False
                End If

                'Suppliers
                If Not IsDBNull(dr.Item("SuppliersView")) Or Trim("" & dr.Item("SuppliersView")) <> "" Then
                    If dr.Item("SuppliersView") = True Then
                        chkSuppliersView.Checked = True
                    Else
                        chkSuppliersView.Checked = False
                    End If
                Else
                    chkSuppliersView.Checked = False
                End If

                If Not IsDBNull(dr.Item("SuppliersModify")) Or Trim("" & dr.Item("SuppliersModify")) <> "" Then
                    If dr.Item("SuppliersModify") = True Then
                        chkSuppliersModify.Checked = True
                    Else
                        chkSuppliersModify.Checked = False
                    End If
                Else
                    chkSuppliersModify.Checked = False
                End If
                'Bays
                If Not IsDBNull(dr.Item("BaysView")) Or Trim("" & dr.Item("BaysView")) <> "" Then
                    If dr.Item("BaysView") = True Then
                        chkBaysView.Checked = True
                    Else
                        chkBaysView.Checked = False
                    End If
                Else
                    chkBaysView.Checked = False
                End If

                If Not IsDBNull(dr.Item("BaysModify")) Or Trim("" & dr.Item("BaysModify")) <> "" Then
                    If dr.Item("BaysModify") = True Then
                        chkBaysModify.Checked = True
                    Else
                        chkBaysModify.Checked = False
                    End If
                Else
                    chkBaysModify.Checked = False
                End If

                'PurchaseOrders
                If Not IsDBNull(dr.Item("PurchaseOrdersView")) Or Trim("" & dr.Item("PurchaseOrdersView")) <> "" Then
                    If dr.Item("PurchaseOrdersView") = True Then
                        chkPurchaseOrdersView.Checked = True
                    Else
                        chkPurchaseOrdersView.Checked = False
                    End If
                Else
                    chkPurchaseOrdersView.Checked = False
                End If

                If Not IsDBNull(dr.Item("PurchaseOrdersModify")) Or Trim("" & dr.Item("PurchaseOrdersModify")) <> "" Then
                    If dr.Item("PurchaseOrdersModify") = True Then
                        chkPurchaseOrdersModify.Checked = True
                    Else
                        chkPurchaseOrdersModify.Checked = False
                    End If
                Else
                    chkPurchaseOrdersModify.Checked = False
                End If

                'Expenses
                If Not IsDBNull(dr.Item("ExpensesView")) Or Trim("" & dr.Item("ExpensesView")) <> "" Then
                    If dr.Item("ExpensesView") = True Then
                        chkExpensesView.Checked = True
                    Else
                        chkExpensesView.Checked = False
                    End If
                Else
                    chkExpensesView.Checked = False
                End If

                If Not IsDBNull(dr.Item("ExpensesModify")) Or Trim("" & dr.Item("ExpensesModify")) <> "" Then
                    If dr.Item("ExpensesModify") = True Then
                        chkExpensesModify.Checked = True
                    Else
                        chkExpensesModify.Checked = False
                    End If
                Else
                    chkExpensesModify.Checked = False
                End If

                'SalesTickets
                If Not IsDBNull(dr.Item("SalesTicketsView")) Or Trim("" & dr.Item("SalesTicketsView")) <> "" Then
                    If dr.Item("SalesTicketsView") = True Then
                        chkSalesTicketsView.Checked = True
                    Else
                        chkSalesTicketsView.Checked = False
                    End If
                Else
                    chkSalesTicketsView.Checked = False
                End If

                If Not IsDBNull(dr.Item("SalesTicketsModify")) Or Trim("" & dr.Item("SalesTicketsModify")) <> "" Then
                    If dr.Item("SalesTicketsModify") = True Then
                        chkSalesTicketsModify.Checked = True
                    Else
                        chkSalesTicketsModify.Checked = False
                    End If
                Else
                    chkSalesTicketsModify.Checked = False
                End If
                'Scheduling
                If Not IsDBNull(dr.Item("SchedulingView")) Or Trim("" & dr.Item("SchedulingView")) <> "" Then
                    If dr.Item("SchedulingView") = True Then
                        chkSchedulingView.Checked = True
                    Else
                        chkSchedulingView.Checked = False
                    End If
                Else
                    chkSchedulingView.Checked = False
                End If

                If Not IsDBNull(dr.Item("SchedulingModify")) Or Trim("" & dr.Item("SchedulingModify")) <> "" Then
                    If dr.Item("SchedulingModify") = True Then
                        chkSchedulingModify.Checked = True
                    Else
                        chkSchedulingModify.Checked = False
                    End If
                Else
                    chkSchedulingModify.Checked = False
                End If

                ' ReportsRun is a single flag with no View/Modify pair, matching the last column
                ' in the UPDATE.
                If Not IsDBNull(dr.Item("ReportsRun")) Or Trim("" & dr.Item("ReportsRun")) <> "" Then
                    If dr.Item("ReportsRun") = True Then
                        chkReportsRun.Checked = True
                    Else
                        chkReportsRun.Checked = False
                    End If
                Else
                    chkReportsRun.Checked = False
                End If
            Next
        Catch ex As Exception
            Dim errorLogging As New renveNix.ErrorLogging
            Dim componentName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim thisMethod As String = Reflection.MethodBase.GetCurrentMethod.Name
            errorLogging.LogError(componentName, thisMethod, ex.Message)
            ' ClearFields also sets cmbLoginID.Text to "", so pressing Save right after a failed
            ' read runs the UPDATE with LoginID=''.
            ClearFields()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every Load. It issues one SELECT per employee, plus an INSERT for each employee that
    ''' has no SecuritySettings row yet. If reading EmployeesMain fails, the error is logged and no
    ''' employee is processed.
    ''' </summary>
    Private Sub PopulateSecuritySettingsTable()
        Dim sqlSelect As String = String.Empty
        Dim readData As renveNix.GetData
        Dim ds As DataSet
        Dim dr As DataRow
        sqlSelect = "Select ID, LoginID from EmployeesMain"

        Try
            readData = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = readData.ReadData(sqlSelect)
            For Each dr In ds.Tables(0).Rows
                If Not IsDBNull("LoginID") Then
                    ' The "" & concatenation turns a DBNull LoginID into "", so null, empty and
                    ' all-space logins never reach InsertEmployeeInfo.
                    If Trim("" & dr.Item("LoginID")) <> "" Then
                        ' InsertEmployeeInfo catches its own errors, so one failed insert is
                        ' logged and the loop goes on to the next employee.
                        InsertEmployeeInfo(dr.Item("LoginID"), dr.Item("ID"))
                    End If
                End If
            Next
        Catch ex As Exception
            Dim errorLogging As New renveNix.ErrorLogging
            Dim componentName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim thisMethod As String = Reflection.MethodBase.GetCurrentMethod.Name
            errorLogging.LogError(componentName, thisMethod, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Existence is checked by TechnicianID, which is the EmployeesMain ID, not by LoginID. An
    ''' existing row is never rewritten, so if an employee's LoginID later changes, SecuritySettings
    ''' keeps the old one. Example: employee 42 "jsmith" with no row for TechnicianID 42 gets a row
    ''' (42, 'jsmith').
    ''' </summary>
    Private Sub InsertEmployeeInfo(ByVal LoginID As String, ByVal TechnicianID As Integer)
        Dim sqlText As String = String.Empty
        sqlText = "select ID, LoginID from SecuritySettings where TechnicianID = " & TechnicianID
        Try
            Dim readData As New renveNix.GetData(ConnectionString)
            Dim ds As New DataSet
            ds = readData.ReadData(sqlText)
            If ds.Tables(0).Rows.Count < 1 Then
                ' Only TechnicianID and LoginID are supplied. The flag columns take whatever
                ' defaults the table defines, and ReadData shows null or False ones as unticked.
                sqlText = "Insert into SecuritySettings ("
                sqlText = sqlText & "TechnicianID, "
                sqlText = sqlText & "LoginID "
                sqlText = sqlText & ") Values ( "
                sqlText = sqlText & "'" & TechnicianID & "',"
                ' Single quotes in the login are doubled, as in the other queries, so a LoginID
                ' like O'Neil stays inside its string literal.
                sqlText = sqlText & "'" & Replace(LoginID, "'", "''") & "'"
                sqlText = sqlText & ")"
                Dim runSql As New renveNix.RunSql(ConnectionString)
                runSql.RunQuery(sqlText, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)
            End If
        Catch ex As Exception
            Dim errorLogging As New renveNix.ErrorLogging
            Dim componentName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim thisMethod As String = Reflection.MethodBase.GetCurrentMethod.Name
            errorLogging.LogError(componentName, thisMethod, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the read-only name box from EmployeesMain. With no matching employee the box is left
    ''' empty; with several matches, the last FullName wins.
    ''' </summary>
    Private Sub GetLoginName()
        Dim sqlSelect As String = String.Empty
        Dim readData As renveNix.GetData
        Dim ds As DataSet
        Dim dr As DataRow
        ' Matches on the combo Text with quotes doubled, like ReadData, so both lookups see the
        ' same login.
        sqlSelect = "select ID, FullName from EmployeesMain where LoginID='" & Replace(cmbLoginID.Text, "'", "''") & "'"
        Try
            readData = New renveNix.GetData(ConnectionString)
            ds = New DataSet
            ds = readData.ReadData(sqlSelect)
            txtLoginName.Text = ""
            For Each dr In ds.Tables(0).Rows
                txtLoginName.Text = dr.Item("FullName")
            Next
        Catch ex As Exception
            Dim errorLogging As New renveNix.ErrorLogging
            Dim componentName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim thisMethod As String = Reflection.MethodBase.GetCurrentMethod.Name
            errorLogging.LogError(componentName, thisMethod, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the combo text, the name box and all 33 flag checkboxes, leaving chkSelectAll as it
    ''' was. It is called only from ReadData's Catch.
    ''' </summary>
    Private Sub ClearFields()

        cmbLoginID.Text = ""
        txtLoginName.Text = ""
        chkEstimatesView.Checked = False
        chkEstimatesModify.Checked = False
        chkInvoicesView.Checked = False
        chkInvoicesModify.Checked = False
        chkCustomersView.Checked = False
        chkCustomersModify.Checked = False
        chkTechniciansView.Checked = False
        chkTechniciansModify.Checked = False
        chkLaborView.Checked = False
        chkLaborModify.Checked = False
        chkPartsView.Checked = False
        chkPartsModify.Checked = False
        chkSuppliersView.Checked = False
        chkSuppliersModify.Checked = False
        chkSubletsView.Checked = False
        chkSubletsModify.Checked = False
        chkMiscItemsView.Checked = False
        chkMiscItemsModify.Checked = False
        chkFuelOilView.Checked = False
        chkfuelOilModify.Checked = False
        chkBaysView.Checked = False
        chkBaysModify.Checked = False
        chkJobPacksView.Checked = False
        chkJobPacksModify.Checked = False
        chkPurchaseOrdersView.Checked = False
        chkPurchaseOrdersModify.Checked = False
        chkExpensesView.Checked = False
        chkExpensesModify.Checked = False
        chkSalesTicketsView.Checked = False
        chkSalesTicketsModify.Checked = False
        chkSchedulingView.Checked = False
        chkSchedulingModify.Checked = False
        chkReportsRun.Checked = False


    End Sub
    ''' <summary>
    ''' Sets all 33 flags to match the master box. That includes controls disabled in salon mode,
    ''' because Enabled does not stop Checked being set, so a following Save writes 1 for them.
    ''' Unticking clears every flag, including ones just loaded from the database. ReadData never
    ''' updates chkSelectAll, so its tick can disagree with the boxes below it.
    ''' </summary>
    Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        If chkSelectAll.Checked = True Then
            chkEstimatesView.Checked = True
            chkEstimatesModify.Checked = True
            chkInvoicesView.Checked = True
            chkInvoicesModify.Checked = True
            chkCustomersView.Checked = True
            chkCustomersModify.Checked = True
            chkTechniciansView.Checked = True
            chkTechniciansModify.Checked = True
            chkLaborView.Checked = True
            chkLaborModify.Checked = True
            chkPartsView.Checked = True
            chkPartsModify.Checked = True
            chkSuppliersView.Checked = True
            chkSuppliersModify.Checked = True
            chkSubletsView.Checked = True
            chkSubletsModify.Checked = True
            chkMiscItemsView.Checked = True
            chkMiscItemsModify.Checked = True
            chkFuelOilView.Checked = True
            chkfuelOilModify.Checked = True
            chkJobPacksView.Checked = True
            chkJobPacksModify.Checked = True
            chkBaysView.Checked = True
            chkBaysModify.Checked = True
            chkPurchaseOrdersView.Checked = True
            chkPurchaseOrdersModify.Checked = True
            chkExpensesView.Checked = True
            chkExpensesModify.Checked = True
            chkSalesTicketsView.Checked = True
            chkSalesTicketsModify.Checked = True
            chkSchedulingView.Checked = True
            chkSchedulingModify.Checked = True
            chkReportsRun.Checked = True
        Else

            chkEstimatesView.Checked = False
            chkEstimatesModify.Checked = False
            chkInvoicesView.Checked = False
            chkInvoicesModify.Checked = False
            chkCustomersView.Checked = False
            chkCustomersModify.Checked = False
            chkTechniciansView.Checked = False
            chkTechniciansModify.Checked = False
            chkLaborView.Checked = False
            chkLaborModify.Checked = False
            chkPartsView.Checked = False
            chkPartsModify.Checked = False
            chkSuppliersView.Checked = False
            chkSuppliersModify.Checked = False
            chkSubletsView.Checked = False
            chkSubletsModify.Checked = False
            chkMiscItemsView.Checked = False
            chkMiscItemsModify.Checked = False
            chkFuelOilView.Checked = False
            chkfuelOilModify.Checked = False
            chkJobPacksView.Checked = False
            chkJobPacksModify.Checked = False
            chkBaysView.Checked = False
            chkBaysModify.Checked = False
            chkPurchaseOrdersView.Checked = False
            chkPurchaseOrdersModify.Checked = False
            chkExpensesView.Checked = False
            chkExpensesModify.Checked = False
            chkSalesTicketsView.Checked = False
            chkSalesTicketsModify.Checked = False
            chkSchedulingView.Checked = False
            chkSchedulingModify.Checked = False
            chkReportsRun.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Runs once, from Load. When the salon test holds, it disables the Job Packs, Bays, Estimates
    ''' and Invoices labels and checkboxes, and nothing re-enables them. Disabling only blocks
    ''' clicks: ReadData still sets these boxes and btnSave_Click still writes their values.
    ''' </summary>
    Private Sub ApplicationTypeDisables()

        Dim ApplicationIdentity As New ApplicationIdentity
        ' The salon decision belongs entirely to ApplicationIdentity, keyed by the same
        ' AppInitials that named the icon file.
        If ApplicationIdentity.IsASalonTypeApplication(AppInitials) = True Then
            lblJobPacks.Enabled = False
            chkJobPacksView.Enabled = False
            chkJobPacksModify.Enabled = False
            lblBays.Enabled = False
            chkBaysModify.Enabled = False
            chkBaysView.Enabled = False
            lblEstimates.Enabled = False
            chkEstimatesModify.Enabled = False
            chkEstimatesView.Enabled = False
            lblInvoices.Enabled = False
            chkInvoicesModify.Enabled = False
            chkInvoicesView.Enabled = False
        End If

    End Sub
End Class
