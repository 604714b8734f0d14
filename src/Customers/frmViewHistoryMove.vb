''' <summary>
''' Lets the user pick one of the current customer's vehicles and another customer, then reassigns
''' each order tied to that vehicle to the chosen customer, along with the order's items, estimates
''' and open invoices. On load, the vehicle list is filled with equipment whose CustomerID matches
''' frmMain.intCustomerID. The customer list holds all customers, sorted by SortName. The selection
''' handlers copy the chosen VDPair values into intVehicleID and intCustomerID, and MoveHistory
''' reads them once validation passes. Errors are passed to renveNix.ErrorLogging rather than shown.
''' </summary>
Public Class frmViewHistoryMove
    ''' <summary>
    ''' Target customer for the move. It is set only by cmbCustomer_SelectedIndexChanged and stays 0
    ''' until a customer is picked.
    ''' </summary>
    Private intCustomerID As Integer
    ''' <summary>
    ''' Vehicle whose orders are moved. It is set only by cmbVehicle_SelectedIndexChanged.
    ''' </summary>
    Private intVehicleID As Integer

    Private Sub frmViewHistoryMove_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        Me.Text = "View Customer History"
        Me.CancelButton = btnClose
        PopulateCombos()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub PopulateCombos()
        ' Vehicles are limited to the customer currently open in frmMain.
        Dim strSql As String = "select ID, EquipmentName from EquipmentMain where CustomerID=" & frmMain.intCustomerID
        Try
            Dim dst As DataSet
            Dim dataGet As New renveNix.GetData(PublicConnectionString)
            dst = New DataSet
            dst = dataGet.ReadData(strSql)
            ' Each item keeps its ID alongside the display name so the selection handler can read
            ' the ID back. No rows leaves the combo empty.
            For Each DR As DataRow In dst.Tables(0).Rows
                cmbVehicle.Items.Add(New VDPair(DR("ID"), DR("EquipmentName")))
            Next
        Catch exErr As Exception
            'handle the error
            Dim elog As New renveNix.ErrorLogging
            Dim sAppName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            elog.LogError(sAppName, sProcName, exErr.Message)
        End Try
        ' The customer query has its own Try, so it still runs when the vehicle query fails.
        strSql = "select ID, FullName from CustomersMain order by SortName"
        Try
            Dim dst As DataSet
            Dim dataGet As New renveNix.GetData(PublicConnectionString)
            dst = New DataSet
            dst = dataGet.ReadData(strSql)
            For Each DR As DataRow In dst.Tables(0).Rows
                cmbCustomer.Items.Add(New VDPair(DR("ID"), DR("FullName")))
            Next
        Catch exErr As Exception
            'handle the error
            Dim elog As New renveNix.ErrorLogging
            Dim sAppName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            elog.LogError(sAppName, sProcName, exErr.Message)
        End Try
    End Sub

    Private Sub SetFormProperties()
       Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon file name is PublicAppInitials plus ".ico". If loading fails, the exception
            ' is swallowed and the settings above are kept.
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
            'if it goes to here then the icon won't be displays
        End Try
    End Sub

    Private Sub btnMoveHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveHistory.Click
         ' When validation fails, nothing happens and no message is shown.
         If PassValidations() = True Then MoveHistory()
    End Sub

    Private Function PassValidations() As Boolean
        Dim blnPassed As Boolean = True
        If cmbCustomer.Text = "" Then
            blnPassed = False
        ElseIf cmbVehicle.Text = "" Then
            blnPassed = False
        End If
        Return blnPassed
    End Function

    Private Sub MoveHistory()
        Dim runSQL As New renveNix.RunSql(PublicConnectionString)
        ' Orders are matched by vehicle only, so every order for that vehicle is moved, whichever
        ' customer it belonged to before.
        Dim strSql As String = "select ID from OrdersMain where EquipmentID = '" & intVehicleID & "'"
        Try
            Dim dst As DataSet
            Dim dataGet As New renveNix.GetData(PublicConnectionString)
            dst = New DataSet
            dst = dataGet.ReadData(strSql)
            ' The four updates run in turn for each order ID. If an exception reaches the Catch,
            ' the orders already updated stay moved.
            For Each DR As DataRow In dst.Tables(0).Rows
                'update orders main
                runSQL.RunQuery("Update OrdersMain SET CustomerID=" & intCustomerID & " where ID=" & DR("ID"), System.Reflection.MethodBase.GetCurrentMethod().Name)
                'update orders items
                runSQL.RunQuery("Update OrdersItems SET CustomerID=" & intCustomerID & " where OrderID=" & DR("ID"), System.Reflection.MethodBase.GetCurrentMethod().Name)
                'update estimates main
                runSQL.RunQuery("Update EstimatesMain SET CustomerID=" & intCustomerID & " where OrderID=" & DR("ID"), System.Reflection.MethodBase.GetCurrentMethod().Name)
                'update open invoices main
                runSQL.RunQuery("Update OpenInvoicesMain SET CustomerID=" & intCustomerID & " where OrderID=" & DR("ID"), System.Reflection.MethodBase.GetCurrentMethod().Name)
            Next
        Catch exErr As Exception
            'handle the error
            Dim elog As New renveNix.ErrorLogging
            Dim sAppName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            elog.LogError(sAppName, sProcName, exErr.Message)
        End Try
    End Sub

    Private Sub cmbVehicle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVehicle.SelectedIndexChanged
        Try
            ' The selected item is cast back to VDPair to get its ID. Any failure, such as no
            ' selection, is ignored and the previous intVehicleID is kept.
            intVehicleID = CType(cmbVehicle.SelectedItem, VDPair).Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectedIndexChanged
        Try
            ' Same pattern as the vehicle handler. The last good customer ID is kept on failure.
            intCustomerID = CType(cmbCustomer.SelectedItem, VDPair).Value
        Catch ex As Exception
        End Try
    End Sub
End Class
