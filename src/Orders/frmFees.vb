''' <summary>
''' Lets the user add and delete rows of the OrdersFees table for the order whose ID is held in
''' frmMain.intOrderID, and shows that order's fees and their summed amount. Loading sets up the
''' form, fills the grid and total, and labels the two tax checkboxes from TaxProcs. Adding runs
''' WriteData, which inserts a row with per-tax amounts, then clears the inputs and reloads the grid
''' and total. Deleting removes the row whose ID was captured by the last grid click. After each
''' insert or delete, UpdateOrdersMainFeesTotal runs for the same order, and closing the form calls
''' SumEverything on a new frmMod.
''' </summary>
Public Class frmFees

    ''' <summary>
    ''' Supplies Tax1Rate and Tax2Rate to WriteData; GetTaxLabels builds its own instance for the
    ''' names.
    ''' </summary>
    Dim TaxProcs As New renveNix.TaxProcs(PublicVars.PublicConnectionString)
    Dim FormattingProcs As New renveNix.FormattingProcs
    Dim booGridClicked As Boolean
    ''' <summary>
    ''' Set True by FillDataGrid when the order has at least one fee; only Load sets it back to
    ''' False.
    ''' </summary>
    Dim booRecordsFound As Boolean
    ''' <summary>
    ''' Shared buffer for SQL text, overwritten by each method that builds a query.
    ''' </summary>
    Dim strSQL As String
    Dim intFeeID As Integer
    ''' <summary>
    ''' Value of hidden column 0 for the grid row last clicked; btnDelete_Click deletes the
    ''' OrdersFees row with this ID, and it is 0 until a row is clicked.
    ''' </summary>
    Dim intCurrentRowDBID As Integer
    Dim OrderProcs As New renveNix.OrderProcs(PublicVars.PublicConnectionString)
  

    ''' <summary>
    ''' ClearFields runs before the grid and total are loaded so the form opens with 0.00 and both
    ''' taxes unchecked; the fee type is set last, after PopulateCombos has filled the list.
    ''' </summary>
    Private Sub frmFees_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetFormProperties()
        booRecordsFound = False
        Me.CancelButton = btnClose
        Me.Text = "Fees"
        ClearFields()
        PopulateMessage()
        PopulateCombos()
        FillDataGrid()
        CalculateTotal()
        GetTaxLabels()
        cmbFeeType.Text = "Miscellaneous"


    End Sub

    ''' <summary>
    ''' The icon is assigned last, so if the icon file named from PublicAppInitials cannot be
    ''' loaded, the empty Catch leaves every earlier setting applied and the form opens without it.
    ''' </summary>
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

    ''' <summary>
    ''' Runs on every close, whether from the Close button, Escape through CancelButton or the
    ''' window frame, and calls SumEverything on a freshly created frmMod that this code never
    ''' displays.
    ''' </summary>
    Private Sub frmOrdersFees_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim frmMod As New frmMod
        frmMod.SumEverything()
    End Sub

    ''' <summary>
    ''' Miscellaneous is the only fee type offered, and Load selects it.
    ''' </summary>
    Private Sub PopulateCombos()
        cmbFeeType.Items.Clear()
        cmbFeeType.Items.Add("Miscellaneous")
    End Sub

    ''' <summary>
    ''' Deletes only after a Yes answer, but CalculateTotal runs on either answer.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim strMsg As String
        Dim intReply As DialogResult

        strMsg = "Delete this fee?" & vbNewLine

        intReply = MessageBox.Show(strMsg, "", MessageBoxButtons.YesNo)

        If intReply.Equals(DialogResult.Yes) Then

            strSQL = "DELETE FROM OrdersFees where ID=" & intCurrentRowDBID

            Dim RunSql As New renveNix.RunSql(PublicVars.PublicConnectionString)

            RunSql.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod().Name)

            Dim Utils As New renveNix.Utils
            Utils.PauseTime(0)

            ' The order's stored fees total is recomputed only after the delete has run.
            OrderProcs.UpdateOrdersMainFeesTotal(frmMain.intOrderID)

            FillDataGrid()

        End If

        CalculateTotal()

    End Sub

    ''' <summary>
    ''' Loads every column of the order's OrdersFees rows and binds the first table to the grid,
    ''' then SetupGrid formats the columns by position. On an exception the error is logged with the
    ''' assembly and method names, and the grid keeps its previous source; the connection is
    ''' disposed in every case.
    ''' </summary>
    Sub FillDataGrid()

        Dim dbCon As OleDb.OleDbConnection = Nothing

        Try

            Dim dbCmd As OleDb.OleDbCommand
            Dim dbDA As OleDb.OleDbDataAdapter
            Dim dbDS As DataSet
            Dim Utils As New renveNix.Utils
            Utils.PauseTime(0)

            dbCon = New OleDb.OleDbConnection(PublicVars.PublicConnectionString)

            dbCmd = dbCon.CreateCommand

            dbCmd.CommandType = CommandType.Text

            dbCmd.CommandText = "select * from OrdersFees where OrderID=" & frmMain.intOrderID

            dbDA = New OleDb.OleDbDataAdapter(dbCmd)

            dbDS = New DataSet

            dbCon.Open()

            dbDA.Fill(dbDS)

            dbCon.Close()

            DataGridView1.DataSource = dbDS.Tables(0)

            ' Nothing here resets the flag, so an order whose fees are all deleted after loading
            ' keeps it True.
            If dbDS.Tables(0).Rows.Count > 0 Then

                booRecordsFound = True

            End If

            SetupGrid()
            Utils.PauseTime(0)

        Catch ex As Exception
            Dim ErrorLogging As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ErrorLogging.LogError(strAppName, strProcName, ex.Message)
        Finally
            If dbCon IsNot Nothing Then
                dbCon.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Columns are addressed by index, so this depends on the column order returned by select *;
    ''' with that order only columns 3 and 4 stay visible. Column 4 uses currency format with two
    ''' decimals in the current culture, so under a US culture 12.5 shows as $12.50.
    ''' </summary>
    Private Sub SetupGrid()

        With DataGridView1

            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(1).Width = 100
            .Columns(2).Visible = False

            .Columns(3).Visible = True
            .Columns(3).Width = 100

            .Columns(4).DefaultCellStyle.Format = "C2"
            .Columns(4).Width = 100

            .Columns(5).Visible = False
            .Columns(6).Visible = False

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            ' Read-only with full-row selection, so a click only selects the row whose ID
            ' CellClick records.
            .ReadOnly = True

        End With

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Each tax is the rate times the amount when its box is checked and stays 0 otherwise; for
    ''' example, a rate of 0.05 on an amount of 20 gives 1. Val reads the leading number of the
    ''' text, so text with no leading digits is stored as 0.
    ''' </summary>
    Private Sub WriteData()

        Dim TranslateDates As New renveNix.TranslateDates
        ' This local instance, not the form field, updates the order total below.
        Dim OrderProcs As New renveNix.OrderProcs(PublicVars.PublicConnectionString)

        Dim dblTax1, dblTax2 As Double

        If chkTax1.Checked = True Then
            dblTax1 = TaxProcs.Tax1Rate * Val(txtAmount.Text)
        End If

        If chkTax2.Checked = True Then
            dblTax2 = TaxProcs.Tax2Rate * Val(txtAmount.Text)
        End If

        strSQL = "Insert into OrdersFees ("
        strSQL = strSQL & "DateTimeAdded, "
        strSQL = strSQL & "FeeType, "
        strSQL = strSQL & "OrderID, "
        strSQL = strSQL & "Amount, "
        strSQL = strSQL & "Tax1, "
        strSQL = strSQL & "Tax2 "
        strSQL = strSQL & ") Values ( "

        ' The timestamp is inserted as quoted text produced by MakeUSDateLongDate.
        strSQL = strSQL & "'" & TranslateDates.MakeUSDateLongDate(Date.Now) & "',"
        ' Single quotes in the fee type are doubled so the quoted literal stays intact; O'Neil
        ' becomes O''Neil.
        strSQL = strSQL & "'" & Replace(cmbFeeType.Text, "'", "''") & "',"
        strSQL = strSQL & "" & frmMain.intOrderID & ","
        strSQL = strSQL & "" & Val(txtAmount.Text) & ","
        strSQL = strSQL & "" & dblTax1 & ","
        strSQL = strSQL & "" & dblTax2 & ""

        strSQL = strSQL & ")"

        Dim RunSql As New renveNix.RunSql(PublicVars.PublicConnectionString)
        RunSql.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod().Name)

        Dim Utils As New renveNix.Utils
        Utils.PauseTime(0)

        OrderProcs.UpdateOrdersMainFeesTotal(frmMain.intOrderID)

    End Sub

    ''' <summary>
    ''' SUM returns one row, with NULL when the order has no fees; the DBNull check then keeps the
    ''' total at 0. On a query error the error is logged and 0 is displayed.
    ''' </summary>
    Private Sub CalculateTotal()

        Dim dblTotal As Double = 0

        strSQL = "select SUM(Amount) as Total FROM OrdersFees where OrderID=" & frmMain.intOrderID
        Try
            Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dsTotal As New DataSet
            dsTotal = GetData.ReadData(strSQL)

            For Each r As DataRow In dsTotal.Tables(0).Rows
                If Not IsDBNull(r.Item("Total")) Then
                    dblTotal = Val(r.Item("Total"))
                End If
            Next

        Catch ex As Exception
            Dim ErrorLogging As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ErrorLogging.LogError(strAppName, strProcName, ex.Message)
        End Try

        lblTotal.Text = "Total: " & FormattingProcs.FormatNumber2(dblTotal)

    End Sub


    Private Sub PopulateMessage()

        lblMsg.Text = "Enter the amount of the fee, then click Save and Close." & vbNewLine & vbNewLine

        lblMsg.Text &= "To delete previous fees made to this order, click the" & vbNewLine & "fee, then click the Delete button."

    End Sub


    ''' <summary>
    ''' Reformats the entry when focus leaves the box; because Val reads only the leading number,
    ''' "abc" becomes 0 before formatting.
    ''' </summary>
    Private Sub txtAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmount.LostFocus

        txtAmount.Text = FormattingProcs.FormatNumber2(Val(txtAmount.Text))

    End Sub


    ''' <summary>
    ''' Resets the amount and the taxes but leaves the selected fee type unchanged.
    ''' </summary>
    Private Sub ClearFields()

        txtAmount.Text = "0.00"
        chkTax1.Checked = False
        chkTax2.Checked = False

    End Sub

    ''' <summary>
    ''' Records the database ID from column 0 of the current row; any exception while reading it
    ''' sets the ID to 0, so a later delete targets ID 0.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        Try

            Dim intGridRowCount As Integer

            intGridRowCount = DataGridView1.CurrentRow.Index.ToString

            intCurrentRowDBID = DataGridView1.Item(0, intGridRowCount).Value

        Catch ex As Exception

            intCurrentRowDBID = 0

        End Try

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Labels each checkbox with its tax name from a new TaxProcs instance, matching the rates that
    ''' WriteData applies.
    ''' </summary>
    Private Sub GetTaxLabels()

        Dim TaxProcs As New renveNix.TaxProcs(PublicVars.PublicConnectionString)

        chkTax1.Text = TaxProcs.Tax1Name

        chkTax2.Text = TaxProcs.Tax2Name

    End Sub

    ''' <summary>
    ''' Inserts the fee, then resets the inputs and reloads the grid and total so the new row and
    ''' sum appear at once; the form stays open.
    ''' </summary>
    Private Sub btnAddd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddd.Click

        WriteData()
        ClearFields()
        Dim Utils As New renveNix.Utils
        Utils.PauseTime(0)
        FillDataGrid()
        CalculateTotal()
    End Sub
End Class
