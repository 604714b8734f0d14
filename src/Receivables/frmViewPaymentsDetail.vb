''' <summary>
''' The entries of the order that the payment chosen in frmViewPayments was made on: the amount owed
''' and each payment. frmViewPayments hands the payment's ReceivablesMain ID over in
''' frmMain.intTmpReceivablesID.
''' </summary>
Public Class frmViewPaymentsDetail

    Private Sub frmViewPaymentsDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ReceivablesMain As New renveNix.DBGetSetReceivablesMain(PublicConnectionString)
        ' Loads the chosen payment's row; its RefID is the order ID, and every entry of that order
        ' shares it.
        ReceivablesMain.GetInfoByID(frmMain.intTmpReceivablesID)
        Dim OrdersMain As New renveNix.DBGetSetOrdersMain(PublicConnectionString)
        OrdersMain.GetInfoByID(ReceivablesMain.RefID)
        Me.Text = "Payments on Order " & OrdersMain.OrderNumber

        Try
            Dim connection As New OleDb.OleDbConnection(PublicConnectionString)
            Dim cmd As OleDb.OleDbCommand = connection.CreateCommand()
            ' OleDb matches ? placeholders by position, not by name, so the single parameter added
            ' next fills it.
            cmd.CommandText = "select DateTimeStamp, DebitAmount, CreditAmount, Description from ReceivablesMain where RefID = ? order by DateTimeStamp"
            cmd.Parameters.AddWithValue("RefID", ReceivablesMain.RefID)
            Dim da As New OleDb.OleDbDataAdapter(cmd)
            Dim ds As New DataSet()
            connection.Open()
            da.Fill(ds)
            connection.Close()
            Me.DataGridView1.DataSource = ds.Tables(0)
            ' Columns 1 and 2 are DebitAmount and CreditAmount by the select order; "n2" shows
            ' 1234.5 as 1,234.50 in a US-style culture.
            Me.DataGridView1.Columns(1).DefaultCellStyle.Format = "n2"
            Me.DataGridView1.Columns(2).DefaultCellStyle.Format = "n2"
        Catch ex As Exception
            ' Only errors in the grid load are caught and logged; the title set above is kept and
            ' the grid stays empty.
            Dim objError As New renveNix.ErrorLogging
            objError.LogError(Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
