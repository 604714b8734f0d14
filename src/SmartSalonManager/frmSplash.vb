' Runs at startup as the splash form. It picks the database connection, makes sure the tables and
' the first settings rows exist, and then reads licence values from encrypted Settings2 entries to
' choose which buttons and message to show. The Load handler drives every step in a fixed order.
' SetupExpirationDate must fill the expiry dates before first-run key creation uses them, and the
' settings rows must exist before CheckRegistration and CheckForLockout read them. Class fields
' carry the dates and flags between steps, btnOK opens the main form, and btnClose or a lockout
' ends the process.
Imports Microsoft.Win32
Imports System.Management
Imports System.Security
Imports System.Threading.Thread
Imports System.Data.OleDb
Imports System.Deployment.Application
Imports System.Reflection

Public Class frmSplash

    ''' <summary>
    ''' One instance serves every record count and settings lookup made by this form.
    ''' </summary>
    Dim DBGetSet As New DBGetSet

    ''' <summary>
    ''' Shared buffer that each insert builder and CheckInitialDBConnection overwrite, so its value
    ''' means nothing between calls.
    ''' </summary>
    Dim strSQL As String

    Dim DateToday As Date
    Dim dtmLeaseRemind As Date
    Dim dtmInstall As Date
    Dim dtmLastRun As Date
    Public booExpired As Boolean
    Public booPassValidation As Boolean
    Public booShowRunButton As Boolean
    Dim booLockProgram As Boolean
    Dim strUnlockCode As String
    Dim strFailMsg As String
    Dim strAppType As String
    Public strServerPath As String
    Public strTransExpireDate
    Dim booValidDbConnection As Boolean

    Dim intMonthNow As Integer
    Dim intMonthExpire As Integer
    Dim intYearExpire As Integer
    Dim intYearNow As Integer

    ''' <summary>
    ''' dtDateToExpire holds the first day of next month and dtInitTrialWareDateToExpire holds now
    ''' plus 30 days. SetupExpirationDate sets both, and both go to ActivationProcs only on a first
    ''' run.
    ''' </summary>
    Dim dtDateToExpire As Date
    Dim dtTrialWareDateToExpire As Date
    Dim dtInitTrialWareDateToExpire As Date

    Dim strAppTitle As String
    Dim strTrialWareDateToExpire As String
    Dim strLockKey As String
    Dim booConnectedToInternet As Boolean
    Dim strOnlineMessage As String
    Dim strHDSerNumber As String

    Dim strSoftwareType As String
    Dim strMultiUser As String
    Dim strDateToExpire As String

    Dim intMultiUser As Integer

    Dim TranslateDates As New renveNix.TranslateDates
    Dim NcryptDcrypt As New renveNix.NcryptDcrypt
    Dim ActivationProcs As New ActivationProcs
    ''' <summary>
    ''' The order matters: connection first, then table check, then date setup, then settings rows,
    ''' then licence checks. Each step reads state that an earlier step prepared.
    ''' </summary>
    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim FileVer As FileVersionInfo

        ' Cleared here, and set to True only while the activation dialog opened by
        ' btnActivate_Click is showing.
        PublicVars.booPublicFromToolsSplash = False

        ChangeCulture()
        CreateNewFolder("c:\bbtapps\logs")

        ' Starts False and becomes True only below, when Settings2 has no rows.
        PublicVars.booPublicFirstRun = False

        ' With no saved data path, a fixed default connection string is used. Otherwise GetDB
        ' keeps asking until the saved or chosen string connects.
        If My.Settings.PathToData = "" Then
            PublicVars.strPublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\ss\SYSAFENApps.accdb;Persist Security Info=False;"
        Else
            GetDB()
        End If
        ' Tables are checked before any count query, so the SELECTs below have tables to read.
        MilaLix.modCheckTables.CheckAllTables(PublicVars.strPublicConnectionString)

        ' Must run before the first-run branch, which passes the dates it computes to
        ' ActivationProcs.
        SetupExpirationDate()

        If DBGetSet.GetRecordCount("select ID from SettingsMain") < 1 Then
            InitializeSettings()
        End If
        ' An empty Settings2 marks a first run. A blank row is inserted so the branch runs only
        ' once, and then ActivationProcs seeds its keys with the next-month and 30-day dates.
        If DBGetSet.GetRecordCount("select ID from Settings2") < 1 Then
            PublicVars.booPublicFirstRun = True
            CreateSettings2Record()

            ActivationProcs.InitialKeyAndSettingsCreation(dtDateToExpire, dtInitTrialWareDateToExpire)
        End If
        If DBGetSet.GetRecordCount("select ID from SettingsMain") < 1 Then
            InitializeSettingsMain()
        End If


        ' A failure here is only logged and reported, and loading continues.
        CheckInitialDBConnection()
        booPassValidation = True
        booExpired = False

        If ActivationProcs.IsKeyEmpty("D1") = True Then
        End If

        Me.btnClose.Visible = False

        Me.lblLicensedTo.Text = rm.GetString("459") & DBGetSet.GetStringSetting("SettingsMain", "BusinessName")


        Me.lblMessage.Text = ""
        ' Flags are reset just before CheckRegistration, which may switch the form into its locked
        ' layout.
        booLockProgram = False
        booPassValidation = True
        booExpired = False

        GrabHDSerNumber()

        ' Registration runs before the lockout check. A lockout calls End, which stops the process
        ' at once and skips everything after it.
        CheckRegistration()

        CheckForLockout()


        PublicVars.strPublicCulture = DBGetSet.GetStringSetting("SettingsMain", "Culture")
        ' An empty stored culture falls back to en-US.
        If PublicVars.strPublicCulture = "" Then
            PublicVars.strPublicCulture = "en-US"
        End If

        FileVer = FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly.Location)

        Me.lblVersion.Text = "ver. " & FileVer.FileMajorPart & "." & FileVer.FileBuildPart
        FileVer = Nothing

        Me.Text = "Smart Salon Manager"

    End Sub

    ''' <summary>
    ''' Decrypts the stored customer ID and looks it up. A blank ID, or a lookup that leaves
    ''' intCustomerID at 0, returns without action. A lockout flag locks the program, shows a
    ''' message and terminates the process with End.
    ''' </summary>
    Private Sub CheckForLockout()

        Dim strCustomerID As String = NcryptDcrypt.Dcrypt(DBGetSet.GetSettings2("XT6"))

        If strCustomerID.Trim <> "" Then
            ActivationProcs.GetCustomerInfo(strCustomerID, "Smart Salon Manager")
            If ActivationProcs.intCustomerID = 0 Then
                Exit Sub
            End If
            If ActivationProcs.booLockOut Then
                ActivationProcs.LockItDown()
                MsgBox(rm.GetString("1143"))
                End
            End If
        End If

    End Sub

    Private Sub SetUIChanges()

        Me.btnActivate.Text = rm.GetString("491")
        Me.btnClose.Text = rm.GetString("3")
    End Sub

    ''' <summary>
    ''' The loop exits only when ValidDBConnection accepts the current PublicVars connection string.
    ''' The selection dialog therefore reopens until that string points at a working database.
    ''' </summary>
    Private Sub GetDB()

        PublicVars.strPublicConnectionString = My.Settings.PathToData

        While DBGetSet.ValidDBConnection(PublicVars.strPublicConnectionString) = False
            frmToolsSelectAccessDatabase.ShowDialog()
        End While

    End Sub

    ''' <summary>
    ''' Decrypts the app type and lock key from Settings2 and picks one of three layouts: locked,
    ''' trial (expired or still running), or licensed with the designer defaults.
    ''' </summary>
    Private Sub CheckRegistration()

        Dim strTempTrialDateToExpire As String
        Dim strFailMessage As String


        ' Default OK position, which the trial branch below moves.
        Me.btnOK.Location = New Point(370, 205)

        strUnlockCode = DBGetSet.GetSettings2("UC")

        strAppType = DBGetSet.GetSettings2("LD2")
        strAppType = NcryptDcrypt.Dcrypt(strAppType)

        strFailMessage = strUnlockCode
        strLockKey = DBGetSet.GetSettings2("XT3")
        strLockKey = NcryptDcrypt.Dcrypt(strLockKey)

        strTempTrialDateToExpire = ""


        ' A lock key matching this literal takes precedence over trial status.
        If strLockKey = "lockitdown" Then
            PublicVars.booPublicTrial = False
            btnOK.Visible = False
            Me.btnOK.Visible = False

            LockItDown(rm.GetString("908"))
        Else
            If strAppType = "trial" Then
                PublicVars.booPublicTrial = True
                ' The trial end date is stored encrypted. It is decrypted, put into US form by
                ' MakeUSDate, and compared with the current date and time.
                strTempTrialDateToExpire = DBGetSet.GetSettings2("GD1")

                strTempTrialDateToExpire = NcryptDcrypt.Dcrypt(strTempTrialDateToExpire)

                If CDate(TranslateDates.MakeUSDate(strTempTrialDateToExpire)) < Date.Now Then
                    ' An expired trial drops the software type to Free and keeps Activate visible
                    ' next to the lock message.
                    PublicVars.strPublicSoftwareType = "Free"
                    Me.btnActivate.Location = New Point(280, 205)
                    btnActivate.Visible = True
                    Me.lblMessage.Text = rm.GetString("1153")
                    LockItDown(rm.GetString("908"))
                Else
                    ' A running trial shows OK and Activate side by side, with the decrypted end
                    ' date appended to the message.
                    btnOK.Visible = True
                    Me.btnOK.Location = New Point(280, 205)
                    Me.btnActivate.Location = New Point(370, 205)
                    Me.btnActivate.Visible = True
                    Me.lblMessage.Text = "  " & rm.GetString("909") & " " & strTempTrialDateToExpire
                End If

            Else
                'not trial
                PublicVars.booPublicTrial = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows Close and the given message. btnOK is hidden, moved to new coordinates and then made
    ''' visible again.
    ''' </summary>
    Private Sub LockItDown(ByVal Message As String)

        btnOK.Visible = False
        Me.btnClose.Visible = True
        Me.lblMessage.Text = Message

        btnOK.Visible = False
        btnOK.Top = 2071
        btnOK.Left = 5184
        btnOK.Visible = True

    End Sub

    Private Sub ShowQuickStart()

        Dim strQuickStarthelp As String

        strQuickStarthelp = rm.GetString("906")

        MsgBox(strQuickStarthelp)

        Exit Sub

    End Sub

    ''' <summary>
    ''' Copies the business name into strHDSerNumber only when it is non-empty. Otherwise the field
    ''' keeps its earlier value.
    ''' </summary>
    Private Sub GrabHDSerNumber()


        If PublicVars.strPublicBusinessName <> "" Then
            Me.strHDSerNumber = PublicVars.strPublicBusinessName
        End If

    End Sub


    ''' <summary>
    ''' The query runs only to prove the database can be read, and the loop does nothing with the
    ''' rows. On failure, the form and method name are logged with the exception text and a
    ''' localized message is shown.
    ''' </summary>
    Private Sub CheckInitialDBConnection()

        strSQL = "Select ID from SettingsMain"
        Try
            Dim datGet As New GetData
            Dim datSet As New DataSet
            Dim dtRow As DataRow

            datSet = datGet.ReadData(strSQL)

            For Each dtRow In datSet.Tables(0).Rows
            Next

        Catch ex As Exception
            LogError(Me.Name.ToString & ": " & System.Reflection.MethodInfo.GetCurrentMethod().Name & ": " & ex.Message & " ")
            MsgBox(rm.GetString("821"))
            Exit Sub
        End Try



    End Sub

    ''' <summary>
    ''' Builds next month's first day as month/1/year text. Month 12 rolls to month 1 of the next
    ''' year, and month 5 gives 6/1 of the same year.
    ''' </summary>
    Private Sub SetupExpirationDate()
        intMonthNow = Month(Now)
        intYearNow = Year(Now)

        If intMonthNow = 12 Then
            intMonthExpire = 1
            intYearExpire = intYearNow + 1
        Else
            intMonthExpire = intMonthNow + 1
            intYearExpire = intYearNow
        End If

        strDateToExpire = CStr(intMonthExpire) & "/1/" & CStr(intYearExpire)

        ' The implicit String-to-Date conversion parses the text using the current culture.
        dtDateToExpire = strDateToExpire

        ' Adds 30 days to the current date and time, so the time of day is kept.
        dtInitTrialWareDateToExpire = DateAdd(DateInterval.Day, 30, Date.Now)

    End Sub

    ''' <summary>
    ''' End terminates the whole process, not just this form.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click


        ' booExpired is public and is reset to False in Load. When it is True, OK exits instead of
        ' continuing.
        If booExpired Then
            End
        Else
            Dim oSetupProcs As New SetupProcs
            ' Multi-user and software-type values are loaded and copied onto this form before the
            ' main form is shown. The splash stays open behind the main form.
            oSetupProcs.GetMultiUserAndSoftwareType()


            Me.strMultiUser = oSetupProcs.strMultiUser
            intMultiUser = oSetupProcs.intMultiUser

            frmMain.Show()
        End If

    End Sub
    ''' <summary>
    ''' Opens the product web page through UtilProcs.
    ''' </summary>
    Private Sub frmWebAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frmWebAddress.Click
        Dim oUtilProcs As New UtilProcs
        oUtilProcs.DisplayURL("http://www.productsite.example")

    End Sub

    Private Sub btnActivate_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        ' The flag is True only while the modal activation dialog is open and is cleared as soon
        ' as the dialog returns.
        PublicVars.booPublicFromToolsSplash = True

        frmActivationMain.ShowDialog()

        PublicVars.booPublicFromToolsSplash = False
        ' When booShowRunButton is set after activation, OK is hidden.
        If booShowRunButton Then
            btnOK.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Inserts one SettingsMain row with blank business and contact fields, zero tax rates, 2
    ''' rounding places, default tax names, an 8:00 AM to 6:00 PM workday and TaxationType 0.
    ''' </summary>
    Private Sub InitializeSettings()


        strSQL = "Insert into SettingsMain ("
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
        strSQL = strSQL & "WorkdayEndTime,"
        strSQL = strSQL & "TaxationType"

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
        strSQL = strSQL & "'6:00 PM',"
        strSQL = strSQL & "0"
        strSQL = strSQL & ")"

        RunSQL(strSQL, Me.Name.ToString & ":" & System.Reflection.MethodInfo.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Inserts a SettingsMain row holding the remaining defaults: labor rates of 70 to 90 per hour,
    ''' document counters starting at 300, placeholder footers and headers, ten part locations,
    ''' False feature flags and True display flags.
    ''' </summary>
    Private Sub InitializeSettingsMain()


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
        strSQL = strSQL & "False,"
        strSQL = strSQL & "False,"
        strSQL = strSQL & "False,"
        strSQL = strSQL & "False,"
        strSQL = strSQL & "True,"
        strSQL = strSQL & "True,"
        strSQL = strSQL & "True,"
        strSQL = strSQL & "True"

        strSQL = strSQL & ")"
        RunSQL(strSQL, Me.Name.ToString & ":" & System.Reflection.MethodInfo.GetCurrentMethod().Name)

    End Sub

    ''' <summary>
    ''' Inserts a Settings2 row with only D1 set to blank. Later record counts then see at least one
    ''' row, so the first-run branch is skipped.
    ''' </summary>
    Private Sub CreateSettings2Record()

        strSQL = "Insert into Settings2 (D1"
        strSQL = strSQL & ") Values ( "
        strSQL = strSQL & "'')"

        RunSQL(strSQL, Me.Name.ToString & ":" & System.Reflection.MethodInfo.GetCurrentMethod().Name)
    End Sub

    Private Sub lblMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMessage.Click

    End Sub

    Private Function GetRemoteAccessMessage() As String
        Return rm.GetString("910")
    End Function

    ''' <summary>
    ''' When the address counts as remote and the decrypted LD5 setting is not "AllowRemote", OK is
    ''' hidden and Close is shown, so the user can only exit. A local address leaves the buttons
    ''' unchanged.
    ''' </summary>
    Private Sub CheckRemoteAccess(ByVal IPAddress As String)

        Dim booAllow As Boolean

        Dim oRemoteAccess As New renveNix.RemoteAccess
        If oRemoteAccess.IsRemote(IPAddress) Then

            If NcryptDcrypt.Dcrypt(DBGetSet.GetSettings2("LD5")) = "AllowRemote" Then
                booAllow = True
            Else

                booAllow = False

                btnOK.Visible = False
                btnClose.Visible = True

            End If

        End If

    End Sub

End Class
