Imports Xunit
Imports BravoMex

''' <summary>
''' 005 BravoMex, the equipment-repair launcher, run from its start as My.Application runs it (the splash, OK, the
''' trial notice, the main window) in a new folder, where its first start makes the database, its settings and its
''' trial keys.
''' </summary>
Public Class BravoMexTests
    Implements IDisposable

    ''' <summary>
    ''' The first start makes its database at this fixed path, whatever the current folder is. The
    ''' tests read and write it through this string.
    ''' </summary>
    Private Const Database As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\se\SYSAFENApps.accdb;Persist Security Info=False;"
    ''' <summary>
    ''' Kept so that Dispose can restore it once the test has moved to its own folder.
    ''' </summary>
    Private ReadOnly startFolder As String = Environment.CurrentDirectory
    ''' <summary>The type of each form that opened, in turn.</summary>
    Private ReadOnly opened As New List(Of String)

    Public Sub New()
        ' xUnit makes a new instance for each test, so every test gets a new, empty current
        ' folder. PathToData is cleared so that the start uses the default database, not one an
        ' earlier test chose.
        Environment.CurrentDirectory = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        BravoMex.My.MySettings.Default.PathToData = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clears the default forms, so nothing from this test's run reaches the next test's Start.
        ForgetForms()
        Environment.CurrentDirectory = startFolder
    End Sub

    Private Shared ReadOnly Property Forms As BravoMex.My.MyProject.MyForms
        Get
            Return BravoMex.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>The next start is a new run of the program: new default forms, and the values a run sets afresh.</summary>
    Private Shared Sub ForgetForms()
        ' A My.Forms default instance is made on first use after being set to Nothing. The next
        ' Start therefore gets new forms, and their Load runs again.
        Forms.frmMain = Nothing
        Forms.frmSplash = Nothing
        Forms.frmToolsLogin = Nothing
        Forms.frmUnregisteredSoftware = Nothing
        ' These module values are reset by hand because a run sets them during its start.
        ' PublicLoginID and PublicConnectionString are not reset, and later tests read them only
        ' after a new Start.
        PublicSoftwareType = 0
        booPublicValidateLogin = False
    End Sub

    Private Function Noted(ByVal actions() As Action(Of Form)) As Action(Of Form)()
        ' Each action is wrapped so the form's full type name is recorded before the action runs.
        ' The opened list therefore follows the order in which forms reached the actions. A form
        ' that reaches a UI call's own action inside these is not recorded.
        Return actions.Select(Function(a) New Action(Of Form)(Sub(f)
                                                                 opened.Add(f.GetType().FullName)
                                                                 a(f)
                                                             End Sub)).ToArray()
    End Function

    ''' <summary>
    ''' Shows the splash (its Load makes the database and the trial keys) and clicks OK: the trial notice goes on with
    ''' Start Application, each action given takes the next form that opens, and the QuickStart question is answered No.
    ''' </summary>
    Private Function Start(ByVal ParamArray onDialogs() As Action(Of Form)) As frmMain
        ' Cleared so that a test's message checks count only this start and what follows it.
        UI.Messages.Clear()
        UI.Open(Forms.frmSplash)
        ' Answers the QuickStart question No. It is reset right after OK, so later message boxes
        ' in the test are not answered by it.
        UI.Answer = "No"
        ' The trial notice is always the first form after OK, so its Continue click goes ahead of
        ' the caller's actions. Start(LogIn(...)) therefore hands the login form to the second
        ' action.
        UI.Click(Forms.frmSplash, "btnOK", Noted({New Action(Of Form)(Sub(notice) UI.Click(notice, "btnContinue"))}.Concat(onDialogs).ToArray()))
        UI.Answer = ""
        ' The default main window that the launcher showed after the trial notice and any login.
        Return Forms.frmMain
    End Function

    ''' <summary>Clicks the toolbar button or menu item; each form that it opens is noted, then goes to the next action given.</summary>
    Private Sub Choose(ByVal item As ToolStripItem, ByVal ParamArray onDialogs() As Action(Of Form))
        ' Runs the click and hands each form it opens to the next wrapped action. Choose with no
        ' actions suits a click that only shows a message.
        UI.Run(Sub() item.PerformClick(), Noted(onDialogs))
    End Sub

    Private Shared Function Value(ByVal cs As String, ByVal sql As String) As Object
        Dim rows As DataRowCollection = New renveNix.GetData(cs).ReadData(sql).Tables(0).Rows
        ' Gives Nothing for an empty result, which is how the Exit test sees an emptied LiveLogins
        ' table.
        Return If(rows.Count = 0, Nothing, rows(0)(0))
    End Function

    ''' <summary>Tools, Security, Security Settings: logins are checked from the next start, admin's password is Secret1.</summary>
    Private Sub TurnOnLogins(ByVal main As frmMain)
        ' The settings take effect only from the next start, so the tests follow this with
        ' ForgetForms and a new Start.
        Choose(main.SecuritySettingsToolStripMenuItem, Sub(f)
                                                           UI.Ctl(Of CheckBox)(f, "chkUseSecurity").Checked = True
                                                           UI.SetText(f, "txtAdminPassword", "Secret1")
                                                           UI.SetText(f, "txtAdminPassword2", "Secret1")
                                                           UI.Click(f, "btnSaveAndClose")
                                                       End Sub)
    End Sub

    ''' <summary>Tools, Module Access: ticks the boxes named for the first login and saves.</summary>
    Private Sub Grant(ByVal main As frmMain, ByVal ParamArray boxes() As String)
        Choose(main.ModuleAccessToolStripMenuItem, Sub(f)
                                                       ' Picks the first login in the combo. The tech test
                                                       ' relies on bob being that login when it grants his
                                                       ' boxes.
                                                       UI.Ctl(Of ComboBox)(f, "cmbLoginID").SelectedIndex = 0
                                                       For Each box In boxes
                                                           UI.Ctl(Of CheckBox)(f, box).Checked = True
                                                       Next
                                                       ' Save first and then Close, so the ticked boxes are
                                                       ' written before the form goes.
                                                       UI.Click(f, "btnSave")
                                                       f.Close()
                                                   End Sub)
    End Sub

    ''' <summary>Each password is typed as the login form keeps it once the box is left: lowercased.</summary>
    Private Shared Function LogIn(ByVal loginID As String, ByVal ParamArray passwords() As String) As Action(Of Form)
        ' Each attempt types the ID again. For LogIn("Admin", "Wrong", "Secret1"), "wrong" is
        ' refused with a message, "secret1" is accepted, and the form closes on its own.
        Return Sub(f)
                   For Each password In passwords
                       UI.SetText(f, "txtLoginID", loginID)
                       UI.SetText(f, "txtPassword", LCase(password))
                       UI.Click(f, "btnLogin")
                   Next
                   ' A refused login leaves the form open; closing it goes on as the default login.
                   If f.Visible Then f.Close()
               End Sub
    End Function

    <Fact>
    Public Sub TheTrialNoticeShowsAtStartAndTheLoginOnceItIsOn()
        ' With logins off, only the trial notice opens between OK and the main window.
        Dim main As frmMain = Start()
        Assert.Equal({"BravoMex.frmUnregisteredSoftware"}, opened)
        Assert.StartsWith("  This Unregistered version will expire on ", Forms.frmSplash.lblMessage.Text)
        ' The first start signs in its default login, whose row is the only one in LiveLogins.
        Assert.Equal("melraVio", Value(Database, "select LoginID from LiveLogins"))
        TurnOnLogins(main)
        ForgetForms()
        opened.Clear()
        main = Start(LogIn("Admin", "Wrong", "Secret1"))
        ' Once logins are on, the login form opens after the trial notice.
        Assert.Equal({"BravoMex.frmUnregisteredSoftware", "BravoMex.frmToolsLogin"}, opened)
        ' The first message is the refusal of "wrong". The second ends with the login ID as typed.
        Assert.Equal("Invalid Login ID or Password, please re-enter.", UI.Messages(0))
        Assert.EndsWith("Admin", UI.Messages(1))
        ' The title and LiveLogins show "admin" in lower case, although "Admin" was typed.
        Assert.EndsWith(" - User: admin ver. 1.0", main.Text)
        ' The default login's row from the first start stays, so the new login is looked for
        ' beside it.
        Assert.Equal("admin", Value(Database, "select LoginID from LiveLogins where LoginID<>'melraVio'"))
    End Sub

    <Fact>
    Public Sub EachToolbarButtonOpensItsModule()
        Dim main As frmMain = Start()
        opened.Clear()
        UI.Messages.Clear()
        ' 17 buttons against 17 names below. Estimates and Invoices share Orders.frmMain, and
        ' Labor, Parts, Sublets and Misc Items share Items.frmMain.
        For Each button As ToolStripItem In {main.ToolStripButtonEstimates, main.ToolStripButtonInvoices, main.ToolStripButtonCustomers, main.ToolStripButtonTechs, main.ToolStripButtonLabor, main.ToolStripButtonParts, main.btnSublets, main.ToolStripButtonMiscItems, main.btnJobPacks, main.ToolStripButtonSched, main.ToolStripButtonReports, main.ToolStripButtonSalesTickets, main.ToolStripButtonSuppliers, main.ToolStripButtonBays, main.ToolStripButtonExpenses, main.ToolStripButtonMarketing, main.ToolStripButtonReceivables}
            Choose(button, Sub(f) f.Close())
        Next
        Assert.Equal({"Orders.frmMain", "Orders.frmMain", "Customers.frmMain", "Employees.frmMain", "Items.frmMain", "Items.frmMain", "Items.frmMain", "Items.frmMain", "JobPacks.frmMain", "Scheduling.frmMainPage1", "ReportsAndCharts.frmMainMenuEquip", "SalesTickets.frmMain", "Suppliers.frmMain", "Bays.frmMain", "Expenses.frmMain", "Marketing.frmMain", "Receivables.frmMain"}, opened)
        ' With logins off, every module opens without an access-denied message.
        Assert.Empty(UI.Messages)
    End Sub

    <Fact>
    Public Sub ATechLoginReachesOnlyTheModulesItIsGranted()
        Dim main As frmMain = Start()
        Dim employees As New renveNix.DBGetSetCommon(Database)
        ' GetMainID makes bob's row in EmployeesMain, and the writes below fill its fields,
        ' including the password the login form checks.
        employees.GetMainID("EmployeesMain", "LoginID", "bob")
        For Each pair In {({"LoginID", "bob"}), ({"FirstName", "Bob"}), ({"FullName", "Bob Day"}), ({"TechPassword", "Pass1"})}
            employees.WriteTextSetting("EmployeesMain", pair(0), pair(1))
        Next
        ' Granted by the default login before logins are on, since Tools is still reachable then.
        Grant(main, "chkInvoicesView")
        TurnOnLogins(main)
        ForgetForms()
        main = Start(LogIn("bob", "Pass1"))
        Assert.Equal("bob", PublicLoginID)
        ' A tech with none of these rights finds Tools and Reports disabled as the main window
        ' loads.
        Assert.False(main.ToolsToolStripMenuItem.Enabled)
        Assert.False(main.ToolStripButtonReports.Enabled)
        opened.Clear()
        UI.Messages.Clear()
        Choose(main.ToolStripButtonInvoices, Sub(f) f.Close())
        ' Estimates is not granted, so it opens no form, only the message checked below. That is
        ' why no action is given here.
        Choose(main.ToolStripButtonEstimates)
        Assert.Equal({"Orders.frmMain"}, opened)
        Assert.Equal({"EstimatesAccess is Denied. Please contact your Administrator to obtain access permissions."}, UI.Messages)
        ForgetForms()
        ' Logs in as admin to grant Reports Run, then starts again as bob. The rights are read at
        ' the start, so the second run shows the new right.
        Grant(Start(LogIn("admin", "Secret1")), "chkReportsRun")
        ForgetForms()
        main = Start(LogIn("bob", "Pass1"))
        Assert.True(main.ToolStripButtonReports.Enabled)
        opened.Clear()
        Choose(main.ToolStripButtonReports, Sub(f) f.Close())
        Assert.Equal({"ReportsAndCharts.frmMainMenuEquip"}, opened)
    End Sub

    <Fact>
    Public Sub DatabaseCleanupRemovesOnlyTheSignedInLoginsPlaceholders()
        Dim main As frmMain = Start()
        ' This makes three placeholders: for the signed-in login, for bob and for no owner. The
        ' expected names show each as "*" followed by its owner. Only the signed-in login's
        ' placeholder goes.
        For Each owner In {PublicLoginID, "bob", ""}
            Call New renveNix.DBGetSetCommon(Database).GetMainID("EquipmentMain", "EquipmentName", owner)
        Next
        Choose(main.PerformMaintenanceToolStripMenuItem, Sub(f)
                                                             UI.Click(f, "btnPerformMaintenance")
                                                             f.Close()
                                                         End Sub)
        Dim names As DataRowCollection = New renveNix.GetData(Database).ReadData("select EquipmentName from EquipmentMain order by EquipmentName").Tables(0).Rows
        Assert.Equal({"*", "*bob"}, names.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub SettingsNamesTheBusinessAndActivationIsThenRefused()
        Dim main As frmMain = Start()
        ' A snapshot of the activation keys, compared at the end to show that a refused activation
        ' leaves them as they were.
        Dim keys As Object() = New renveNix.GetData(Database).ReadData("select LD2, UC, XT3, XT4 from Settings2").Tables(0).Rows(0).ItemArray
        UI.Messages.Clear()
        ' With no business name, activation opens no form and only shows this message.
        Choose(main.SoftwareActivationToolStripMenuItem)
        Assert.Equal({"You have not entered a business name.  Please click Tools/Settings and enter a business name."}, UI.Messages)
        ' A name is there already: with none, Settings asks for one in a message box as it loads.
        Call New renveNix.DBGetSetCommon(Database).WriteTextSetting("SettingsMain", "BusinessName", "Bob")
        opened.Clear()
        ' Settings loads the name written above and saves the new one over it.
        Choose(main.SettingsToolStripMenuItem, Sub(f)
                                                   UI.SetText(f, "txtBusinessName", "Bob's Repair")
                                                   UI.Click(f, "btnSaveAndClose")
                                               End Sub)
        Assert.Equal("Bob's Repair", Value(Database, "select BusinessName from SettingsMain"))
        Choose(main.SoftwareActivationToolStripMenuItem, Sub(activation)
                                                             ' The instant-activation form goes to this inner
                                                             ' action, not to a Noted one, so it is missing from
                                                             ' the opened list checked below.
                                                             UI.Click(activation, "btnInstantActivation", Sub(instant)
                                                                                                              UI.SetText(instant, "txtEmailAddress", "bob@repair.example")
                                                                                                              UI.Click(instant, "btnValidateEmail")
                                                                                                              instant.Close()
                                                                                                          End Sub)
                                                             activation.Close()
                                                         End Sub)
        ' The address is refused, so activation goes no further.
        Assert.Contains(UI.Messages, Function(m) m.StartsWith("This Email Address is not found"))
        Assert.Equal(keys, New renveNix.GetData(Database).ReadData("select LD2, UC, XT3, XT4 from Settings2").Tables(0).Rows(0).ItemArray)
        For Each item In {main.ImportToolStripMenuItem, main.PerformMaintenanceToolStripMenuItem}
            Choose(item, Sub(f) f.Close())
        Next
        ' Module access is not in this list: Settings, Activation, Import and Maintenance are the
        ' forms this test handed to noted actions.
        Assert.Equal({"Settings.frmMain2", "Tools.frmActivationsMain", "Tools.frmImport", "Tools.frmPerformMaintenance"}, opened)
    End Sub

    <Fact>
    Public Sub TheSelectedDatabaseIsUsedFromTheNextStart()
        Dim main As frmMain = Start()
        ' A copy of the database in the test's own folder, given its own business name, so the
        ' next start shows which database it read.
        Dim other As String = IO.Path.GetFullPath("other.accdb")
        IO.File.Copy("C:/SYSAFENApps/db/se/SYSAFENApps.accdb", other)
        Dim chosen As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & other & ";Persist Security Info=False;"
        Call New renveNix.DBGetSetCommon(chosen).WriteTextSetting("SettingsMain", "BusinessName", "Other Shop")
        Choose(main.SelectDatabaseToolStripMenuItem, Sub(f)
                                                         UI.SetText(f, "txtDatabasePath", other)
                                                         UI.Click(f, "btnContinue")
                                                     End Sub)
        ' The choice is saved as a full connection string, not as the path that was typed.
        Assert.Equal(chosen, BravoMex.My.MySettings.Default.PathToData)
        ForgetForms()
        Start()
        ' Cleared and saved before the checks, so a failed assert cannot leave the choice in the
        ' saved settings for later tests.
        BravoMex.My.MySettings.Default.PathToData = ""
        BravoMex.My.MySettings.Default.Save()
        ' The splash reads the business name from the chosen database, so the saved choice was
        ' used at this start.
        Assert.Equal("Licensed  To:Other Shop", Forms.frmSplash.lblLicensedTo.Text)
        Assert.Equal(chosen, PublicConnectionString)
    End Sub

    <Fact>
    Public Sub ContinuingWithNoDatabaseChosenKeepsTheOneInUse()
        Dim main As frmMain = Start()
        Dim inUse As String = PublicConnectionString
        ' Continue with the path box left as it loads.
        Choose(main.SelectDatabaseToolStripMenuItem, Sub(f) UI.Click(f, "btnContinue"))
        Dim saved As String = BravoMex.My.MySettings.Default.PathToData
        ' Restored before the checks for the same reason as in the test above.
        BravoMex.My.MySettings.Default.PathToData = ""
        BravoMex.My.MySettings.Default.Save()
        Assert.Equal("", saved)
        ' The connection in use for this run is unchanged.
        Assert.Equal(inUse, PublicConnectionString)
    End Sub

    <Fact>
    Public Sub AboutShowsTheBusinessNameAndVersion()
        Dim main As frmMain = Start()
        ' Written after the start, so About reads the name when it opens, not at start.
        Call New renveNix.DBGetSetCommon(Database).WriteTextSetting("SettingsMain", "BusinessName", "Bob's Repair")
        Dim about As New List(Of String)
        Choose(main.AboutToolStripMenuItem, Sub(f)
                                                about.Add(UI.Ctl(Of Label)(f, "lblLicensedTo").Text)
                                                about.Add(UI.Ctl(Of Label)(f, "lblVersion").Text)
                                                UI.Click(f, "btnClose")
                                            End Sub)
        Assert.Equal({"Licensed  To:Bob's Repair", "ver. 1.0"}, about)
    End Sub

    ''' <summary>Exit ends the process (End), which would end the test run too: this runs the two steps of its EndProgram.</summary>
    <Fact>
    Public Sub ExitLogsOutAndBacksUpTheDatabaseInUse()
        ' Only the first start runs here, so LiveLogins holds just the default login until LogOut.
        Start()
        ' Written before the backup, so finding this name in the backup shows that it copies the
        ' current contents.
        Call New renveNix.DBGetSetCommon(Database).WriteTextSetting("SettingsMain", "BusinessName", "Bob's Repair")
        Call New renveNix.Licensing(PublicConnectionString, PublicLoginID).LogOut()
        Call New renveNix.BackupProcs(PublicConnectionString, "se").AutoBackup()
        ' LogOut empties LiveLogins, so Value gives Nothing.
        Assert.Null(Value(Database, "select LoginID from LiveLogins"))
        ' Single requires exactly one backup file matching the pattern in the database folder.
        Dim backup As String = IO.Directory.GetFiles("C:/SYSAFENApps/db/se", "SYSAFENAppsBackup*.accdb").Single()
        Assert.Equal("Bob's Repair", Value("Data Source=" & backup, "select BusinessName from SettingsMain"))
    End Sub

    <Fact>
    Public Sub AnExpiredTrialRunsWithoutTheProModulesAndALockedOneOnlyCloses()
        Start()
        Dim settings2 As New renveNix.DBGetSetCommon(Database)
        ' A trial start date long past, so the next start finds the trial expired.
        settings2.WriteTextSetting("Settings2", "GD1", New renveNix.NcryptDcrypt().Ncrypt("1/1/2020"))
        ForgetForms()
        Dim main As frmMain = Start()
        Assert.StartsWith("This Unregistered Version has expired.", Forms.frmSplash.lblMessage.Text)
        ' An expired trial turns off the pro modules, Estimates and Job Packs here, and leaves the
        ' others, such as Customers, on.
        Assert.Equal({False, False, True}, {main.ToolStripButtonEstimates.Enabled, main.btnJobPacks.Enabled, main.ToolStripButtonCustomers.Enabled})
        ' This XT3 value locks the program at its next start.
        settings2.WriteTextSetting("Settings2", "XT3", New renveNix.NcryptDcrypt().Ncrypt("lockitdown"))
        ForgetForms()
        ' Only the splash is opened. OK is not clicked, since a locked start goes no further than
        ' the splash.
        UI.Open(Forms.frmSplash)
        ' OK's position changes on a locked start and Close is shown, so Close is the way on that
        ' the splash offers.
        Assert.Equal(5184, Forms.frmSplash.btnOK.Left)
        Assert.True(Forms.frmSplash.btnClose.Visible)
    End Sub

End Class
