' Lets the user pick a customer and lists that customer's closed orders in a grid, optionally only
' those with an unpaid balance. Results go through a database table named per login: the table is
' dropped and recreated, filled by one INSERT per order, then read back into the grid. Choosing a
' customer only stores intCustomerID; btnGetInfo runs the rebuild and refresh. Grid clicks record
' the clicked row's temp-table ID and OrderID in form fields. strSQL is shared by several methods,
' so each method overwrites it before using it.
Imports System.Reflection
Public Class frmInvoiceStatementChooseInvoice
    Dim strSQL As String
    Dim intCustomerID As Integer
    Dim intCurrentRowIndex As Integer
    Dim intCurrentRowDBID As Integer
    Dim intOrderIDClicked As Integer
    Dim booGridClicked As Boolean

    Private Sub frmInvoiceStatementChooseInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        Me.Text = "Find Customer Invoice"
        ' Pressing Esc also clicks btnClose.
        Me.CancelButton = Me.btnClose
        booGridClicked = False
        intOrderIDClicked = 0

        ClearFields()
        PopulateCombos()

        ' Drops any table left over from an earlier session so the CREATE in CreateTable does not
        ' fail.
        Dim b As New renveNix.DBGetSetCommon(PublicConnectionString)
        b.PublicDropTable("tmpChooseInvoices" & PublicLoginID)

        CreateTable()
        ' Inserts one placeholder row of zeros dated 1/1/1900, so the grid is bound to the table's
        ' columns before any customer is loaded.
        WriteTempTable(0, 0, CDate("1/1/1900"), 0)
        ' FillDataGrid calls SetupGrid itself, so the next call applies the same settings a second
        ' time.
        FillDataGrid()
        SetupGrid()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' If the icon file is missing, the exception is swallowed, and the properties set
            ' above it stay in effect.
            Me.Icon = New Icon(PublicAppInitials + ".ico")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds a new DataSet on each call, so the grid shows only what the temp table holds now.
    ''' </summary>
    Private Sub FillDataGrid()
        Try
            Dim customerscn As New OleDb.OleDbConnection(PublicConnectionString)
            Dim custcmd As OleDb.OleDbCommand = customerscn.CreateCommand
            custcmd.CommandType = CommandType.Text
            custcmd.CommandText = "select * from tmpChooseInvoices" & PublicLoginID
            Dim custDA As New OleDb.OleDbDataAdapter(custcmd)
            Dim custDs As New DataSet

            customerscn.Open()
            Try
                custDA.Fill(custDs)
            Finally
                ' The connection is closed even when Fill throws; the outer Catch then logs the
                ' error with this method's name.
                customerscn.Close()
            End Try
            ' Column order follows CreateTable (ID, OrderID, InvDate, InvoiceNo,
            ' ReceivablesMainID), and SetupGrid's column indexes depend on that order.
            DataGridView1.DataSource = custDs.Tables(0)
            Dim u As New renveNix.Utils
            u.PauseTime(0)
        Catch ex As Exception
            Dim strAppName As String
            Dim errLog As New renveNix.ErrorLogging
            strAppName = Assembly.GetExecutingAssembly.GetName.Name
            errLog.LogError(strAppName, MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
        SetupGrid()
    End Sub

    Private Sub PopulateCombos()
        PopulateFind()

        Dim b As New renveNix.DBGetSetCommon(PublicConnectionString)
        b.PublicDropTable("tmpChooseInvoices" & PublicLoginID)
    End Sub
    Private Sub PopulateFind()
        Me.cmbFind.Items.Clear()

        ' SortName sets the order of the dropdown; each item pairs the customer ID with the
        ' display name.
        strSQL = "select ID, FullName, LastName from CustomersMain order by SortName"
        Try
            Dim g As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            Dim dr As DataRow

            ds = g.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                ' A DBNull FullName is added as an empty name, and the list continues.
                Me.cmbFind.Items.Add(New VDPair(dr.Item("ID"), "" & dr.Item("FullName")))
            Next
        Catch ex As Exception
            Dim strAppName As String
            Dim errLog As New renveNix.ErrorLogging
            strAppName = Assembly.GetExecutingAssembly.GetName.Name
            errLog.LogError(strAppName, MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    Private Sub ClearFields()
        Me.cmbFind.Text = ""
    End Sub
    Private Sub CreateTable()
        ' Appending PublicLoginID gives each login its own table, so concurrent users do not
        ' overwrite each other's lists.
        strSQL = "CREATE TABLE tmpChooseInvoices" & PublicLoginID & " ("
        strSQL = strSQL & "ID INTEGER IDENTITY(1,1) NOT NULL, "
        strSQL = strSQL & "OrderID nvarchar(25),"
        strSQL = strSQL & "InvDate DateTime,"
        strSQL = strSQL & "InvoiceNo int,"
        strSQL = strSQL & "ReceivablesMainID int"
        strSQL = strSQL & ")"

        Dim s As New renveNix.RunSql(PublicConnectionString)
        s.RunQuery(strSQL, MethodInfo.GetCurrentMethod.Name)
    End Sub
    Private Sub PopulateTable()
        ' In outstanding mode, an order is kept only if its ID appears as RefID in ReceivablesMain
        ' with total debits above total credits. For example, debits of 150 against credits of 100
        ' keep it; 100 against 100 drops it. Orders with no receivables rows are dropped in this
        ' mode.
        If Me.radOutstandingInvoices.Checked = True Then
            strSQL = "select * from OrdersMain where CustomerID=" & CStr(intCustomerID) & " and Closed=True and ID in (select RefID from ReceivablesMain group by RefID having sum(DebitAmount) > sum(CreditAmount))"
        Else
            strSQL = "select * from OrdersMain where CustomerID=" & CStr(intCustomerID) & " and Closed=True"
        End If
        Dim b As New renveNix.DBGetSetCommon(PublicConnectionString)
        ' With no matching orders, the freshly created table stays empty and the grid shows no
        ' rows.
        If b.GetRecordCount(strSQL) < 1 Then Exit Sub

        Try
            Dim g As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            Dim dr As DataRow

            ds = g.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                ' Val on "" & a DBNull value yields 0, so missing numbers become 0. A null
                ' CreationDateTime makes CDate throw, which stops the loop. Both calls in this
                ' file pass 0 for ReceivablesMainID.
                Call WriteTempTable(CInt(Val("" & dr.Item("ID"))), _
                      CInt(Val("" & dr.Item("OrderNumber"))), CDate(dr.Item("CreationDateTime")), 0)
            Next
        Catch ex As Exception
            Dim strAppName As String
            Dim errLog As New renveNix.ErrorLogging
            strAppName = Assembly.GetExecutingAssembly.GetName.Name
            errLog.LogError(strAppName, MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one INSERT from the values. OrderID 42 and InvoiceNo 1007 give values '42','1007',
    ''' the date, and 0. The numbers are quoted as text, and the date uses an invariant fixed
    ''' format, so the SQL text does not depend on the machine's culture.
    ''' </summary>
    Private Sub WriteTempTable(ByVal OrderID As Integer, ByVal InvoiceNo As Integer, ByVal InvoiceDate As Date, ByVal ReceivablesMainID As Integer)
        Dim strWork As String
        strWork = "Insert into tmpChooseInvoices" & PublicLoginID & " ("
        strWork = strWork & "OrderID, "
        strWork = strWork & "InvoiceNo, "
        strWork = strWork & "InvDate, "
        strWork = strWork & "ReceivablesMainID "
        strWork = strWork & ") Values ( "
        strWork = strWork & "'" & CStr(OrderID) & "',"
        strWork = strWork & "'" & CStr(InvoiceNo) & "',"
        ' Each insert is its own statement, so earlier rows survive a later failure.
        strWork = strWork & "'" & InvoiceDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "',"
        strWork = strWork & "" & CStr(ReceivablesMainID) & ""
        strWork = strWork & ")"
        Dim b As New renveNix.RunSql(PublicConnectionString)
        b.RunQuery(strWork, MethodInfo.GetCurrentMethod.Name)
    End Sub

    Private Sub SetupGrid()
        Try
            strSQL = strSQL & "OrderID text(25),"
            strSQL = strSQL & "InvoiceNo number,"
            strSQL = strSQL & "InvDate DateTime,"
            strSQL = strSQL & "TotalAmt currency,"
            strSQL = strSQL & "ReceivablesMainID number"
            With Me.DataGridView1
                ' Only OrderID (column 1) and InvDate (column 2) are left visible. If the grid has
                ' fewer than five columns, an index throws, and the empty Catch skips the
                ' remaining settings.
                .Columns(0).Visible = False
                .Columns(1).Visible = True
                .Columns(2).Visible = True
                .Columns(2).Width = 80
                .Columns(3).Visible = False
                .Columns(4).DefaultCellStyle.Format = ""
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(4).Visible = False
                .Columns(4).Width = 80
                ' Guarded because the temp table defines only five columns.
                If .Columns.Count > 5 Then .Columns(5).Visible = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .ReadOnly = True
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnGetInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetInfo.Click
        ' Order matters: drop, create, populate, then rebind. Skipping the drop would make CREATE
        ' fail on the existing table.
        Me.btnGetInfo.Cursor = Cursors.WaitCursor
        Dim b As New renveNix.DBGetSetCommon(PublicConnectionString)
        b.PublicDropTable("tmpChooseInvoices" & PublicLoginID)
        CreateTable()
        PopulateTable()
        Dim u As New renveNix.Utils
        u.PauseTime(0)
        FillDataGrid()
        Me.btnGetInfo.Cursor = Cursors.Default
    End Sub

    Private Sub cmbFind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFind.SelectedIndexChanged
        Try
            ' If SelectedItem is Nothing or not a VDPair, the cast throws, and intCustomerID keeps
            ' its previous value.
            intCustomerID = CInt(CType(cmbFind.SelectedItem, VDPair).Value)
            If intCustomerID > 0 Then
                booGridClicked = True

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            intCurrentRowIndex = Me.DataGridView1.CurrentRow.Index
            intCurrentRowDBID = CInt(Me.DataGridView1(0, intCurrentRowIndex).Value)
            intOrderIDClicked = CInt(Me.DataGridView1(1, intCurrentRowIndex).Value)
        Catch ex As Exception
            intCurrentRowDBID = 0
        End Try
    End Sub

    ''' <summary>
    ''' The handler wired to CellClick reads column 0 (the temp-table ID) and column 1 (OrderID,
    ''' stored as text and converted by CInt). If CurrentRow is Nothing or a value will not convert,
    ''' only intCurrentRowDBID is reset to 0; intOrderIDClicked keeps its last value.
    ''' </summary>
    Private Sub DataGridView1_CellClick1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            booGridClicked = True
            intCurrentRowIndex = Me.DataGridView1.CurrentRow.Index
            intCurrentRowDBID = CInt(Me.DataGridView1(0, intCurrentRowIndex).Value)
            intOrderIDClicked = CInt(Me.DataGridView1(1, intCurrentRowIndex).Value)
        Catch ex As Exception
            intCurrentRowDBID = 0
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing the form does not drop the temp table; Load and btnGetInfo drop and recreate it
        ' the next time they run.
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub
End Class
