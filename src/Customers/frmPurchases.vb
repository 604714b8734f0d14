''' <summary>
''' Lists the sales of the customer whose ID is in frmMain.intCustomerID, newest first, and opens a
''' purchase detail dialog for the row the user clicked. Loading fills the grid from SalesMain and
''' then lays out its columns. A cell click stores the row's sales ID in intCurrentRowDBID and in
''' the public intSalesID. The detail button uses the nonzero value of intCurrentRowDBID as proof
''' that a row was picked.
''' </summary>
Public Class frmPurchases
    Private intCurrentRowIndex As Integer
    ''' <summary>
    ''' This is zero until a row is clicked. It goes back to zero when reading the clicked row
    ''' fails.
    ''' </summary>
    Private intCurrentRowDBID As Integer
    Public intSalesID As Integer
    Private strSQL As String

    Private Sub frmPurchases_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose
        FillDataGrid()
        SetFormProperties()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon is set last, so a missing icon file still leaves the earlier settings in
            ' place. Its exception is ignored.
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Public Sub FillDataGrid()
        Try
            Dim U As New renveNix.Utils
            U.PauseTime(1) 'This allows the repaint event to happen, at least partially, on the previous grid which in turn later reduces the amount of flicker experienced
            Dim connection As New OleDb.OleDbConnection(PublicConnectionString)
            Dim command As OleDb.OleDbCommand = connection.CreateCommand
            Dim adapter As OleDb.OleDbDataAdapter
            Dim ds As DataSet

            command.CommandType = CommandType.Text

            ' The column order ID, DateOfSale, Total, Comments must match the column indexes that
            ' SetupGrid uses.
            command.CommandText = "select ID, DateOfSale, TotalAmountWithTax as Total, Comments from SalesMain where CustomerID=" & frmMain.intCustomerID & " order by DateOfSale DESC"
            adapter = New OleDb.OleDbDataAdapter(command)
            ds = New DataSet
            connection.Open()
            Try
                adapter.Fill(ds)
            Finally
                connection.Close()
            End Try

            Me.DataGridView1.DataSource = ds.Tables.Item(0)

            ' This must follow the DataSource assignment, because the grid builds its columns from
            ' the bound table.
            SetupGrid()
            U.PauseTime(0)
        Catch ex As Exception
            Dim EL As New renveNix.ErrorLogging
            EL.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name,
                        System.Reflection.MethodInfo.GetCurrentMethod.Name,
                        ex.Message)
        End Try
    End Sub
    Private Sub SetupGrid()
        With Me.DataGridView1
            .Columns.Item(0).Visible = False 'Sales Main ID
            .Columns.Item(1).Visible = True 'DateOfSale
            .Columns.Item(1).Width = 75
            .Columns.Item(2).Visible = True 'Total
            .Columns.Item(2).Width = 75
            ' C2 shows the amount as currency with two decimals in the current culture, so 12.5
            ' shows as $12.50 under en-US.
            .Columns.Item(2).DefaultCellStyle.Format = "C2"
            .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item(3).Visible = True 'Comments
            .Columns.Item(3).Width = 225

        End With
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            intCurrentRowIndex = Me.DataGridView1.CurrentRow.Index
            ' Column 0 is the hidden sales ID. If there is no current row or the value cannot
            ' convert to Integer, the Catch sets the ID to zero, but intSalesID keeps its previous
            ' value.
            intCurrentRowDBID = Me.DataGridView1.Item(0, intCurrentRowIndex).Value
            intSalesID = intCurrentRowDBID
        Catch ex As Exception
            intCurrentRowDBID = 0
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnViewPurchaseDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewPurchaseDetail.Click
        ' Nothing opens until a click has stored a nonzero sales ID.
        If Not intCurrentRowDBID = 0 Then
            Dim PurchaseDetail As New frmPurchaseDetail
            PurchaseDetail.ShowDialog()
        End If
    End Sub
End Class
