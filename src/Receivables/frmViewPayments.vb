''' <summary>
''' Lists a customer's open receivables credit entries in a grid and opens a detail dialog for the
''' entry the user picks. On load the form is styled, the customer filter is reset, the customer
''' combo is filled and the grid is queried, so the first query filters on CustomerID 0. Choosing a
''' customer sets intCustomerID, btnGetInfo reruns the grid query with it, a cell click records that
''' row's ReceivablesMain ID, and btnViewPayments hands that ID to frmViewPaymentsDetail through
''' frmMain. Every query builder writes the shared strSQL, so each one overwrites the previous text.
''' Separate helpers create, insert into and read a per-login table named tmpViewReceivablesCredits
''' followed by PublicLoginID.
''' </summary>
Public Class frmViewPayments
    ''' <summary>
    ''' ReceivablesMain ID of the last clicked grid row. A value of 0 means no selection, and
    ''' btnViewPayments acts only when it is above 0.
    ''' </summary>
    Public intReceivablesMainID As Integer
    Public strFullName As String
    Public strButtonClicked As String
    Dim booGridClicked As Boolean
    ''' <summary>
    ''' Shared by FillDataGrid, PopulateFind, CreateTable and GetReceivablespaymentsID. Each of them
    ''' replaces its contents before running a query.
    ''' </summary>
    Public strSQL As String
    ''' <summary>
    ''' Customer filter used in FillDataGrid's WHERE clause. It is set from the combo selection and
    ''' reset to 0 by ClearFields.
    ''' </summary>
    Dim intCustomerID As Integer
    Dim booClickedGrid As Boolean
    Dim strOrderID As String
    Dim intCurrentRowIndex As Integer
    Dim intCurrentRowDBID As Integer

    Private Sub frmViewPayments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Styling runs first, then the selection is reset so the initial grid query uses no chosen
        ' customer.
        SetFormProperties()

        intReceivablesMainID = 0
        Me.Text = "View Customer Receivables Payments"
        Me.CancelButton = Me.btnClose

        ClearFields()

        PopulateCombos()
        FillDataGrid()

    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file name is built from PublicAppInitials, so "AB" gives the relative path
            ' "AB.ico". If loading the icon throws, the empty catch keeps the default icon, and
            ' the settings above are already applied.
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As System.Exception

        End Try
    End Sub
    Private Sub ClearFields()
        intCustomerID = 0
        cmbFind.Text = ""
    End Sub
    Sub FillDataGrid()
        ' Selects non-closed ReceivablesMain rows with a nonzero credit whose RefID is an order of
        ' the chosen customer. SetupGrid addresses the column order ID, DateTimeStamp,
        ' CreditAmount, Description by index.
        strSQL = "select ReceivablesMain.ID, ReceivablesMain.DateTimeStamp, ReceivablesMain.CreditAmount, ReceivablesMain.Description "
        strSQL += "from ReceivablesMain "
        strSQL += "inner join OrdersMain "
        strSQL += "on OrdersMain.ID=ReceivablesMain.RefID "
        ' The numeric ID is concatenated straight into the text. When no customer is chosen this
        ' produces "CustomerID = 0".
        strSQL += "where OrdersMain.CustomerID = " & intCustomerID & " "
        strSQL += "and ReceivablesMain.Closed=False "
        strSQL += "and CreditAmount is not null "
        strSQL += "and CreditAmount <> 0"

        Try
            Dim connection As New OleDb.OleDbConnection(PublicConnectionString)
            Dim cmd As OleDb.OleDbCommand 'Create an ADO command object
            cmd = connection.CreateCommand() 'Assign the connection to the command
            ' 1 is CommandType.Text, so CommandText is run as plain SQL.
            cmd.CommandType = 1
            cmd.CommandText = strSQL
            Dim da As New OleDb.OleDbDataAdapter(cmd) 'Create Data Adapter
            Dim ds As New DataSet() 'Create Dataset

            ' If Open or Fill throws, the catch logs the message and the grid keeps whatever
            ' DataSource it had before.
            connection.Open() 'Open the connection

            da.Fill(ds) 'Fill the Datasaet
            connection.Close() 'Close connection to Database
            ' The single SELECT yields one result table, which is bound directly to the grid.
            Me.DataGridView1.DataSource = ds.Tables(0) 'Assign the datatable to DG

            Dim utils As New renveNix.Utils
            utils.PauseTime(0)

        Catch ex As Exception
            Dim strAppName As String
            Dim strMethodName As String

            Dim objError As New renveNix.ErrorLogging
            strAppName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            objError.LogError(strAppName, strMethodName, ex.Message)
        End Try

        'Setup the cols
        SetupGrid()
    End Sub
    Private Sub btnClose_Click()
        Me.Close()
    End Sub
    Private Sub btnRePrintReceipt_Click()
        Call WritePartialPaymentInfo()

    End Sub
    Private Sub Form_Load()

        booGridClicked = False

        PopulateCombos()
        SetupGrid()


    End Sub
    Private Sub PopulateCombos()
        Call PopulateFind()
    End Sub
    Private Sub PopulateFind()
        cmbFind.Items.Clear()
        ' Customers are listed in SortName order. LastName is fetched but not used when building
        ' the items.
        strSQL = "select ID, FullName, LastName from CustomersMain order by SortName"
        Dim getData As renveNix.GetData
        Dim ds As DataSet
        Try
            getData = New renveNix.GetData(PublicConnectionString)
            ds = New DataSet
            ds = getData.ReadData(strSQL)
            For Each rowData As DataRow In ds.Tables(0).Rows
                ' Each VDPair holds the customer ID as its value and FullName as its display text.
                ' cmbFind_SelectedIndexChanged reads the ID back from it. A null FullName is
                ' listed as an empty string.
                cmbFind.Items.Add(New VDPair(rowData("ID"), "" & rowData("FullName")))
            Next
        Catch ex As Exception
            Dim strAppName As String
            Dim strMethodName As String

            Dim objError As New renveNix.ErrorLogging
            strAppName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            objError.LogError(strAppName, strMethodName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds one row to the current login's temporary credits table. The column list matches
    ''' CreateTable's columns, leaving out the auto-numbered ID.
    ''' </summary>
    Private Sub WriteTempTable(ByVal PaymentDate As DateTime, _
                                ByVal SaleDate As DateTime, _
                                ByVal OrderID As Integer, _
                                ByVal CustomerID As Integer, _
                                ByVal PaymentAmt As Double, _
                                ByVal AmtRemaining As Double, _
                                ByVal PartialPaymentNumber As Double, _
                                ByVal ReceivablesPaymentsID As Integer)

        Dim runSql As renveNix.RunSql

        Dim strInsert As String = "Insert into tmpViewReceivablesCredits" & PublicLoginID & " ("
        strInsert += "PaymentDate, "
        strInsert += "SaleDate, "
        strInsert += "OrderID, "
        strInsert += "CustomerID, "
        strInsert += "PaymentAmt, "
        strInsert += "AmtRemaining, "
        strInsert += "PartialPaymentNumber, "
        strInsert += "ReceivablesPaymentsID "
        strInsert += ") Values ( "
        ' Both dates are turned into text by concatenation, so their format follows the current
        ' culture and is wrapped in single quotes.
        strInsert += "'" & PaymentDate & "',"
        strInsert += "'" & SaleDate & "',"
        ' Numbers are also concatenated without quotes, so OrderID 42 contributes "42," to the
        ' VALUES list.
        strInsert += "" & OrderID & ","
        strInsert += "" & CustomerID & ","
        strInsert += "" & PaymentAmt & ","
        strInsert += "" & AmtRemaining & ","
        strInsert += "" & PartialPaymentNumber & ","
        strInsert += "" & ReceivablesPaymentsID & ""
        strInsert += ")"

        runSql = New renveNix.RunSql(PublicConnectionString)
        ' The second argument tags the query with "frmViewPayments:WriteTempTable", built from the
        ' declaring type and method names.
        runSql.RunQuery(strInsert, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub
    Private Sub SetupGrid()
        Try
            With DataGridView1
                ' The ID column is hidden but stays in the grid, because DataGridView1_CellClick
                ' reads it from cell 0.
                .Columns(0).Visible = False
                .Columns(1).Visible = True
                .Columns(1).Width = 80

                ' The "n2" format shows a CreditAmount of 1234.5 as 1,234.50 with the current
                ' culture's separators.
                .Columns(2).DefaultCellStyle.Format = "n2"
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(2).Visible = True
                .Columns(2).Width = 80

                .Columns(3).DefaultCellStyle.Format = "C2"
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(3).Visible = True
                .Columns(3).Width = 80

                ' Full-row, single selection and read-only mode mean a click identifies exactly
                ' one record without editing it.
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .ReadOnly = True
            End With
        Catch ex As System.Exception

        End Try
    End Sub
    Private Sub WritePartialPaymentInfo()

    End Sub
    Private Sub CreateTable()
        ' Builds a per-login table name, so login 7 gives tmpViewReceivablesCredits7.
        ' AUTOINCREMENT and currency are Access-style column types.
        strSQL = "CREATE TABLE tmpViewReceivablesCredits" & PublicLoginID & " ("
        strSQL += "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL += "PaymentDate date,"
        strSQL += "SaleDate date,"
        strSQL += "OrderID number,"
        strSQL += "CustomerID number,"
        strSQL += "PaymentAmt currency,"
        strSQL += "AmtRemaining currency,"
        strSQL += "PartialPaymentNumber number,"
        strSQL += "ReceivablesPaymentsID number"
        strSQL += ")"

        Dim runSql As New renveNix.RunSql(PublicConnectionString)
        runSql.RunQuery(strSQL, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' The index is converted to a string and back to Integer implicitly. With no current
            ' row the access throws, which sets intCurrentRowDBID to 0 but leaves
            ' intReceivablesMainID at its previous value.
            intCurrentRowIndex = DataGridView1.CurrentRow.Index.ToString
            intCurrentRowDBID = DataGridView1.Item(0, intCurrentRowIndex).Value
            intReceivablesMainID = intCurrentRowDBID
        Catch ex As System.Exception
            intCurrentRowDBID = 0
        End Try
    End Sub
    ''' <summary>
    ''' Looks up a temporary-table row by its ID and returns its ReceivablesPaymentsID. The result
    ''' is 0 when no row matches, when the value is null (Val of an empty string), or when the read
    ''' fails and is logged.
    ''' </summary>
    Private Function GetReceivablespaymentsID(ByVal ID As Integer) As Integer
        Dim intReceivablespaymentsID As Integer = 0

        strSQL = "select ID, ReceivablesPaymentsID from tmpViewReceivablesCredits" & PublicLoginID & " where ID=" & ID

        Dim getData As renveNix.GetData
        Dim ds As DataSet
        Try
            getData = New renveNix.GetData(PublicConnectionString)
            ds = New DataSet
            ds = getData.ReadData(strSQL)
            For Each rowData As DataRow In ds.Tables(0).Rows
                ' If several rows came back the last one would win, but ID is the table's primary
                ' key, so at most one row matches.
                intReceivablespaymentsID = Val("" & rowData("ReceivablesPaymentsID"))
            Next
        Catch ex As Exception
            Dim strAppName As String
            Dim strMethodName As String

            Dim objError As New renveNix.ErrorLogging
            strAppName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            objError.LogError(strAppName, strMethodName, ex.Message)
        End Try
        Return intReceivablespaymentsID

    End Function

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub cmbFind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFind.SelectedIndexChanged
        Try
            ' SelectedItem is Nothing when the typed text matches no list item. The cast then
            ' throws and intCustomerID stays 0.
            intCustomerID = 0
            intCustomerID = CType(cmbFind.SelectedItem, VDPair).Value

            ' The flag is raised only for a real, positive customer ID.
            If intCustomerID > 0 Then
                booGridClicked = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnGetInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetInfo.Click
        ' Changing the combo does not refresh the grid by itself. The query runs here with
        ' whatever intCustomerID the combo last set.
        FillDataGrid()
    End Sub

    Private Sub txtPaymentDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub btnViewPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewPayments.Click

        ' Without a clicked row nothing happens.
        If intReceivablesMainID > 0 Then
            ' The detail form receives the ID through this frmMain field. ShowDialog blocks until
            ' the detail form closes.
            frmMain.intTmpReceivablesID = intReceivablesMainID
            Dim frm As New frmViewPaymentsDetail
            frm.ShowDialog()

        Else

        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
