' Lets the user add a maintenance schedule for one of the current customer's vehicles, due either
' by run-time or by months. On load the form fills three combos: labor services not yet in any
' maintenance schedule, the customer's equipment, and intervals of 1 to 36 months. Picking a
' service or vehicle stores its ID in a form field, and WriteData later reads those fields. Saving
' checks the interval and the service, writes one record and closes. Every close refreshes the
' owner's maintenance grid, so the form must be shown with a frmCustomersEquipment as its Owner.
Option Explicit On

Public Class frmAddMaintenance

    ''' <summary>
    ''' Set only by choosing in cmbVehicle and stays 0 until a vehicle is picked; the save checks do
    ''' not test it.
    ''' </summary>
    Dim intVehicleID As Int32
    ''' <summary>
    ''' Set by choosing in cmbService; 0 means no service is chosen, and btnSaveAndClose_Click
    ''' refuses to save in that case.
    ''' </summary>
    Dim intMaintSchedServiceID As Int32

    ''' <summary>
    ''' Shared by several query methods; each assigns it before running its query, so
    ''' ServiceExistsInMaintenanceList overwriting it inside PopulateCombos' loop does not affect
    ''' the query already read.
    ''' </summary>
    Dim strSQL As String


    ''' <summary>
    ''' Runs on every close, including Close, Escape and after saving, so the owner's maintenance
    ''' grid (the customer's equipment screen) is refreshed whether or not anything was written.
    ''' </summary>
    Private Sub frmAddMaintenance_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The cast needs Owner to be a frmCustomersEquipment; any other owner, or none, makes this
        ' line fail on every close.
        CType(Owner, Equipment.frmCustomersEquipment).FillMaintenanceDataGrid()
    End Sub

    Private Sub frmAddMaintenance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()

        ' Makes Escape act like the Close button, which also ends in the FormClosing refresh.
        Me.CancelButton = btnClose

        ' Takes the customer name from frmMod's text boxes, so that form must already hold the
        ' customer being edited.
        lblCustomer.Text = frmMod.txtFirstName.Text & " " & frmMod.txtLastName.Text

        PopulateCombos()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle

            ' The icon file is looked up by name relative to the working directory and is set
            ' last, so if loading it fails, the empty Catch leaves the earlier properties in place
            ' and the default icon.
            Me.Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub WriteData()
        Dim myMaintSched As New renveNix.MaintenanceScheduling(PublicConnectionString)

        ' Mileage is read fresh from EquipmentMain at save time and is 0 if no vehicle row matches
        ' or the query fails.
        Dim dblCurrentMileage As Double = GetCurrentMileage(intVehicleID)

        ' Mileage schedules are stored as run-time records, any other choice by months. Example:
        ' current 42000 and a 5000 interval give next due 42000 + 5000 = 47000. A 6 month interval
        ' from today gives Today.AddMonths(6).
        If optMileageMaintenance.Checked Then
            ' Val reads the leading number of the text (for example "5000abc" gives 5000), and an
            ' earlier check has already refused 0.
            myMaintSched.WriteRunTimeMaintenanceRecord(intMaintSchedServiceID, Val(txtMileageInterval.Text), dblCurrentMileage, dblCurrentMileage + Val(txtMileageInterval.Text), intVehicleID, renveNix.Enums.MaintenanceType.RunTime)
        Else
            ' Due date is today plus the chosen whole number of months; for example 12 chosen on a
            ' day in March gives the same day next March.
            myMaintSched.WriteMonthsMaintenanceRecord(intMaintSchedServiceID, CInt(Val(cmbMonthsInterval.Text)), System.DateTime.Today, System.DateTime.Today.AddMonths(CInt(Val(cmbMonthsInterval.Text))), intVehicleID, renveNix.Enums.MaintenanceType.Months)
        End If

    End Sub

    Private Function GetCurrentMileage(VehicleID As Int32) As Double
        Dim strSQL As String
        ' Stays 0 when no row comes back or the read fails.
        GetCurrentMileage = 0

        strSQL = "select ID, RunTimeCurrent from EquipmentMain where ID=" & VehicleID

        Try
            Dim MyRecords As DataSet
            Dim objInfo As renveNix.GetData = New renveNix.GetData(PublicConnectionString)

            MyRecords = New DataSet
            MyRecords = objInfo.ReadData(strSQL)

            For Each row As DataRow In MyRecords.Tables(0).Rows
                ' Prefixing "" turns a database null into an empty string, which Val reads as 0
                ' instead of failing.
                GetCurrentMileage = Val("" & row("RunTimeCurrent"))
            Next

        Catch ex As Exception
            ' The error is logged and not rethrown, so the caller carries on with 0 mileage.
            Dim myerr As New renveNix.ErrorLogging
            Dim strSource As String
            strSource = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            myerr.LogError(strSource, strMethodName, ex.Message)

        Finally

        End Try

    End Function

    ''' <summary>
    ''' Reads RunTimeCurrent for the vehicle held in intVehicleID, giving the same value
    ''' GetCurrentMileage returns for that vehicle.
    ''' </summary>
    Private Function GetNextMileage(ServiceID As Int32) As Double
        GetNextMileage = 0

        strSQL = "select ID, RunTimeCurrent from EquipmentMain where ID=" & intVehicleID

        Try
            Dim MyRecords As DataSet
            Dim objInfo As renveNix.GetData = New renveNix.GetData(PublicConnectionString)

            MyRecords = New DataSet
            MyRecords = objInfo.ReadData(strSQL)

            For Each row As DataRow In MyRecords.Tables(0).Rows
                GetNextMileage = Val("" & row("RunTimeCurrent"))
            Next

        Catch ex As Exception
            Dim myerr As New renveNix.ErrorLogging
            Dim strSource As String
            strSource = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            myerr.LogError(strSource, strMethodName, ex.Message)

        Finally

        End Try

    End Function


    Private Sub PopulateCombos()

        'Services
        cmbService.Items.Clear()
        ' Only items of type Labor are offered as services, sorted by name for the combo.
        strSQL = "select ID, ItemName from ItemsMain where ItemType='Labor' order by ItemName"
        Dim intCounter As Int32
        Try
            Dim MyRecords As DataSet
            Dim objInfo As renveNix.GetData = New renveNix.GetData(PublicConnectionString)

            MyRecords = New DataSet
            MyRecords = objInfo.ReadData(strSQL)

            For Each row As DataRow In MyRecords.Tables(0).Rows
                ' One extra query per labor item; a service is hidden if any VehicleMaintenance
                ' row uses it, whichever vehicle that row belongs to.
                If ServiceExistsInMaintenanceList(CInt(row("ID"))) = False Then
                    ' Each entry keeps the database ID alongside the shown name, and
                    ' cmbService_SelectedIndexChanged reads it back through Value.
                    cmbService.Items.Add(New VDPair(row("ID"), CStr(row("ItemName"))))

                End If

            Next

        Catch ex As Exception
            Dim myerr As New renveNix.ErrorLogging
            Dim strSource As String
            strSource = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            myerr.LogError(strSource, strMethodName, ex.Message)

        Finally

        End Try

        'Vehicle
        cmbVehicle.Items.Clear()
        ' Lists only equipment of the customer whose ID frmMain currently holds.
        strSQL = "select * from EquipmentMain where CustomerID=" & frmMain.intCustomerID
        Try
            Dim MyRecords As DataSet
            Dim objInfo As renveNix.GetData = New renveNix.GetData(PublicConnectionString)

            MyRecords = New DataSet
            MyRecords = objInfo.ReadData(strSQL)

            For Each row As DataRow In MyRecords.Tables(0).Rows
                ' A null EquipmentName makes CStr raise an error, which ends the loop and is
                ' logged, so the entries added so far stay.
                cmbVehicle.Items.Add(New VDPair(row("ID"), CStr(row("EquipmentName"))))

            Next

        Catch ex As Exception
            Dim myerr As New renveNix.ErrorLogging
            Dim strSource As String
            strSource = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            myerr.LogError(strSource, strMethodName, ex.Message)

        Finally

        End Try

        ' Fixed choices of 1 to 36 months; the user may still type another number, which the
        ' LostFocus handler normalises.
        For intCounter = 1 To 36
            cmbMonthsInterval.Items.Add(intCounter)
        Next
    End Sub

    Private Function ServiceExistsInMaintenanceList(ServiceId As Int32) As Boolean
        ServiceExistsInMaintenanceList = False

        strSQL = "select ID from VehicleMaintenance where ServiceID=" & ServiceId

        Try
            Dim MyRecords As DataSet
            Dim objInfo As renveNix.GetData = New renveNix.GetData(PublicConnectionString)

            MyRecords = New DataSet
            MyRecords = objInfo.ReadData(strSQL)

            For Each row As DataRow In MyRecords.Tables(0).Rows
                ' Any single matching row is enough to report the service as already scheduled.
                ServiceExistsInMaintenanceList = True

            Next

        Catch ex As Exception
            Dim myerr As New renveNix.ErrorLogging
            Dim strSource As String
            strSource = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            myerr.LogError(strSource, strMethodName, ex.Message)

        Finally

        End Try

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' Only the interval for the selected option is checked; for example, with Months chosen,
        ' text left in the mileage box is ignored.
        If optMileageMaintenance.Checked Then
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


        ' Checked after the interval, so with both missing the user sees only the interval message
        ' first.
        If intMaintSchedServiceID = 0 Then
            MsgBox("Invalid Service.")
            Exit Sub
        End If

        WriteData()

        Dim myUtils As New renveNix.Utils
        myUtils.PauseTime(0)

        ' Closing here raises FormClosing, which refreshes the owner's grid with the new record.
        Me.Close()

    End Sub

    Private Sub cmbMonthsInterval_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMonthsInterval.LostFocus
        ' Replaces the text with its numeric reading, for example "6 months" becomes "6" and "abc"
        ' becomes "0".
        cmbMonthsInterval.Text = CStr(Val(cmbMonthsInterval.Text))
    End Sub

    Private Sub txtMileageInterval_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMileageInterval.LostFocus
        ' Same normalising as the months box, for example "3000 mi" becomes "3000".
        txtMileageInterval.Text = CStr(Val(txtMileageInterval.Text))

    End Sub

    Private Sub cmbService_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbService.SelectedIndexChanged
        Try
            ' With no item selected the cast fails, and the empty Catch keeps the previously
            ' stored service ID.
            intMaintSchedServiceID = CInt(CType(cmbService.SelectedItem, VDPair).Value)

            If intMaintSchedServiceID > 0 Then
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmbVehicle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVehicle.SelectedIndexChanged
        Try
            ' As with the service combo, a failed read leaves the previous vehicle ID, or 0 if
            ' none was chosen.
            intVehicleID = CInt(CType(cmbVehicle.SelectedItem, VDPair).Value)

            If intVehicleID > 0 Then
            End If

        Catch ex As Exception

        End Try


    End Sub

    Private Sub optMileageMaintenance_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMileageMaintenance.CheckedChanged
        ' Shows only the input that matches the chosen option; the other option's handler does the
        ' reverse.
        If optMileageMaintenance.Checked Then
            txtMileageInterval.Visible = True
            cmbMonthsInterval.Visible = False
        End If

    End Sub

    Private Sub optMonthsMaintenance_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMonthsMaintenance.CheckedChanged
        ' The mileage text box is hidden but keeps its value, which the save ignores while Months
        ' is chosen.
        If optMonthsMaintenance.Checked Then
            cmbMonthsInterval.Visible = True
            txtMileageInterval.Visible = False
        End If
    End Sub

    Private Sub cmbMonthsInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonthsInterval.SelectedIndexChanged

    End Sub
End Class
