' Shows the line items of one sale in a grid, with a label holding their summed price, and lets
' radio buttons narrow both to one item type. Each radio handler, and the Load handler, rewrites
' the shared strings strSQL and strTotalSQL and then calls FillDataGrid and GetTotal in that
' order, so the grid and the total always come from the same filter. The sale is picked by
' intSalesID read from a frmPurchases instance. Database errors in both loaders are caught and
' passed to ErrorLogging rather than shown.
Imports renveNix
Imports System.Data.OleDb

Public Class frmPurchaseDetail
    ''' <summary>
    ''' Set on each cell click; together with intCurrentRowDBID it records the row picked last.
    ''' </summary>
    Private intCurrentRowIndex As Integer
    ''' <summary>
    ''' Value of the hidden ID column of the clicked row, or 0 when it could not be read.
    ''' </summary>
    Private intCurrentRowDBID As Integer
    Private intVisitID As Integer
    ''' <summary>
    ''' Query behind the grid; FillDataGrid runs whatever was stored here last.
    ''' </summary>
    Private strSQL As String
    ''' <summary>
    ''' Query behind the total label, always rebuilt alongside strSQL with the same WHERE clause.
    ''' </summary>
    Private strTotalSQL As String
    ''' <summary>
    ''' The radio handlers take intSalesID from this instance; Load reads it from a local instance
    ''' instead.
    ''' </summary>
    Private frmPurchases As New frmPurchases

    Private Sub frmPurchaseDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmPurchase As New frmPurchases

        ' Pressing Esc clicks btnClose, which closes the form.
        Me.CancelButton = btnClose
        ' If this changes the check state, radAll_CheckedChanged runs at once and loads the grid
        ' and total with the same unfiltered query that the lines below set and load again.
        radAll.Checked = True
        ' SalesID is appended as a bare number, so the column is compared as numeric.
        strSQL = "select ID, ItemCode, ItemName, Qty, TotalPrice as Total from SalesItems where SalesID=" & frmPurchase.intSalesID
        strTotalSQL = "select SUM(TotalPrice) as Total from SalesItems where SalesID=" & frmPurchase.intSalesID
        Me.FillDataGrid()
        Call Me.GetTotal()
        Me.SetFormProperties()
    End Sub
    ''' <summary>
    ''' Fixes the window as a centred, non-resizable dialog; any exception, such as the icon file
    ''' being absent from the working directory, is swallowed so the form still opens.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs strSQL into a fresh DataSet and binds its first table, then SetupGrid formats the new
    ''' columns.
    ''' </summary>
    Public Sub FillDataGrid()
        Try
            Dim objCMD As OleDbCommand
            Dim objCN As OleDbConnection
            Dim da As OleDbDataAdapter
            Dim ds As DataSet
            Dim util As New Utils
            util.PauseTime(1)

            objCN = New OleDbConnection(PublicConnectionString)
            objCMD = objCN.CreateCommand
            objCMD.CommandType = CommandType.Text
            objCMD.CommandText = strSQL

            da = New OleDbDataAdapter(objCMD)
            ds = New DataSet

            ' The connection is closed in Finally even when Fill throws; the error then reaches
            ' the outer Catch and the grid keeps its earlier data source.
            objCN.Open()
            Try
                da.Fill(ds)
            Finally
                objCN.Close()
            End Try

            DataGridView1.DataSource = ds.Tables(0)
            Call SetupGrid()
            util.PauseTime(0)
        Catch ex As Exception
            Dim strErrFunctionName As String
            Dim objErrorLogger As ErrorLogging
            objErrorLogger = New ErrorLogging
            ' The log entry carries the assembly name, this method's name and the exception text.
            strErrFunctionName = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            objErrorLogger.LogError(strErrFunctionName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Columns are addressed by position, so every query must keep the select order ID, ItemCode,
    ''' ItemName, Qty, Total.
    ''' </summary>
    Private Sub SetupGrid()
        Dim dgv As DataGridView = DataGridView1

        With dgv
            .Columns.Item(0).Visible = False    'ID

            .Columns.Item(1).Visible = True     'ItemCode
            .Columns.Item(1).Width = 150

            .Columns.Item(2).Visible = True     'ItemName
            .Columns.Item(2).Width = 150

            .Columns.Item(3).Visible = True     'Qty
            .Columns.Item(3).Width = 75

            .Columns.Item(4).Visible = True     'Total
            .Columns.Item(4).Width = 75
            ' "C2" shows currency in the current culture with two decimals, so 12.5 appears as
            ' 12.50 with the currency sign.
            .Columns.Item(4).DefaultCellStyle.Format = "C2"
            .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End With

        ' Only the local reference is cleared; the grid itself is untouched.
        dgv = Nothing
    End Sub
#Region "Form Events"
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' With no current row, as in an empty grid, this throws and the Catch sets the ID to
            ' 0.
            intCurrentRowIndex = DataGridView1.CurrentRow.Index
            intCurrentRowDBID = CInt(DataGridView1.Item(0, intCurrentRowIndex).Value)
        Catch ex As Exception
            intCurrentRowDBID = 0
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub radAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAll.CheckedChanged
        ' CheckedChanged fires for the button being cleared as well as the one being set; this
        ' test makes only the newly checked button reload.
        If radAll.Checked = True Then
            strSQL = "select ID, ItemCode, ItemName, Qty, TotalPrice as Total from SalesItems where SalesID=" & Me.frmPurchases.intSalesID
            strTotalSQL = "select SUM(TotalPrice) as Total from SalesItems where SalesID=" & Me.frmPurchases.intSalesID
            FillDataGrid()
            GetTotal()
        End If
    End Sub
    Private Sub radProducts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radProducts.CheckedChanged
        If radProducts.Checked = True Then
            ' CInt puts the enum's number, not its name, into the SQL.
            strSQL = "select ID, ItemCode, ItemName, Qty, TotalPrice as Total from SalesItems where ItemType=" & CInt(enumItemType.Products) & " And SalesID = " & Me.frmPurchases.intSalesID
            strTotalSQL = "select SUM(TotalPrice) as Total from SalesItems where ItemType=" & CInt(enumItemType.Products) & " and SalesID=" & Me.frmPurchases.intSalesID
            FillDataGrid()
            GetTotal()
        End If
    End Sub
    Private Sub radServices_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radServices.CheckedChanged
        If radServices.Checked = True Then
            ' Concatenating the enum directly also yields its underlying number in Visual Basic.
            strSQL = "select ID, ItemCode, ItemName, Qty, TotalPrice as Total from SalesItems where ItemType=" & enumItemType.Services & " and SalesID=" & Me.frmPurchases.intSalesID
            strTotalSQL = "select SUM(TotalPrice) as Total from SalesItems where ItemType=" & CInt(enumItemType.Services) & " and SalesID=" & Me.frmPurchases.intSalesID
            FillDataGrid()
            GetTotal()
        End If
    End Sub

    Private Sub radServicePackages_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radServicePackages.CheckedChanged
        If radServicePackages.Checked = True Then
            strSQL = "select ID, ItemCode, ItemName, Qty, TotalPrice as Total from SalesItems where ItemType=" & CInt(enumItemType.ServicePackages) & " and SalesID=" & Me.frmPurchases.intSalesID
            strTotalSQL = "select SUM(TotalPrice) as Total from SalesItems where ItemType=" & CInt(enumItemType.ServicePackages) & " and SalesID=" & Me.frmPurchases.intSalesID
            Me.FillDataGrid()
            Me.GetTotal()
        End If
    End Sub
    Private Sub radGiftCertificates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radGiftCertificates.CheckedChanged
        If radGiftCertificates.Checked = True Then
            strSQL = "select ID, ItemCode, ItemName, Qty, TotalPrice as Total from SalesItems where ItemType=" & CInt(enumItemType.GiftCertificates) & " and SalesID=" & Me.frmPurchases.intSalesID
            strTotalSQL = "select SUM(TotalPrice) as Total from SalesItems where ItemType=" & CInt(enumItemType.GiftCertificates) & " and SalesID=" & Me.frmPurchases.intSalesID
            FillDataGrid()
            GetTotal()
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Reads the single row of strTotalSQL into lblTotal; if no row is read or an error occurs, the
    ''' label keeps its previous text.
    ''' </summary>
    Private Sub GetTotal()
        Try
            Dim myReader As OleDbDataReader = Nothing
            Dim myConnection As New OleDbConnection(PublicConnectionString)
            Dim myCommand As OleDbCommand

            myConnection.Open()
            Try
                myCommand = New OleDbCommand(strTotalSQL, myConnection)

                myReader = myCommand.ExecuteReader
                If myReader.Read Then
                    ' SUM gives NULL when no item matches; NULL converts to "" and Val turns it into 0, so
                    ' the label reads "Total: 0.00". A sum of 12.5 shows as "12.50".
                    lblTotal.Text = "Total: " & FormatNumber(Val(Convert.ToString(myReader.Item("Total"), Globalization.CultureInfo.InvariantCulture)), 2)
                End If
            Finally
                ' The reader is closed before its connection, and only when ExecuteReader got far
                ' enough to create it.
                If myReader IsNot Nothing Then myReader.Close()
                myConnection.Close()
            End Try
        Catch ex As Exception
            Dim strErrFunctionName As String
            Dim objErrorLogger As ErrorLogging
            objErrorLogger = New ErrorLogging
            strErrFunctionName = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            objErrorLogger.LogError(strErrFunctionName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
        End Try
    End Sub
End Class
