' Starts service for one waiting-list entry: it loads that entry, lets the user confirm employee,
' customer and time, then books an appointment for today and flags both records. Load fills the
' employee and quarter-hour time combos, then reads the WaitingListMain row whose ID is taken from
' intWaitingListMainID on a frmWaitingListMain instance, keeping its customer, employee, service
' and category IDs in fields. The Start Service button validates, writes the appointment through
' ApptProcs, and then MarkWaitingListServiced links that appointment back to the entry through
' their shared RefID.
Imports renveNix

Public Class frmWaitingListStartService
    ''' <summary>
    ''' Set by Validations and read by btnStartService_Click; it is True only when the employee,
    ''' customer and time texts are all non-blank.
    ''' </summary>
    Private booPassValidations As Boolean
    ''' <summary>
    ''' These IDs are filled by ReadData from the waiting-list row and stay 0 if no row is found or
    ''' reading fails.
    ''' </summary>
    Private intCustomerID As Integer
    Private intEmployeeID As Integer
    Private intService1ID As Integer
    Private intServiceCategoryID As Integer
    Private strSQL As String

#Region "Form Events"
    Private Sub frmWaitingListStartService_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CancelButton = btnClose
        ' The combos are filled before ReadData puts the entry's employee and the current time
        ' into them, and styling comes last.
        PopulateCombos()
        ReadData()
        SetFormProperties()
    End Sub
#End Region

#Region "Functions/Subs"
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file is looked up by a relative path; if loading fails, the exception ends
            ' the method quietly after every other property has already been applied.
            Me.Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub PopulateCombos()
        Dim rowItem As DataRow
        Dim tmpDataSet As DataSet
        Dim tmpReadData As GetData

        cmbEmployee.Items.Clear()
        strSQL = "SELECT ID, FullName, LastName from EmployeesMain order by LastName"
        Try
            tmpReadData = New GetData(PublicConnectionString)
            tmpDataSet = New DataSet
            tmpDataSet = tmpReadData.ReadData(strSQL)
            ' Only FullName is added, so the selection carries no ID; the employee ID used for
            ' booking comes from ReadData instead.
            For Each rowItem In tmpDataSet.Tables(0).Rows
                Me.cmbEmployee.Items.Add(rowItem("FullName"))
            Next
        Catch ex As Exception
            Dim tmpError As New ErrorLogging
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly.GetName().Name
            Dim strModName As String = Reflection.MethodBase.GetCurrentMethod.Name
            ' A failure is logged with the assembly and method name, and the form goes on with an
            ' empty employee list.
            tmpError.LogError(strAppName, strModName, ex.Message)
        End Try


        'Combo Times
        Dim objBusHrs As DBGetSetSettings
        Dim tmpStart As DateTime
        Dim tmpEnd As DateTime
        objBusHrs = New DBGetSetSettings(PublicConnectionString)
        tmpStart = CDate(objBusHrs.WorkdayStartTime)
        tmpEnd = CDate(objBusHrs.WorkdayEndTime)
        Me.cmbTime.Items.Clear()
        ' Adds one entry every 15 minutes from workday start up to but not including the end, so
        ' 8:00 to 9:00 gives 8:00, 8:15, 8:30 and 8:45. If start is not before end the list stays
        ' empty. This part is outside the Try, so a setting that CDate cannot convert throws out
        ' of Load.
        Do Until tmpStart >= tmpEnd
            Me.cmbTime.Items.Add(Format(tmpStart, "t"))
            tmpStart = tmpStart.AddMinutes(15)
        Loop
    End Sub
    Private Sub ReadData()
        Dim rowItem As DataRow
        Dim tmpDataSet As DataSet
        Dim tmpReadData As GetData
        Dim objItems As New DBGetSetItems(PublicConnectionString)
        Dim waitingListMain As New frmWaitingListMain

        strSQL = "SELECT * from WaitingListMain where ID =" & waitingListMain.intWaitingListMainID
        Try
            tmpReadData = New GetData(PublicConnectionString)
            tmpDataSet = New DataSet
            tmpDataSet = tmpReadData.ReadData(strSQL)
            Dim objEmp As New DBGetSetEmployees(PublicConnectionString)
            ' The query matches a single ID, so one row is expected; with several, the last row's
            ' values win, and with none every field keeps its default.
            For Each rowItem In tmpDataSet.Tables(0).Rows
                txtCustomer.Text = rowItem("CustomerName")
                cmbEmployee.Text = objEmp.GetEmployeeName(CInt(rowItem("EmployeeRequestedID")))
                intCustomerID = rowItem("CustomerID")
                intEmployeeID = rowItem("EmployeeRequestedID")
                intService1ID = rowItem("ServiceID")
                objItems.GetInfoByID(intService1ID)
                ' The service's category is kept because the appointment needs both the category
                ' ID and that category's colour.
                intServiceCategoryID = objItems.CategoryID
            Next
        Catch ex As Exception
            Dim tmpError As New ErrorLogging
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly.GetName().Name
            Dim strModName As String = Reflection.MethodBase.GetCurrentMethod.Name
            tmpError.LogError(strAppName, strModName, ex.Message)
        End Try


        ' The time defaults to now as free text, so it need not match one of the quarter-hour
        ' entries.
        cmbTime.Text = Date.Now.ToShortTimeString
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns the value converted to text unchanged, or an empty string when the conversion
    ''' throws.
    ''' </summary>
    Public Function ParseTime(ByVal TimeToParse) As String
        Dim strTimes As String = String.Empty
        Dim strTimeToParse As String
        Dim arrTimeToParse As String()
        Try
            strTimeToParse = CStr(TimeToParse)
            arrTimeToParse = strTimeToParse.Split(" ".ToCharArray)
            strTimes = strTimeToParse
        Catch ex As Exception
        End Try
        Return strTimes
    End Function
    ''' <summary>
    ''' Checks employee, customer and time in that order; the first blank one shows a message,
    ''' clears booPassValidations and skips the remaining checks.
    ''' </summary>
    Private Sub Validations()
        'reset the toggle
        booPassValidations = True
        If Trim(cmbEmployee.Text) = "" Then
            booPassValidations = False
            MsgBox("Invalid Employee.")
            Exit Sub
        End If
        If Trim(txtCustomer.Text) = "" Then
            booPassValidations = False
            MsgBox("Invalid Customer.")
            Exit Sub
        End If
        If Trim(cmbTime.Text) = "" Then
            booPassValidations = False
            MsgBox("Invalid Time.")
            Exit Sub
        End If
    End Sub
    Private Sub WriteData()
    End Sub
#End Region

#Region "Buttons"
    Private Sub btnStartService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartService.Click
        Dim objItems As DBGetSetItems
        Dim strUniqueID As String
        Dim strName As String
        ' Item info is loaded before the pass check, but nothing is written unless validation
        ' passed.
        Validations()

        Dim apptMain As New ApptProcs(PublicConnectionString)
        objItems = New DBGetSetItems(PublicConnectionString)
        objItems.GetInfoByID(intService1ID)
        If booPassValidations = True Then
            strUniqueID = apptMain.CreateUniqueID(PublicLoginID)
            ' The appointment name joins time, customer and service with spaces, for example "9:15
            ' AM", then the customer text, then the item name.
            strName = cmbTime.Text & " " & txtCustomer.Text & " " & objItems.ItemName

            'get the next ID from AppointmentsMain
            Dim objGetSetCommon As New DBGetSetCommon(PublicConnectionString)
            Dim intID As Object
            ' The ID comes back as Object and is converted with CInt when the appointment is
            ' written.
            intID = objGetSetCommon.GetMainID("AppointmentsMain", "Notes", PublicLoginID)

            Dim objCust As New DBGetSetCustomers(PublicConnectionString)
            Dim intNewEquipmentID As Integer
            ' The customer's most recent equipment ID is attached to the new appointment.
            intNewEquipmentID = objCust.GetCustomersLastEquipmentID(intCustomerID)

            Dim objServiceCategory As New DBGetSetServiceCategories(PublicConnectionString)
            objServiceCategory.GetInfoByID(intServiceCategoryID)

            ' The appointment is dated today at the chosen time text. Its RefID is strUniqueID,
            ' which MarkWaitingListServiced matches on.
            apptMain.UpdateApptRecord(False, CInt(intID), strUniqueID, CDate(Date.Now.ToShortDateString), cmbTime.Text, intCustomerID, _
                                      txtCustomer.Text, intEmployeeID, cmbEmployee.Text, CStr(objServiceCategory.Color), 15, _
                                      True, Enums.AppointmentTypes.WaitingList, False, False, intServiceCategoryID, intService1ID, _
                                      objItems.ItemName, 0, "", 0, "", _
                                      0, "", 0, "", False, _
                                      False, False, intNewEquipmentID, String.Empty, strName, False)


            ' This must run after UpdateApptRecord, because the appointment updates inside it find
            ' the new record by RefID.
            MarkWaitingListServiced(strUniqueID)


            Dim waitAppts As New frmWaitingListMain
            waitAppts.FillDataGrids()


            Me.Close()
        End If
    End Sub
    Private Sub MarkWaitingListServiced(ByVal refID As String)
        Dim waitingListMain As New frmWaitingListMain
        ' The entry is marked serviced by the same waiting-list ID that ReadData loaded.
        strSQL = "UPDATE WaitingListMain SET Serviced=true where ID=" & waitingListMain.intWaitingListMainID

        Dim tmpSQL As New RunSql(PublicConnectionString)
        tmpSQL.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
        Dim strApptSQL As String = String.Empty
        strApptSQL = "Update AppointmentsMain SET "
        strApptSQL &= "CustomerInService=true "
        ' Single quotes in the RefID are doubled so the SQL literal stays well formed.
        strApptSQL &= "where RefID='" & Replace(refID, "'", "''") & "'"
        tmpSQL.RunQuery(strApptSQL, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' The in-service list finds the entry to return to waiting through the appointment's
        ' WaitingListID.
        Dim dbConn As New Data.OleDb.OleDbConnection(PublicConnectionString)
        dbConn.Open()
        ' OleDb binds the ? placeholders by position, not by parameter name, so the two
        ' AddWithValue calls below must stay in this order.
        Dim dbCmd As New Data.OleDb.OleDbCommand("Update AppointmentsMain SET WaitingListID=? where RefID=?", dbConn)
        dbCmd.Parameters.AddWithValue("@WaitingListID", waitingListMain.intWaitingListMainID)
        dbCmd.Parameters.AddWithValue("@RefID", refID)
        dbCmd.ExecuteNonQuery()
        dbConn.Close()
    End Sub
#End Region

End Class
