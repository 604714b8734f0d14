''' <summary>
''' Shows a customer's closed orders and opens the invoice for the one picked. On load it rebuilds a
''' per-login work table, tmpCustomerHistory plus PublicLoginID, from OrdersMain rows for
''' frmMain.intCustomerID. It then lists that table in ListBox1. Picking an item stores its
''' work-table ID, and GetOrderID maps that ID back to an order. ViewInvoice clears that order's
''' OpenInvoicesMain rows before loading the invoice report. Because GetOrderID empties ListBox1,
''' ViewInvoice always refills it at the end. The SQL fields are shared and each method overwrites
''' strSQL before running it.
''' </summary>
Public Class frmViewHistory

    Dim strSQL, strSQL2 As String
    Dim strProcedureName As String
    Dim intViewHistoryID As Integer
    ''' <summary>
    ''' Public and only set when GetOrderID finds a row, so it keeps its earlier value when no row
    ''' matches.
    ''' </summary>
    Public intOrderID As Integer
    ''' <summary>
    ''' Stays False until a list item with a positive ID has been selected, and ViewInvoice does
    ''' nothing until then.
    ''' </summary>
    Dim booGridClicked As Boolean


    Private Sub frmViewHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        Me.Text = "View Customer History"
        Me.CancelButton = btnClose
        booGridClicked = False
        ' The table is dropped before it is created, so a table left from an earlier session of
        ' the same login does not make CREATE TABLE fail.
        DropTable("tmpCustomerHistory" & PublicLoginID)
        CreateTable()
        PopulateTable()
        Dim utils = New renveNix.Utils
        utils.PauseTime(0)
        FillListBox()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon file is named from PublicAppInitials. If loading it throws, the properties
            ' already set above remain and the form still opens.
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PopulateTable()
        ' Only closed orders are read, sorted by OrderNumber, so the identity IDs in the work
        ' table follow that order. Closed orders 105, 210 and 330 get IDs 1, 2 and 3.
        strSQL = "select ID, OrderNumber, ClosedDateTime from OrdersMain where CustomerID=" & frmMain.intCustomerID & " and Closed=true order by OrderNumber"

        Try
            Dim RunQuery As New renveNix.GetData(PublicConnectionString)
            Dim ds = New DataSet
            ds = RunQuery.ReadData(strSQL)

            For Each dr As DataRow In ds.Tables(0).Rows
                strSQL2 = "Insert into tmpCustomerHistory" & PublicLoginID & " ("
                strSQL2 &= "OrderID, "
                strSQL2 &= "OrderNumber, "
                strSQL2 &= "DateClosed "
                strSQL2 &= ") Values ( "
                strSQL2 += "" & dr("ID") & ","
                strSQL2 += "" & dr("OrderNumber") & ","
                ' The invariant "yyyy-MM-dd HH:mm:ss" text keeps the inserted date literal the
                ' same whatever the user's culture settings are.
                strSQL2 += "'" & CDate(dr("ClosedDateTime")).ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"
                strSQL2 &= ")"
                Dim RunQuery2 As New renveNix.RunSql(PublicConnectionString)
                RunQuery2.RunQuery(strSQL2, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Next
        Catch ex As Exception
            Dim ErrorLog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ErrorLog.LogError(strAssemblyName, strMethodName, ex.Message)
        End Try
        Dim utils = New renveNix.Utils
        utils.PauseTime(0)
    End Sub

    Private Sub CreateTable()
        strSQL = "CREATE TABLE tmpCustomerHistory" & PublicLoginID & " ("
        strSQL &= "ID INTEGER IDENTITY(1,1) NOT NULL, "
        strSQL &= "[OrderID] int,"
        strSQL &= "[OrderNumber] int,"
        strSQL &= "[DateClosed] datetime,"
        ' Symptom is created here but nothing in this form fills or reads it.
        strSQL &= "[Symptom] nvarchar(255))"

        Dim RunQuery As New renveNix.RunSql(PublicConnectionString)
        RunQuery.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Private Sub DropTable(ByVal TableName As String)
        strSQL = "DROP TABLE " & TableName

        Dim RunQuery As New renveNix.RunSql(PublicConnectionString)
        RunQuery.RunQueryNoError(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Private Sub FillListBox()
        strSQL = "select * from tmpCustomerHistory" & PublicLoginID

        ListBox1.Items.Clear()

        Try
            Dim frmMainData = New renveNix.GetData(PublicConnectionString)
            Dim ds = New DataSet
            ds = frmMainData.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' The button is enabled only when at least one row comes back. An empty history
                ' leaves it in its designer state.
                btnViewInvoice.Enabled = True
                ' Each item holds the work-table ID as its value and shows the short closing date
                ' followed by the order number.
                ListBox1.Items().Add(New VDPair(dr("ID"), FormatDateTime(CDate(dr("DateClosed")), DateFormat.ShortDate) & " " & dr("OrderNumber")))
            Next
        Catch ex As Exception
            Dim ErrorLog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ErrorLog.LogError(strAssemblyName, strMethodName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Calls GetOrderID twice. Each call clears ListBox1, and this handler does not refill it.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        GetOrderID()
        If GetOrderID() > 0 Then
        End If
    End Sub

    Private Sub ListBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDoubleClick
        ViewInvoice()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            ' When nothing is selected, for example while Items.Clear runs, the cast yields
            ' Nothing and the access throws. The catch then leaves the previous ID in place.
            intViewHistoryID = CInt(CType(ListBox1.SelectedItem(), VDPair).Value)
            If intViewHistoryID > 0 Then
                booGridClicked = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnViewInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewInvoice.Click
        ViewInvoice()
    End Sub

    Private Sub ViewInvoice()
        ' Only intOrderID is tested after the lookup, not GetOrderID's return value.
        If booGridClicked = True Then
            GetOrderID()
            If intOrderID > 0 Then
                'first delete any open invoices that someone has clicked to view
                Dim strSQL = "DELETE from OpenInvoicesMain where OrderID=" & intOrderID
                Dim RunQuery = New renveNix.RunSql(PublicConnectionString)
                RunQuery.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)
                ' The report object is created for the Invoice report of this order, and no
                ' reference to it is kept after creation.
                Dim LoadEstimateInvoice As Reports.LoadEstimateInvoice = New Reports.LoadEstimateInvoice(renveNix.Enums.ReportNames.Invoice, intOrderID, False, PublicConnectionString, PublicAppInitials)
            End If
        End If
        ' Rebuilds the list that GetOrderID cleared. The old selection is gone, but booGridClicked
        ' and intViewHistoryID keep their values.
        FillListBox()
    End Sub


    ''' <summary>
    ''' Returns 0 when no row has ID intViewHistoryID. Since IDs come from an identity column, at
    ''' most one row normally matches, and with several matches the last one wins.
    ''' </summary>
    Private Function GetOrderID()
        GetOrderID = 0
        strSQL = "select * from tmpCustomerHistory" & PublicLoginID & " where ID=" & intViewHistoryID

        ListBox1.Items.Clear()

        Try
            Dim RunQuery As New renveNix.GetData(PublicConnectionString)
            Dim ds = New DataSet
            ds = RunQuery.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                intOrderID = CInt(dr("OrderID"))
                GetOrderID = dr("OrderID")
            Next
        Catch ex As Exception
            Dim ErrorLog As New renveNix.ErrorLogging
            Dim strAssemblyName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ErrorLog.LogError(strAssemblyName, strMethodName, ex.Message)
        End Try
    End Function

    Private Sub btnMoveHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveHistory.Click
        Dim frmViewHistoryMove As New frmViewHistoryMove
        ' Opens modally, and this list is not refreshed when the dialog closes.
        frmViewHistoryMove.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
