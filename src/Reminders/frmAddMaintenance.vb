' Lets the user add a maintenance schedule entry for one piece of a customer's equipment, due
' either after a run-time interval or after a number of months. The constructor stores the
' connection details and IDs, and Load shows the customer's name and fills the service, vehicle
' and month lists. Picking a service or a vehicle sets MaintSchedServiceID or EquipmentID, and
' those values are what WriteData saves. Save checks the interval and the service, works out when
' the service is next due, and writes one record. Every query shares the strSQL field.
Imports renveNix

Public Class frmAddMaintenance
    ''' <summary>
    ''' Stays 0 until a service is picked, so Save refuses to run before then.
    ''' </summary>
    Dim MaintSchedServiceID As Integer
    Dim strSQL As String
    Public Sub New(ByVal classConnectionString As String, ByVal classCustomerID As Integer, ByVal classEquipmentID As Integer, ByVal classAppInitials As String)
        MyBase.New()

        InitializeComponent()
        ConnectionString = classConnectionString
        CustomerID = classCustomerID
        EquipmentID = classEquipmentID
        AppInitials = classAppInitials
    End Sub
#Region " Public Properties "
    ''' <summary>
    ''' EquipmentID starts as the value passed in and is replaced when a vehicle is picked in
    ''' cmbVehicle.
    ''' </summary>
    Private Property CustomerID As Integer
    Private Property EquipmentID As Integer
    Private Property ConnectionString As String
    Private Property AppInitials As String
#End Region
#Region " Form Properties "
    Private Sub frmAddMaintenance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        ' With btnClose as CancelButton, pressing Escape closes the form without saving.
        Me.CancelButton = btnClose

        Dim customer As DBGetSetCustomers = New DBGetSetCustomers(ConnectionString)
        customer.GetInfo(CustomerID)
        lblCustomer.Text = customer.FullName

        ' The service list is built here, once, against the EquipmentID held at load time. Picking
        ' another vehicle later does not rebuild it.
        PopulateCombos()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon is set last, so if the file AppInitials & ".ico" can't be loaded, the
            ' settings above are already in place. The empty Catch keeps the default icon.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region " Write Data "
    Private Sub WriteData()
        Dim dbSet As MaintenanceScheduling = New MaintenanceScheduling(ConnectionString)
        Dim IntervalType As Integer
        If optMileageMaintenance.Checked Then
            IntervalType = Enums.MaintenanceType.RunTime
        Else
            IntervalType = Enums.MaintenanceType.Months
        End If
        ' For example, a current reading of 12000 and an interval of 5000 give a next-due value of
        ' 17000.
        Dim CurrentMileage As Double = GetCurrentMileage(EquipmentID)
        ' Next due is the current mileage plus the interval, or today plus the months.
        If IntervalType = Enums.MaintenanceType.RunTime Then
            dbSet.WriteRunTimeMaintenanceRecord(MaintSchedServiceID, Val(txtMileageInterval.Text), CurrentMileage, CurrentMileage + Val(txtMileageInterval.Text), EquipmentID, IntervalType)
        Else
            ' Val drops trailing text, so "6" or "6 months" both give 6. The next due date is then
            ' today plus six months.
            dbSet.WriteMonthsMaintenanceRecord(MaintSchedServiceID, CInt(Val(cmbMonthsInterval.Text)), Date.Today, Date.Today.AddMonths(CInt(Val(cmbMonthsInterval.Text))), EquipmentID, IntervalType)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the form's EquipmentID. The result is 0 when there is no row, when the value is
    ''' blank, or when the query fails. If several rows come back, the last one wins.
    ''' </summary>
    Private Function GetCurrentMileage(ByVal VehicleID As Integer) As Double
        Dim Temp As Double = 0

        Dim mySql As String = "select ID, RunTimeCurrent from EquipmentMain where ID=" & EquipmentID
        Try
            Dim myData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = myData.ReadData(mySql)

            For Each dRow As DataRow In ds.Tables(0).Rows
                Temp = Val("" & dRow("RunTimeCurrent"))
            Next
        Catch ex As Exception
            ' Failures are logged under the assembly name and method name, and the method still
            ' returns 0.
            Dim errorLog As ErrorLogging = New ErrorLogging
            Dim AppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name()
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name()
            errorLog.LogError(AppName, MethodName, ex.Message)
        End Try

        Return Temp
    End Function

    ''' <summary>
    ''' Runs the same lookup as GetCurrentMileage and returns the current RunTimeCurrent value, or 0
    ''' on failure.
    ''' </summary>
    Private Function GetNextMileage(ByVal ServiceID As Integer) As Double
        Dim Temp As Double = 0

        strSQL = "select ID, RunTimeCurrent from EquipmentMain where ID=" & EquipmentID
        Try
            Dim myData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = myData.ReadData(strSQL)

            For Each dRow As DataRow In ds.Tables(0).Rows
                Temp = Val("" & dRow("RunTimeCurrent"))
            Next
        Catch ex As Exception
            Dim errorLog As ErrorLogging = New ErrorLogging
            Dim AppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name()
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name()
            errorLog.LogError(AppName, MethodName, ex.Message)
        End Try

        Return Temp
    End Function
#End Region

    Private Sub PopulateCombos()
        'Services
        cmbService.Items.Clear()
        ' Each item is a VDPair of ID and name. cmbService_SelectedIndexChanged reads its Value
        ' back as the service ID.
        strSQL = "select ID, ItemName from ItemsMain where ItemType=" & Enums.ItemTypes.Services & " order by ItemName"
        Try
            Dim myData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = myData.ReadData(strSQL)

            For Each dRow As DataRow In ds.Tables(0).Rows
                ' A service is left out if an EquipmentMaintenance row of this vehicle has its
                ' ServiceID. This runs one extra query per service.
                If Not ServiceExistsInMaintenanceList(dRow("ID")) Then
                    cmbService.Items.Add(New VDPair(dRow("ID"), dRow("ItemName")))
                End If
            Next
        Catch ex As Exception
            Dim errorLog As ErrorLogging = New ErrorLogging
            Dim AppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name()
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name()
            errorLog.LogError(AppName, MethodName, ex.Message)
        End Try

        'Vehicles
        cmbVehicle.Items.Clear()
        ' Lists all of this customer's equipment. Choosing one changes the EquipmentID that
        ' WriteData saves against.
        strSQL = "select * from EquipmentMain where CustomerID=" & CustomerID
        Try
            Dim myData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = myData.ReadData(strSQL)

            For Each dRow As DataRow In ds.Tables(0).Rows
                cmbVehicle.Items.Add(New VDPair(dRow("ID"), dRow("EquipmentName")))
            Next
        Catch ex As Exception
            Dim errorLog As ErrorLogging = New ErrorLogging
            Dim AppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name()
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name()
            errorLog.LogError(AppName, MethodName, ex.Message)
        End Try

        'Intervals
        For i As Integer = 1 To 36
            cmbMonthsInterval.Items.Add(i)
        Next
    End Sub
    ''' <summary>
    ''' Returns True if any EquipmentMaintenance row matches this service and equipment. On a query
    ''' error it returns False, so the service still appears in the list.
    ''' </summary>
    Private Function ServiceExistsInMaintenanceList(ByVal ServiceId As Integer) As Boolean
        Dim Temp As Boolean = False

        strSQL = "select ID from EquipmentMaintenance where ServiceID=" & ServiceId & " and EquipmentID=" & EquipmentID
        Try
            Dim myData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet
            ds = myData.ReadData(strSQL)

            For Each dRow As DataRow In ds.Tables(0).Rows
                Temp = True
            Next
        Catch ex As Exception
            Dim errorLog As ErrorLogging = New ErrorLogging
            Dim AppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name()
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name()
            errorLog.LogError(AppName, MethodName, ex.Message)
        End Try

        Return Temp
    End Function
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If optMileageMaintenance.Checked Then
            ' Val turns empty or non-numeric text into 0, so a blank interval is rejected here
            ' before anything is written.
            If Val(txtMileageInterval.Text) = 0 Then
                MsgBox("Please enter a valid Mileage interval.")
                Exit Sub
            End If
        Else
            If Val(cmbMonthsInterval.Text) = 0 Then
                MsgBox("Please enter a valid Month interval.")
                Exit Sub
            End If
        End If

        ' This check runs after the interval check, so a missing interval is reported first.
        If MaintSchedServiceID = 0 Then
            MsgBox("Invalid Service.")
            Exit Sub
        End If
        WriteData()
        Dim u As Utils : u = New Utils
        u.PauseTime(0)
        Me.Close()
    End Sub

    Private Sub cmbMonthsInterval_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMonthsInterval.LostFocus
        ' Normalises the typed text to its leading number, for example "12x" becomes "12". Text
        ' with no leading number becomes "0", which Save then rejects.
        cmbMonthsInterval.Text = Val(cmbMonthsInterval.Text)
    End Sub
    Private Sub txtMileageInterval_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMileageInterval.LostFocus
        txtMileageInterval.Text = Val(txtMileageInterval.Text)
    End Sub
    Private Sub cmbService_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbService.SelectedIndexChanged
        Try
            ' If nothing is selected, the cast fails and the empty Catch keeps the previous
            ' MaintSchedServiceID.
            MaintSchedServiceID = CType(cmbService.SelectedItem, VDPair).Value
            If MaintSchedServiceID > 0 Then
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cmbVehicle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVehicle.SelectedIndexChanged
        Try
            ' Same pattern as for services: a failed cast leaves the earlier EquipmentID in place.
            EquipmentID = CType(cmbVehicle.SelectedItem, VDPair).Value
            If EquipmentID > 0 Then
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub optMileageMaintenance_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMileageMaintenance.CheckedChanged
        ' Each option handler acts only when its own button becomes checked. This way only the
        ' input for the chosen interval type is visible.
        If Me.optMileageMaintenance.Checked Then
            Me.txtMileageInterval.Visible = True
            Me.cmbMonthsInterval.Visible = False
        End If
    End Sub
    Private Sub optMonthsMaintenance_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMonthsMaintenance.CheckedChanged
        If Me.optMonthsMaintenance.Checked Then
            Me.cmbMonthsInterval.Visible = True
            Me.txtMileageInterval.Visible = False
        End If
    End Sub

    Private Sub cmbMonthsInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonthsInterval.SelectedIndexChanged

    End Sub
End Class
