''' <summary>
''' Tickets are passed to other forms only through the Public Shared fields below. Only intOrderID is
''' reset here, after a delete; otherwise each keeps the value from its last use.
''' </summary>
Public Class frmMain

#Region "Declares and Public Variables"
    ''' <summary>
    ''' Database ID of the grid row last clicked. Zero, which is what Nothing gives an Integer,
    ''' means no row is selected, and the Edit, Delete and Print handlers test for it before they
    ''' act.
    ''' </summary>
    Private intCurrentRowDBID As Integer
    ''' <summary>
    ''' Set to the selected row's ID on click, Edit, double-click and Print, so it names the order
    ''' that the dialogs opened from this form work on.
    ''' </summary>
    Public Shared intOrderID As Integer
    Public Shared strCustomerName As String
    ''' <summary>
    ''' Set to "Add" or "Edit" just before the matching dialog is shown.
    ''' </summary>
    Public Shared strButtonClicked As String
    ''' <summary>
    ''' Read once frmFindCustomer closes. Only a True value lets Add go on to open frmMod.
    ''' </summary>
    Public Shared booFoundCustomer As Boolean
    Private booGridClicked As Boolean
    ''' <summary>
    ''' Index of the current grid row, used to read the hidden ID in column 0 of that row.
    ''' </summary>
    Private intCurrentRowIndex As Integer

    ''' <summary>
    ''' Filled by GetCustomerID from the OrdersMain row whose ID equals intOrderID.
    ''' </summary>
    Public Shared intCustomerID As Integer
    Public Shared intEmployee1ID As Integer
    Public Shared intEmployee2ID As Integer
    Public Shared intReportNumber As Integer
    ''' <summary>
    ''' One SQL buffer shared by every query method. Each method rebuilds it before use, so between
    ''' calls it holds whatever the last method left in it.
    ''' </summary>
    Private strSQL As String
    Public Shared strSoftwareType As String
    Dim Utils As New renveNix.Utils
#End Region

    ''' <summary>
    ''' Stores the caller's connection string, login and app initials in PublicVars before
    ''' SetFormProperties runs, because the icon file name is built from the initials.
    ''' </summary>
    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String)

        ' This call is required by the designer.
        InitializeComponent()

        Me.CancelButton = btnClose

        PublicVars.PublicConnectionString = connectionString
        PublicVars.PublicLoginID = loginID
        PublicVars.PublicAppInitials = appInitials

        SetFormProperties()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose

        ' Login validation is fetched before anything touches the database, so the result is
        ' already in PublicVars when the other forms open.
        Dim security As New renveNix.Security(PublicVars.PublicConnectionString)
        PublicVars.PublicValidateLogin = security.GetValidateLogin

        booGridClicked = False

        ' Removes this login's placeholder orders before the grid is filled. Those rows are marked
        ' by RepairStatus holding "*" followed by the login ID.
        DeleteBlankRecords()
        Dim pauseUtils As New renveNix.Utils
        pauseUtils.PauseTime(0)

        strSQL = "select ID, OrderNumber, CreationDateTime, CustomerName from OrdersMain where Removed=" & chkViewRemoved.CheckState & " and OrderType=" & OrderTypes.SalesTicket & " order by OrderNumber"

        ' With True, only the reopen button is hidden, and both radio buttons stay visible for
        ' FillDataGrid to read.
        VisibleInvisibleControls(True)
        FillDataGrid()
        SetFormProperties()
    End Sub

#Region "Form Procedures"

    ''' <summary>
    ''' Sets the form's style and loads the icon from "&lt;initials&gt;.ico" relative to the working
    ''' directory. If that file is missing or unreadable, the exception is swallowed and the form
    ''' keeps its default icon. The style settings still apply because they run before the icon
    ''' line.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PopulateCombos()
        strSQL = "select OrderID from OrdersMain where Removed=" & chkViewRemoved.CheckState & " and OrderType=" & OrderTypes.SalesTicket & " order by OrderID"
        Try
            Dim gd As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = gd.ReadData(strSQL)

            For Each dr As DataRow In ds.Tables(0).Rows
            Next
        Catch ex As Exception
            Dim el As New renveNix.ErrorLogging()
            Dim ProjectName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(ProjectName, ProcedureName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' True hides only btnReopenClosedInvoice. False also hides both radio buttons, and then
    ''' FillDataGrid falls through to the closed-ticket query because radOpenInvoices is unchecked.
    ''' </summary>
    Private Sub VisibleInvisibleControls(ByVal booEnable As Boolean)

        'This function just makes buttons and other controls visible/hidden

        If booEnable Then
            Me.btnReopenClosedInvoice.Visible = False
        Else
            Me.radOpenInvoices.Visible = False
            Me.radClosedInvoices.Visible = False
            Me.btnReopenClosedInvoice.Visible = False
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Rebuilds the ticket list from the database. The radio buttons choose the Closed filter, and
    ''' removed tickets are always excluded. For example, with radOpenInvoices checked the query
    ''' ends "Closed=False and OrdersMain.Removed=False order by OrdersMain.OrderNumber".
    ''' </summary>
    Public Sub FillDataGrid()
        Dim pauseUtils As New renveNix.Utils
        pauseUtils.PauseTime(0)
        strSQL = "select ID, OrderNumber, CreationDateTime, CustomerName from OrdersMain where Removed=" & chkViewRemoved.CheckState & " and OrderType=" & OrderTypes.SalesTicket & " order by OrderNumber"

        ' Starts a new string with "=", so the query built on the line above is discarded. The
        ' inner join takes the displayed name from CustomersMain, so an order whose CustomerID
        ' matches no customer row is not listed.
        strSQL = "select OrdersMain.ID, OrdersMain.OrderNumber, OrdersMain.CreationDateTime, "
        strSQL &= "OrdersMain.CustomerID, CustomersMain.FullName from OrdersMain "
        strSQL &= "inner Join "
        strSQL &= "CustomersMain on "
        strSQL &= "OrdersMain.CustomerID = CustomersMain.ID "

        ' Any state other than radOpenInvoices checked, including both radio buttons unchecked,
        ' selects closed tickets.
        If radOpenInvoices.Checked = True Then
            strSQL &= "where OrdersMain.OrderType=" & OrderTypes.SalesTicket & " and OrdersMain.Closed=False and "
            strSQL &= "OrdersMain.Removed=False order by OrdersMain.OrderNumber"
        Else
            strSQL &= "where OrdersMain.OrderType=" & OrderTypes.SalesTicket & " and OrdersMain.Closed=True and "
            strSQL &= "OrdersMain.Removed=False order by OrdersMain.OrderNumber"
        End If

        ' Without a connection string the query is built but never run, and the grid keeps its
        ' previous contents.
        If PublicVars.PublicConnectionString = Nothing Then
            Exit Sub
        End If

        Try
            Dim gd As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = gd.ReadData(strSQL)

            ' The table's columns come in the order ID, OrderNumber, CreationDateTime, CustomerID,
            ' FullName. SetupGrid depends on the indexes 0 to 3 of this order.
            Me.DataGridView1.DataSource = ds.Tables(0)

            ' Called after binding, because the grid's columns exist only once DataSource is set.
            SetupGrid()
            pauseUtils.PauseTime(0)
        Catch ex As Exception
            Dim el As New renveNix.ErrorLogging()
            Dim ProjectName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(ProjectName, ProcedureName, ex.Message)
        End Try
    End Sub

    Public Sub DeleteBlankRecords()
        ' Single quotes in the login are doubled so the SQL literal stays closed. A login x'y
        ' becomes the literal '*x''y'.
        strSQL = "DELETE from OrdersMain where RepairStatus='*" & Replace(PublicVars.PublicLoginID, "'", "''") & "'"
        Dim runsql As New renveNix.RunSql(PublicVars.PublicConnectionString)
        runsql.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim pauseUtils As New renveNix.Utils
        pauseUtils.PauseTime(0)
    End Sub

#Region "Button Procedures"
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Add runs in this order: pick a customer, then open frmMod only if one was found, then
        ' reload the grid so the new ticket appears.
        strButtonClicked = "Add"
        Dim frmfc As New frmFindCustomer
        frmfc.ShowDialog()

        If booFoundCustomer = True Then
            Dim frmm As New frmMod
            frmm.ShowDialog()
            FillDataGrid()
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Edit requires a selected row. GetCustomerID refreshes intCustomerID before frmMod opens,
        ' and the grid is reloaded after the dialog closes so edits show.
        If intCurrentRowDBID = Nothing Then Exit Sub
        strButtonClicked = "Edit"
        intOrderID = intCurrentRowDBID
        GetCustomerID()
        Dim frmm As New frmMod
        frmm.ShowDialog()
        FillDataGrid()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim runsql As New renveNix.RunSql(PublicVars.PublicConnectionString)
        Dim transaction As New renveNix.DBGetSetTransactions(PublicVars.PublicConnectionString)

        If intCurrentRowDBID = Nothing Then Exit Sub

        Dim m As String = "Delete?"
        Dim result As DialogResult = MessageBox.Show(m, "", MessageBoxButtons.YesNo)
        ' On Yes, the steps run in this order: update inventory for intOrderID while its item rows
        ' still exist, delete those items, delete the order header, then delete the ticket's
        ' transaction record.
        If result.Equals(DialogResult.Yes) Then
            'Delete the record
            Dim db = New DBGetSet(PublicVars.PublicConnectionString)
            db.UpdateInventory(SalesTickets.frmMain.intOrderID)

            strSQL = "DELETE FROM OrdersItems where OrderID=" & intOrderID
            runsql.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)

            strSQL = "DELETE from OrdersMain where ID=" & intCurrentRowDBID
            runsql.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)
            transaction.DeleteTransaction(intCurrentRowDBID, renveNix.Enums.TransactionTypes.SalesTicket)
            ' Clearing both IDs forces a fresh row click before the next Edit, Delete or Checkout.
            intCurrentRowDBID = Nothing
            intOrderID = Nothing
            FillDataGrid()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
#End Region

#Region "Grid Procedures"
    ''' <summary>
    ''' Column 0 (ID) is hidden but still read by the click handler. Column 3 is CustomerID in
    ''' FillDataGrid's query, and FullName in column 4 keeps its default settings. If the grid has
    ''' fewer columns, the exception is swallowed and the remaining settings are skipped.
    ''' </summary>
    Private Sub SetupGrid()
        Try
            With DataGridView1
                .Columns(0).Visible = False

                .Columns(1).Visible = True
                .Columns(1).Width = 50
                .Columns(2).Visible = True

                .Columns(3).Visible = True
                .Columns(3).Width = 100

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .ReadOnly = True
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' The index is turned into a string and then implicitly back into an Integer on
            ' assignment.
            intCurrentRowIndex = Me.DataGridView1.CurrentRow.Index.ToString
            ' Reads the hidden ID column. If there is no current row, the exception handler clears
            ' the selection ID, but intOrderID keeps its previous value.
            intCurrentRowDBID = CInt(Me.DataGridView1.Item(0, intCurrentRowIndex).Value)
            intOrderID = intCurrentRowDBID
            GetCustomerID()
        Catch ex As Exception
            intCurrentRowDBID = Nothing
        End Try
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Double-click edits open tickets only. In the closed view it does nothing, just as Edit
        ' is disabled there.
        If radClosedInvoices.Checked = True Then Exit Sub
        If intCurrentRowDBID = Nothing Then Exit Sub
        strButtonClicked = "Edit"
        intOrderID = intCurrentRowDBID
        GetCustomerID()
        Dim frmm As New frmMod
        frmm.ShowDialog()
        FillDataGrid()
    End Sub


    ''' <summary>
    ''' Looks up the order's customer. If the query returns no rows, intCustomerID keeps its
    ''' previous value. If it returns several, the last one wins.
    ''' </summary>
    Private Sub GetCustomerID()
        strSQL = "select CustomerID from OrdersMain where ID=" & intOrderID
        Try
            Dim gd As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = gd.ReadData(strSQL)

            For Each dr As DataRow In ds.Tables(0).Rows
                intCustomerID = dr("CustomerID")
            Next
        Catch ex As Exception
            Dim el As New renveNix.ErrorLogging()
            Dim ProjectName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(ProjectName, ProcedureName, ex.Message)
        End Try
    End Sub

#End Region

#Region "Radio Procedures"
    ''' <summary>
    ''' Switching radio buttons raises CheckedChanged on both buttons, so the grid is reloaded twice
    ''' per switch. This handler enables Edit and Checkout and disables Print for open tickets, and
    ''' does the reverse for closed ones.
    ''' </summary>
    Private Sub radOpenInvoices_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radOpenInvoices.CheckedChanged
        Try
            If radClosedInvoices.Checked = False Then
                Me.btnEdit.Enabled = True
                radOpenInvoices.Cursor = Cursors.WaitCursor
                FillDataGrid()
                radOpenInvoices.Cursor = Cursors.Default

                Me.btnPrint.Enabled = False
                Me.btnCheckOut.Enabled = True
            Else
                Me.btnEdit.Enabled = False
                radOpenInvoices.Cursor = Cursors.WaitCursor
                FillDataGrid()
                radOpenInvoices.Cursor = Cursors.Default

                Me.btnPrint.Enabled = True
                Me.btnCheckOut.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enables Print in both branches and never touches Checkout, so the Checkout state comes only
    ''' from the open-tickets handler.
    ''' </summary>
    Private Sub radClosedInvoices_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radClosedInvoices.CheckedChanged
        Try
            If radClosedInvoices.Checked = False Then
                Me.btnEdit.Enabled = True
                radOpenInvoices.Cursor = Cursors.WaitCursor
                FillDataGrid()
                radOpenInvoices.Cursor = Cursors.Default

                Me.btnPrint.Enabled = True
            Else
                Me.btnEdit.Enabled = False
                radOpenInvoices.Cursor = Cursors.WaitCursor
                FillDataGrid()
                radOpenInvoices.Cursor = Cursors.Default

                Me.btnPrint.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub btnCheckOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckOut.Click
        ' Tests intOrderID rather than the row selection. After the grid is reloaded, an ID from
        ' an earlier click is still accepted.
        If intOrderID = Nothing Then
            MsgBox("Please choose a ticket by clicking on it.")
        Else
            Dim frmch As New frmCheckOut
            frmch.ShowDialog()
            FillDataGrid()
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub btnOpenCashDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenCashDrawer.Click

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Takes the clicked row's ID. Below 1, including the zero left when no row was clicked,
        ' means nothing is selected.
        intOrderID = intCurrentRowDBID

        If intOrderID < 1 Then
            MsgBox("Please select a Sales Ticket.")
            Exit Sub
        End If

        Dim frmtr As New Reports.PaymentReceipt(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, intOrderID)
        Dim frmrp As New Reports.PaymentReceipt(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, intOrderID)
        frmrp.ShowDialog()
    End Sub

    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        ' Clears the highlight after every rebind. intCurrentRowDBID keeps the last clicked ID
        ' until the next click.
        Me.DataGridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Reads startup arguments: args(1) is the connection string with spaces sent as tildes, so
    ''' "a~b" becomes "a b", and args(2) is the login. The app initials are then looked up through
    ''' ModuleArguments using those two values.
    ''' </summary>
    Friend Shared Sub GetArguments()
        Dim args() As String

        args = System.Environment.GetCommandLineArgs()
        If args.Length = 1 Then
            MsgBox("This file cannot be executed directly.")
        End If

        PublicVars.PublicConnectionString = args(1)
        PublicVars.PublicConnectionString = PublicVars.PublicConnectionString.Replace("~", " ") 'restore spaces that were passed as tildes

        PublicVars.PublicLoginID = args(2)

        Dim moduleargs As New renveNix.ModuleArguments(PublicVars.PublicConnectionString, PublicVars.PublicLoginID)
        moduleargs.GetModuleArguments()
        PublicVars.PublicAppInitials = moduleargs.AppInitials
    End Sub

    Private Sub GetArgumentsTesting()
        ' The initials are set first because the connection string's file path is built from them.
        PublicVars.PublicAppInitials = "se"
        PublicVars.PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\" & PublicVars.PublicAppInitials & "\SYSAFENApps.accdb;Persist Security Info=False;"
        PublicVars.PublicLoginID = "TestLoginID"
    End Sub

    ''' <summary>
    ''' Also triggered by Esc, because the constructor and Load make btnClose the form's
    ''' CancelButton.
    ''' </summary>
    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
