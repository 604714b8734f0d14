' Runs the startup checks behind the splash screen, then opens the main form. On load it picks the
' Access database, has the table checker verify it, and adds default rows to SettingsMain and
' Settings2 when they are empty. On a first run it computes two expiry dates and passes them to
' ActivationProcs2 for initial key creation. It then reads encrypted Settings2 values through
' DBGetSetCommon and NcryptDcrypt to choose the buttons and message: locked, trial expired, trial
' running, or neither. PublicConnectionString is shared by every later step, so the database must
' be chosen first.
Imports System.Reflection
Imports renveNix

Public Class frmSplash
    Dim TranslateDates As New TranslateDates
    Dim NcryptDcrypt As New NcryptDcrypt
    ''' <summary>
    ''' Set to False twice in Load and read by btnOK_Click to choose between ending the process and
    ''' opening frmMain.
    ''' </summary>
    Public booExpired As Boolean
    Public booLockProgram As Boolean
    ''' <summary>
    ''' Filled by SetupExpirationDate with the first day of next month, and passed to
    ''' InitialKeyAndSettingsCreation on a first run.
    ''' </summary>
    Dim dtDateToExpire As Date
    ''' <summary>
    ''' Filled by SetupExpirationDate with the moment it runs plus 30 days.
    ''' </summary>
    Dim dtInitTrialWareDateToExpire As Date
    Dim RegistrationProcs As New RegistrationProcs
    Dim strMultiUser As String
    Dim strAppType As String
    Dim strLockKey As String
    Dim strUnlockCode As String
    ''' <summary>
    ''' Set from a license string in GetMultiUserAndSoftwareType, or copied from SetupProcs in
    ''' btnOK_Click. The unlimited license stores 100 here.
    ''' </summary>
    Dim intMultiUser As Integer

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim d As New DBGetSetCommon(PublicConnectionString)
        ' Cleared on every load; only btnActivate_Click sets it to True, just before opening the
        ' activation dialog.
        booPublicFromToolsSplash = False

        '*** Create bbtapps\logs folder if it doesn't exist ***
        Dim u As New Utils
        u.CreateNewFolder("c:\bbtapps\logs")

        '** The application can be directed to an access DB different from the default using the tools/select Access DB form
        '**  If 'PathToData' setting is Null or Empty, we know this is the default DB
        booPublicFirstRun = False 'Use this to evoke a one-time only routine for the very first run from a new install
        'If PathToData = null use the default DB, otherwise use the path indicated 
        '  Note that PathToData can be set in the Select Access Db Form
        If My.Settings.PathToData = "" Then
            PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\se\SYSAFENApps.accdb;Persist Security Info=False;"
        Else
            GetDB()
        End If
        ' Runs the table checks against the chosen database before any row counts or inserts touch
        ' SettingsMain or Settings2.
        MilaLix.modCheckTables.CheckAllTables(PublicConnectionString)

        ' Must run before the Settings2 check below, because the first-run branch passes the two
        ' dates that this call fills in.
        SetupExpirationDate()
        '--If no record is found in SettingsMain a record will be inserted with sample data
        Dim d1 As New DBGetSetCommon(PublicConnectionString)
        ' On a new database this adds one SettingsMain row with blank business fields, so the
        ' counts below see at least one row.
        If d1.GetRecordCount("select ID from SettingsMain") < 1 Then
            InitializeSettings()
        End If

        '***********************************************************************************
        '**  If there is nothing in Settings2 we will assume this is the first time run  **
        '**   and so we create a record in Settings2 and the initial key settings        *
        '***********************************************************************************
        If d1.GetRecordCount("select ID from Settings2") < 1 Then
            booPublicFirstRun = True
            CreateSettings2Record()
            Dim atp2 As New ActivationProcs2(PublicConnectionString)
            ' Gets the date fields that SetupExpirationDate filled in above. Running this before
            ' that call would pass default Date values.
            atp2.InitialKeyAndSettingsCreation(dtDateToExpire, dtInitTrialWareDateToExpire)
        End If
        '*****  If Null for any reason... insert a record for SettingsMain
        '----If no record is found in SettingsMain a record will be inserted with sample data
        If d1.GetRecordCount("select ID from SettingsMain") < 1 Then
            InitializeSettingsSa()
        End If
        ' Runs after the seeding above, so on a working database SettingsMain already has a row.
        ' This call only confirms that the read succeeds.
        CheckInitialDBConnection()
        booExpired = False
        btnClose.Visible = False
        Dim d2 As New DBGetSetSettings(PublicConnectionString)
        ' The business name comes from the settings row. On a new install that row was just added
        ' with a blank name, so the label shows only the prefix.
        lblLicensedTo.Text = "Licensed  To:" & d2.BusinessName
        lblMessage.Text = String.Empty
        booLockProgram = False
        booExpired = False

        'READ LOCK INFORMATION AND SHOW CORRECT INFORMATION AND BTN
        CheckRegistration()

        Dim v As FileVersionInfo
        v = FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly.Location)
        lblVersion.Text = "ver. " & v.FileMajorPart & "." & v.FileBuildPart
        v = Nothing
        Text = "CALDAVIO Equipment Repair"
    End Sub
    ''' <summary>
    ''' Called only when PathToData is not empty. The saved setting itself is used as the whole
    ''' connection string, not as a file path.
    ''' </summary>
    Private Sub GetDB()
        PublicConnectionString = My.Settings.PathToData
        Dim d As New DBGetSetCommon(PublicConnectionString)
        ' Tests the connection again after each dialog closes. Nothing in this method changes
        ' PublicConnectionString between tests, so the loop ends only when the string now in
        ' effect validates.
        Do While d.ValidDBConnection(PublicConnectionString) = False
            frmToolsSelectAccessDatabase.ShowDialog()
        Loop
    End Sub


    ''' <summary>
    ''' Reads the stored app type and lock key, decrypts both, and picks one of three layouts. The
    ''' lock key is tested first, so a locked install shows the lock message even if its app type is
    ''' "trial".
    ''' </summary>
    Private Sub CheckRegistration()
        Dim strCheck As String = String.Empty
        Dim d As New DBGetSetCommon(PublicConnectionString)

        ' Default OK position. The trial branches below move OK and Activate to new spots, and the
        ' locked branch moves OK through LockItDown.
        btnOK.Location = New Point(370, 205)
        strUnlockCode = d.GetSettings2("UC")
        strAppType = d.GetSettings2("LD2")
        strAppType = NcryptDcrypt.Dcrypt(strAppType)
        Dim strUnlockfromDB As String = strUnlockCode

        strLockKey = d.GetSettings2("XT3")
        strLockKey = NcryptDcrypt.Dcrypt(strLockKey)

        Dim strExpireDate As String = String.Empty

        '****** If the lockitdown code is in place then LOCK THEM OUT ********
        If strLockKey = "lockitdown" Then
            btnOK.Visible = False
            btnActivate.Visible = True
            LockItDown("This Unregistered Version has expired. Go to http://www.workbench-apps.example for Purchasing information.")
        ElseIf strAppType = "trial" Then
            ' Only trial installs read the stored expiry date. The decrypted text is shown in the
            ' message as it stands, but it goes through MakeUSDate before CDate compares it.
            strExpireDate = d.GetSettings2("GD1")
            strExpireDate = NcryptDcrypt.Dcrypt(strExpireDate)
            ' CDate throws if the converted text is not a valid date. The comparison uses the
            ' current time, so a trial expires at the start of its stored date.
            If CDate(TranslateDates.MakeUSDate(strExpireDate)) < Date.Now Then
                'STOP The CLOCK
                PublicSoftwareType = 15
                btnOK.Visible = True
                btnClose.Visible = False
                btnActivate.Location = New Point(280, 205)
                btnActivate.Visible = True
                lblMessage.Text = "This Unregistered Version has expired. Go to http://www.workbench-apps.example for Purchasing information."
            Else
                ' In a running trial, OK and Activate swap places: OK sits at x=280 and Activate
                ' at x=370.
                btnOK.Visible = True
                btnOK.Location = New Point(280, 205)
                btnActivate.Location = New Point(370, 205)
                btnActivate.Visible = True

                lblMessage.Text = "  This Unregistered version will expire on " & strExpireDate
            End If
        Else
            ' Any app type other than "trial" with no lock key counts as not a trial, and the
            ' splash keeps the defaults set in Load.
            booPublicTrial = False
        End If
    End Sub
    ''' <summary>
    ''' Shows the given message and makes Close visible so the user can leave. OK is visible again
    ''' when the method ends.
    ''' </summary>
    Private Sub LockItDown(ByVal Message As String)
        btnOK.Visible = False
        btnClose.Visible = True
        lblMessage.Text = Message
        btnOK.Top = 2071
        btnOK.Left = 5184
        btnOK.Visible = True
        btnClose.Visible = True
    End Sub

    Private Sub ShowQuickStart()
        Dim strMessage As String
        strMessage = "Once the application has started, Click Help, Quick Start. " & _
                      "This will give you information to get you up and running quickly."
    End Sub

    ''' <summary>
    ''' Turns the decrypted license string into a display label and a user count, then into a
    ''' software type. For example "freqown3packpro" gives "3 user", a count of 3 and type 5.
    ''' "freqownexpress" gives "1 user", a count of 1 and type 10.
    ''' </summary>
    Private Sub GetMultiUserAndSoftwareType()
        '***** Get Number of users available in License *****
        Dim d As New DBGetSetCommon(PublicConnectionString)
        Dim strCheck As String = NcryptDcrypt.Dcrypt(d.GetSettings2("XT4"))
        If strCheck = "freqownexpress" Or strCheck = "freqown1packpro" Then
            strMultiUser = "1 user"
            intMultiUser = 1
        ElseIf strCheck = "freqown2packpro" Then
            strMultiUser = "2 user"
            intMultiUser = 2
        ElseIf strCheck = "freqown3packpro" Then
            strMultiUser = "3 user"
            intMultiUser = 3
        ElseIf strCheck = "freqown4packpro" Then
            strMultiUser = "4 user"
            intMultiUser = 4
        ElseIf strCheck = "freqown5packpro" Then
            strMultiUser = "5 user"
            intMultiUser = 5
        ElseIf strCheck = "freqown6packpro" Then
            strMultiUser = "6 user"
            intMultiUser = 6
        ElseIf strCheck = "freqown7packpro" Then
            strMultiUser = "7 user"
            intMultiUser = 7
        ElseIf strCheck = "freqown8packpro" Then
            strMultiUser = "8 user"
            intMultiUser = 8
        ElseIf strCheck = "freqown9packpro" Then
            strMultiUser = "9 user"
            intMultiUser = 9
        ElseIf strCheck = "freqown10packpro" Then
            strMultiUser = "10 user"
            intMultiUser = 10
        ElseIf strCheck = "freqownunlimited" Then
            strMultiUser = "unlimited"
            intMultiUser = 100
        ElseIf strCheck = "trial" Then
            ' For a trial only the label is set, and intMultiUser keeps its earlier value. Trial,
            ' unlimited and unknown strings also leave PublicSoftwareType unchanged.
            strMultiUser = "1 User"
        End If

        If strCheck = "freqownexpress" Then
            PublicSoftwareType = 10 'Express
        ElseIf strCheck = "freqown1packpro" Or strCheck = "freqown2packpro" Or strCheck = "freqown3packpro" Or strCheck = "freqown4packpro" Or strCheck = "freqown5packpro" Or strCheck = "freqown6packpro" Or strCheck = "freqown7packpro" Or strCheck = "freqown8packpro" Or strCheck = "freqown9packpro" Or strCheck = "freqown10packpro" Then
            PublicSoftwareType = 5 'PackPro
        End If
    End Sub

    ''' <summary>
    ''' Uses a simple query on SettingsMain to test the database. The empty loop only forces the
    ''' read of the result. A failed connection, or a result with no tables, throws and lands in
    ''' Catch.
    ''' </summary>
    Private Sub CheckInitialDBConnection()
        Dim strSQL As String = String.Empty
        strSQL = "Select ID from SettingsMain"
        Try
            Dim g As New GetData(PublicConnectionString)
            Dim ds As DataSet = New DataSet
            ds = g.ReadData(strSQL)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
            Next
        Catch ex As Exception
            Dim err As New ErrorLogging
            ' The error is logged with the assembly name and this method's name, so the log entry
            ' points to this check.
            Dim AssyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()
            err.LogError(AssyName, MethodName, ex.Message.ToString())
            MsgBox("There is a problem accessing your database. If this problem persists, contact http://support.workbench-apps.example Application shutting down.")
        End Try

    End Sub
    ''' <summary>
    ''' Builds the first day of the next month as text in month/day/year order. For month 5 it gives
    ''' "6/1/" with the same year; for month 12 the month wraps to 1 and the year goes up by one.
    ''' </summary>
    Private Sub SetupExpirationDate()
        Dim intDateToExpire As Integer
        Dim intMonth As Integer = DateAndTime.Month(Now)
        Dim intYear As Integer = DateAndTime.Year(Now)
        Dim strDateToExpire As String = String.Empty

        If intMonth = 12 Then
            intDateToExpire = 1
            intYear += 1
        Else
            intDateToExpire = intMonth + 1
        End If
        strDateToExpire = intDateToExpire & "/1/" & intYear
        ' The text is turned into a Date by implicit conversion, so how it is read depends on the
        ' current culture's date format.
        dtDateToExpire = strDateToExpire
        ' The trial date is exactly 30 days from now and keeps the current time of day, unlike the
        ' month date above.
        dtInitTrialWareDateToExpire = DateAdd(DateInterval.Day, 30, Date.Now)
    End Sub

    ''' <summary>
    ''' End stops the whole process at once, without closing other forms or running their closing
    ''' handlers.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '***** If booExpired = true close app if it is false, proceed ****
        If booExpired = True Then
            End
        Else
            ' Disabling OK first keeps repeated clicks from opening frmMain more than once.
            btnOK.Enabled = False
            Dim su As New SetupProcs
            ' The user count and software type come from SetupProcs here, and are then copied into
            ' this form's fields.
            su.GetMultiUserAndSoftwareType()
            strMultiUser = su.strMultiUser
            intMultiUser = su.intMultiUser
            frmMain.Show()
        End If
    End Sub

    Private Sub frmWebAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim u As New Utils
        u.DisplayURL("http://http://www.workbench-apps.example")
    End Sub

    Private Sub btnActivate_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        ' Set before the business-name check, so it stays True even when the method exits early.
        booPublicFromToolsSplash = True
        Dim a As New ActivationProcs2(PublicConnectionString)
        Dim strCheck As String = a.GetBusinessName
        ' Activation needs a business name. If it is empty the user is sent to Tools/Settings and
        ' the dialog does not open.
        If strCheck = String.Empty Then
            MsgBox("You have not entered a business name.  Please click Tools/Settings and enter a business name.")
            Exit Sub
        End If

        Dim ActivationMain As New Tools.frmActivationsMain(PublicConnectionString, "se", 10, "2014")
        ' ShowDialog blocks until activation closes. The splash layout is not refreshed afterward.
        ActivationMain.ShowDialog()
    End Sub

    '**** If there are no records in the SettingsMAintable after Database creation this will add the companyand a bank account 'Cash' to begin with that can be changed without breaking program ******
    Private Sub InitializeSettings()
        Dim strSQL As String = "Insert into SettingsMain ("
        strSQL = strSQL & "BusinessName, "
        strSQL = strSQL & "Street, "
        strSQL = strSQL & "City, "
        strSQL = strSQL & "State, "
        strSQL = strSQL & "PostalCode, "
        strSQL = strSQL & "Phone, "
        strSQL = strSQL & "Fax, "
        strSQL = strSQL & "EmailAddress, "
        strSQL = strSQL & "Website, "
        strSQL = strSQL & "Tax1Rate, "
        strSQL = strSQL & "Tax2Rate, "
        strSQL = strSQL & "SecondTaxApplyOnFirstTax, "
        strSQL = strSQL & "RoundingDecimalPlaces, "
        strSQL = strSQL & "TwoLevelsTaxation, "
        strSQL = strSQL & "Tax1Name, "
        strSQL = strSQL & "Tax2Name, "
        strSQL = strSQL & "WorkdayStartTime,"
        strSQL = strSQL & "WorkdayEndTime"
        strSQL = strSQL & ")VALUES ("
        strSQL = strSQL & "'',"
        strSQL = strSQL & "'',"
        strSQL = strSQL & "'',"
        strSQL = strSQL & "'',"
        strSQL = strSQL & "'',"
        strSQL = strSQL & "'',"
        strSQL = strSQL & "'',"
        strSQL = strSQL & "'',"
        strSQL = strSQL & "'',"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "2,"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "'Tax1',"
        strSQL = strSQL & "'Tax2',"
        strSQL = strSQL & "'8:00 AM',"
        strSQL = strSQL & "'6:00 PM'"
        strSQL = strSQL & ")"

        Dim d As New RunSql(PublicConnectionString)
        ' The second argument labels the query with this class and method name, built through
        ' reflection, for example "frmSplash:InitializeSettings".
        d.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name.ToString & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name.ToString())
    End Sub

    ''' <summary>
    ''' Inserts a second kind of default row, with markup names, five labor rates from 70 to 90 per
    ''' hour, and footer and header text. Document counters start at 300. Columns and values are
    ''' matched by position as in InitializeSettings.
    ''' </summary>
    Private Sub InitializeSettingsSa()
        Dim strSQL As String = String.Empty

        strSQL = "Insert into SettingsMain ("
        strSQL = strSQL & "Markup1Name, "
        strSQL = strSQL & "Markup2Name, "
        strSQL = strSQL & "Markup3Name, "
        strSQL = strSQL & "Markup4Name, "
        strSQL = strSQL & "Markup5Name, "
        strSQL = strSQL & "LaborRate1Name, "
        strSQL = strSQL & "LaborRate1PerHourAmt, "
        strSQL = strSQL & "LaborRate2Name, "
        strSQL = strSQL & "LaborRate2PerHourAmt, "
        strSQL = strSQL & "LaborRate3Name, "
        strSQL = strSQL & "LaborRate3PerHourAmt, "
        strSQL = strSQL & "LaborRate4Name, "
        strSQL = strSQL & "LaborRate4PerHourAmt, "
        strSQL = strSQL & "LaborRate5Name, "
        strSQL = strSQL & "LaborRate5PerHourAmt, "
        strSQL = strSQL & "EstimateFooter, "
        strSQL = strSQL & "RepairOrderFooter, "
        strSQL = strSQL & "InvoiceFooter, "
        strSQL = strSQL & "ReceiptFooter, "
        strSQL = strSQL & "PrintReceipts, "
        strSQL = strSQL & "PrintInvoices, "
        strSQL = strSQL & "UseCategories, "
        strSQL = strSQL & "EstInvHeader1, "
        strSQL = strSQL & "EstInvHeader2, "
        strSQL = strSQL & "EstInvHeader3, "
        strSQL = strSQL & "PrintPartCondition, "
        strSQL = strSQL & "CurrentEstimateNumber, "
        strSQL = strSQL & "CurrentPartialPaymentNumber, "
        strSQL = strSQL & "CurrentRepairOrderNumber, "
        strSQL = strSQL & "CurrentInvoiceNumber, "
        strSQL = strSQL & "EnableOnlineRepairHistory, "
        strSQL = strSQL & "EnableOnlineRepairStatus, "
        strSQL = strSQL & "PrintPartNumbers, "
        strSQL = strSQL & "RepairOrderMessage2, "
        ' PrimaryPartsLocation defaults to 'PartLoc1', the same name given to the first part
        ' location below.
        strSQL = strSQL & "PrimaryPartsLocation, "
        strSQL = strSQL & "PaymentReceiptMessage, "
        strSQL = strSQL & "PartLoc1, "
        strSQL = strSQL & "PartLoc2, "
        strSQL = strSQL & "PartLoc3, "
        strSQL = strSQL & "PartLoc4, "
        strSQL = strSQL & "PartLoc5, "
        strSQL = strSQL & "PartLoc6, "
        strSQL = strSQL & "PartLoc7, "
        strSQL = strSQL & "PartLoc8, "
        strSQL = strSQL & "PartLoc9, "
        strSQL = strSQL & "PartLoc10, "
        strSQL = strSQL & "GSTTPS, "
        strSQL = strSQL & "PhoneNumOnOrders, "
        strSQL = strSQL & "LaborEstimating, "
        strSQL = strSQL & "ProcessCreditCards, "
        strSQL = strSQL & "QuickBooksExport, "
        strSQL = strSQL & "UpdateInventory, "
        strSQL = strSQL & "RoundedCorners, "
        strSQL = strSQL & "GradientBackground, "
        strSQL = strSQL & "AutoAddNonInventoriedItems "
        strSQL = strSQL & ")VALUES ("
        strSQL = strSQL & "'Markup1',"
        strSQL = strSQL & "'Markup2',"
        strSQL = strSQL & "'Markup3',"
        strSQL = strSQL & "'Markup4',"
        strSQL = strSQL & "'Markup5',"
        strSQL = strSQL & "'LaborRate1',"
        strSQL = strSQL & "70,"
        strSQL = strSQL & "'LaborRate2',"
        strSQL = strSQL & "75,"
        strSQL = strSQL & "'LaborRate3',"
        strSQL = strSQL & "80,"
        strSQL = strSQL & "'LaborRate4',"
        strSQL = strSQL & "85,"
        strSQL = strSQL & "'LaborRate5',"
        strSQL = strSQL & "90,"
        strSQL = strSQL & "'Estimate Footer',"
        strSQL = strSQL & "'Repair Order Footer',"
        strSQL = strSQL & "'Invoice Footer',"
        strSQL = strSQL & "'Reeceipt Footer',"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "'Estimate/Invoice Header 1',"
        strSQL = strSQL & "'Estimate/Invoice Header 2',"
        strSQL = strSQL & "'Estimate/Invoice Header 3',"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "300,"
        strSQL = strSQL & "300,"
        strSQL = strSQL & "300,"
        strSQL = strSQL & "300,"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "'Repair Order Message2',"
        strSQL = strSQL & "'PartLoc1',"
        strSQL = strSQL & "'Pay Receipt Message',"
        strSQL = strSQL & "'PartLoc1',"
        strSQL = strSQL & "'PartLoc2',"
        strSQL = strSQL & "'PartLoc3',"
        strSQL = strSQL & "'PartLoc4',"
        strSQL = strSQL & "'PartLoc5',"
        strSQL = strSQL & "'PartLoc6',"
        strSQL = strSQL & "'PartLoc7',"
        strSQL = strSQL & "'PartLoc8',"
        strSQL = strSQL & "'PartLoc9',"
        strSQL = strSQL & "'PartLoc10',"
        strSQL = strSQL & "'',"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "0,"
        strSQL = strSQL & "0,"
        ' The last four values set RoundedCorners, GradientBackground, AutoAddNonInventoriedItems
        ' and the column before them to 1. Every other flag in this insert is 0.
        strSQL = strSQL & "1,"
        strSQL = strSQL & "1,"
        strSQL = strSQL & "1,"
        strSQL = strSQL & "1"
        strSQL = strSQL & ")"

        Dim d As New RunSql(PublicConnectionString)
        d.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name.ToString & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name.ToString())
    End Sub

    ''' <summary>
    ''' Inserts a Settings2 row that sets only D1 to an empty string. Its existence is what the
    ''' first-run test in Load checks on later starts.
    ''' </summary>
    Private Sub CreateSettings2Record()
        Dim strSQL As String = String.Empty

        '******* INSERT A DEFAULT RECORD *******
        strSQL = "Insert into Settings2 (D1"
        strSQL = strSQL & ") Values ( "
        strSQL = strSQL & "'')"
        Dim d As New RunSql(PublicConnectionString)
        d.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name.ToString & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name.ToString())
    End Sub
    Private Sub lblMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMessage.Click

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

    End Sub

    Private Function GetRemoteAccessMessage() As String
        Dim str As String = "Remote Access has not been enabled. Please contact support.workbench-apps.example to enable Remote Access."
        Return str
    End Function
    ''' <summary>
    ''' Changes the layout only for an address that RemoteAccess reports as remote. If the decrypted
    ''' setting is not exactly "AllowRemote", OK is hidden and Close is shown, leaving exit as the
    ''' only choice. Local addresses change nothing.
    ''' </summary>
    Private Sub CheckRemoteAccess(ByVal IPAddress As String)
        Dim booAllowRemote As Boolean
        Dim d As New DBGetSetCommon(PublicConnectionString)
        Dim r As New RemoteAccess
        If r.IsRemote(IPAddress) = True Then
            '******* Check if RemoteAccess is Enabled through the MFG Form
            If NcryptDcrypt.Dcrypt(d.GetSettings2("LD5")) = "AllowRemote" Then
                booAllowRemote = True
            Else
                booAllowRemote = False
                btnOK.Visible = False
                btnClose.Visible = True
            End If
        End If
    End Sub

    Private Sub txtWebAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWebAddress.Click

    End Sub

End Class
