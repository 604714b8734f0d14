Imports System.IO
Imports Xunit
Imports Smart_Salon_Manager

''' <summary>
''' The salon launcher, run from its start as My.Application runs it (splash, trial notice, main window),
''' in a new folder where it makes its own database, as SmartSalonManager.exe does in its startup folder.
''' </summary>
Public Class Smart_Salon_ManagerTests
    Implements IDisposable

    ''' <summary>
    ''' Captured when xUnit builds the instance, before the constructor changes the working
    ''' directory, so Dispose can put the process back where it was.
    ''' </summary>
    Private ReadOnly startFolder As String = Environment.CurrentDirectory

    ''' <summary>
    ''' xUnit makes a new instance for every test, so each test starts in its own fresh temporary
    ''' folder; the launcher makes its database in the current directory, which is why that folder
    ''' becomes the working directory.
    ''' </summary>
    Public Sub New()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        ' Only this resource file is carried over from the test's build folder; anything else the
        ' launcher finds in the new folder it must create itself.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "resource.en-US.resources"), Path.Combine(folder, "resource.en-US.resources"))
        Environment.CurrentDirectory = folder
        ' UI.Messages and UI.Answer are shared and outlive a test, so they are reset here to keep
        ' one test's recorded messages or answer out of the next.
        UI.Messages.Clear()
        UI.Answer = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Forms are dropped before the directory is restored so the next test's Start builds new
        ' windows instead of reusing this test's instances.
        ForgetForms()
        Environment.CurrentDirectory = startFolder
    End Sub

    ''' <summary>The program's default forms (My.Forms), through which frmSplash and frmMain reach each other.</summary>
    Private Shared ReadOnly Property Forms As Smart_Salon_Manager.My.MyProject.MyForms
        Get
            Return Smart_Salon_Manager.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>The next start gets new splash and main windows, as a new run of the program does.</summary>
    Private Shared Sub ForgetForms()
        ' A My.Forms property can only be set to Nothing, which disposes the current instance; the
        ' next read of the property creates a new one.
        Forms.frmMain = Nothing
        Forms.frmSplash = Nothing
        Forms.frmToolsLogin = Nothing
        Forms.frmUnregisteredSoftware = Nothing
        Forms.frmSettingsMain = Nothing
        Forms.frmActivation = Nothing
    End Sub

    ''' <summary>
    ''' Shows the splash (its Load makes the database and the trial keys) and clicks OK; the trial notice
    ''' goes on with Start Application, then each form given takes the next modal form that opens.
    ''' </summary>
    Private Shared Function Start(ByVal ParamArray onDialogs() As Action(Of Form)) As frmMain
        ' Reading the property creates the default instance, the same one other forms reach
        ' through My.Forms.
        Dim splash As frmSplash = Forms.frmSplash
        UI.Open(splash)
        ' The trial notice handler goes first because it takes the first modal form opened after
        ' OK; the caller's handlers are appended so they take the modal forms that follow, in
        ' order.
        Dim handlers As New List(Of Action(Of Form)) From {Sub(notice) UI.Click(notice, "btnContinue")}
        handlers.AddRange(onDialogs)
        UI.Click(splash, "btnOK", handlers.ToArray())
        ' Read from My.Forms rather than from the splash, so it is the instance the splash showed
        ' and the one tests check for Visible.
        Return Forms.frmMain
    End Function

    Private Shared Function Rows(ByVal sql As String) As DataRow()
        ' Uses whatever connection string PublicVars holds at call time, so it works only after
        ' Start or after that string is set directly; only the first table's rows are returned, as
        ' an array for Single, Select and Take.
        Return New renveNix.GetData(PublicVars.strPublicConnectionString).ReadData(sql).Tables(0).Rows.Cast(Of DataRow)().ToArray()
    End Function

    Private Shared Sub MenuClick(ByVal item As ToolStripItem, ByVal ParamArray onDialogs() As Action(Of Form))
        ' The click runs inside UI.Run so the modal forms the item opens are handed to the given
        ' actions in order.
        UI.Run(Sub() item.PerformClick(), onDialogs)
    End Sub

    Private Shared Sub Employee(ByVal loginID As String, ByVal password As String)
        ' As the reindex test relies on, GetMainID leaves a row holding the given value; the ID it
        ' returns is the row the four writes below update.
        Dim id As Integer = New renveNix.DBGetSetCommon(PublicVars.strPublicConnectionString).GetMainID("EmployeesMain", "LoginID", loginID)
        Dim data As New DBGetSet
        data.WriteTextValue("EmployeesMain", "LoginID", loginID, id)
        data.WriteTextValue("EmployeesMain", "TechPassword", password, id)
        data.WriteTextValue("EmployeesMain", "FirstName", "Ann", id)
        data.WriteTextValue("EmployeesMain", "FullName", "Ann Lee", id)
    End Sub

    <Fact>
    Public Sub TrialNoticeStartApplicationOpensTheMainWindowOnANewDatabase()
        Dim notice As String = ""
        ' The only dialog after the notice is recorded by its type name and closed without
        ' changes.
        Dim main As frmMain = Start(Sub(settings)
                                        notice = settings.GetType().Name
                                        settings.Close()
                                    End Sub)
        Assert.True(main.Visible)
        Assert.StartsWith("  Trial version, expires on ", Forms.frmSplash.lblMessage.Text)
        Assert.Equal("Licensed To: ", Forms.frmSplash.lblLicensedTo.Text)
        Assert.Equal("frmSettingsMain", notice)
        ' Comparing to a one-element array proves the start left exactly one live login row.
        Assert.Equal({"melraVio"}, Rows("select LoginID from LiveLogins").Select(Function(r) CStr(r("LoginID"))).ToArray())
    End Sub

    <Fact>
    Public Sub TheStartsPingKeepsTheTimeOfDay()
        Start()
        Dim ping As Date = CDate(Rows("select LastPing from LiveLogins").Single()(0))
        ' A ten-minute window ending now is allowed; a value stored without its time of day would
        ' fall outside it except shortly after midnight.
        Assert.InRange(ping, Date.Now.AddMinutes(-10), Date.Now)
    End Sub

    <Fact>
    Public Sub ExpiredTrialLeavesOnlyActivateAndClose()
        ' The first start makes the database and settings rows before one of them is overwritten.
        Start()
        ' GD1 is replaced with the Ncrypt form of a date already past, written the way the program
        ' writes it.
        Call New DBGetSet().WriteSettings2("GD1", New renveNix.NcryptDcrypt().Ncrypt("1/1/2020"))
        ' Dropping the forms makes the splash Load run again against the changed setting, as a new
        ' run would.
        ForgetForms()
        Dim splash As frmSplash = Forms.frmSplash
        UI.Open(splash)
        ' The locked state is recognised by OK's Left position together with the visible Close and
        ' Activate buttons and the lock message.
        Assert.Equal(5184, splash.btnOK.Left)
        Assert.True(splash.btnClose.Visible AndAlso splash.btnActivate.Visible)
        Assert.Equal("This copy of Smart Salon Manager is locked. Please activate it to continue.", splash.lblMessage.Text)
    End Sub

    ''' <summary>Tools, Security Settings: logins are checked from the next start, admin's password is salon7.</summary>
    Private Shared Sub TurnOnLogins(ByVal main As frmMain)
        ' Both password boxes get the same value; the blank-password test shows a save with empty
        ' passwords is refused.
        MenuClick(main.SecuritySettingsToolStripMenuItem, Sub(security)
                                                              UI.Ctl(Of CheckBox)(security, "chkUseSecurity").Checked = True
                                                              UI.SetText(security, "txtAdminPassword", "salon7")
                                                              UI.SetText(security, "txtAdminPassword2", "salon7")
                                                              UI.Click(security, "btnSaveAndClose")
                                                          End Sub)
    End Sub

    ''' <summary>Tools, Module Access: ticks the box for the login and saves.</summary>
    Private Shared Sub Grant(ByVal main As frmMain, ByVal loginID As String, ByVal box As String)
        ' FindStringExact gives -1 for a login not in the list, which clears the selection, so
        ' callers create the employee first; closing the form ends the modal call so MenuClick
        ' returns.
        MenuClick(main.ModuleAccessToolStripMenuItem, Sub(access)
                                                          Dim logins = UI.Ctl(Of ComboBox)(access, "cmbLoginID")
                                                          logins.SelectedIndex = logins.FindStringExact(loginID)
                                                          UI.Ctl(Of CheckBox)(access, box).Checked = True
                                                          UI.Click(access, "btnSave")
                                                          access.Close()
                                                      End Sub)
    End Sub

    <Fact>
    Public Sub SecuritySettingsTurnLoginOnAndTheNextStartChecksIt()
        ' This first start has logins off, so no login form appears and Start gets no handler for
        ' one.
        Dim main As frmMain = Start()
        Employee("ann", "cut1")
        TurnOnLogins(main)
        ForgetForms()
        ' All three attempts go to the same login form: a wrong admin password, a wrong password
        ' for ann, then the right admin password.
        main = Start(Sub(login)
                         For Each attempt In New String()() {({"admin", "wrong"}), ({"ann", "nope"}), ({"admin", "salon7"})}
                             UI.SetText(login, "txtLoginID", attempt(0))
                             UI.SetText(login, "txtPassword", attempt(1))
                             UI.Click(login, "btnLogin")
                         Next
                     End Sub)
        ' Take(2) compares only the messages from the two failed attempts: admin with "wrong"
        ' gives the combined message, ann with "nope" gives "Invalid Password."
        Assert.Equal({"Invalid Login ID or Password, please re-enter.", "Invalid Password."}, UI.Messages.Take(2).ToArray())
        Assert.Equal("admin", PublicVars.strPublicLoginID)
        Assert.True(main.ToolsToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub SecuritySettingsRefuseLoginsWithABlankPassword()
        Dim main As frmMain = Start()
        ' The value before saving is kept so the refused save can be shown to leave it unchanged,
        ' whatever it started as.
        Dim before As Object = Rows("select ValidateLogin from SettingsMain").Single()(0)
        MenuClick(main.SecuritySettingsToolStripMenuItem, Sub(security)
                                                              UI.Ctl(Of CheckBox)(security, "chkUseSecurity").Checked = True
                                                              UI.SetText(security, "txtAdminPassword", "")
                                                              UI.SetText(security, "txtAdminPassword2", "")
                                                              UI.Click(security, "btnSaveAndClose")
                                                              security.Close()
                                                          End Sub)
        Assert.Contains("Password cannot be blank.", UI.Messages)
        Assert.Equal(before, Rows("select ValidateLogin from SettingsMain").Single()(0))
    End Sub

    <Fact>
    Public Sub ModuleAccessSavesRightsThatTheToolbarHonours()
        Dim main As frmMain = Start()
        Employee("ann", "cut1")
        Grant(main, "ann", "chkClientsView")
        ' The Clients view box is saved in the CustomersView column; Single also shows one rights
        ' row was written for the login.
        Dim rights = Rows("select LoginID, CustomersView, SchedulingView from SecuritySettings").Single()
        Assert.Equal("ann", rights("LoginID"))
        Assert.True(CBool(rights("CustomersView")))
        Assert.False(CBool(rights("SchedulingView")))

        ' Setting the public login ID makes the toolbar check ann's rights without passing through
        ' the login form.
        PublicVars.strPublicLoginID = "ann"
        UI.Messages.Clear()
        ' Scheduling is clicked first, so after the clear its denial is message 0; Customers is
        ' then allowed and writes the arguments read below.
        MenuClick(main.ToolStripButtonScheduling)
        MenuClick(main.ToolStripButtonCustomers)
        Assert.StartsWith("Access to Scheduling is Denied.", UI.Messages(0))
        ' Single shows the denied Scheduling click wrote no arguments row of its own.
        Dim args = Rows("select LoginID, ApplicationName, Option1Numeric from ModuleArguments").Single()
        Assert.Equal({"ann", "15", "5"}, {CStr(args(0)), CStr(args(1)), CStr(args(2))})
    End Sub

    <Fact>
    Public Sub ALoginGrantedReportsGetsTheReportsMenu()
        Dim main As frmMain = Start()
        Employee("ann", "cut1")
        Employee("bo", "trim2")
        ' Rights are granted while logins are still off, so the Tools menu is reached without a
        ' login form.
        Grant(main, "ann", "chkOtherReportsView")
        TurnOnLogins(main)
        Dim reports As New List(Of Boolean)
        ' bo goes first and ann last, so the public login ID ends as ann and the list reads False,
        ' then True.
        For Each login In {({"bo", "trim2"}), ({"ann", "cut1"})}
            ' Each login gets its own restart, as a new run of the program with logins checked.
            ForgetForms()
            main = Start(Sub(f)
                             UI.SetText(f, "txtLoginID", login(0))
                             UI.SetText(f, "txtPassword", login(1))
                             UI.Click(f, "btnLogin")
                         End Sub)
            reports.Add(main.ReportsToolStripMenuItem.Enabled)
        Next
        Assert.Equal("ann", PublicVars.strPublicLoginID)
        Assert.Equal({False, True}, reports)
    End Sub

    <Fact>
    Public Sub SoftwareActivationRefusesACodeThatDoesNotMatch()
        Dim main As frmMain = Start()
        Dim keys As String = "select LD2, UC, XT3, XT4 from Settings2"
        ' The key columns are kept so they can be compared after the refused activation.
        Dim before As Object() = Rows(keys).Single().ItemArray
        Dim chosen As String = ""
        MenuClick(main.SoftwareActivationToolStripMenuItem, Sub(choice)
                                                                ' Only the caption of the first modal form is kept;
                                                                ' closing it returns without choosing an option.
                                                                chosen = choice.Text
                                                                choice.Close()
                                                            End Sub)
        ' Manual Activation shows frmActivation (My.Forms); its Load asks three questions first.
        Dim activation As frmActivation = Forms.frmActivation
        UI.Open(activation)
        UI.SetText(activation, "txtCustomerCode", "Salon Uno")
        UI.SetText(activation, "txtActivationCode", "12345678")
        ' The code typed does not match the customer name, so activation is refused and the key
        ' columns stay as they were.
        UI.Click(activation, "btnActivate")
        activation.Close()
        Assert.Equal("Software Activation", chosen)
        Assert.Contains("Invalid Activation Code, please re-enter.", UI.Messages)
        Assert.Equal(before, Rows(keys).Single().ItemArray)
    End Sub

    <Fact>
    Public Sub SettingsSavesTheBusinessName()
        Dim main As frmMain = Start()
        MenuClick(main.SettingsToolStripMenuItem, Sub(settings)
                                                      ' The Settings item opens a form from the Settings
                                                      ' namespace, checked before its business name is
                                                      ' typed and saved.
                                                      Assert.IsAssignableFrom(Of Settings.frmMain1)(settings)
                                                      UI.SetText(settings, "txtBusinessName", "Salon Uno")
                                                      UI.Click(settings, "btnSaveAndClose")
                                                  End Sub)
        Assert.Equal("Salon Uno", Rows("select BusinessName from SettingsMain").Single()(0))
    End Sub

    <Fact>
    Public Sub ReindexAppointmentsKeepsEachReference()
        Dim main As frmMain = Start()
        ' Makes one AppointmentsMain row whose RefID is r1 for the reindex to rewrite.
        Call New renveNix.DBGetSetCommon(PublicVars.strPublicConnectionString).GetMainID("AppointmentsMain", "RefID", "r1")
        MenuClick(main.ReindexAppointmentsToolStripMenuItem)
        Assert.Equal("Reindexing is Complete.", UI.Messages.Last())
        ' Reindexing keeps each reference with a leading asterisk: r1 is read back as *r1.
        Assert.Equal("*r1", Rows("select RefID from AppointmentsMain").Single()(0))
    End Sub

    <Fact>
    Public Sub ToolbarAndReportsWriteTheModuleArgumentsAndStartTheProgram()
        Dim main As frmMain = Start()
        MenuClick(main.ToolStripButtonServices)
        ' The Services button writes its arguments and then tries to start a module program that
        ' is absent in the test folder, which is reported as a message.
        Assert.Equal("LoadModule:File not found.", UI.Messages.Last())
        Dim args = Rows("select ApplicationName, Option1Numeric from ModuleArguments").Single()
        Assert.Equal({"15", "10"}, {CStr(args(0)), CStr(args(1))})
        ' The report click lets FileNotFoundException escape PerformClick instead of showing a
        ' message.
        Assert.Throws(Of FileNotFoundException)(Sub() main.ProductListToolStripMenuItem.PerformClick())
        ' Single shows the report's write leaves one arguments row rather than adding to the one
        ' from Services.
        args = Rows("select ReportName, ReportType from ModuleArguments").Single()
        Assert.Equal({"20", "Parts"}, {CStr(args(0)), CStr(args(1))})
    End Sub

    <Fact>
    Public Sub HelpManualTopicStartsTheHelpProgramWithTheTopic()
        Dim main As frmMain = Start()
        MenuClick(main.ClientsToolStripMenuItem)
        Assert.Equal("LoadModule:File not found.", UI.Messages.Last())
        ' The Clients help topic is passed as option 5 in the one arguments row.
        Assert.Equal(5, CInt(Rows("select Option1Numeric from ModuleArguments").Single()(0)))
    End Sub

    <Fact>
    Public Sub LoyaltyPointsAreWorthNothingWithoutARedemptionPointAndKeepTheirCents()
        ' No Start here: a new database is made and its connection string set directly for the
        ' utility calls.
        PublicVars.strPublicConnectionString = TestDb.NewDatabase()
        Dim run As New renveNix.RunSql(PublicVars.strPublicConnectionString)
        Dim dollars As New List(Of Double)
        ' No RedemptionPoint column (its read fails and is shown), then one left empty, then 100 points a dollar.
        UI.Run(Sub()
                   dollars.Add(modUtils.GetDollarAmountOfLoyaltyPoints(150))
                   run.RunQuery("ALTER TABLE SettingsMain ADD RedemptionPoint long", "")
                   dollars.Add(modUtils.GetDollarAmountOfLoyaltyPoints(150))
                   run.RunQuery("Update SettingsMain SET RedemptionPoint=100", "")
                   dollars.Add(modUtils.GetDollarAmountOfLoyaltyPoints(150))
               End Sub, {})
        ' 150 points give 0 with no column, 0 with the column empty, and 150 / 100 = 1.5 once 100
        ' points make a dollar.
        Assert.Equal({0.0, 0.0, 1.5}, dollars)
    End Sub

    <Fact>
    Public Sub ExitLogsOutAndBacksUpTheDatabaseInUse()
        Dim main As frmMain = Start()
        ' The backup folder sits inside the test's own temporary folder.
        Dim backups As String = Path.Combine(Environment.CurrentDirectory, "backups")
        Directory.CreateDirectory(backups)
        Call New DBGetSet().WriteTextSetting("SettingsMain", "AutoBackupLocation", backups)
        ' Exit runs LogOut and AutoBackup, then End, which would end the test run too.
        main.GetType().GetMethod("LogOut", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, Nothing)
        modUtils2.AutoBackup()
        ' An empty LiveLogins table shows LogOut removed the start's login row.
        Assert.Empty(Rows("select ID from LiveLogins"))
        ' Exactly one file must appear; opening it as a database with one SettingsMain row shows
        ' it is a copy of the one in use.
        Dim copy As String = Directory.GetFiles(backups).Single()
        Dim copied As String = "Data Source=" & copy
        Assert.Single(New renveNix.GetData(copied).ReadData("select ID from SettingsMain").Tables(0).Rows)
        ' With no backup folder set, the copy goes to the default database folder.
        Call New DBGetSet().WriteTextSetting("SettingsMain", "AutoBackupLocation", "")
        modUtils2.AutoBackup()
        ' Single expects exactly one backup file in that default folder.
        Assert.Single(Directory.GetFiles("C:/SYSAFENApps/db", "SYSAFENAppsBackup*"))
    End Sub

End Class
