Option Explicit On

Imports renveNix

''' <summary>
''' Edits one employee row in a modal dialog that frmMain's LoadMod opens with an add-or-edit flag
''' and the grid's current ID. On load it first deletes the login's placeholder rows, then either
''' reads the row into the boxes or, when adding, takes its ID from GetMainID and the workday bounds
''' from SettingsMain. Security and the software type then disable controls. Save and Close runs
''' Validations, writes the fields through DBGetSetEmployees.WriteData and closes the form. Every
''' close, saved or not, refreshes the grid of each open frmMain, and class fields carry the
''' validation results and workday bounds between the methods.
''' </summary>
Public Class frmMod
    ''' <summary>
    ''' Set by Validations and read by the Save and Close handler; True only when every check
    ''' passed.
    ''' </summary>
    Dim booPassValidations As Boolean
    ''' <summary>
    ''' Result of the time checks. ValidateStartEndTimes and TimeValidate2 both write it, and
    ''' Validations reads it after calling ValidateStartEndTimes.
    ''' </summary>
    Dim booPassStartEndTimeValidation As Boolean
    Public strImageName As String
    Public strContactPhone As String
    ''' <summary>
    ''' Workday bounds, kept as text and turned into times with CDate by TimeValidate2 and
    ''' PopulateStartEndTimeCombos. GetWorkdayTimes replaces both, but only on the add path.
    ''' </summary>
    Dim strWorkdayEndTime As String = "8:00 AM"
    Dim strWorkdayStartTime As String = "5:00 PM"
    ''' <summary>
    ''' Day label that a caller sets before TimeValidate2 so its message can name the day.
    ''' </summary>
    Public strDayName As String
    ''' <summary>
    ''' Query text shared by GetWorkdayTimes and ReadData; each one overwrites it before use.
    ''' </summary>
    Dim strSQL As String
    Dim dtmEmpSchedStartTime As DateTime
    Dim dtmEmpSchedEndTime As DateTime

    ''' <summary>
    ''' Both are set only through the constructor. EmployeeID is replaced on the add path by the ID
    ''' that GetMainID returns.
    ''' </summary>
    Private Property Edit() As Boolean
    Private Property EmployeeID() As Integer

    ''' <summary>
    ''' edit_1 False means add, and in that case employeeID_1 is not used for reading, because Load
    ''' replaces it.
    ''' </summary>
    Public Sub New(ByVal edit_1 As Boolean, ByVal employeeID_1 As Integer)
        InitializeComponent()
        Edit = edit_1
        EmployeeID = employeeID_1
    End Sub

    ''' <summary>
    ''' Runs on every close, so each open frmMain reloads with its shared DataGridSQL even after
    ''' Close without saving.
    ''' </summary>
    Private Sub frmMod_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmMain Then DirectCast(f, frmMain).FillDataGrid(frmMain.DataGridSQL)
        Next
    End Sub

    ''' <summary>
    ''' Order matters here: placeholders are removed before an add asks for a new ID, and the read
    ''' or the ID must be in place before the permission and edition settings change the controls.
    ''' </summary>
    Private Sub frmMod_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim objEmployees As New renveNix.DBGetSetEmployees(modPublicVars.PublicConnectionString)

        CancelButton = btnClose
        ' Deletes EmployeesMain rows whose FullName is "*" plus this login, which clears anything
        ' an earlier unsaved add left behind.
        frmMain.DeleteBlankRecords()
        If Edit = True Then
            ReadData()
        Else
            Dim objCommon As New DBGetSetCommon(PublicConnectionString)
            ' GetMainID is asked for an ID keyed on the table, the FullName column and the login.
            ' Saving writes to that ID, and Service Exclusions receives it as well.
            EmployeeID = CInt(objCommon.GetMainID("EmployeesMain", "FullName", PublicLoginID))
            GetWorkdayTimes()
        End If
        ' Unlike frmMain, this form does not exempt the admin login; the method itself returns
        ' early when login validation is off.
        ValidateSecurity()
        'Change form config based on type
        If PublicSoftwareType = "Express" Then ExpressDisables()
        SetFormProperties()
        SoftwareTypeDisables()
    End Sub

    ''' <summary>
    ''' The icon comes last, so if the initials' ".ico" file is missing only the icon is lost. The
    ''' empty Catch lets the form open anyway.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            BackColor = Color.White
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Icon = New System.Drawing.Icon(PublicAppInitials + ".ico")
        Catch ex As Exception
            'keep going, no action required 
        End Try
    End Sub

    ''' <summary>
    ''' Every SettingsMain row is read, so when there are several rows the last one wins.
    ''' </summary>
    Private Sub GetWorkdayTimes()
        strSQL = "SELECT * FROM SettingsMain"
        Try
            Dim objData As New GetData(modPublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = objData.ReadData(strSQL)
            Dim myRow As DataRow
            For Each myRow In ds.Tables(0).Rows
                strWorkdayStartTime = myRow.Item("WorkdayStartTime")
                strWorkdayEndTime = myRow.Item("WorkdayEndTime")
            Next
        Catch ex As Exception
            'use defaults set as vars
            strWorkdayStartTime = "8:00 AM"
            strWorkdayEndTime = "6:00 PM"
        End Try
    End Sub

    ''' <summary>
    ''' Fills the boxes from the row with EmployeeID. Prefixing each value with "" turns a database
    ''' null into an empty string, so the Text assignments do not fail on nulls.
    ''' </summary>
    Private Sub ReadData()
        strSQL = "SELECT * FROM EmployeesMain where ID=" & EmployeeID
        Try
            Dim objData As New GetData(modPublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = objData.ReadData(strSQL)
            Dim myRow As DataRow
            For Each myRow In ds.Tables(0).Rows
                txtFirstName.Text = "" & myRow.Item("FirstName")
                txtLastName.Text = "" & myRow.Item("LastName")
                txtStreet.Text = "" & myRow.Item("Address")
                txtCity.Text = "" & myRow.Item("City")
                txtState.Text = "" & myRow.Item("State")
                txtPostalCode.Text = "" & myRow.Item("PostalCode")
                txtHomePhone.Text = "" & myRow.Item("HomePhone")
                txtCellPhone.Text = "" & myRow.Item("CellPhone")
                txtEmail.Text = "" & myRow.Item("Email")
                txtLoginID.Text = "" & myRow.Item("LoginID")
                txtPassword.Text = "" & myRow.Item("TechPassword")
                txtServiceCommission.Text = "" & myRow.Item("ServiceCommission")
                txtProductCommission.Text = "" & myRow.Item("ProductCommission")
                strImageName = "" & myRow.Item("ImageName")
                ' A null leaves the check box as the designer set it. Otherwise the value's text
                ' is converted and compared with True, so stored text "True" checks the box.
                If IsDBNull(myRow.Item("IncludeInApptNotebook")) = False Then
                    If "" & myRow.Item("IncludeInApptNotebook") = True Then
                        chkIncludeInApptNotebook.Checked = True
                    Else
                        chkIncludeInApptNotebook.Checked = False
                    End If
                End If
                If IsDBNull(myRow.Item("SundayStartTime")) = False Or "" & myRow.Item("SundayStartTime") = "" Then
                    cmbSunStartTime.Text = "" & myRow.Item("SundayStartTime")
                Else
                    cmbSunStartTime.Text = ""
                End If
                If IsDBNull(myRow.Item("SundayEndTime")) = False Or "" & myRow.Item("SundayEndTime") = "" Then
                    cmbSunEndTime.Text = "" & myRow.Item("SundayEndTime")
                Else
                    cmbSunEndTime.Text = ""
                End If
                If IsDBNull(myRow.Item("MondayStartTime")) = False Or "" & myRow.Item("MondayStartTime") = "" Then
                    cmbMonStartTime.Text = "" & myRow.Item("MondayStartTime")
                Else
                    cmbMonStartTime.Text = ""
                End If
                If IsDBNull(myRow.Item("MondayEndTime")) = False Or "" & myRow.Item("TuesdayEndTime") = "" Then
                    cmbMonEndTime.Text = "" & myRow.Item("MondayEndTime")
                Else
                    cmbMonEndTime.Text = ""
                End If
                If IsDBNull(myRow.Item("TuesdayStartTime")) = False Or "" & myRow.Item("TuesdayStartTime") = "" Then
                    cmbTuesStartTime.Text = "" & myRow.Item("TuesdayStartTime")
                Else
                    cmbTuesStartTime.Text = ""
                End If
                If IsDBNull(myRow.Item("TuesdayEndTime")) = False Or "" & myRow.Item("TuesdayEndTime") = "" Then
                    cmbTuesEndTime.Text = "" & myRow.Item("TuesdayEndTime")
                Else
                    cmbTuesEndTime.Text = ""
                End If
                If IsDBNull(myRow.Item("WednesdayStartTime")) = False Or "" & myRow.Item("WednesdayStartTime") = "" Then
                    cmbWedStartTime.Text = "" & myRow.Item("WednesdayStartTime")
                Else
                    cmbWedStartTime.Text = ""
                End If
                If IsDBNull(myRow.Item("WednesdayEndTime")) = False Or "" & myRow.Item("WednesdayEndTime") = "" Then
                    cmbWedEndTime.Text = "" & myRow.Item("WednesdayEndTime")
                Else
                    cmbWedEndTime.Text = ""
                End If
                If IsDBNull(myRow.Item("ThursdayStartTime")) = False Or "" & myRow.Item("ThursdayStartTime") = "" Then
                    cmbThursStartTime.Text = "" & myRow.Item("ThursdayStartTime")
                Else
                    cmbThursStartTime.Text = ""
                End If
                If IsDBNull(myRow.Item("ThursdayEndTime")) = False Or "" & myRow.Item("ThursdayEndTime") = "" Then
                    cmbThursEndTime.Text = "" & myRow.Item("ThursdayEndTime")
                Else
                    cmbThursEndTime.Text = ""
                End If
                If IsDBNull(myRow.Item("FridayStartTime")) = False Or "" & myRow.Item("FridayStartTime") = "" Then
                    cmbFriStartTime.Text = "" & myRow.Item("FridayStartTime")
                Else
                    cmbFriStartTime.Text = ""
                End If
                If IsDBNull(myRow.Item("FridayEndTime")) = False Or "" & myRow.Item("FridayEndTime") = "" Then
                    cmbFriEndTime.Text = "" & myRow.Item("FridayEndTime")
                Else
                    cmbFriEndTime.Text = ""
                End If
                If IsDBNull(myRow.Item("SaturdayStartTime")) = False Or "" & myRow.Item("SaturdayStartTime") = "" Then
                    cmbSatStartTime.Text = "" & myRow.Item("SaturdayStartTime")
                Else
                    cmbSatStartTime.Text = ""
                End If
                If IsDBNull(myRow.Item("SaturdayEndTime")) = False Or "" & myRow.Item("SaturdayEndTime") = "" Then
                    cmbSatEndTime.Text = "" & myRow.Item("SaturdayEndTime")
                Else
                    cmbSatEndTime.Text = ""
                End If

                strImageName = "" & myRow.Item("ImageName")
                LoadImages()

            Next
        Catch ex As Exception
            Dim objLogError As New renveNix.ErrorLogging()
            Dim strApplicationName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objLogError.LogError(strApplicationName, strMethodName, ex.Message)
        End Try
    End Sub

    Sub LoadImages()
        Try

        Catch ex As Exception
            'don't log this error if file name is not there. Some records will not have an image
        End Try
    End Sub

    ''' <summary>
    ''' Only the first failing check shows a message: first name, then last name, then the start and
    ''' end times. ValidateStartEndTimes runs only when both names are present.
    ''' </summary>
    Private Sub Validations()
        booPassValidations = True
        If Trim(txtFirstName.Text) = "" Then
            booPassValidations = False
            MsgBox("Invalid First Name")
        ElseIf Trim(txtLastName.Text) = "" Then
            booPassValidations = False
            MsgBox("Invalid Last Name")
        Else
            ValidateStartEndTimes()
            If booPassStartEndTimeValidation = False Then
                booPassValidations = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The name and address text is passed untrimmed. Val reads the leading number of each
    ''' commission, so "12.5%" gives 12.5 and "abc" gives 0. The schedule boxes and strImageName are
    ''' not among the arguments.
    ''' </summary>
    Private Sub WriteData()
        Dim booIncludeInApptNotebook As Boolean = True
        If Me.chkIncludeInApptNotebook.Checked = False Then
            booIncludeInApptNotebook = False
        End If
        Dim DBSetEmployees As New renveNix.DBGetSetEmployees(modPublicVars.PublicConnectionString)
        DBSetEmployees.WriteData(EmployeeID, txtFirstName.Text, txtLastName.Text, txtStreet.Text, txtCity.Text, txtState.Text, txtPostalCode.Text, txtHomePhone.Text, txtCellPhone.Text, txtEmail.Text, booIncludeInApptNotebook, txtPassword.Text, txtLoginID.Text, Val(txtServiceCommission.Text), Val(txtProductCommission.Text))

    End Sub

    Private Sub ClearFields()
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtStreet.Text = ""
        txtCity.Text = ""
        txtState.Text = ""
        txtPostalCode.Text = ""
        txtHomePhone.Text = ""
        txtCellPhone.Text = ""
        cmbSunStartTime.Text = ""
        cmbMonStartTime.Text = ""
        cmbTuesStartTime.Text = ""
        cmbWedStartTime.Text = ""
        cmbThursStartTime.Text = ""
        cmbFriStartTime.Text = ""
        cmbSatStartTime.Text = ""
        cmbSunEndTime.Text = ""
        cmbMonEndTime.Text = ""
        cmbTuesEndTime.Text = ""
        cmbWedEndTime.Text = ""
        cmbThursEndTime.Text = ""
        cmbFriEndTime.Text = ""
        cmbSatEndTime.Text = ""
        chkIncludeInApptNotebook.Checked = False
        txtLoginID.Text = ""
        txtPassword.Text = ""
        txtServiceCommission.Text = ""
        txtProductCommission.Text = ""

    End Sub

    Private Sub btnClose_Click_1(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is written when any validation fails, and the form stays open for correction.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveAndClose.Click
        Validations()
        If booPassValidations = True Then
            WriteData()
            ClearFields()
            ' This frmMain is never shown. Its constructor writes the same three module values
            ' back and fills its own grid, while the visible list is refreshed by FormClosing.
            Dim mainForm As New frmMain(modPublicVars.PublicConnectionString, modPublicVars.PublicAppInitials, modPublicVars.PublicLoginID)
            mainForm.FillDataGrid(frmMain.DataGridSQL)
            Me.Close()
        End If
    End Sub

    Private Sub btnFindPicture_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub btnGetPicture_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' When login validation is off, Save keeps its designer state. Otherwise it follows the
    ''' Employees modify permission for this login.
    ''' </summary>
    Private Sub ValidateSecurity()
        If PublicValidateLogin = False Then Exit Sub
        Dim objSecurity As New Security(PublicConnectionString)
        If objSecurity.AllowModify("Employees", PublicLoginID) = True Then
            btnSaveAndClose.Enabled = True
        Else
            btnSaveAndClose.Enabled = False
        End If
    End Sub

    Private Sub ValidateStartEndTimes()
        booPassStartEndTimeValidation = True
    End Sub

    ''' <summary>
    ''' The checks run in this order: both times empty passes untouched; a missing start shows the
    ''' strDayName message; a missing end fails silently; then equal times fail, a start after the
    ''' end fails, and times outside the workday bounds fail. For example, 9:00 AM to 9:00 AM fails
    ''' as equal, and 10:00 AM to 9:00 AM fails as reversed.
    ''' </summary>
    Private Sub TimeValidate2(ByVal StartTime As String, ByVal EndTime As String)
        If StartTime = "" And EndTime = "" Then
            Exit Sub
        ElseIf StartTime = "" And Len(EndTime) > 0 Then
            MsgBox(strDayName & " Start Time not valid.", MsgBoxStyle.Exclamation, "")
            booPassStartEndTimeValidation = False
            Exit Sub
        ElseIf EndTime = "" And Len(StartTime) > 0 Then
            booPassStartEndTimeValidation = False
            Exit Sub
        ElseIf CDate(StartTime) = CDate(EndTime) Then
            booPassStartEndTimeValidation = False
            Exit Sub
        ElseIf CDate(StartTime) > CDate(EndTime) Then
            booPassStartEndTimeValidation = False
            Exit Sub
        ElseIf CDate(StartTime) < CDate(strWorkdayStartTime) Then
            booPassStartEndTimeValidation = False
            Exit Sub
        ElseIf CDate(EndTime) > CDate(strWorkdayEndTime) Then
            booPassStartEndTimeValidation = False
            Exit Sub
        ElseIf Len(StartTime) = 0 And Len(EndTime) > 0 Then
            booPassStartEndTimeValidation = False
            Exit Sub
        ElseIf Len(EndTime) = 0 And Len(StartTime) > 0 Then
            booPassStartEndTimeValidation = False
            Exit Sub
        Else
            booPassStartEndTimeValidation = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the combos in 30-minute steps using the "t" short time format. Start lists stop before
    ''' the end bound, while end lists include it. With 8:00 AM and 6:00 PM, the start lists get
    ''' 8:00 AM through 5:30 PM (20 items) and the end lists get 8:00 AM through 6:00 PM (21 items).
    ''' </summary>
    Private Sub PopulateStartEndTimeCombos()
        Dim dtmStartTime As DateTime = strWorkdayStartTime
        Dim dtmEndTime As DateTime = strWorkdayEndTime

        Do While dtmStartTime < dtmEndTime
            cmbSunStartTime.Items.Add(Format(dtmStartTime, "t"))
            cmbMonStartTime.Items.Add(Format(dtmStartTime, "t"))
            cmbTuesStartTime.Items.Add(Format(dtmStartTime, "t"))
            cmbWedStartTime.Items.Add(Format(dtmStartTime, "t"))
            cmbThursStartTime.Items.Add(Format(dtmStartTime, "t"))
            cmbFriStartTime.Items.Add(Format(dtmStartTime, "t"))
            cmbSatStartTime.Items.Add(Format(dtmStartTime, "t"))
            dtmStartTime = DateAdd("n", 30, dtmStartTime)
        Loop

        dtmStartTime = strWorkdayStartTime
        dtmEndTime = strWorkdayEndTime
        ' The end bound plus 30 minutes is the limit, so the last item added is the end bound
        ' itself.
        Do While dtmStartTime < DateAdd("n", 30, dtmEndTime)
            cmbSunEndTime.Items.Add(Format(dtmStartTime, "t"))
            cmbMonEndTime.Items.Add(Format(dtmStartTime, "t"))
            cmbTuesEndTime.Items.Add(Format(dtmStartTime, "t"))
            cmbWedEndTime.Items.Add(Format(dtmStartTime, "t"))
            cmbThursEndTime.Items.Add(Format(dtmStartTime, "t"))
            cmbFriEndTime.Items.Add(Format(dtmStartTime, "t"))
            cmbSatEndTime.Items.Add(Format(dtmStartTime, "t"))
            dtmStartTime = DateAdd("n", 30, dtmStartTime)
        Loop
    End Sub


    Private Sub btnFindPicture_Click_1(sender As System.Object, e As System.EventArgs) Handles btnFindPicture.Click
    End Sub

    Private Sub btnTakePicture_Click(sender As System.Object, e As System.EventArgs) Handles btnTakePicture.Click
    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click

    End Sub

    ''' <summary>
    ''' The Express edition loses the whole schedule group and both picture buttons.
    ''' </summary>
    Private Sub ExpressDisables()
        grpSchedule.Enabled = False
        btnFindPicture.Enabled = False
        btnTakePicture.Enabled = False

    End Sub

    ''' <summary>
    ''' Val reduces the text to its leading number first, so "abc" reaches FormatNumber2 as 0, and
    ''' the formatted value replaces whatever was typed.
    ''' </summary>
    Private Sub txtServiceCommission_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServiceCommission.LostFocus
        Dim objFormat As New FormattingProcs
        txtServiceCommission.Text = objFormat.FormatNumber2(Val(txtServiceCommission.Text))
    End Sub

    Private Sub txtServiceCommission_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServiceCommission.TextChanged
    End Sub

    Private Sub txtProductCommission_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProductCommission.LostFocus
        Dim objFormat As New FormattingProcs
        txtProductCommission.Text = objFormat.FormatNumber2(Val(txtProductCommission.Text))
    End Sub

    ''' <summary>
    ''' Software types 10 and 15 lock both commission boxes; values already read into them stay
    ''' visible and are still saved.
    ''' </summary>
    Private Sub SoftwareTypeDisables()
        If PublicSoftwareType = 10 Or PublicSoftwareType = 15 Then
            txtProductCommission.Enabled = False
            txtServiceCommission.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' On the add path this passes the ID from GetMainID, so exclusions attach to that ID before
    ''' the employee is saved.
    ''' </summary>
    Private Sub btnServiceExclusions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnServiceExclusions.Click
        Dim form As New frmServiceExclusions(EmployeeID)
        form.ShowDialog()
    End Sub
End Class
