' Lets the user choose a cell phone carrier and enter a manager cell number for SMS text
' messaging, loading them from the SettingsMain table and writing them back. The Load handler runs
' a fixed sequence: it sets window properties, clears the inputs, fills the instructions and
' drop-down lists, and then reads the saved row. The carrier's SMS suffix is kept in a shared
' field that is set by the carrier selection handler and by ReadData, and WriteData saves it along
' with the carrier and the number. The test message button checks the number and the carrier and
' asks for confirmation before sending through MessagingProcs.
Imports System.Data.OleDb
Imports renveNix

Public Class frmTextMessaging

    ''' <summary>
    ''' strSMSSuffix is shared state between the carrier selection handler, ReadData and WriteData.
    ''' ReadData declares its own local strSQL, so WriteData is the only user of this strSQL field.
    ''' </summary>
    Private strSMSSuffix, strSQL As String
    ''' <summary>
    ''' Subject and TestMessage are assigned only in the test message handler, just before they are
    ''' sent.
    ''' </summary>
    Private Subject As String
    Private TestMessage As String
    ''' <summary>
    ''' These four properties are set once by the constructor; ConnectionString is passed to every
    ''' database helper the form creates.
    ''' </summary>
    Private Property ConnectionString() As String
    Private Property AppInitials() As String
    Private Property AppID() As Integer
    Private Property LoginID() As String

    ''' <summary>
    ''' Only stores the caller's context. No database work happens until the Load event runs.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classAppID As Integer, ByVal classLoginID As String)
        InitializeComponent()   ' This call is required by the Windows Form Designer.
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
        AppID = classAppID
        LoginID = classLoginID
    End Sub

    ''' <summary>
    ''' ClearFields must run before ReadData, or it would wipe the loaded values. PopulateCombos
    ''' also runs before ReadData, so setting the saved carrier text can match an existing list
    ''' item.
    ''' </summary>
    Private Sub frmTextMessaging_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        SetFormProperties()
        ClearFields()
        Me.CancelButton = btnClose     ' ESC key = close button
        PopulateInstructions()

        PopulateCombos()
        ReadData()
        SetFormProperties()

        Return
    End Sub

    ''' <summary>
    ''' Every setting up to the icon is applied before the icon file is opened. If the icon file is
    ''' missing or unreadable, the empty Catch swallows the error and the earlier settings stay in
    ''' place. For example, AppInitials "ABC" loads "ABC.ico" from the working directory.
    ''' </summary>
    Private Sub SetFormProperties()

        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon(AppInitials & ".ico")
        Catch ex As Exception
        Finally

        End Try

        Return
    End Sub

    ''' <summary>
    ''' The carrier text chosen from this list is what the suffix lookups receive and what WriteData
    ''' saves as SMSCarrier1. Both time lists are fixed display strings, and the shown code never
    ''' parses them.
    ''' </summary>
    Private Sub PopulateCombos()

        cmbMgr1CellPhoneCarrier.Items.Clear()
        cmbMgr1CellPhoneCarrier.Items.Add("Aliant")
        cmbMgr1CellPhoneCarrier.Items.Add("Alltel")
        cmbMgr1CellPhoneCarrier.Items.Add("Ameritech")
        cmbMgr1CellPhoneCarrier.Items.Add("AT&T")
        cmbMgr1CellPhoneCarrier.Items.Add("Arch Wireless")
        cmbMgr1CellPhoneCarrier.Items.Add("Bell Mobility Canada")
        cmbMgr1CellPhoneCarrier.Items.Add("Bellsouth")
        cmbMgr1CellPhoneCarrier.Items.Add("Bellsouth Mobility")
        cmbMgr1CellPhoneCarrier.Items.Add("Cellular South")
        cmbMgr1CellPhoneCarrier.Items.Add("CellularOne (Dobson)")
        cmbMgr1CellPhoneCarrier.Items.Add("CellularOne West")
        cmbMgr1CellPhoneCarrier.Items.Add("Cincinnati Bell")
        cmbMgr1CellPhoneCarrier.Items.Add("Manitoba Telecom Systems")
        cmbMgr1CellPhoneCarrier.Items.Add("Metro PCS")
        cmbMgr1CellPhoneCarrier.Items.Add("MobileOne")
        cmbMgr1CellPhoneCarrier.Items.Add("Nextel")
        cmbMgr1CellPhoneCarrier.Items.Add("Pagenet")
        cmbMgr1CellPhoneCarrier.Items.Add("PSC Wireless")
        cmbMgr1CellPhoneCarrier.Items.Add("Qualcomm")
        cmbMgr1CellPhoneCarrier.Items.Add("Qwest")
        cmbMgr1CellPhoneCarrier.Items.Add("Sprint PCS")
        cmbMgr1CellPhoneCarrier.Items.Add("T-Mobile UK")
        cmbMgr1CellPhoneCarrier.Items.Add("T-Mobile USA")
        cmbMgr1CellPhoneCarrier.Items.Add("US Cellular")
        cmbMgr1CellPhoneCarrier.Items.Add("Verizon Wireless")
        cmbMgr1CellPhoneCarrier.Items.Add("Virgin Mobile Canada")


        ' Clearing the list first means a repeated call does not add duplicate entries.
        cmbSMSDayCloseReportTime.Items.Clear()
        cmbSMSDayCloseReportTime.Items.Add("12:00 AM")
        cmbSMSDayCloseReportTime.Items.Add("1:00 AM")
        cmbSMSDayCloseReportTime.Items.Add("1:30 AM")
        cmbSMSDayCloseReportTime.Items.Add("2:00 AM")
        cmbSMSDayCloseReportTime.Items.Add("2:30 AM")
        cmbSMSDayCloseReportTime.Items.Add("3:00 AM")
        cmbSMSDayCloseReportTime.Items.Add("3:30 AM")
        cmbSMSDayCloseReportTime.Items.Add("4:00 AM")
        cmbSMSDayCloseReportTime.Items.Add("4:30 AM")
        cmbSMSDayCloseReportTime.Items.Add("5:00 AM")
        cmbSMSDayCloseReportTime.Items.Add("5:30 AM")
        cmbSMSDayCloseReportTime.Items.Add("6:00 AM")
        cmbSMSDayCloseReportTime.Items.Add("6:30 AM")
        cmbSMSDayCloseReportTime.Items.Add("7:00 AM")
        cmbSMSDayCloseReportTime.Items.Add("7:30 AM")
        cmbSMSDayCloseReportTime.Items.Add("8:00 AM")
        cmbSMSDayCloseReportTime.Items.Add("8:30 AM")
        cmbSMSDayCloseReportTime.Items.Add("9:00 AM")
        cmbSMSDayCloseReportTime.Items.Add("9:30 AM")
        cmbSMSDayCloseReportTime.Items.Add("10:00 AM")
        cmbSMSDayCloseReportTime.Items.Add("10:30 AM")
        cmbSMSDayCloseReportTime.Items.Add("11:00 AM")
        cmbSMSDayCloseReportTime.Items.Add("11:30 AM")

        cmbSMSDayCloseReportTime.Items.Add("12:00 PM")
        cmbSMSDayCloseReportTime.Items.Add("12:30 PM")
        cmbSMSDayCloseReportTime.Items.Add("1:00 PM")
        cmbSMSDayCloseReportTime.Items.Add("1:30 PM")
        cmbSMSDayCloseReportTime.Items.Add("2:00 PM")
        cmbSMSDayCloseReportTime.Items.Add("2:30 PM")
        cmbSMSDayCloseReportTime.Items.Add("3:00 PM")
        cmbSMSDayCloseReportTime.Items.Add("3:30 PM")
        cmbSMSDayCloseReportTime.Items.Add("4:00 PM")
        cmbSMSDayCloseReportTime.Items.Add("4:30 PM")
        cmbSMSDayCloseReportTime.Items.Add("5:00 PM")
        cmbSMSDayCloseReportTime.Items.Add("5:30 PM")
        cmbSMSDayCloseReportTime.Items.Add("6:00 PM")
        cmbSMSDayCloseReportTime.Items.Add("6:30 PM")
        cmbSMSDayCloseReportTime.Items.Add("7:00 PM")
        cmbSMSDayCloseReportTime.Items.Add("7:30 PM")
        cmbSMSDayCloseReportTime.Items.Add("8:00 PM")
        cmbSMSDayCloseReportTime.Items.Add("8:30 PM")
        cmbSMSDayCloseReportTime.Items.Add("9:00 PM")
        cmbSMSDayCloseReportTime.Items.Add("9:30 PM")
        cmbSMSDayCloseReportTime.Items.Add("10:00 PM")
        cmbSMSDayCloseReportTime.Items.Add("10:30 PM")
        cmbSMSDayCloseReportTime.Items.Add("11:00 PM")
        cmbSMSDayCloseReportTime.Items.Add("11:30 PM")

        ' Holds the same fixed list of times as the day-close list, rebuilt separately for the
        ' reminder control.
        txtSMSAppointmentReminderTime.Items.Clear()
        txtSMSAppointmentReminderTime.Items.Add("12:00 AM")
        txtSMSAppointmentReminderTime.Items.Add("1:00 AM")
        txtSMSAppointmentReminderTime.Items.Add("1:30 AM")
        txtSMSAppointmentReminderTime.Items.Add("2:00 AM")
        txtSMSAppointmentReminderTime.Items.Add("2:30 AM")
        txtSMSAppointmentReminderTime.Items.Add("3:00 AM")
        txtSMSAppointmentReminderTime.Items.Add("3:30 AM")
        txtSMSAppointmentReminderTime.Items.Add("4:00 AM")
        txtSMSAppointmentReminderTime.Items.Add("4:30 AM")
        txtSMSAppointmentReminderTime.Items.Add("5:00 AM")
        txtSMSAppointmentReminderTime.Items.Add("5:30 AM")
        txtSMSAppointmentReminderTime.Items.Add("6:00 AM")
        txtSMSAppointmentReminderTime.Items.Add("6:30 AM")
        txtSMSAppointmentReminderTime.Items.Add("7:00 AM")
        txtSMSAppointmentReminderTime.Items.Add("7:30 AM")
        txtSMSAppointmentReminderTime.Items.Add("8:00 AM")
        txtSMSAppointmentReminderTime.Items.Add("8:30 AM")
        txtSMSAppointmentReminderTime.Items.Add("9:00 AM")
        txtSMSAppointmentReminderTime.Items.Add("9:30 AM")
        txtSMSAppointmentReminderTime.Items.Add("10:00 AM")
        txtSMSAppointmentReminderTime.Items.Add("10:30 AM")
        txtSMSAppointmentReminderTime.Items.Add("11:00 AM")
        txtSMSAppointmentReminderTime.Items.Add("11:30 AM")

        txtSMSAppointmentReminderTime.Items.Add("12:00 PM")
        txtSMSAppointmentReminderTime.Items.Add("12:30 PM")
        txtSMSAppointmentReminderTime.Items.Add("1:00 PM")
        txtSMSAppointmentReminderTime.Items.Add("1:30 PM")
        txtSMSAppointmentReminderTime.Items.Add("2:00 PM")
        txtSMSAppointmentReminderTime.Items.Add("2:30 PM")
        txtSMSAppointmentReminderTime.Items.Add("3:00 PM")
        txtSMSAppointmentReminderTime.Items.Add("3:30 PM")
        txtSMSAppointmentReminderTime.Items.Add("4:00 PM")
        txtSMSAppointmentReminderTime.Items.Add("4:30 PM")
        txtSMSAppointmentReminderTime.Items.Add("5:00 PM")
        txtSMSAppointmentReminderTime.Items.Add("5:30 PM")
        txtSMSAppointmentReminderTime.Items.Add("6:00 PM")
        txtSMSAppointmentReminderTime.Items.Add("6:30 PM")
        txtSMSAppointmentReminderTime.Items.Add("7:00 PM")
        txtSMSAppointmentReminderTime.Items.Add("7:30 PM")
        txtSMSAppointmentReminderTime.Items.Add("8:00 PM")
        txtSMSAppointmentReminderTime.Items.Add("8:30 PM")
        txtSMSAppointmentReminderTime.Items.Add("9:00 PM")
        txtSMSAppointmentReminderTime.Items.Add("9:30 PM")
        txtSMSAppointmentReminderTime.Items.Add("10:00 PM")
        txtSMSAppointmentReminderTime.Items.Add("10:30 PM")
        txtSMSAppointmentReminderTime.Items.Add("11:00 PM")
        txtSMSAppointmentReminderTime.Items.Add("11:30 PM")

        Return
    End Sub

    ''' <summary>
    ''' Recomputes the suffix on every change of the selected carrier, so that WriteData saves the
    ''' suffix that matches the visible carrier.
    ''' </summary>
    Private Sub cmbCellPhoneCarrier_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMgr1CellPhoneCarrier.SelectedIndexChanged
        Dim objSmsProcs As SMSProcs = New SMSProcs
        strSMSSuffix = objSmsProcs.GetSuffix(cmbMgr1CellPhoneCarrier.Text)
        Return
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Return
    End Sub

    ''' <summary>
    ''' The form closes only when validation passes. On failure it stays open with the user's
    ''' entries intact.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click

        If PassValidations() = True Then
            WriteData()
            Me.Close()
        End If

        Return
    End Sub

    ''' <summary>
    ''' Reads only the first row of SettingsMain. If the table is empty, the fields stay as
    ''' ClearFields left them. Any exception is written to the error log together with the assembly
    ''' and method names, and the user sees no message.
    ''' </summary>
    Private Sub ReadData()

        Dim objMessagingProcs As MessagingProcs = New MessagingProcs(ConnectionString)
        Dim objConnection As OleDbConnection = Nothing
        Dim myReader As OleDbDataReader = Nothing

        Try
            Dim strSQL As String = "SELECT * from SettingsMain"
            objConnection = New OleDbConnection(ConnectionString)
            objConnection.Open()
            Dim objCommand As New OleDbCommand(strSQL, objConnection)
            myReader = objCommand.ExecuteReader()

            If myReader.Read Then

                cmbMgr1CellPhoneCarrier.Text = objMessagingProcs.GetSMSSuffix("" & cmbMgr1CellPhoneCarrier.Text)
                ' Concatenating with "" makes a DBNull column an empty string instead of raising
                ' an error. If setting the carrier text on the next line selects a list item, the
                ' selection handler then replaces this suffix with its lookup result.
                strSMSSuffix = "" & myReader.Item("SMSSuffix1")
                cmbMgr1CellPhoneCarrier.Text = "" & myReader.Item("SMSCarrier1")
                txtMgr1CellPhoneNumber.Text = "" & myReader.Item("Mgr1CellPhoneNumber")
            End If
            myReader.Close()
            objConnection.Close()
        Catch Ex As Exception
            Dim objErrorLogging As ErrorLogging = New ErrorLogging
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objErrorLogging.LogError(strAppName, strMethodName, Ex.Message)
        Finally
            ' Runs after an exception as well. Calling Close on a reader or connection that is
            ' already closed does nothing, so the earlier explicit closes do no harm.
            If myReader IsNot Nothing Then myReader.Close()
            If objConnection IsNot Nothing Then objConnection.Close()
        End Try
        Return
    End Sub

    ''' <summary>
    ''' Builds a single UPDATE with no WHERE clause, so the values are written to every row of
    ''' SettingsMain. ReadData reads back only the first of those rows.
    ''' </summary>
    Private Sub WriteData()

        Dim boolEnableAppointmentReminder, boolEnableDayCloseReport As Boolean
        boolEnableDayCloseReport = False
        boolEnableAppointmentReminder = False

        If chkEnableSMSDayCloseReports.Checked = True Then boolEnableDayCloseReport = True
        If chkEnableSMAppointmentReminder.Checked = True Then boolEnableAppointmentReminder = True

        strSQL = "Update SettingsMain SET "
        ' Each single quote is doubled so the value stays inside its SQL literal. For example,
        ' O'Brien becomes 'O''Brien'.
        strSQL = strSQL & "SMSCarrier1='" & Replace(cmbMgr1CellPhoneCarrier.Text, "'", "''") & "', "
        strSQL = strSQL & "SMSSuffix1='" & Replace(strSMSSuffix, "'", "''") & "', "
        strSQL = strSQL & "Mgr1CellPhoneNumber='" & Replace(txtMgr1CellPhoneNumber.Text, "'", "''") & "' "

        Dim objRunSQL As RunSql = New RunSql(ConnectionString)
        ' The second argument names the caller as "frmTextMessaging:WriteData" for the query
        ' runner.
        objRunSQL.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Return
    End Sub

    ''' <summary>
    ''' Starts as True and becomes False only when the check fails. Only the carrier is checked, so
    ''' a blank phone number can still be saved. Text made only of spaces counts as empty because of
    ''' Trim.
    ''' </summary>
    Private Function PassValidations() As Boolean

        PassValidations = True

        If cmbMgr1CellPhoneCarrier.Text.Trim = "" Then
            PassValidations = False
            MsgBox("Invalid CellPhone Carrier.")
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Asks the Tools module to open frmWildCards by writing a LoadForm entry through
    ''' ModuleArguments and then loading that module.
    ''' </summary>
    Private Sub btnWildCards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWildCards.Click

        Dim objModuleArguments As ModuleArguments = New ModuleArguments(ConnectionString, LoginID, 5)
        objModuleArguments.WriteSingleStringItem("LoadForm", "frmWildCards")
        objModuleArguments.LoadModule("Tools")

        Return
    End Sub

    ''' <summary>
    ''' The instructions are fixed text, split into two lines by vbCrLf.
    ''' </summary>
    Private Sub PopulateInstructions()

        Dim strInstructions As String

        strInstructions = "Use these text messaging options to setup SMS Text Messaging." & vbCrLf
        strInstructions = strInstructions & "If your cell phone carrier is not listed, please contact us."
        txtInstructions.Text = strInstructions

        Return
    End Sub

    ''' <summary>
    ''' Nothing is saved here. The suffix is looked up fresh from the current combo text rather than
    ''' taken from strSMSSuffix, so an unsaved carrier choice is used. For example, AppInitials
    ''' "abc" gives the subject "ABC Test Message".
    ''' </summary>
    Private Sub btnSendTestMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendTestMessage.Click

        Dim Message As String
        Dim objResult As DialogResult

        If ValidateCarrierAndNumber() = False Then
            Exit Sub
        End If
        Message = "Send Test Message to " & txtMgr1CellPhoneNumber.Text & "?" & vbCrLf
        objResult = MessageBox.Show(Message, "", MessageBoxButtons.YesNo)
        If objResult.Equals(DialogResult.Yes) Then
            Dim objMessagingProcs As MessagingProcs = New MessagingProcs(ConnectionString)
            Subject = AppInitials.ToUpper & " Test Message"
            TestMessage = "This is a test message."
            objMessagingProcs.SendSMSMessage(txtMgr1CellPhoneNumber.Text, objMessagingProcs.GetSMSSuffix(cmbMgr1CellPhoneCarrier.Text), TestMessage, Subject)
        End If

        Return
    End Sub

    ''' <summary>
    ''' The number is checked before the carrier, so only the first failure is reported in a
    ''' message.
    ''' </summary>
    Private Function ValidateCarrierAndNumber() As Boolean

        ValidateCarrierAndNumber = True

        If txtMgr1CellPhoneNumber.Text.Trim = "" Then
            ValidateCarrierAndNumber = False
            MsgBox("Invalid Cell Phone Number.")
            Exit Function
        End If

        If cmbMgr1CellPhoneCarrier.Text.Trim = "" Then
            ValidateCarrierAndNumber = False
            MsgBox("Invalid Cell Phone Carrier.")
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' The carrier combo is not reset here. ReadData sets it afterwards from the stored row.
    ''' </summary>
    Private Sub ClearFields()

        txtSMSAppointmentReminderTime.Text = ""
        txtMgr1CellPhoneNumber.Text = ""
        chkEnableSMSDayCloseReports.Checked = False
        cmbSMSDayCloseReportTime.Text = ""
        chkEnableSMAppointmentReminder.Checked = False
        txtSMSAppointmentReminderMessage.Text = ""

        Return
    End Sub

End Class
