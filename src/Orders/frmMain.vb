' Lists estimates or invoices in a grid and handles add, edit, delete, print and reopen for them,
' depending on the order type passed to the constructor. The constructor stores the connection,
' login, order type and software type in the Public* values that every method reads. Load then
' clears blank rows, fills the grid, applies security and sets the title. A grid click stores the
' selected OrdersMain ID in intCurrentRowDBID and intOrderID, which Edit, Delete, Print and Reopen
' all read, with 0 meaning no selection. Add and Edit open other dialogs modally, exchange data
' through the Public Shared fields, and refresh the grid once the dialog closes.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Environment
Imports System.Windows.Forms
Imports renveNix

Public Class frmMain

    ''' <summary>
    ''' Public Shared, so other forms opened from here can read and set them without a reference to
    ''' this instance. intCurrentRowDBID holds the OrdersMain ID of the clicked row, or 0 when
    ''' nothing valid is selected.
    ''' </summary>
    Public Shared intCurrentRowDBID As Integer, intOrderID As Integer, CustomerID As Integer
    Public Shared strCustomerName As String
    Public Shared strButtonClicked As String
    ''' <summary>
    ''' btnAdd_Click reads this after the customer dialog closes. Nothing in this class sets it.
    ''' </summary>
    Public Shared booFoundCustomer As Boolean
    Private booGridClicked As Boolean
    ''' <summary>
    ''' Holds 1 or 0 and is spliced into the estimate and PopulateCombos queries as the Removed
    ''' filter. chkViewRemoved toggles it.
    ''' </summary>
    Private intViewRemoved As Integer
    Public Shared EquipmentID As Integer, booOpenInvoice As Boolean
    Private strSQL As String
    Public Shared ItemType As Integer
    Public Shared booUseCategories As Boolean
    Public Shared strAppName As String
    ''' <summary>
    ''' Stays True until the constructor finishes InitializeComponent, so radio CheckedChanged
    ''' events raised while the designer sets up controls are ignored.
    ''' </summary>
    Private InitializingComponents As Boolean = True

    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String, ByVal classPublicOrderType As Integer, ByVal softwareType As Integer)

        ' This call is required by the designer.
        InitializeComponent()
        InitializingComponents = False
        Me.CancelButton = btnClose

        ' Add any initialization after the InitializeComponent() call.
        PublicConnectionString = connectionString
        PublicLoginID = loginID
        PublicAppInitials = appInitials
        PublicOrderType = classPublicOrderType
        PublicSoftwareType = softwareType
        ' Applied here and again at the end of Load, so its fixed border and white background
        ' override the Sizable border that Load sets.
        SetFormProperties()

    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Width = 949
        Me.Height = 638
        Me.ShowInTaskbar = True
        Me.CancelButton = btnClose
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        Me.BackgroundImage = Nothing
        Me.StartPosition = FormStartPosition.CenterScreen
        booOpenInvoice = True

        ' GetOrderType returns "Estimate" or "Invoice", so the title becomes "Estimates" or
        ' "Invoices". Any other order type leaves just "s". LoadTitle's version text is appended
        ' at the end of Load.
        Me.Text = GetOrderType(PublicOrderType) & "s"

        intViewRemoved = 0
        booGridClicked = False
        ' Runs before the grid fill so leftover placeholder orders for this login are not listed.
        DeleteBlankRecordsOrdersMain()
        Dim objUtils As New Utils

        objUtils.PauseTime()

        ' Estimate mode hides the open/closed invoice radios and invoice mode shows them. The
        ' reopen button stays hidden in both modes.
        If PublicOrderType = Enums.OrderTypes.Estimate Then
            btnDelete.Visible = True
            VisibleInvisibleControls(False)
        ElseIf PublicOrderType = Enums.OrderTypes.Invoice Then
            btnDelete.Visible = True
            If radOpenInvoices.Checked Then
                btnPrint.Enabled = True
            Else
                btnPrint.Enabled = True
            End If
            VisibleInvisibleControls(True)
        End If

        FillDataGrid()

        ' Two built-in login IDs skip the security check and keep the buttons as the designer left
        ' them.
        If PublicLoginID <> "melraVio" And PublicLoginID <> "admin" Then
            ValidateSecurity()
        End If

        ' Software type 15 turns off both payment buttons and both invoice radios.
        If PublicSoftwareType = 15 Then
            FreeVersionDisable()
        End If

        GetSettings()

        SetFormProperties()

        LoadTitle()

        Me.Text = Me.Text & PublicAppTitle
    End Sub

    Private Sub LoadTitle()
        Dim myFileVersionInfo As FileVersionInfo = _
                                 FileVersionInfo.GetVersionInfo(System. _
                                Reflection.Assembly.GetExecutingAssembly.Location)
        ' Only the major and build parts are used. For example, major 3 and build 120 give " ver.
        ' 3.120", with the minor part left out.
        PublicAppTitle = " ver. " & myFileVersionInfo.FileMajorPart & "." & myFileVersionInfo.FileBuildPart
        myFileVersionInfo = Nothing
    End Sub

    ''' <summary>
    ''' Any failure, such as a missing icon file named after the app initials, is swallowed by the
    ''' empty Catch. Because the icon is set last, the other properties are already applied by then.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the OrderID query for the current order type and Removed filter. If the order type is
    ''' neither estimate nor invoice, strSQL keeps whatever text it last held.
    ''' </summary>
    Private Sub PopulateCombos()
        If PublicOrderType = Enums.OrderTypes.Estimate Then
            strSQL = "select OrderID from OrdersMain where OrderType=" & Enums.OrderTypes.Estimate & " and Removed=" & intViewRemoved & " order by OrderID"
        ElseIf PublicOrderType = Enums.OrderTypes.Invoice Then
            strSQL = "select OrderID from OrdersMain where OrderType=" & Enums.OrderTypes.Invoice & " and Removed=" & intViewRemoved & " order by OrderID"
        End If

        Try
            Dim objGetData As New GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)

            For Each RowAdapter As DataRow In ds.Tables(0).Rows

            Next
        Catch ex As Exception
            Dim objErrorLogging As New ErrorLogging()
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLogging.LogError(appName, strMethodName, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Only the radios depend on the flag. btnReopenClosedInvoice is hidden either way.
    ''' </summary>
    Private Sub VisibleInvisibleControls(ByVal booEnable As Boolean)

        If booEnable Then
            radOpenInvoices.Visible = True
            radClosedInvoices.Visible = True
            btnReopenClosedInvoice.Visible = False
        Else
            radOpenInvoices.Visible = False
            radClosedInvoices.Visible = False
            btnReopenClosedInvoice.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the current mode: estimates are filtered by Removed, and invoices by
    ''' the Closed flag chosen through the radios. All three queries return ID, OrderNumber,
    ''' CreationDateTime and EquipmentName, and SetupGrid relies on ID being column 0. The inner
    ''' join drops orders whose EquipmentID has no EquipmentMain row. The method returns quietly
    ''' when no connection string is set, and read errors are logged, not shown.
    ''' </summary>
    Public Sub FillDataGrid()
        If PublicConnectionString = Nothing Then
            Exit Sub
        End If

        Dim objUtils As New Utils

        objUtils.PauseTime()
        If PublicOrderType = Enums.OrderTypes.Estimate Then
            strSQL = "select o.ID, o.OrderNumber, o.CreationDateTime,"
            strSQL += "c.EquipmentName "
            strSQL += "from OrdersMain o "
            strSQL += "inner join EquipmentMain c "
            strSQL += "on o.EquipmentID=c.ID "
            strSQL += "where o.OrderType=" & Enums.OrderTypes.Estimate & " and o.Removed=" & intViewRemoved
            strSQL += " order by o.OrderNumber"
        Else
            If radOpenInvoices.Checked = True Then
                strSQL = "select o.ID, o.OrderNumber, o.CreationDateTime,"
                strSQL += "c.EquipmentName "
                strSQL += "from OrdersMain o "
                strSQL += "inner join EquipmentMain c "
                strSQL += "on o.EquipmentID=c.ID "
                strSQL += "where o.OrderType=" & Enums.OrderTypes.Invoice & " and o.Closed=False order by o.OrderNumber"
            Else
                strSQL = "select o.ID, o.OrderNumber, o.CreationDateTime,"
                strSQL += "c.EquipmentName "
                strSQL += "from OrdersMain o "
                strSQL += "inner join EquipmentMain c "
                strSQL += "on o.EquipmentID=c.ID "
                strSQL += "where o.OrderType=" & Enums.OrderTypes.Invoice & " and o.Closed=True order by o.OrderNumber"
            End If
        End If

        If PublicConnectionString = Nothing Then
            Exit Sub
        End If
        Try
            Dim objGetData As New GetData(PublicConnectionString)
            Dim ds As New DataSet

            ds = objGetData.ReadData(strSQL)
            ' Binding raises DataBindingComplete, which clears the grid's visible selection.
            DataGridView1.DataSource = ds.Tables(0)
            SetupGrid()
            objUtils.PauseTime()
        Catch ex As Exception
            Dim objErrorLogging As New ErrorLogging()
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLogging.LogError(appName, strMethodName, ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButtonClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Public Sub DeleteBlankRecordsOrdersMain()
        ' Rows whose Notes equal "*" followed by the login ID are treated as blank placeholders.
        ' Single quotes are doubled, so a login such as ab'c becomes 'ab''c' inside the SQL
        ' literal.
        strSQL = "DELETE from OrdersMain where Notes='*" & Replace(PublicLoginID, "'", "''") & "'"

        Dim objRunSQL As New RunSql(PublicConnectionString)
        objRunSQL.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.Name)
        Dim objUtils As New Utils
        objUtils.PauseTime()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        strButtonClicked = "Add"
        Dim objfrmFindCustomer As New frmFindCustomer
        objfrmFindCustomer.ShowDialog()
        ' The order module opens only when the customer dialog has reported a match through the
        ' shared flag.
        If booFoundCustomer Then
            LoadMod()
        End If
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Comparing an Integer to Nothing tests for 0, the value left when no row has been clicked
        ' or the click handler failed.
        If intCurrentRowDBID = Nothing Then
            Exit Sub
        Else
            strButtonClicked = "Edit"
            intOrderID = intCurrentRowDBID
            ' CustomerID is placed in the shared field before frmMod opens.
            GetCustomerID()
            LoadMod()
        End If
    End Sub

    ''' <summary>
    ''' Shows frmMod modally, so the grid refresh and the cleanup of blank SymptomsMain rows for
    ''' this login run only after that dialog closes.
    ''' </summary>
    Private Sub LoadMod()
        Dim objFrmModule As New frmMod
        objFrmModule.ShowDialog()
        Dim objUtils As New Utils
        objUtils.PauseTime()
        FillDataGrid()
        Cursor = Cursors.Default
        Dim objDBGetSetCommon As New DBGetSetCommon(PublicConnectionString)
        objDBGetSetCommon.DeleteBlankRecords("SymptomsMain", "SymptomName", PublicLoginID)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim objRunSql As New RunSql(PublicConnectionString)
        Dim objDBGetSetTransactions As New DBGetSetTransactions(PublicConnectionString)
        If intCurrentRowDBID = Nothing Then
            Exit Sub
        End If

        Dim Message As String = "Delete Item?" & vbNewLine
        Dim response = MessageBox.Show(Message, "", MessageBoxButtons.YesNo)

        If response = DialogResult.Yes Then

            ' Inventory is restored first because it reads the OrdersItems rows that the next
            ' statement deletes.
            UpdateInventory(intOrderID)

            strSQL = "DELETE FROM OrdersItems where OrderID=" & intOrderID
            objRunSql.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.Name)

            strSQL = "DELETE FROM OrdersMain where ID=" & intCurrentRowDBID
            objRunSql.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.Name)

            ' The SalesMain lookup must run before the SalesMain rows are deleted below. It yields
            ' 0 when no sales row exists for this order.
            strSQL = "DELETE FROM SalesItems where SalesID=" & GetSalesIDFromOrderID(intCurrentRowDBID)
            objRunSql.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.Name)

            strSQL = "DELETE FROM SalesMain where OrderID=" & intCurrentRowDBID
            objRunSql.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.Name)

            objDBGetSetTransactions.DeleteTransaction(intCurrentRowDBID, Enums.TransactionTypes.Order)
        End If
        ' The refresh runs whether or not the user confirmed.
        FillDataGrid()
    End Sub

    ''' <summary>
    ''' Returns the ID from the last matching SalesMain row, or 0 when none match or the read fails.
    ''' The result is typed Object. Val on "" &amp; value turns a DBNull into 0.
    ''' </summary>
    Private Function GetSalesIDFromOrderID(ByVal OrderID As Integer)
        Dim intSalesID As Object = 0
        Dim strSQL As String = "select ID from SalesMain where OrderID=" & OrderID

        Try
            Dim objGetData As New GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)

            For Each RowData As DataRow In ds.Tables(0).Rows
                intSalesID = Val("" & RowData("ID"))
            Next
        Catch ex As Exception
            Dim objErrorLogging As New ErrorLogging()
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLogging.LogError(appName, strMethodName, ex.Message)
        End Try

        Return intSalesID
    End Function

    ''' <summary>
    ''' Column 0 is the OrdersMain ID, hidden but still read by the click handler. Any error here is
    ''' swallowed, leaving whatever layout was applied up to that point.
    ''' </summary>
    Private Sub SetupGrid()
        Try
            With DataGridView1
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .ReadOnly = True
                .Columns(0).Visible = False
                .Columns(1).Visible = True
                .Columns(1).Width = 50
                .Columns(2).Visible = True
                .Columns(3).Visible = True
                .Columns(3).Width = 200
                .Columns(4).Visible = True
                .Columns(4).Width = 250
            End With
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' Reads the hidden ID column of the current row. Any failure, such as no current row,
            ' resets the selection to 0, which Edit and Delete treat as nothing selected and Print
            ' rejects as below 1.
            intCurrentRowDBID = CInt(DataGridView1(0, DataGridView1.CurrentRow.Index).Value)
            intOrderID = intCurrentRowDBID
        Catch ex As Exception
            intCurrentRowDBID = 0
        End Try
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Double-click does nothing on closed invoices, matching the Add and Edit buttons that are
        ' disabled in that view.
        If radClosedInvoices.Checked Then
            Exit Sub
        Else
            If intCurrentRowDBID = Nothing Then
                Exit Sub
            Else
                strButtonClicked = "Edit"
                intOrderID = intCurrentRowDBID
                GetCustomerID()
                LoadMod()
            End If
        End If
    End Sub

    Private Sub GetCustomerID()
        strSQL = "select CustomerID from OrdersMain where ID=" & intOrderID

        Try
            Dim objGetData As New GetData(PublicConnectionString)
            Dim ds As New DataSet

            ds = objGetData.ReadData(strSQL)

            ' If several rows match, the last one wins. If none match, CustomerID keeps its
            ' previous value.
            For Each RowAdapter As DataRow In ds.Tables(0).Rows
                CustomerID = RowAdapter("CustomerID")
            Next
        Catch ex As Exception
            Dim objErrorLogging As New ErrorLogging()
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLogging.LogError(appName, strMethodName, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Both radios' handlers call this method. Switching radios raises CheckedChanged on both, so
    ''' the grid is refilled twice per switch. Open invoices re-enable Add and Edit, while closed
    ''' ones disable them and enable Print. booOpenInvoice records the choice for btnPrint_Click.
    ''' </summary>
    Private Sub OpenClosedInvoiceRadios(ByVal isInitializingComponent As Boolean)
        If isInitializingComponent Then Exit Sub

        If radClosedInvoices.Checked = False Then
            booOpenInvoice = True
            btnAdd.Enabled = True
            btnEdit.Enabled = True
            radOpenInvoices.Cursor = Cursors.WaitCursor
            FillDataGrid()
            radOpenInvoices.Cursor = Cursors.Default
        Else
            booOpenInvoice = False
            btnAdd.Enabled = False
            btnEdit.Enabled = False
            btnPrint.Enabled = True
            radOpenInvoices.Cursor = Cursors.WaitCursor
            FillDataGrid()
            radOpenInvoices.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub radOpenInvoices_CheckedChanged(sender As Object, e As EventArgs) Handles radOpenInvoices.CheckedChanged
        OpenClosedInvoiceRadios(InitializingComponents)
    End Sub

    Private Sub radClosedInvoices_CheckedChanged(sender As Object, e As EventArgs) Handles radClosedInvoices.CheckedChanged
        OpenClosedInvoiceRadios(InitializingComponents)
    End Sub

    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick

    End Sub

    Private Sub btnReopenClosedInvoice_Click(sender As Object, e As EventArgs) Handles btnReopenClosedInvoice.Click
        Dim Message As String = "Reopen this invoice?"
        Dim response = MessageBox.Show(Message, "", MessageBoxButtons.YesNo)
        If response = DialogResult.Yes Then
            ' Sets Closed to 0 for the selected row, and the grid refresh then lists it among open
            ' invoices.
            strSQL = "Update OrdersMain set Closed=0 where ID=" & intCurrentRowDBID
            Dim objRunSQL As New RunSql(PublicConnectionString)
            objRunSQL.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.Name)
            MsgBox("Invoice reopened.")
            FillDataGrid()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the print snapshot table before constructing the report object: EstimatesMain for
    ''' estimates and OpenInvoicesMain for open invoices. Closed invoices go straight to the report.
    ''' The check below uses the stored row ID, so a value below 1 means nothing is selected.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim objDBGetSetSettings As New DBGetSetSettings(PublicConnectionString)
        intOrderID = intCurrentRowDBID
        If intOrderID < 1 Then
            MsgBox("Please select an " & GetOrderType(PublicOrderType) & ".")
            Exit Sub
        End If

        Dim objDBGetSetCommon As New DBGetSetCommon(PublicConnectionString)
        Dim objDBGetSetEstimatesInvoices As New DBGetSetEstimatesInvoices(PublicConnectionString)

        With New ModuleArguments(PublicConnectionString, PublicLoginID)
        End With
        If PublicOrderType = Enums.OrderTypes.Estimate Then
            objDBGetSetCommon.DeleteBlankRecords("EstimatesMain", "BusinessName", PublicLoginID)

            ' Deletes and re-counts until no EstimatesMain row references this order, so the write
            ' below starts with no rows for it.
            Do While objDBGetSetCommon.GetRecordCount("select ID from EstimatesMain where OrderID=" & intOrderID) > 0
                objDBGetSetEstimatesInvoices.DeleteOldEstimate("EstimatesMain", intOrderID)
                Dim objUtils As New Utils
                objUtils.PauseTime()
            Loop
            objDBGetSetEstimatesInvoices.WriteEstimateOrInvoiceInfo("EstimatesMain", intOrderID, PublicLoginID)
            Dim objLoadEstimateInvoice As New Reports.LoadEstimateInvoice(Enums.ReportNames.Estimate, intOrderID, booOpenInvoice, PublicConnectionString, PublicAppInitials)
        ElseIf PublicOrderType = Enums.OrderTypes.Invoice Then
            If booOpenInvoice Then
                ' Old snapshot rows for this order are cleared first so the write that follows
                ' does not add to them.
                Dim strSQL As String = "DELETE from OpenInvoicesMain where OrderID=" & intOrderID
                Dim objRunSQL As New RunSql(PublicConnectionString)
                objRunSQL.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.Name)
                objDBGetSetEstimatesInvoices.WriteEstimateOrInvoiceInfo("OpenInvoicesMain", intOrderID, PublicLoginID)
                Dim objLoadEstimateInvoice As New Reports.LoadEstimateInvoice(Enums.ReportNames.Invoice, intOrderID, booOpenInvoice, PublicConnectionString, PublicAppInitials)
            Else
                Dim objLoadEstimateInvoice As New Reports.LoadEstimateInvoice(Enums.ReportNames.Invoice, intOrderID, booOpenInvoice, PublicConnectionString, PublicAppInitials)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Modify rights are looked up under "Estimates" or "Invoices" depending on the order type.
    ''' Without them, Add and Delete are disabled.
    ''' </summary>
    Private Sub ValidateSecurity()

        Dim objSecurity As New Security(PublicConnectionString)
        Dim boo As Boolean

        If PublicOrderType = Enums.OrderTypes.Estimate And objSecurity.AllowModify("Estimates", PublicLoginID) Then
            boo = True
        ElseIf PublicOrderType = Enums.OrderTypes.Invoice And objSecurity.AllowModify("Invoices", PublicLoginID) Then
            boo = True
        Else
            boo = False
        End If

        If boo Then
            btnAdd.Enabled = True
            btnDelete.Enabled = True
            btnReopenClosedInvoice.Enabled = True
        Else
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnReopenClosedInvoice.Enabled = True
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Only stores the filter; removed estimates appear after the next FillDataGrid call. The
    ''' invoice queries do not use this value.
    ''' </summary>
    Private Sub chkViewRemoved_CheckedChanged(sender As Object, e As EventArgs) Handles chkViewRemoved.CheckedChanged
        If chkViewRemoved.Checked Then
            intViewRemoved = 1
        Else
            intViewRemoved = 0
        End If
    End Sub


    ''' <summary>
    ''' Records the form name under the Loadform key through ModuleArguments. This class does not
    ''' open the form itself.
    ''' </summary>
    Private Sub btnViewPayments_Click(sender As Object, e As EventArgs) Handles btnViewPayments.Click
        With New ModuleArguments(PublicConnectionString, PublicLoginID)
            .WriteSingleStringItem("Loadform", "frmViewPayments")
        End With
    End Sub

    Private Sub btnEnterPayments_Click(sender As Object, e As EventArgs) Handles btnEnterPayments.Click
        With New ModuleArguments(PublicConnectionString, PublicLoginID)
            .WriteSingleStringItem("Loadform", "frmEnterPayments")
        End With
    End Sub

    Private Sub btnCustomerStatement_Click(sender As Object, e As EventArgs) Handles btnCustomerStatement.Click
    End Sub

    Private Sub DataGridView1_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        DataGridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Must run before the order's items are deleted. Job pack items and parts go back to inventory
    ''' through different InventoryProcs calls, and other item types are left alone.
    ''' </summary>
    Private Sub UpdateInventory(ByVal OrderID As Integer)
        Dim objInventoryAdjustment As New InventoryProcs(PublicConnectionString)
        strSQL = "select * from OrdersItems where OrderID=" & OrderID
        Try
            Dim objGetData As New GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)

            For Each RowAdapter As DataRow In ds.Tables(0).Rows
                If RowAdapter("ItemType") = Enums.ItemTypes.JobPacks Then
                    objInventoryAdjustment.AddPartBackToInventoryJobPacks1(RowAdapter("ItemCode"))
                ElseIf RowAdapter("ItemType") = Enums.ItemTypes.parts Then
                    objInventoryAdjustment.AddPartBackToInventory(RowAdapter("ItemCode"), RowAdapter("ID"), "Orders", Enums.ItemTypes.Parts)
                End If
            Next
        Catch ex As Exception
            Dim objErrorLogging As New ErrorLogging()
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLogging.LogError(appName, strMethodName, ex.Message)
        End Try
    End Sub
    Private Sub FreeVersionDisable()
        btnViewPayments.Enabled = False
        btnEnterPayments.Enabled = False
        radClosedInvoices.Enabled = False
        radOpenInvoices.Enabled = False
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the connection string and login ID from positions 1 and 2, after the program path. "~"
    ''' stands in for spaces in the connection string, so Data~Source becomes Data Source. The order
    ''' type and software type then come from the stored module arguments.
    ''' </summary>
    Private Sub GetArguments()
        Dim arguments() As String = GetCommandLineArgs()

        If arguments.Length = 1 Then
            MsgBox("This file cannot be executed directly.")
        End If

        PublicConnectionString = arguments(1)
        PublicConnectionString = PublicConnectionString.Replace("~", " ")
        PublicLoginID = arguments(2)

        With New ModuleArguments(PublicConnectionString, PublicLoginID)
            .GetModuleArguments()
            PublicOrderType = .Option1Numeric
            PublicSoftwareType = .Option2Numeric
        End With
    End Sub

    ''' <summary>
    ''' Sets fixed values so the form can run without command-line arguments.
    ''' </summary>
    Private Sub GetArgumentsTesting()
        PublicAppInitials = "sa"
        PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\" & PublicAppInitials & "\SYSAFENApps.accdb;Persist Security Info=False;"
        PublicLoginID = "melraVio"
        PublicOrderType = Enums.OrderTypes.Invoice
        PublicSoftwareType = 5

        With New ModuleArguments(PublicConnectionString, PublicLoginID)
            .GetModuleArguments()
        End With
    End Sub

    ''' <summary>
    ''' Maps 5 to Estimate and 10 to Invoice by literal value. Any other number returns an empty
    ''' string.
    ''' </summary>
    Public Shared Function GetOrderType(ByVal PublicOrderType_1 As Integer) As String
        Dim strOrderType As String = String.Empty
        If PublicOrderType_1 = 5 Then
            strOrderType = "Estimate"
        ElseIf PublicOrderType_1 = 10 Then
            strOrderType = "Invoice"
        End If
        Return strOrderType
    End Function

    ''' <summary>
    ''' Stores the category setting in the shared booUseCategories field.
    ''' </summary>
    Private Sub GetSettings()
        Dim objDBGetSetSettings As New DBGetSetSettings(PublicConnectionString)
        booUseCategories = objDBGetSetSettings.UseCategories
    End Sub
End Class
