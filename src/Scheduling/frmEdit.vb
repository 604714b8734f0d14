' Add-or-edit dialog for one appointment: it fills the customer, service and duration pickers from
' the database, then on save pushes the user's choices into members of the frmMainPage1 object
' held in a field, and writes the record through renveNix.ApptProcs. Load resets those members,
' fills the service combos, removes the services excluded for the employee found from
' frmMainPage1.strRoom and builds the duration list. In edit mode it also reloads the stored row
' for frmMainPage1.intApptIDClicked. Choosing services recalculates the total length from each
' item's EstimatedLaborHours, and choosing a customer sets the customer ID that validation and the
' write both use. Save runs PassValidations, then GetServiceIDs to turn combo text into item IDs
' and categories, then WriteAppt, so the write sees IDs resolved from the final text. Salon-type
' applications show the recurring checkbox and hide the vehicle or equipment controls; other types
' do the reverse.
Option Strict Off
Imports System.Data.OleDb

Public Class frmEdit
    'Form Load Vars
    Public Shared strDuration As String
    Public Shared strName As String
    Public Shared strStartingID As String
    Public Shared strCustomerName As String
    Public Shared strClientFirstName As String
    Public Shared strClientLastName As String
    Public Shared strClientFullName As String
    Public Shared strCustomerAddFirstName As String
    Public Shared strCustomerAddLastName As String
    Public Shared intLength As Integer
    Public Shared intLengthTime As Integer
    Public Shared intNameCounter As Integer
    Public Shared intPosition As Integer
    Public Shared booFromSchedTimeEdit As Boolean
    Public Shared booCheckIfScheduled As Boolean
    Public Shared booAlreadyScheduled As Boolean
    Public Shared booContinueAndUpdate As Boolean
    Private strLabelTime As String
    Private strAssignedColor As String
    Private strTypeOfDuration As String
    Private booSchedPastEndOfDay As Boolean
    Private booModifiedDuration As Boolean
    Private booPassServiceBoxValidation As Boolean
    Private booPassRecurButtonValidation As Boolean
    Private booAllCategories As Boolean
    'Form Load Vars

    'Edit appt vars
    Private dtEditStartDate As Date
    Private strEditStartTime As String
    Private strEditClientID As String
    Private strEditClientName As String
    Private strEditEmployeeName As String
    Private strEditPhone As String
    Private strEditServiceDescription1 As String
    Private strEditServiceDescription2 As String
    Private strEditServiceDescription3 As String
    Private strEditServiceDescription4 As String
    Private strEditServiceDescription5 As String
    Private strEditServiceDescDisplay As String
    Private strEditCellColor As String
    Private intEditDuration As Integer
    Private strEditCustomerArrived As String
    Private strEditSchedType As String
    Private strEditDeleted As String
    Private strEditSentReminderEmail As String
    Private strEditRefID As String
    Private strEditServiceCategory As String
    'Edit appt vars

    Public Shared strFirstName As String
    Public Shared strLastName As String

    Dim intApptDuration As Integer
    ''' <summary>
    ''' Equipment ID passed to UpdateApptRecord on the add path; it is set from the customer's last
    ''' equipment when a customer is picked (non-salon) or from a pick in the equipment combo, and
    ''' stays 0 otherwise.
    ''' </summary>
    Dim intEquipmentID As Integer
    ''' <summary>
    ''' A frmMainPage1 built from the PublicVars connection and login settings; this form reads the
    ''' clicked appointment, start date and time, employee and room from it, and writes the chosen
    ''' customer, services and duration back into it before saving.
    ''' </summary>
    Dim frmMainPage1 As New frmMainPage1(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID, PublicVars.PublicSoftwareType)

    ''' <summary>
    ''' Runs for every way out (Save, Time Off, Close, or Escape through CancelButton): it clears
    ''' the inputs, then asks frmMainPage1 to refresh its grid so that a saved change appears.
    ''' </summary>
    Private Sub frmApptsEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearFields()
        frmMainPage1.RefreshGrid()
    End Sub

    ''' <summary>
    ''' Order matters here: InitializeVars zeroes the IDs before ReadData can set intCustomerIDAdd
    ''' in edit mode, and PopulateServices must fill the combos before
    ''' RemoveServiceExclusionsFromCombos can strip entries out of them.
    ''' </summary>
    Private Sub frmApptsEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMainPage1.intCustomerIDAdd = 0
        intApptDuration = 0
        ' Pressing Escape clicks btnClose, which closes the form through FormClosing like any
        ' other exit.
        Me.CancelButton = btnClose
        InitializeVars()
        PopulateServices()
        Dim appID As New renveNix.ApplicationIdentity
        ' AppInitialsToAppID turns the app initials into the number that
        ' SetVehicleEquipmentOptions compares against the ApplicationName enum to label the
        ' vehicle or equipment controls.
        SetVehicleEquipmentOptions(appID.AppInitialsToAppID(PublicVars.PublicAppInitials))
        RemoveServiceExclusionsFromCombos()
        PopulateDuration()
        ' The length starts at 15 minutes, the first PopulateDuration entry; intDurationAdd is set
        ' directly as well, so PassValidations sees a valid length even if setting the text raises
        ' no selection event.
        frmMainPage1.intDurationAdd = 15
        cmbDuration.Text = 15
        PopulateCustomerCombo()
        ' Any value of strButtonClicked other than "Add" is treated as edit, which loads the
        ' stored row and shows the new-client button and the customer combo.
        If frmMainPage1.strButtonClicked = "Add" Then
            Me.Text = "Add an appointment"
        Else
            Me.Text = "Edit an appointment"
            btnNewClient.Visible = True
            cmbCustomerName.Visible = True
            ReadData()
        End If

        ' Window properties and the salon/non-salon visibility are applied last, after the data is
        ' loaded.
        SetFormProperties()
        SetupForm()
    End Sub

    ''' <summary>
    ''' Makes the window fixed, centred and non-resizable; the icon file is the app initials plus
    ''' ".ico", resolved against the current directory, and any failure such as a missing icon file
    ''' is swallowed so the form still opens.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Edit mode only: reads the AppointmentsMain row with ID intApptIDClicked and copies its
    ''' customer, services, length and notes into the controls. Only the first matching row is used,
    ''' and when no row matches the controls keep their defaults. Errors are logged with the
    ''' assembly and method name, the same pattern every data method in this form follows.
    ''' </summary>
    Private Sub ReadData()
        Try
            Dim dbCmd As OleDbCommand
            Dim dbRead As OleDbDataReader
            Dim strSql As String
            strSql = "select * from AppointmentsMain where ID=" & frmMainPage1.intApptIDClicked
            Dim dbConn As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            dbConn.Open()
            dbCmd = New OleDbCommand(strSql, dbConn)
            dbRead = dbCmd.ExecuteReader()
            If dbRead.Read() Then
                ' The customer ID comes from the row rather than from the combo, because setting
                ' cmbCustomerName.Text need not select a list item.
                frmMainPage1.intCustomerIDAdd = CInt(dbRead("CustomerID"))
                cmbCustomerName.Text = CStr(dbRead("CustomerName"))
                cmbService1.Text = CStr(dbRead("Service1Name"))
                ' Services 2 to 5 are optional: concatenating with "" turns a DBNull into an empty
                ' string, so only non-empty names are written and empty slots keep their blank
                ' entry.
                If "" & dbRead("Service2Name") <> "" Then
                    cmbService2.Text = CStr(dbRead("Service2Name"))
                End If
                If "" & dbRead("Service3Name") <> "" Then
                    cmbService3.Text = CStr(dbRead("Service3Name"))
                End If
                If "" & dbRead("Service4Name") <> "" Then
                    cmbService4.Text = CStr(dbRead("Service4Name"))
                End If
                If "" & dbRead("Service5Name") <> "" Then
                    cmbService5.Text = CStr(dbRead("Service5Name"))
                End If
                ' Val keeps only the leading number, so a stored 45 gives 45, while a null or
                ' empty length gives 0, which PassValidations then rejects as an invalid duration.
                cmbDuration.Text = Val("" & dbRead("Length"))
                txtNotes.Text = "" & dbRead("Notes")

            End If
            dbRead.Close()
            dbConn.Close()


        Catch ex As Exception
            Dim strAppPath As String
            Dim elog As New renveNix.ErrorLogging
            strAppPath = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            elog.LogError(strAppPath, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the duration choices in 15-minute steps (15, 30, … 240), sixteen entries in all.
    ''' </summary>
    Private Sub PopulateDuration()
        cmbDuration.Items.Clear()
        For icount As Integer = 15 To 240 Step 15
            cmbDuration.Items.Add(icount)
        Next
    End Sub

    Private Sub btnCategoryReference_Click()
        Dim frmCategoryReference As New frmCategoryReference
        frmCategoryReference.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save path: a failed validation stops here before anything is written. GetServiceIDs must run
    ''' before WriteAppt, because WriteAppt reads the service IDs, the service names and category 1
    ''' from frmMainPage1.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If PassValidations() = False Then Exit Sub
        GetServiceIDs()
        ' RecurButtonValidation shows its own message; if it fails, the recurring box is unchecked
        ' and the save still goes ahead as a single appointment.
        RecurButtonValidation()
        If booPassRecurButtonValidation = False Then
            chkRecurringAppointment.Checked = False
        End If
        ' The recurring choice is handed on through the global PublicVars flag, which every save
        ' sets to True or False so that an earlier save's value never carries over.
        If chkRecurringAppointment.Checked Then
            PublicVars.booPublicSetupRecurringAppointment = True
        Else
            PublicVars.booPublicSetupRecurringAppointment = False
        End If
        WriteAppt()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Drops and recreates the per-login scratch table named tmpApptServices followed by the login
    ''' ID, then removes the current employee's excluded services from the combos already filled.
    ''' </summary>
    Public Sub PopulateWithoutServiceExclusions()
        Dim utils As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        utils.PublicDropTable("tmpApptServices" & PublicVars.PublicLoginID)
        CreateTable()
        RemoveServiceExclusionsFromCombos()

    End Sub

    ''' <summary>
    ''' Builds the per-login scratch table with a numeric ID and a 50-character ItemName; the login
    ''' ID is appended to the name so each login has its own table. A failure, such as the table
    ''' already existing, is logged, and the connection is still closed in Finally.
    ''' </summary>
    Private Sub CreateTable()
        Dim dbConn As OleDbConnection = Nothing
        Try
            Dim dbCmd1 As OleDbCommand
            dbConn = New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            dbConn.Open()
            Dim strSql As String
            strSql = "CREATE TABLE " & "tmpApptServices" & PublicVars.PublicLoginID & " ("
            strSql = strSql & " ID numeric, "
            strSql = strSql & " ItemName text(50)"
            strSql = strSql & ")"
            dbCmd1 = New OleDbCommand(strSql, dbConn)
            dbCmd1.ExecuteNonQuery()
        Catch ex As Exception
            Dim strAppPath As String
            Dim elog As New renveNix.ErrorLogging
            strAppPath = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            elog.LogError(strAppPath, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        Finally
            If dbConn IsNot Nothing Then dbConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Refills all five service combos with the same list: a blank first entry so a slot can be
    ''' left empty, then every Labor item by name, then, for salon-type apps, every LaborPackages
    ''' item. Each query runs in its own Try, so a failure in the first still lets the packages
    ''' load.
    ''' </summary>
    Public Sub PopulateServices()

        cmbService1.Items.Clear()
        cmbService1.Items.Add(String.Empty)
        cmbService2.Items.Clear()
        cmbService2.Items.Add(String.Empty)
        cmbService3.Items.Clear()
        cmbService3.Items.Add(String.Empty)
        cmbService4.Items.Clear()
        cmbService4.Items.Add(String.Empty)
        cmbService5.Items.Clear()
        cmbService5.Items.Add(String.Empty)

        'salon
        Try
            Dim dbCmd As OleDbCommand
            Dim dbRead As OleDbDataReader
            Dim strSql As String
            strSql = "select ID, ItemName from ItemsMain where ItemType=" & renveNix.Enums.ItemTypes.Labor & " order by ItemName"
            Dim dbConn As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            dbConn.Open()
            dbCmd = New OleDbCommand(strSql, dbConn)
            dbRead = dbCmd.ExecuteReader()
            While dbRead.Read()
                ' Labor items go in as the raw name column value, so the combo shows and compares
                ' them as plain text; each reader row feeds all five combos, which keeps the lists
                ' identical.
                cmbService1.Items.Add(dbRead("ItemName"))
                cmbService2.Items.Add(dbRead("ItemName"))
                cmbService3.Items.Add(dbRead("ItemName"))
                cmbService4.Items.Add(dbRead("ItemName"))
                cmbService5.Items.Add(dbRead("ItemName"))
            End While
            dbRead.Close()
            dbConn.Close()
        Catch ex As Exception
            Dim strAppPath As String
            Dim elog As New renveNix.ErrorLogging
            strAppPath = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            elog.LogError(strAppPath, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

        'salon packages
        Dim utils As New renveNix.Utils
        Dim appID As New renveNix.ApplicationIdentity
        If appID.IsASalonTypeApplication(PublicVars.PublicAppInitials) Then
            Try
                Dim dbCmd As OleDbCommand
                Dim dbRead As OleDbDataReader
                Dim strSql As String
                strSql = "select ID, ItemName from ItemsMain where ItemType=" & renveNix.Enums.ItemTypes.LaborPackages & " order by ItemName"
                Dim dbConn As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
                dbConn.Open()
                dbCmd = New OleDbCommand(strSql, dbConn)
                dbRead = dbCmd.ExecuteReader()
                While dbRead.Read()
                    ' Packages go in as VDPair objects built from ID and name, unlike the plain
                    ' names above; later lookups in GetServiceIDs and GetServiceDuration work from
                    ' the combo's Text, not from the stored item.
                    cmbService1.Items.Add(New VDPair(dbRead("ID"), dbRead("ItemName")))
                    cmbService2.Items.Add(New VDPair(dbRead("ID"), dbRead("ItemName")))
                    cmbService3.Items.Add(New VDPair(dbRead("ID"), dbRead("ItemName")))
                    cmbService4.Items.Add(New VDPair(dbRead("ID"), dbRead("ItemName")))
                    cmbService5.Items.Add(New VDPair(dbRead("ID"), dbRead("ItemName")))
                End While
                dbRead.Close()
                dbConn.Close()
            Catch ex As Exception
                Dim strAppPath As String
                Dim elog As New renveNix.ErrorLogging
                strAppPath = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                elog.LogError(strAppPath, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sets booPassRecurButtonValidation to True, then to False with a message when all five
    ''' service boxes are empty; the caller reads the flag rather than a return value.
    ''' </summary>
    Private Sub RecurButtonValidation()
        booPassRecurButtonValidation = True
        'check for at least 1 service in combos
        If cmbService1.Text = "" And cmbService2.Text = "" And cmbService3.Text = "" And cmbService4.Text = "" And cmbService5.Text = "" Then
            booPassRecurButtonValidation = False
            MsgBox("Please choose at least 1 service.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Writes the appointment through ApptProcs, using the customer, service and duration values
    ''' that btnSaveAndClose placed on frmMainPage1. The colour comes from the category of service
    ''' 1, so changing service 1 can change the appointment's colour.
    ''' </summary>
    Private Sub WriteAppt()
        Dim apptProcs As renveNix.ApptProcs
        Dim cat As New renveNix.DBGetSetServiceCategories(PublicVars.PublicConnectionString)
        ' intServiceCategory1ID is set by GetServiceIDs, which must run first; the Color read here
        ' feeds both the add and the edit call.
        cat.GetInfoByID(frmMainPage1.intServiceCategory1ID) 'pass serv cat by color to get value for color when creating appt
        Dim dbCustomers As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)
        frmMainPage1.booLoadAddForm = False
        frmMainPage1.strClientName = cmbCustomerName.Text
        apptProcs = New renveNix.ApptProcs(PublicVars.PublicConnectionString)
        ' Add path: a new unique reference ID is made from the login ID, and the record is written
        ' with UpdateApptRecord, using the start date in sortable "s" format, the start time, the
        ' employee and the room held on frmMainPage1.
        If frmMainPage1.strButtonClicked = "Add" Then
            frmMainPage1.strRefID = apptProcs.CreateUniqueID(PublicVars.PublicLoginID)
            ' Joins the short time, the customer text and the service 1 name with spaces; for
            ' example, a 09:30 start, customer "A B" and service "Cut" give "9:30 AM A B Cut"
            ' under an en-US culture.
            Dim strContactJoin As String = frmMainPage1.dtStartTime.ToString("t") & " " & cmbCustomerName.Text & " " & frmMainPage1.strService1NameAdd
            dbCustomers.GetInfo(frmMainPage1.intCustomerIDAdd)
            Dim dbGetMain As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
            Dim objMain As Object
            ' GetMainID is called with the AppointmentsMain table, the Notes column and the login
            ' ID; its result is passed straight to UpdateApptRecord as the second argument.
            objMain = dbGetMain.GetMainID("AppointmentsMain", "Notes", PublicVars.PublicLoginID)
            ' The add path takes its duration from intDurationAdd, set here from the combo text,
            ' since typed text passes no handler. The edit path below reads the combo text directly.
            frmMainPage1.intDurationAdd = Val(cmbDuration.Text)
            apptProcs.UpdateApptRecord(False, objMain, frmMainPage1.strRefID, frmMainPage1.dtStartDate.ToString("s"), frmMainPage1.dtStartTime, frmMainPage1.intCustomerIDAdd, cmbCustomerName.Text, frmMainPage1.intEmployeeID, frmMainPage1.strRoom, cat.Color, frmMainPage1.intDurationAdd, False, renveNix.Enums.AppointmentTypes.Normal, False, False, frmMainPage1.intServiceCategory1ID, frmMainPage1.intService1IDAdd, frmMainPage1.strService1NameAdd, frmMainPage1.intService2IDAdd, frmMainPage1.strService2NameAdd, frmMainPage1.intService3IDAdd, frmMainPage1.strService3NameAdd, frmMainPage1.intService4IDAdd, frmMainPage1.strService4NameAdd, frmMainPage1.intService5IDAdd, frmMainPage1.strService5NameAdd, False, False, False, intEquipmentID, txtNotes.Text, strContactJoin, False)

        Else
            ' Edit path: the existing row intApptIDClicked is modified in place. The phone number
            ' is re-read from the customer record, and the duration is taken from the combo text
            ' through Val, so a typed "45" is saved as 45.
            Dim strContactJoin As String = frmMainPage1.dtStartTime.ToString("t") & " " & cmbCustomerName.Text & " " & frmMainPage1.strService1NameAdd
            apptProcs.ModifyApptRecord(frmMainPage1.intApptIDClicked, frmMainPage1.intCustomerIDAdd, cmbCustomerName.Text, dbCustomers.GetCustomerPhone(frmMainPage1.intCustomerIDAdd), cat.Color, Val(cmbDuration.Text), frmMainPage1.intServiceCategory1ID, frmMainPage1.intService1IDAdd, frmMainPage1.strService1NameAdd, frmMainPage1.intService2IDAdd, frmMainPage1.strService2NameAdd, frmMainPage1.intService3IDAdd, frmMainPage1.strService3NameAdd, frmMainPage1.intService4IDAdd, frmMainPage1.strService4NameAdd, frmMainPage1.intService5IDAdd, frmMainPage1.strService5NameAdd, strContactJoin)

        End If
        Dim utils As New renveNix.Utils
        utils.PauseTime(0)
    End Sub

    ''' <summary>
    ''' Loads every customer as a VDPair of ID and FullName, with a null FullName turned into an
    ''' empty string; the selection handler and PassValidations read the ID back through
    ''' VDPair.Value. The query has no ORDER BY, so the list order is whatever the database returns.
    ''' </summary>
    Public Sub PopulateCustomerCombo()
        cmbCustomerName.Items.Clear()
        Dim strSql As String = "select ID, FullName from CustomersMain"
        Try
            Dim dbRead As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dbDataSet As New DataSet
            dbDataSet = dbRead.ReadData(strSql)
            Dim dRow As DataRow
            For Each dRow In dbDataSet.Tables(0).Rows
                cmbCustomerName.Items.Add(New VDPair(dRow("ID"), "" & dRow("FullName")))
            Next
        Catch ex As Exception
            Dim strAppPath As String
            Dim elog As New renveNix.ErrorLogging
            strAppPath = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            elog.LogError(strAppPath, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and only the first failure is reported: the duration on
    ''' frmMainPage1, a blank customer, a customer unknown to IsACustomer, service 1, then the
    ''' duration combo text. For example, a blank customer together with a blank service 1 shows
    ''' only "Invalid Customer.".
    ''' </summary>
    Private Function PassValidations() As Boolean
        Dim isValid As Boolean = True
        ' intDurationAdd starts at 15 from Load and is updated by the duration and service
        ' handlers, so this catches a stored total of 0, for example after every service box has
        ' been cleared following a selection.
        If frmMainPage1.intDurationAdd < 1 Then
            isValid = False
            MsgBox("Invalid Duration.", MsgBoxStyle.Information)
        ElseIf Trim(cmbCustomerName.Text) = "" Then
            isValid = False
            MsgBox("Invalid Customer.", MsgBoxStyle.Information)
        Else
            Dim dbCustomer As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)
            If Not dbCustomer.IsACustomer(cmbCustomerName.Text) Then
                isValid = False
                MsgBox("Invalid Customer.", MsgBoxStyle.Information)
            ElseIf Trim(cmbService1.Text) = "" Then
                isValid = False
                MsgBox("Invalid Service 1.", MsgBoxStyle.Information)
            ElseIf Val(cmbDuration.Text.Trim) = 0 Then
                isValid = False
                MsgBox("Invalid Duration.", MsgBoxStyle.Information)
            End If
        End If
        ' When the text differs from the picked item, the ID is taken from the list entry with that name.
        Dim intFoundIndex As Integer = cmbCustomerName.FindStringExact(cmbCustomerName.Text)
        ' Runs only when the input is valid and the text matches a listed name exactly
        ' (FindStringExact ignores case) but differs from the selected item's text; a typed name
        ' with no match in the list keeps whatever intCustomerIDAdd already holds.
        If isValid AndAlso intFoundIndex >= 0 AndAlso cmbCustomerName.GetItemText(cmbCustomerName.SelectedItem) <> cmbCustomerName.Text Then
            frmMainPage1.intCustomerIDAdd = DirectCast(cmbCustomerName.Items(intFoundIndex), VDPair).Value
        End If
        Return isValid
    End Function

    ''' <summary>
    ''' When focus leaves the customer box, blank text is left alone, text without a space is
    ''' cleared as not being a first and last name, and, when no customer ID is set, the user is
    ''' offered NewCustomerRoutine. After that, the EnableApptMessage/ApptMessage pair is checked,
    ''' which are different columns from those GetApptMsg reads.
    ''' </summary>
    Private Sub cmbCustomerName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomerName.LostFocus
        If Trim(cmbCustomerName.Text) = "" Then Exit Sub
        Dim intSpacePos As Integer
        ' InStr is 1-based and returns 0 when there is no space, so "X" is cleared while "X Y"
        ' goes on.
        intSpacePos = InStr(cmbCustomerName.Text, " ")
        If intSpacePos = 0 Then
            cmbCustomerName.Text = ""
            Exit Sub
        End If
        ' A zero ID means no customer has been picked or loaded, so the typed text is offered as a
        ' new customer.
        If frmMainPage1.intCustomerIDAdd = 0 Then
            Dim answer As DialogResult
            Dim strReassignMsg As String
            strReassignMsg = "Client " & cmbCustomerName.Text & " not found.  Add?" & ControlChars.NewLine
            answer = MessageBox.Show(strReassignMsg, "", MessageBoxButtons.YesNo)
            If answer.Equals(DialogResult.Yes) = True Then
                NewCustomerRoutine()
            Else
                cmbCustomerName.Text = ""
                Exit Sub
            End If
        End If
        Try
            Dim dbCmd As OleDbCommand
            Dim dbRead As OleDbDataReader
            Dim strSql As String
            strSql = "select ID, EnableApptMessage, ApptMessage from CustomersMain where ID=" & frmMainPage1.intCustomerIDAdd
            Dim dbConn As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            dbConn.Open()
            dbCmd = New OleDbCommand(strSql, dbConn)
            dbRead = dbCmd.ExecuteReader()
            If dbRead.Read() Then
                ' Compares the numeric value of the field text with True; in VB, True converts to
                ' -1 for this comparison, so only a value that reads as -1 shows the message.
                If Val("" & dbRead("EnableApptMessage")) = True Then 'will flag as yes
                    ' A null message and a blank or space-only message are both skipped, so an
                    ' enabled flag with no text shows nothing.
                    If Not IsDBNull(dbRead("ApptMessage")) And Not Trim("" & dbRead("ApptMessage")) = "" Then
                        MsgBox(dbRead("ApptMessage"), MsgBoxStyle.Exclamation)
                    End If
                End If
            End If
            dbRead.Close()
            dbConn.Close()
        Catch ex As Exception
            Dim strAppPath As String
            Dim elog As New renveNix.ErrorLogging
            strAppPath = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            elog.LogError(strAppPath, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Resolves each of the five service texts to an item ID by name, loads that item to read its
    ''' category, and stores the ID, the category and the text on frmMainPage1 for WriteAppt. The
    ''' same dbItems object is reused, so each CategoryID read comes from the GetInfoByID call just
    ''' before it.
    ''' </summary>
    Private Sub GetServiceIDs()
        'salon
        Dim dbItems As New renveNix.DBGetSetItems(PublicVars.PublicConnectionString)
        frmMainPage1.intService1IDAdd = dbItems.GetIDFromItemName(cmbService1.Text)
        dbItems.GetInfoByID(frmMainPage1.intService1IDAdd)
        frmMainPage1.intServiceCategory1ID = dbItems.CategoryID
        ' The stored name is the combo text as typed, not a name read back from the item record.
        frmMainPage1.strService1NameAdd = cmbService1.Text

        frmMainPage1.intService2IDAdd = dbItems.GetIDFromItemName(cmbService2.Text)
        dbItems.GetInfoByID(frmMainPage1.intService2IDAdd)
        frmMainPage1.intServiceCategory2ID = dbItems.CategoryID
        frmMainPage1.strService2NameAdd = cmbService2.Text
        frmMainPage1.intService3IDAdd = dbItems.GetIDFromItemName(cmbService3.Text)
        dbItems.GetInfoByID(frmMainPage1.intService3IDAdd)
        frmMainPage1.intServiceCategory3ID = dbItems.CategoryID
        frmMainPage1.strService3NameAdd = cmbService3.Text
        frmMainPage1.intService4IDAdd = dbItems.GetIDFromItemName(cmbService4.Text)
        dbItems.GetInfoByID(frmMainPage1.intService4IDAdd)
        frmMainPage1.intServiceCategory4ID = dbItems.CategoryID
        frmMainPage1.strService4NameAdd = cmbService4.Text
        frmMainPage1.intService5IDAdd = dbItems.GetIDFromItemName(cmbService5.Text)
        dbItems.GetInfoByID(frmMainPage1.intService5IDAdd)
        frmMainPage1.intServiceCategory5ID = dbItems.CategoryID
        frmMainPage1.strService5NameAdd = cmbService5.Text

    End Sub

    ''' <summary>
    ''' Callers ignore the return value, which is the Integer default of 0; the work is done by side
    ''' effects. The five service durations are summed into the duration combo, shown in hours on
    ''' the label, and copied to intDurationAdd.
    ''' </summary>
    Private Function GetTotalDuration() As Integer
        cmbDuration.Text = GetServiceDuration(cmbService1.Text) + GetServiceDuration(cmbService2.Text) + GetServiceDuration(cmbService3.Text) + GetServiceDuration(cmbService4.Text) + GetServiceDuration(cmbService5.Text)
        ' Minutes are divided by 60 for display; for example, services of 45 and 30 give 75 in the
        ' box and "Length:1.25 hrs" on the label.
        lblTotalDuration.Text = "Length:" & Val(cmbDuration.Text) / 60 & " hrs"
        frmMainPage1.intDurationAdd = Val(cmbDuration.Text)
    End Function

    ''' <summary>
    ''' Each service box checks, when focus leaves it, that its text names a Labor item and offers a
    ''' quick add if not; boxes 2 to 5 repeat the same pattern.
    ''' </summary>
    Private Sub cmbService1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbService1.LostFocus
        CheckAddNewService(cmbService1.Text)
    End Sub

    ''' <summary>
    ''' Looks up the text as a Labor item by exact name. When no row matches, the user may open the
    ''' quick-add dialog, after which the combos are refilled and the total is recalculated. Blank
    ''' text is skipped, so empty slots never prompt.
    ''' </summary>
    Private Sub CheckAddNewService(ByVal value As String)
        If Trim(value) = String.Empty Then
            Exit Sub
        End If
        Dim strSql As String
        ' Doubling single quotes keeps a name inside the SQL literal; for example, Men's Cut
        ' becomes ItemName='Men''s Cut'.
        strSql = "Select * from ItemsMain where ItemType=" & renveNix.Enums.ItemTypes.Labor & " and ItemName='" & value.Replace("'", "''") & "'"
        Try
            Dim dbRead As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dbDataSet As New DataSet
            dbDataSet = dbRead.ReadData(strSql)
            If dbDataSet.Tables(0).Rows.Count < 1 Then
                Dim answer As DialogResult
                Dim strReassignMsg As String
                strReassignMsg = "Item " & value & " not found.  Add?" & ControlChars.NewLine
                answer = MessageBox.Show(strReassignMsg, "", MessageBoxButtons.YesNo)
                If answer.Equals(DialogResult.Yes) = True Then
                    Dim frmServiceQuickAdd As New frmServiceQuickAdd
                    frmServiceQuickAdd.ShowDialog()
                    ' The refill picks up the newly added item, and GetTotalDuration then re-sums
                    ' the durations from the current box texts.
                    PopulateServices()
                    GetTotalDuration()
                End If
            End If

        Catch ex As Exception
            Dim strAppPath As String
            Dim elog As New renveNix.ErrorLogging
            strAppPath = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            elog.LogError(strAppPath, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Any selection in a service box re-sums the total length; lookup errors are swallowed so that
    ''' a selection never raises an exception. Boxes 2 to 5 do the same.
    ''' </summary>
    Private Sub cmbService1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbService1.SelectedIndexChanged
        Try
            GetTotalDuration()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbService2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbService2.LostFocus
        CheckAddNewService(cmbService2.Text)
    End Sub

    Private Sub cmbService2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbService2.SelectedIndexChanged
        Try
            GetTotalDuration()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbService3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbService3.LostFocus
        CheckAddNewService(cmbService3.Text)
    End Sub

    Private Sub cmbService3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbService3.SelectedIndexChanged
        Try
            GetTotalDuration()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbService4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbService4.LostFocus
        CheckAddNewService(cmbService4.Text)
    End Sub

    Private Sub cmbService4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbService4.SelectedIndexChanged
        Try
            GetTotalDuration()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbService5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbService5.LostFocus
        CheckAddNewService(cmbService5.Text)
    End Sub

    Private Sub cmbService5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbService5.SelectedIndexChanged
        Try
            GetTotalDuration()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 for a blank name. Otherwise it looks up EstimatedLaborHours by exact ItemName,
    ''' defaults to 15 when no item matches or the query fails, and gives 0 for a null field. Only
    ''' the first matching row counts, and the query does not filter on item type, so packages are
    ''' found too.
    ''' </summary>
    Private Function GetServiceDuration(ByVal ServiceName As String) As Integer
        If ServiceName.Trim = "" Then
            Return 0
        Else
            Dim intDuration As Integer = 15
            Try
                Dim dbCmd As OleDbCommand
                Dim dbRead As OleDbDataReader
                Dim strSql As String
                strSql = "select ID, EstimatedLaborHours from ItemsMain where ItemName=?"
                Dim dbConn As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
                dbConn.Open()
                dbCmd = New OleDbCommand(strSql, dbConn)
                ' OleDb parameters are positional, so the name given here is not used for matching
                ' and the value fills the single "?".
                dbCmd.Parameters.AddWithValue("@ItemName", ServiceName)
                dbRead = dbCmd.ExecuteReader()
                If dbRead.Read() Then
                    ' Val keeps the leading number, so a stored 30 gives 30; GetTotalDuration adds
                    ' these values and divides the sum by 60 for the hours label.
                    intDuration = Val("" & dbRead("EstimatedLaborHours"))

                End If
                dbRead.Close()
                dbConn.Close()
            Catch ex As Exception
                Dim strAppPath As String
                Dim elog As New renveNix.ErrorLogging
                strAppPath = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                elog.LogError(strAppPath, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
            End Try
            Return intDuration
        End If
    End Function

    ''' <summary>
    ''' Resets the customer and the five service IDs and names on frmMainPage1 so that nothing from
    ''' an earlier appointment carries into this one; the category IDs are not reset here, and the
    ''' duration is set to 15 in Load.
    ''' </summary>
    Private Sub InitializeVars()
        frmMainPage1.intCustomerIDAdd = 0
        frmMainPage1.strCustomerNameAdd = ""
        frmMainPage1.strContactPhone = ""
        frmMainPage1.intService1IDAdd = 0
        frmMainPage1.intService2IDAdd = 0
        frmMainPage1.intService3IDAdd = 0
        frmMainPage1.intService4IDAdd = 0
        frmMainPage1.intService5IDAdd = 0
        frmMainPage1.strService1NameAdd = ""
        frmMainPage1.strService2NameAdd = ""
        frmMainPage1.strService3NameAdd = ""
        frmMainPage1.strService4NameAdd = ""
        frmMainPage1.strService5NameAdd = ""

    End Sub

    ''' <summary>
    ''' Any change first zeroes the customer ID, then reads it from the picked VDPair. If nothing is
    ''' selected or the item is not a VDPair, the cast or the .Value access throws, the catch
    ''' swallows the error and the ID stays 0. Non-salon apps also preload the customer's last
    ''' equipment and refill the equipment list.
    ''' </summary>
    Private Sub cmbCustomerName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomerName.SelectedIndexChanged
        frmMainPage1.intCustomerIDAdd = 0
        Dim appID As New renveNix.ApplicationIdentity
        If appID.IsASalonTypeApplication(PublicVars.PublicAppInitials) Then
            Try
                frmMainPage1.intCustomerIDAdd = DirectCast(cmbCustomerName.SelectedItem, VDPair).Value
                frmMainPage1.strCustomerNameAdd = cmbCustomerName.Text
                GetApptMsg()
            Catch ex As Exception

            End Try
        Else 'not a salon
            Try
                Dim dbEquipment As New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)
                Dim dbCust As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)
                frmMainPage1.intCustomerIDAdd = DirectCast(cmbCustomerName.SelectedItem, VDPair).Value
                frmMainPage1.strCustomerNameAdd = cmbCustomerName.Text
                ' The equipment shown defaults to the customer's last equipment, and
                ' intEquipmentID holds it until the user picks another entry in cmbEquipment.
                intEquipmentID = dbCust.GetCustomersLastEquipmentID(frmMainPage1.intCustomerIDAdd)
                dbEquipment.GetInfoByID(intEquipmentID)
                cmbEquipment.Text = dbEquipment.EquipmentName
                GetApptMsg()
                PopulateEquipmentCombo()
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Lists the current customer's equipment as VDPair entries of ID and name, sorted by name;
    ''' with intCustomerIDAdd at 0, the query returns whatever rows are stored under customer ID 0.
    ''' </summary>
    Public Sub PopulateEquipmentCombo()
        Dim dbCust As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)
        cmbEquipment.Items.Clear()
        Dim strSql As String
        strSql = "select ID, EquipmentName from EquipmentMain where CustomerID=" & frmMainPage1.intCustomerIDAdd & " order by EquipmentName"
        Try
            Dim dbRead As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dbDataSet As New DataSet
            dbDataSet = dbRead.ReadData(strSql)
            Dim dRow As DataRow
            For Each dRow In dbDataSet.Tables(0).Rows
                cmbEquipment.Items.Add(New VDPair(dRow("ID"), dRow("EquipmentName")))
            Next
        Catch ex As Exception
            Dim strAppPath As String
            Dim elog As New renveNix.ErrorLogging
            strAppPath = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            elog.LogError(strAppPath, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows CustomerApptMessage when EnableCustomerApptMsg is true. These columns differ from the
    ''' pair checked in the customer LostFocus handler, so a customer can produce one message, the
    ''' other, or both.
    ''' </summary>
    Private Sub GetApptMsg()
        Try
            Dim dbCmd As OleDbCommand
            Dim dbRead As OleDbDataReader
            Dim strSql As String
            strSql = "select ID, EnableCustomerApptMsg, CustomerApptMessage from CustomersMain where ID=" & frmMainPage1.intCustomerIDAdd
            Dim dbConn As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            dbConn.Open()
            dbCmd = New OleDbCommand(strSql, dbConn)
            dbRead = dbCmd.ExecuteReader()
            If dbRead.Read() Then
                If dbRead("EnableCustomerApptMsg") = True Then
                    MsgBox(dbRead("CustomerApptMessage"))
                End If
            End If
            dbRead.Close()
            dbConn.Close()
        Catch ex As Exception
            Dim strAppPath As String
            Dim elog As New renveNix.ErrorLogging
            strAppPath = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            elog.LogError(strAppPath, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the customer text and list, the five service boxes, the recurring box and the notes;
    ''' the duration and equipment combos are left as they are.
    ''' </summary>
    Private Sub ClearFields()
        cmbCustomerName.Text = ""
        cmbCustomerName.Items.Clear()
        cmbService1.Text = ""
        cmbService2.Text = ""
        cmbService3.Text = ""
        cmbService4.Text = ""
        cmbService5.Text = ""
        chkRecurringAppointment.Checked = False
        txtNotes.Text = ""
    End Sub

    ''' <summary>
    ''' Blocks time off instead of booking an appointment: it requires a non-zero duration, sets
    ''' booSetTimeOff on frmMainPage1, passes the minutes to SetTimeOff and closes, without
    ''' validating the customer or the services.
    ''' </summary>
    Private Sub btnSetTimeOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetTimeOff.Click
        If Val(cmbDuration.Text) = 0 Then
            MsgBox("Invalid Duration.")
            Exit Sub
        End If
        frmMainPage1.booSetTimeOff = True
        frmMainPage1.SetTimeOff(Val(cmbDuration.Text))
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the global item type to Labor before showing the reference dialog, so the dialog can
    ''' read it from PublicVars.
    ''' </summary>
    Private Sub btnCategoryReference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCategoryReference.Click
        Dim frmCategoryReference As New frmCategoryReference
        PublicVars.PublicCategoryReferenceItemType = renveNix.Enums.ItemTypes.Labor
        frmCategoryReference.ShowDialog()
    End Sub

    ''' <summary>
    ''' Some customer text is required first, because NewCustomerRoutine splits it into a first and
    ''' a last name.
    ''' </summary>
    Private Sub btnNewClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewClient.Click
        If cmbCustomerName.Text <> "" Then
            NewCustomerRoutine()
        Else
            MsgBox("Please enter customer first and last name.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Splits the typed name into PublicVars and the Shared name fields, then opens the quick-add
    ''' dialog modally; ShowDialog blocks until the dialog closes.
    ''' </summary>
    Private Sub NewCustomerRoutine()
        ParseName(cmbCustomerName.Text)
        Dim frmCustomerQuickAdd As New frmCustomerQuickAdd
        frmCustomerQuickAdd.ShowDialog()
    End Sub

    ''' <summary>
    ''' Splits on single spaces and keeps the first two pieces, so "X Y Z" gives first name "X" and
    ''' last name "Y". With one word, words(1) throws and the catch swallows it: the first name is
    ''' already set, the last name keeps its earlier value, and the PublicVars names stay unchanged.
    ''' Two spaces in a row give an empty last name.
    ''' </summary>
    Private Sub ParseName(ByVal NameToParse As String)
        Try
            Dim orig As String
            Dim words() As String
            orig = NameToParse
            words = orig.Split(" ".ToCharArray)
            strFirstName = words(0)
            strLastName = words(1)
            PublicVars.PublicFirstNameNew = words(0)
            PublicVars.PublicLastNameNew = words(1)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' In the "Lite" software type, any change of the box calls ExpressVersion and forces the box
    ''' off. The forced uncheck fires this handler a second time, which calls ExpressVersion again,
    ''' but makes no further change because the box is already off.
    ''' </summary>
    Private Sub chkRecurringAppointment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRecurringAppointment.CheckedChanged
        If PublicVars.PublicSoftwareType = "Lite" Then
            Dim utils As New renveNix.Utils
            utils.ExpressVersion()
            chkRecurringAppointment.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Picking a length updates the hours label and intDurationAdd; for example, picking 90 shows
    ''' "Length:1.5 hrs" and stores 90.
    ''' </summary>
    Private Sub cmbDuration_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDuration.SelectedIndexChanged
        lblTotalDuration.Text = "Length:" & Val(cmbDuration.Text) / 60 & " hrs"
        frmMainPage1.intDurationAdd = Val(cmbDuration.Text)
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' After the quick-add dialog closes, the service lists are refilled so the new item can be
    ''' picked.
    ''' </summary>
    Private Sub btnNewService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewService.Click
        Dim frmServiceQuickAdd As New frmServiceQuickAdd
        frmServiceQuickAdd.ShowDialog()
        PopulateServices()
    End Sub

    ''' <summary>
    ''' Fills the shared name fields from the customer text and opens the same quick-add dialog that
    ''' is used for new customers.
    ''' </summary>
    Private Sub btnEditClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditClient.Click
        If cmbCustomerName.Text.Trim = "" Then
            Exit Sub
        Else
            ParseName(cmbCustomerName.Text)
            Dim frmCustomerQuickAdd As New frmCustomerQuickAdd
            frmCustomerQuickAdd.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Salon-type apps get the recurring option; other apps get the vehicle or equipment controls,
    ''' whose labels SetVehicleEquipmentOptions set during Load.
    ''' </summary>
    Private Sub SetupForm()
        Dim appID As New renveNix.ApplicationIdentity
        If Not appID.IsASalonTypeApplication(PublicVars.PublicAppInitials) Then
            chkRecurringAppointment.Visible = False
            cmbEquipment.Visible = True
            lblEquipmentVehicle.Visible = True
            btnAddEditVehicleEquipment.Visible = True
        Else
            chkRecurringAppointment.Visible = True
            cmbEquipment.Visible = False
            lblEquipmentVehicle.Visible = False
            btnAddEditVehicleEquipment.Visible = False
        End If
    End Sub

    Private Sub btnScheduleExistingEstimate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScheduleExistingEstimate.Click

    End Sub

    ''' <summary>
    ''' Only checks that some customer text is present before opening the equipment dialog modally.
    ''' </summary>
    Private Sub btnAddEditVehicle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEditVehicleEquipment.Click
        If cmbCustomerName.Text.Trim = "" Then
            MsgBox("Invalid Customer.")
            Exit Sub
        End If

        Dim frmEquipmentQuickAdd As New Orders.frmEquipmentQuickAdd
        frmEquipmentQuickAdd.ShowDialog()
    End Sub

    ''' <summary>
    ''' Stores the picked equipment's ID for the add path of WriteAppt; an empty or non-VDPair
    ''' selection is ignored, and the previous ID stays.
    ''' </summary>
    Private Sub cmbEquipment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEquipment.SelectedIndexChanged
        Try
            intEquipmentID = DirectCast(cmbEquipment.SelectedItem, VDPair).Value
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Labels the controls as vehicle for AutoShop and as equipment for EquipmentRepair; any other
    ''' application number leaves the designer text unchanged.
    ''' </summary>
    Private Sub SetVehicleEquipmentOptions(ByVal applicationEnum As Integer)
        Select Case applicationEnum
            Case renveNix.Enums.ApplicationName.AutoShop
                lblEquipmentVehicle.Text = "Vehicle"
                btnAddEditVehicleEquipment.Text = "Add/Edit Vehicle"
            Case renveNix.Enums.ApplicationName.EquipmentRepair
                lblEquipmentVehicle.Text = "Equipment"
                btnAddEditVehicleEquipment.Text = "Add/Edit Equipment"
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the service lists from the database, picking up items that were added elsewhere.
    ''' </summary>
    Private Sub btnRefreshServ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshServ.Click
        PopulateServices()
    End Sub

    ''' <summary>
    ''' Looks up the employee ID for frmMainPage1.strRoom, reads that employee's rows in
    ''' EmployeesServiceExclusions, turns each ServiceID into an item name and removes that name
    ''' from all five combos. Items.Remove does nothing when the name is absent, so names that are
    ''' already gone or were never listed cause no error. It must run after PopulateServices,
    ''' because a refill brings the names back.
    ''' </summary>
    Public Sub RemoveServiceExclusionsFromCombos()
        Dim dbEmployee As New renveNix.DBGetSetEmployees(PublicVars.PublicConnectionString)
        Dim dbItem As New renveNix.DBGetSetItems(PublicVars.PublicConnectionString)
        Dim serviceName As String = String.Empty

        Try
            Dim dbCmd As OleDbCommand
            Dim dbRead As OleDbDataReader
            Dim strSql As String
            strSql = "select * from EmployeesServiceExclusions where EmployeeID=" & dbEmployee.GetEmployeeID(frmMainPage1.strRoom)
            Dim dbConn As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            dbConn.Open()
            dbCmd = New OleDbCommand(strSql, dbConn)
            dbRead = dbCmd.ExecuteReader()
            While dbRead.Read()
                ' Val of the concatenated text turns a null ServiceID into 0 before the name
                ' lookup.
                serviceName = dbItem.GetNameFromID(Val("" & dbRead("ServiceID")))
                cmbService1.Items.Remove(serviceName)
                cmbService2.Items.Remove(serviceName)
                cmbService3.Items.Remove(serviceName)
                cmbService4.Items.Remove(serviceName)
                cmbService5.Items.Remove(serviceName)
            End While
            dbRead.Close()
            dbConn.Close()
        Catch ex As Exception
            Dim strAppPath As String
            Dim elog As New renveNix.ErrorLogging
            strAppPath = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            elog.LogError(strAppPath, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

End Class
