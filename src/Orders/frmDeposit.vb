''' <summary>
''' Records deposits against the order whose ID is in frmMain.intOrderID. On load it lists that
''' order's OrdersDeposits rows in the grid and shows their sum. Add and Save and Close insert the
''' typed amount through WriteData. Delete removes the selected row by its hidden ID column. After a
''' change, the grid is refilled before CalculateTotal runs, which also copies the total onto any
''' open frmMod.
''' </summary>
Public Class frmDeposit
    Private FormattingProcs As New renveNix.FormattingProcs
    Private booGridClicked As Boolean
    Private strSQL As String
    Private intDepositID As Integer
    ''' <summary>
    ''' ID from column 0 of the grid row last clicked, or 0 when that row could not be read;
    ''' btnDelete reloads it from the current row before using it.
    ''' </summary>
    Private intCurrentRowDBID As Integer


    Private Sub frmDeposit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormProperties()
        ' Pressing Esc triggers btnClose, which closes the form without saving.
        Me.CancelButton = btnClose
        Me.Text = "Deposits"
        Call ClearFields()
        Call PopulateMessage()
        Call FillDataGrid()
        Call CalculateTotal()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file is named from PublicAppInitials plus ".ico"; the empty Catch lets the
            ' form open with its default icon if loading it fails.
            Me.Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Call WriteData()

        Me.Close()
    End Sub

    Private Sub WriteData()
        Dim trData As New renveNix.TranslateDates
        ' Val reads only the leading numeric part, so "0.00", blank or non-numeric text gives 0
        ' and no row is inserted.
        If Val(txtAmount.Text) = 0 Then Exit Sub

        strSQL = "Insert into OrdersDeposits ("
        strSQL = strSQL & "DateTimeAdded, "
        strSQL = strSQL & "OrderID, "
        strSQL = strSQL & "Amount "
        strSQL = strSQL & ") Values ( "
        ' The current time is written as a quoted date literal in the form MakeUSDateLongDate
        ' produces.
        strSQL = strSQL & "'" & trData.MakeUSDateLongDate(Date.Now) & "',"
        strSQL = strSQL & "" & frmMain.intOrderID & ","
        ' The amount is inlined as a bare number, for example "25.50" becomes 25.5.
        strSQL = strSQL & "" & Val(txtAmount.Text) & ")"

        Dim rs As New renveNix.RunSql(PublicConnectionString)
        rs.RunQuery(strSQL, "ActivationProcs:" + System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    Private Sub CalculateTotal()
        Dim mydt As DataSet
        Dim mydr As DataRow
        Dim dblTotal As Double = 0

        ' SUM gives a single row, which is NULL when the order has no deposits; the IsDBNull
        ' branch then leaves the total at 0.
        strSQL = "select SUM(Amount) as Total"
        strSQL = strSQL & " FROM OrdersDeposits"
        strSQL = strSQL & " where OrderID=" & frmMain.intOrderID

        Try
            With New renveNix.GetData(PublicConnectionString)
                mydt = New DataSet
                ' ReadData's result replaces the empty DataSet created just above.
                mydt = .ReadData(strSQL)
            End With

            For Each mydr In mydt.Tables(0).Rows
                If IsDBNull(mydr("Total")) Then
                Else
                    dblTotal = Val(mydr("Total"))
                End If
            Next mydr
        Catch ex As Exception
            With New renveNix.ErrorLogging
                Dim strModuleName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                .LogError(strModuleName, strProcName, ex.Message)
            End With
        End Try
        ' This runs even after a logged error, so a failed query shows a zero total.
        Me.lblTotal.Text = "Total: " & FormattingProcs.FormatNumber2(dblTotal)

        ' Every open frmMod gets the same figure, keeping its deposit label in step with this
        ' form.
        For Each frmm As Form In Application.OpenForms
            If TypeOf frmm Is frmMod Then
                CType(frmm, frmMod).lblDepositAmount.Text = "Deposit: " & FormattingProcs.FormatNumber2(dblTotal)
            End If
        Next

    End Sub

    Private Sub PopulateMessage()
        Me.lblMsg.Text = "Enter the amount of the deposit, then click " & _
        "Save and Close." & vbCrLf & vbCrLf
        Me.lblMsg.Text = Me.lblMsg.Text + _
        "To delete previous deposits made to this order, click the" & _
        vbCrLf & "deposit, then click the Delete button."
    End Sub

    Private Sub txtAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmount.LostFocus
        ' Leaving the box reformats it, so non-numeric text becomes a formatted zero.
        Me.txtAmount.Text = FormattingProcs.FormatNumber2(Val(Me.txtAmount.Text))
    End Sub


    Private Sub ClearFields()
        ' Resetting to zero means clicking Add again without typing inserts nothing.
        txtAmount.Text = "0.00"
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim index As Integer

        Try
            index = DataGridView1.CurrentRow.Index()

            intCurrentRowDBID = CInt(DataGridView1.Item(0, index).Value)
        Catch ex As Exception
            ' Any failure, such as no current row or a non-numeric ID, resets the ID to 0.
            intCurrentRowDBID = 0
        End Try
    End Sub

    Private Sub btnAddd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddd.Click
        Call WriteData()
        Call ClearFields()
        Dim ut As New renveNix.Utils
        ut.PauseTime(0)
        Call FillDataGrid()
        ' The order matters: the insert runs first, then the grid is reloaded, then the total is
        ' recomputed from the database.
        Call CalculateTotal()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim msg As String
        Dim buttonsPushed As DialogResult

        msg = "Delete?"
        buttonsPushed = MessageBox.Show(msg, "", _
          MessageBoxButtons.YesNo)

        If buttonsPushed.Equals(DialogResult.Yes) Then
            intCurrentRowDBID = 0
            ' The ID comes from the current row rather than the click handler; with no row it
            ' stays 0 and the DELETE targets ID=0.
            If DataGridView1.CurrentRow IsNot Nothing Then intCurrentRowDBID = CInt(DataGridView1.CurrentRow.Cells(0).Value)
            strSQL = "DELETE FROM OrdersDeposits where ID=" & intCurrentRowDBID

            Dim rs As New renveNix.RunSql(PublicConnectionString)
            rs.RunQuery(strSQL, "ActivationProcs:" + System.Reflection.MethodInfo.GetCurrentMethod.Name)

            'pause briefly for updated data from db
            Dim ut As New renveNix.Utils
            ut.PauseTime(0)
            Call FillDataGrid()
        End If

        ' The total is recalculated even when the user answers No.
        Call CalculateTotal()
    End Sub

    Public Sub FillDataGrid()
        Try
            'pause briefly for updated data from db
            Dim ut As New renveNix.Utils
            ut.PauseTime(0)

            Dim DBConn As New System.Data.OleDb.OleDbConnection(PublicConnectionString)
            Dim DBcmd As System.Data.OleDb.OleDbCommand
            DBcmd = DBConn.CreateCommand
            DBcmd.CommandType = CommandType.Text
            DBcmd.CommandText = "select * from OrdersDeposits where OrderID=?"
            ' OleDb binds ? placeholders by position, so the "?" name is ignored and only the
            ' order of added parameters counts.
            DBcmd.Parameters.AddWithValue("?", frmMain.intOrderID)

            'Need to use the data adapter in order for the database to be accessed on network
            Dim myDataAdapter As New System.Data.OleDb.OleDbDataAdapter(DBcmd)

            Dim mydt As New DataSet
            DBConn.Open()
            Try
                myDataAdapter.Fill(mydt)
            Finally
                ' The connection closes even if Fill throws; the exception then reaches the outer
                ' Catch and is logged.
                DBConn.Close()
            End Try

            DataGridView1.DataSource = mydt.Tables(0)

            ' SetupGrid addresses columns by position, so it must run after the new table is
            ' bound.
            Call SetupGrid()

            'Tell the GUI to pause while the data is being
            'retrieved from the database and the grid is being
            'populated with this data
            ut.PauseTime(0)
        Catch ex As Exception
            With New renveNix.ErrorLogging
                Dim strModuleName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                .LogError(strModuleName, strProcName, ex.Message)
            End With
        End Try
    End Sub
    Private Sub SetupGrid()
        With Me.DataGridView1
            ' Column 0 is the row ID read by the click and delete handlers; it stays hidden but
            ' must remain first in select *.
            .Columns(0).Visible = False
            .Columns(1).Visible = True
            .Columns(1).Width = 100
            .Columns(2).Visible = False
            .Columns(3).Visible = True
            ' "C2" shows the amount as currency with two decimals in the current culture.
            .Columns(3).DefaultCellStyle.Format = "C2"
            .Columns(3).Width = 100
            .Columns(4).Visible = False

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            ' A read-only grid means deposits change only through Add and Delete.
            .ReadOnly = True
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
