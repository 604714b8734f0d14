' Lets a user pick a customer, list that customer's outstanding receivables, and post a payment
' against one of them. Each refresh drops and rebuilds a temporary table named
' tmpOutstandingInvoices plus the login ID, fills it from ReceivablesMain joined to OrdersMain,
' and binds the grid to it. A grid click stores the chosen row's order ID and remaining amount in
' fields. The pay button checks the amount against that stored remainder, writes a ReceivablesMain
' entry, rebuilds the list, and can print a receipt for the new payment ID.
Option Explicit On

Imports renveNix
Imports System.Data
Imports System.Data.OleDb

Public Class frmEnterPayment

    Private FormattingProcs As New FormattingProcs
    ''' <summary>
    ''' intCurrentRowIndex and intCurrentRowDBID are set only by the grid click handler;
    ''' intCustomerID is set from the combo or from frmMain and drives the query in PopulateTable.
    ''' </summary>
    Private intCustomerID As Integer, intCurrentRowIndex As Integer, intCurrentRowDBID As Integer
    ''' <summary>
    ''' intRefIDClicked is filled from grid column 1, which is the OrderID column of the temp table,
    ''' and is 0 whenever no valid row is chosen.
    ''' </summary>
    Public intRefIDClicked As Integer, intReceivablesMainID As Integer, RefIDCLicked As Integer
    ''' <summary>
    ''' True only after a successful grid click; cleared after a payment or a new customer choice so
    ''' that a row must be picked again.
    ''' </summary>
    Private booGridClicked As Boolean
    ''' <summary>
    ''' dblAmtRemaining holds the AmtOutstanding cell of the last clicked row and is the upper limit
    ''' PassValidations enforces.
    ''' </summary>
    Private dblAmtRemaining As Double, dblTotalOutstanding As Double
    Private strSQL As String
    Private ReceivablesMainTransactionType As Integer
    ''' <summary>
    ''' Set by MakePayment and read afterwards by PrintReceipt, so the receipt always refers to the
    ''' payment just written.
    ''' </summary>
    Private PaymentID As Integer

    Private Sub frmEnterPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        Me.Text = "Enter Customer Receivables Payment"
        Me.CancelButton = btnClose
        booGridClicked = False
        intRefIDClicked = 0
        ClearFields()
        PopulateCombos()
        Dim DBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        ' If PopulateFind already loaded a customer from frmMain, GetInfo has built and filled the
        ' table. Otherwise the table is dropped and recreated empty, so the select in FillDataGrid
        ' has a table to read and the grid gets its columns.
        If intCustomerID = 0 Then
            DBGetSetCommon.PublicDropTable("tmpOutstandingInvoices" & PublicVars.PublicLoginID)

            CreateTable()
        End If
        FillDataGrid()
        SetupGrid()
    End Sub

    Private Sub SetFormProperties()
        Try
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            BackColor = Color.White
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file is looked up by the app initials relative to the working directory; a
            ' missing file raises and is ignored, leaving the default icon.
            Me.Icon = New Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception
            'no icon.
        End Try
    End Sub
    Private Sub FillDataGrid()
        Try
            Dim ds As DataSet
            Dim sSQL As String = ""
            Dim myConnectionString As String = PublicVars.PublicConnectionString
            Dim con As New OleDbConnection(myConnectionString)
            Dim cmd As OleDb.OleDbCommand
            cmd = con.CreateCommand
            cmd.CommandType = CommandType.Text
            ' Reads the whole per-login temp table; if it does not exist, the error is logged and
            ' the grid keeps its previous data source.
            cmd.CommandText = "select * from tmpOutstandingInvoices" & PublicVars.PublicLoginID
            Dim da As New OleDb.OleDbDataAdapter(cmd)
            ds = New DataSet
            con.Open()
            da.Fill(ds)
            con.Close()
            DataGridView1.DataSource = ds.Tables(0)
            Dim Utils As New renveNix.Utils
            Utils.PauseTime(0)
        Catch ex As Exception
            Dim Msg As String
            Dim ErrorLogging As New renveNix.ErrorLogging
            Msg = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ErrorLogging.LogError(Msg, methodName, ex.Message)
        End Try
        ' Runs outside the Try so the column layout is applied even after a failed load; SetupGrid
        ' copes with a grid that has no columns.
        SetupGrid()
    End Sub
    Private Sub PopulateCombos()
        Dim DBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        ' Dropping first means each form load starts without rows left from an earlier session
        ' under the same login.
        DBGetSetCommon.PublicDropTable("tmpOutstandingInvoices" & PublicVars.PublicLoginID)
        PopulateFind()
    End Sub
    Private Sub PopulateFind()
        cmbFind.Items.Clear()
        strSQL = "select ID, FullName, LastName from CustomersMain order by SortName"
        Dim GetData As renveNix.GetData
        Dim ds As DataSet
        Try
            GetData = New renveNix.GetData(PublicVars.PublicConnectionString)
            ds = New DataSet
            ds = GetData.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Each item carries the customer ID as its value and FullName as its text;
                ' concatenating with an empty string turns a null name into empty text.
                cmbFind.Items.Add(New VDPair(dr("ID"), "" & dr("FullName")))
            Next
        Catch ex As Exception
            Dim Msg As String
            Dim ErrorLogging As New renveNix.ErrorLogging
            Msg = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ErrorLogging.LogError(Msg, methodName, ex.Message)
        End Try
        ' A customer already chosen on the main form is preselected, and its receivables are
        ' loaded straight away through GetInfo.
        If frmMain.intCustomerID > 0 Then
            Dim DBGetSetCustomers As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)
            DBGetSetCustomers.GetInfo(frmMain.intCustomerID)
            cmbFind.Text = DBGetSetCustomers.FullName
            intCustomerID = frmMain.intCustomerID
            GetInfo()
        End If

    End Sub
    Private Sub ClearFields()
        cmbFind.Text = ""
        txtPaymentAmount.Text = ""
    End Sub
    Private Sub CreateTable()
        ' The table name includes the login ID, so each login works in its own copy. The column
        ' order here (ID, OrderID, RefID, AmtOutstanding, ReceivablesMainID, CustomerID) fixes the
        ' indexes 0 to 5 used by SetupGrid and the cell click handler.
        strSQL = "CREATE TABLE tmpOutstandingInvoices" & PublicVars.PublicLoginID & " ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "OrderID nvarchar(25),"
        strSQL = strSQL & "RefID int,"
        strSQL = strSQL & "AmtOutstanding money,"
        strSQL = strSQL & "ReceivablesMainID int,"
        strSQL = strSQL & "CustomerID int"
        strSQL = strSQL & ")"
        Dim RunSql As New renveNix.RunSql(PublicVars.PublicConnectionString)
        RunSql.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    Private Sub PopulateTable()
        'this sub and WriteTempTable populate the TEMP table of outstanding invoices.
        Dim DBGetSetCommon As renveNix.DBGetSetCommon
        Dim nAmtOutstanding As Double
        Dim DBGetSetReceivablesMain As renveNix.DBGetSetReceivablesMain
        DBGetSetCommon = New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        Dim RefID As Integer
        Dim SQL As String = "select ReceivablesMain.DebitAmount, ReceivablesMain.ID as ReceivablesMainID, "
        SQL = SQL & "OrdersMain.ID, OrdersMain.CustomerID "
        SQL = SQL & "from ReceivablesMain "
        SQL = SQL & "inner join OrdersMain "
        SQL = SQL & "on ReceivablesMain.[RefID]=OrdersMain.id "
        SQL = SQL & "where OrdersMain.CustomerID =" & intCustomerID
        ' When the customer has no joined receivables, the user is told and the freshly created
        ' table stays empty, so the grid shows no rows.
        If DBGetSetCommon.GetRecordCount(SQL) < 1 Then
            MsgBox(cmbFind.Text & ": no receivables found for this customer.")
            Exit Sub
        End If
        DBGetSetReceivablesMain = New renveNix.DBGetSetReceivablesMain(PublicVars.PublicConnectionString)
        nAmtOutstanding = 0
        RefID = 0
        Dim GetData As renveNix.GetData
        Dim ds As DataSet
        Try
            GetData = New renveNix.GetData(PublicVars.PublicConnectionString)
            ds = New DataSet
            ds = GetData.ReadData(SQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Rows whose DebitAmount is zero, negative or non-numeric are skipped. For
                ' example, a debit of 500 with 200 returned for its RefID writes 300 as
                ' outstanding.
                If Val("" & dr("DebitAmount")) > 0 Then
                    ' GetOrderID returns the same ID when the order row exists, or 0 when it does
                    ' not, so RefID and OrderID hold the same value in the temp table.
                    RefID = GetOrderID(Val("" & dr("ID")))
                    DBGetSetReceivablesMain.GetTotalDebitsOrCreditsforRefID(True, RefID)
                    nAmtOutstanding = Val("" & dr("DebitAmount")) - DBGetSetReceivablesMain.GetTotalDebitsOrCreditsforRefID(True, RefID)
                    WriteTempTable(Val("" & dr("ID")), RefID, nAmtOutstanding, Val("" & dr("ReceivablesMainID")), Val("" & dr("CustomerID")))
                End If
            Next

        Catch ex As Exception
            Dim Msg As String
            Dim ErrorLogging As New renveNix.ErrorLogging
            Msg = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ErrorLogging.LogError(Msg, methodName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the ID of the last matching OrdersMain row as an Object, or 0 when there is no match
    ''' or the query fails.
    ''' </summary>
    Private Function GetOrderID(ByVal ID As Integer) As Object
        Dim GetID As Object = 0
        strSQL = "select ID from OrdersMain where ID=" & ID
        Dim GetData As renveNix.GetData
        Dim ds As DataSet
        Try
            GetData = New renveNix.GetData(PublicVars.PublicConnectionString)
            ds = New DataSet
            ds = GetData.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                GetID = Val(dr("ID"))
            Next
        Catch ex As Exception
            Dim Msg As String
            Dim ErrorLogging As New renveNix.ErrorLogging
            Msg = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ErrorLogging.LogError(Msg, methodName, ex.Message)
        End Try
        Return GetID
    End Function
    ''' <summary>
    ''' Values are concatenated into the SQL text: OrderID and RefID go in quoted, and the amount
    ''' and the two IDs go in as bare numbers.
    ''' </summary>
    Private Sub WriteTempTable(ByVal OrderID As Integer, ByVal RefID As Integer, ByVal AmtOutstanding As Double, ByVal ReceivablesMainID As Integer, ByVal customerID As Integer)
        Dim SQL As String = "Insert into tmpOutstandingInvoices" & PublicVars.PublicLoginID & " ("
        SQL = SQL & "OrderID, "
        SQL = SQL & "RefID, "
        SQL = SQL & "AmtOutstanding, "
        SQL = SQL & "ReceivablesMainID, "
        SQL = SQL & "CustomerID "
        SQL = SQL & ") Values ( "
        SQL = SQL & "'" & OrderID & "',"
        SQL = SQL & "'" & RefID & "',"
        SQL = SQL & "" & AmtOutstanding & ","
        SQL = SQL & "" & ReceivablesMainID & ","
        SQL = SQL & "" & customerID & ""
        SQL = SQL & ")"

        Dim RunSql As New renveNix.RunSql(PublicVars.PublicConnectionString)
        RunSql.RunQuery(SQL, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    Private Sub SetupGrid()
        Try
            With DataGridView1
                ' Columns 0 and 1 (temp ID and OrderID) stay hidden but are still read by the
                ' click handler. Columns 2 and 3 show RefID and the outstanding amount with two
                ' decimals. Column 4 is hidden, and column 5 keeps the grid's default visibility.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = True
                .Columns(2).Width = 80
                .Columns(3).DefaultCellStyle.Format = "n2"
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(3).Visible = True
                .Columns(3).Width = 80
                .Columns(4).Visible = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .ReadOnly = True
            End With
        Catch ex As Exception

        End Try
    End Sub
    Private Sub MakePayment()
        Dim DBGetSetCommon As renveNix.DBGetSetCommon
        Dim DBGetSetReceivablesMain As renveNix.DBGetSetReceivablesMain
        Dim Enums As New renveNix.Enums
        Dim DBGetSetSettings As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
        Dim CurrentNumber As Integer
        ' CurrentPartialPaymentNumber is read before GetOrderNumberAndIncrement is called, so
        ' CurrentNumber holds the number as it was before the increment.
        CurrentNumber = DBGetSetSettings.CurrentPartialPaymentNumber
        DBGetSetSettings.GetOrderNumberAndIncrement(Enums.OrderReportTypes.PartialPayment)
        'write data to ReceivablesMain
        DBGetSetCommon = New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        ' PaymentID comes from GetMainID and is reused by WriteData and later by PrintReceipt, so
        ' both refer to the same ReceivablesMain record.
        PaymentID = DBGetSetCommon.GetMainID("ReceivablesMain", "Description", PublicVars.PublicLoginID)
        DBGetSetReceivablesMain = New renveNix.DBGetSetReceivablesMain(PublicVars.PublicConnectionString)
        ' The payment is recorded against intRefIDClicked, the order ID of the clicked row, with
        ' the typed amount and the description held in settings.
        DBGetSetReceivablesMain.WriteData(PaymentID, Date.Now, Enums.ReceivablesTransactionTypes.PaymentOnAmountOutstanding, intRefIDClicked, 0, 0, Val(txtPaymentAmount.Text), DBGetSetSettings.CustomerPaymentDescription, False)
    End Sub
    ''' <summary>
    ''' Returns TotalTotal of the last matching order row, or 0 when none matches or the query
    ''' fails.
    ''' </summary>
    Private Function GetTotalInvoiceAmount(ByVal OrderID As Integer) As Double
        Dim nTotalAmount As Double = 0
        strSQL = "select ID, TotalTotal from OrdersMain where ID=" & OrderID
        Dim GetData As renveNix.GetData
        Dim ds As DataSet
        Try
            GetData = New renveNix.GetData(PublicVars.PublicConnectionString)
            ds = New DataSet
            ds = GetData.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                nTotalAmount = Val("" & dr("TotalTotal"))
            Next
        Catch ex As Exception
            Dim Msg As String
            Dim ErrorLogging As New renveNix.ErrorLogging
            Msg = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ErrorLogging.LogError(Msg, methodName, ex.Message)
        End Try
        Return nTotalAmount
    End Function
    Private Function PassValidations() As Boolean
        Dim Pass As Boolean = True
        ' Val reads only the leading numeric part of the text, so non-numeric input counts as 0
        ' and is rejected here.
        If Val(txtPaymentAmount.Text) <= 0 Then
            Pass = False
            MsgBox("Invalid payment amount.")
            Return Pass
        End If
        ' The limit is the remainder of the clicked row. For example, with 300.00 outstanding an
        ' entry of 350 is refused and 300 is accepted.
        If Val(txtPaymentAmount.Text) > GetTotalOutstanding(intRefIDClicked) Then
            Pass = False
            MsgBox("Invalid payment amount.")
            Return Pass
        End If
        Return Pass

    End Function
    Private Sub PrintReceipt()
        Dim PartialPaymentReceipt As New Reports.PartialPaymentReceipt(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PaymentID)
        PartialPaymentReceipt.ShowDialog()
    End Sub
    Private Sub btnMakePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakePayment.Click
        ' A row click must have set both the flag and a non-zero order ID before anything else is
        ' checked.
        If booGridClicked = False Or intRefIDClicked = 0 Then
            MsgBox("Please choose an item to make payment by clicking the grid.")
            Exit Sub
        End If
        If Val(txtPaymentAmount.Text) = 0 Then
            MsgBox("Cannot make 0 payment.")
            Exit Sub
        End If
        Dim msg As String = "Apply Payment?"
        Dim Result As DialogResult
        Dim Utils As renveNix.Utils
        Result = MessageBox.Show(msg, "", MessageBoxButtons.YesNo)
        If Result.Equals(System.Windows.Forms.DialogResult.Yes) Then
            If (PassValidations()) Then '.........................save to database
                ' After a payment, GetInfo rebuilds the temp table so the grid shows new
                ' remainders. The stored remainder, the amount box and the click flag are then
                ' cleared, so the next payment needs a fresh row choice.
                dblAmtRemaining = 0
                MakePayment()
                Utils = New renveNix.Utils
                Utils.PauseTime(0)
                GetInfo()
                dblTotalOutstanding = 0
                txtPaymentAmount.Text = FormattingProcs.FormatNumber2(0)
                booGridClicked = False
                MsgBox("Payment applied.")
                ' PrintReceipt runs only after MakePayment has set PaymentID for this payment.
                If chkPrintReceipt.Checked Then
                    PrintReceipt()
                End If
            End If
        End If
    End Sub

    Private Sub btnGetInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetInfo.Click
        ' Only checks that the combo has text; GetInfo uses intCustomerID, which stays 0 when the
        ' typed text matches no list item.
        If cmbFind.Text <> String.Empty Then
            GetInfo()
        Else
            MsgBox("Please choose a customer.")
        End If
    End Sub
    Private Sub GetInfo()
        btnGetInfo.Cursor = Cursors.WaitCursor
        Dim DBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        ' The order matters: the table is dropped and recreated before PopulateTable inserts rows,
        ' and FillDataGrid then rebinds the grid to the new contents.
        DBGetSetCommon.PublicDropTable("tmpOutstandingInvoices" & PublicVars.PublicLoginID)
        CreateTable()
        PopulateTable()
        Dim Utils As New renveNix.Utils
        Utils.PauseTime(0)
        FillDataGrid()
        btnGetInfo.Cursor = Cursors.Default
    End Sub

    Private Sub cmbFind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFind.SelectedIndexChanged

        Try
            ' The cast fails when the text does not match a list item, and that error is ignored,
            ' so intCustomerID stays 0.
            intCustomerID = 0
            intCustomerID = CType(cmbFind.SelectedItem, VDPair).Value
            ' Choosing another customer clears the click flag but leaves the grid alone until Get
            ' Info is used.
            If intCustomerID > 0 Then
                booGridClicked = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtPaymentAmount_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaymentAmount.LostFocus
        ' Rewrites the box through FormatNumber2 using the Val of its text, so non-numeric input
        ' becomes the formatted form of 0.
        txtPaymentAmount.Text = FormattingProcs.FormatNumber2(Val(txtPaymentAmount.Text))
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
    Private Sub DataGridView1_CellClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            booGridClicked = True
            ' Column 0 is the temp-table ID, column 1 the OrderID used as the payment reference,
            ' and column 3 the outstanding amount that caps the payment.
            intCurrentRowIndex = DataGridView1.CurrentRow.Index.ToString
            intCurrentRowDBID = DataGridView1.Item(0, intCurrentRowIndex).Value 'get the database ID 
            intRefIDClicked = DataGridView1.Item(1, intCurrentRowIndex).Value 'get the database ID 
            dblAmtRemaining = DataGridView1.Item(3, intCurrentRowIndex).Value  'payment amount remaining
        Catch ex As Exception
            ' A failed read, for example a click with no current row or a null cell, clears the
            ' choice so the pay button refuses to proceed.
            intCurrentRowDBID = 0
            booGridClicked = False
            intRefIDClicked = 0
        End Try
    End Sub
    Private Sub ReadLine(ByVal ID As Integer)
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Ignores refID and returns the remainder stored by the last grid click.
    ''' </summary>
    Private Function GetTotalOutstanding(ByVal refID As Integer)
        Return dblAmtRemaining
    End Function
    
    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        ' Clearing the selection after each rebind means no row looks chosen, which fits the click
        ' flag being false after a refresh.
        DataGridView1.ClearSelection()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
