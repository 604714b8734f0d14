Imports renveNix

''' <summary>
''' Main window of the application. On load it reads activation and licensing state, sets the login,
''' builds the caption and disables features by software type. A timer keeps the login alive.
''' Toolbar and menu handlers open module dialogs, most of them only after a per-module access
''' check. Closing the window logs out, runs an automatic backup and ends the process.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Filled in Load from ActivationProcs2 and passed to CheckDuplicatedLogin, both at load and on
    ''' every tim5Minute tick.
    ''' </summary>
    Dim intMultiUser As Integer
    Dim strMultiUser As String
    Dim strAppType As String
    Dim strModuleToAccess As String

    ' #### for debugging purposes;  else globally set to false
    Dim booExitFirstRun As Boolean

#Region " Main Form Load "
    ''' <summary>
    ''' The order of steps matters. CheckIfTrial can overwrite PublicSoftwareType, so it runs before
    ''' SetupCaption and SoftwareTypeDisables read that value. ValidateLogin settles PublicLoginID
    ''' before the Licensing object is built with it.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.StartPosition = FormStartPosition.CenterScreen
        ' Hides the splash screen once the main form starts loading.
        My.Forms.frmSplash.Visible = False

        ' ValidateLogin assigns the same ID again before any licensing call reads it.
        PublicLoginID = "melraVio"   ' for testing

        Me.StartPosition = FormStartPosition.CenterScreen

        Dim ap As New ActivationProcs2(PublicConnectionString)
        ' CBool turns any nonzero software type into True and 0 into False. Types 5, 10 and 15 all
        ' pass True here.
        ap.GetMultiUserAndSoftwareType(CBool(PublicSoftwareType))
        strMultiUser = ap.strMultiUser
        intMultiUser = ap.intMultiUser

        ' #### 2010-07-16
        Dim rp As New RegistrationProcs

        ' Runs before every later software-type check in this method, because it may replace
        ' PublicSoftwareType with the value decoded from settings.
        CheckIfTrial()

        ' The timers start before login. tim5Minute first fires one interval later, by which time
        ' Load has finished.
        SetupTimers()
        Me.SelectDatabaseToolStripMenuItem.Visible = True

        ' Must come before the Licensing constructor, which takes PublicLoginID as it stands at
        ' that moment.
        ValidateLogin()
        Dim l As New Licensing(PublicConnectionString, PublicLoginID)
        ' LogIn, CheckLoginPingTime, CheckDuplicatedLogin and PingLiveLogins all run on this one
        ' Licensing instance, bound to the login ID settled above.
        l.LogIn()

        ' Runs after ValidateLogin, because the caption depends on booPublicValidateLogin and the
        ' login ID.
        SetupCaption()
        l.CheckLoginPingTime()

        l.CheckDuplicatedLogin(intMultiUser)
        l.PingLiveLogins()

        ' This reset happens before any first-run dialog, so FirstRunSetup starts with the flag
        ' cleared.
        booExitFirstRun = False

        ' SoftwareTypeDisables runs after this. For type 15 it disables Reports even when
        ' AllowModify just enabled it, so the software-type rule wins.
        ValidateSecurity()

        Me.SoftwareTypeDisables()

        If booPublicFirstRun = True Then Me.ViewQuickStartVideo()

    End Sub
#End Region

#Region " Main Form Form Closing, Exit "
    ''' <summary>
    ''' One handler serves the toolbar button, the menu item and FormClosed. A click ends the
    ''' process through End inside EndProgram, so FormClosed does not fire for that exit. Closing
    ''' the window by other means reaches EndProgram through FormClosed.
    ''' </summary>
    Private Sub ToolStripButtonExit_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonExit.Click, ExitToolStripMenuItem.Click, Me.FormClosed

        EndProgram()

    End Sub

    ''' <summary>
    ''' The logout runs before the backup. End then stops the process at once, so no further form
    ''' events or Finally blocks run.
    ''' </summary>
    Private Sub EndProgram()


        Dim l As New Licensing(PublicConnectionString, PublicLoginID)
        l.LogOut()

        ' The "se" initials passed here are the same ones most module dialogs receive.
        Dim ap As New BackupProcs(PublicConnectionString, "se")

        ap.AutoBackup()

        End

    End Sub
#End Region

    ''' <summary>
    ''' Intervals are in milliseconds. 10000 is 10 seconds and 100000 is 100 seconds, so tim5Minute
    ''' ticks every 10 seconds.
    ''' </summary>
    Private Sub SetupTimers()

        timBusinessName.Enabled = True
        timBusinessName.Interval = 10000

        tim10Minute.Enabled = True
        tim10Minute.Interval = 100000

        tim5Minute.Enabled = True
        tim5Minute.Interval = 10000

    End Sub

    ''' <summary>
    ''' Decrypts the ValidateLogin setting and compares it with a fixed text. Both branches assign
    ''' the same login ID. Only a matching setting sets booPublicValidateLogin and shows the login
    ''' dialog modally before Load goes on.
    ''' </summary>
    Private Sub ValidateLogin()

        Dim n As New NcryptDcrypt
        Dim vp As New DBGetSetCommon(PublicConnectionString)


        ' The result is held as Object, so the comparison below is a late-bound string comparison.
        Dim objValidateLogin As Object = n.Dcrypt(vp.GetStringSetting("SettingsMain", "ValidateLogin"))

        If objValidateLogin = "validateloginyes" Then
            PublicLoginID = "melraVio"
            booPublicValidateLogin = True
            My.Forms.frmToolsLogin.ShowDialog()
        Else
            PublicLoginID = "melraVio"
        End If

        ' disable certain navigation buttons based on login account ID
        If PublicLoginID <> "melraVio" And PublicLoginID <> "admin" Then
            ' Any login other than the two fixed IDs loses the whole Tools menu, including import,
            ' security and maintenance.
            Me.ToolsToolStripMenuItem.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' With the 10000 ms interval set in SetupTimers, these three licensing calls repeat every 10
    ''' seconds while the form is open.
    ''' </summary>
    Private Sub tim5Minute_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tim5Minute.Tick

        Dim l As New Licensing(PublicConnectionString, PublicLoginID)
        l.CheckDuplicatedLogin(intMultiUser)
        l.PingLiveLogins()
        l.CheckLoginPingTime()

    End Sub

    ''' <summary>
    ''' Updates LastPing for the row matching this login and machine name. Both values have quotes
    ''' doubled so they stay inside their SQL literals, and the timestamp is formatted by
    ''' TranslateDates.
    ''' </summary>
    Private Sub PingLiveLogins()

        'tests to make sure the active user is logged in
        Dim tp As New TranslateDates

        Dim strSQL As String = String.Empty

        strSQL = _
        "Update LiveLogins SET LastPing = '" & tp.MakeUSDateLongDate(CStr(Date.Now)) & _
        "' where LoginID='" & PublicLoginID.Replace("'", "''") & _
        "' and MachineName='" & Environment.MachineName.ToString.Replace("'", "''") & "'"

        ' The label passed to RunSQL is the form caption, a colon and the method name.
        RunSQL(strSQL, Me.Text.ToString + ":" + System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

    ''' <summary>
    ''' Shows the expiry message on every tick once SetupSoftwareExpiredRoutine has enabled the
    ''' timer. At 30000 ms that is every 30 seconds.
    ''' </summary>
    Private Sub timSoftwareExpired_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSoftwareExpired.Tick

        MsgBox("This 'Trialware' has expired." + vbCrLf + _
               "Go to http://www.vendor.example to obtain Purchasing information.", MsgBoxStyle.Exclamation)

    End Sub

    ''' <summary>
    ''' The module name is joined directly to the text. For example, "Customers" gives
    ''' "CustomersAccess is Denied. ...".
    ''' </summary>
    Public Sub SecurityAccessDenied(ByVal moduleToAccess As Object)

        MsgBox(moduleToAccess & "Access is Denied. Please contact your Administrator to obtain access permissions.", _
               MsgBoxStyle.OkOnly)

    End Sub

    ''' <summary>
    ''' Encrypts a fixed marker with NcryptDcrypt and stores it under key XT3 of Settings2.
    ''' </summary>
    Private Sub LockItDown()

        Dim vp As New DBGetSetCommon(PublicConnectionString)
        Dim n As New NcryptDcrypt
        vp.WriteTextSetting("Settings2", "XT3", n.Ncrypt("lockitdown"))

    End Sub


    ''' <summary>
    ''' Reports is enabled only when AllowModify grants the Reports module. The Reports click
    ''' handler does no access check of its own, so this button state is the only gate.
    ''' </summary>
    Private Sub ValidateSecurity()

        Dim s As New Security(PublicConnectionString)
        If s.AllowModify("Reports", PublicLoginID) Then
            Me.ToolStripButtonReports.Enabled = True
        Else
            Me.ToolStripButtonReports.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Shows the eight startup dialogs modally, in order. booExitFirstRun is checked before the
    ''' first dialog and after each of the next six. Setting it True during any of them skips every
    ''' dialog still to come.
    ''' </summary>
    Public Sub FirstRunSetup()

        If booExitFirstRun = True Then Exit Sub

        My.Forms.frmStartup1.ShowDialog()          ' name your business
        If booExitFirstRun = True Then Exit Sub

        My.Forms.frmStartup2.ShowDialog()          ' setup default folders
        If booExitFirstRun = True Then Exit Sub

        My.Forms.frmStartup3.ShowDialog()          ' importer backup file or current active database
        If booExitFirstRun = True Then Exit Sub

        My.Forms.frmStartup4.ShowDialog()          ' configure multi-user vs single user
        If booExitFirstRun = True Then Exit Sub

        My.Forms.frmStartup5.ShowDialog()          ' setup quickbooks export
        If booExitFirstRun = True Then Exit Sub

        My.Forms.frmStartup6.ShowDialog()          ' setup security
        If booExitFirstRun = True Then Exit Sub

        My.Forms.frmStartup7.ShowDialog()          ' setup email smtp
        If booExitFirstRun = True Then Exit Sub

        ' No flag check follows the last dialog, since nothing runs after it.
        My.Forms.frmStartup8.ShowDialog()          ' register software

    End Sub

    ''' <summary>
    ''' 30000 ms, so the expiry message repeats every 30 seconds.
    ''' </summary>
    Private Sub SetupSoftwareExpiredRoutine()

        timSoftwareExpired.Enabled = True
        timSoftwareExpired.Interval = 30000

    End Sub

    ''' <summary>
    ''' Builds the caption in steps. The validate-login branch sets the caption with the user shown.
    ''' Software type 10 or 5 then replaces it with a caption that has no user. The version is
    ''' always appended last. Any other type keeps the caption set so far.
    ''' </summary>
    Public Sub SetupCaption()


        Dim vp As New DBGetSetCommon(PublicConnectionString)

        ' get the version
        Dim myFileVersionInfo As System.Diagnostics.FileVersionInfo = _
            System.Diagnostics.FileVersionInfo.GetVersionInfo( _
            System.Reflection.Assembly.GetExecutingAssembly().Location)

        Dim strVersion As String

        ' Only the major and build parts are used. Major 3 and build 12 give "ver. 3.12", with the
        ' minor part left out.
        strVersion = "ver. " & myFileVersionInfo.FileMajorPart & "." & myFileVersionInfo.FileBuildPart

        myFileVersionInfo = Nothing


        ' The fixed login ID is shown as "Admin" in the caption, and any other ID is shown as it
        ' is.
        Dim strReturnedLoginID As String = PublicLoginID

        If PublicLoginID = "melraVio" Then
            strReturnedLoginID = "Admin"
        End If

        If booPublicValidateLogin = True Then

            Me.Text = vp.GetStringSetting("SettingsMain", "BusinessName") & " - CALDAVIO Equipment Repair Pro - User: " & strReturnedLoginID

        End If

        ' get the softwaretype and change the title
        If PublicSoftwareType = 10 Then
            Me.Text = vp.GetStringSetting("SettingsMain", "BusinessName") & " - CALDAVIO Equipment Repair Express"
        ElseIf PublicSoftwareType = 5 Then
            Me.Text = vp.GetStringSetting("SettingsMain", "BusinessName") & " - CALDAVIO Equipment Repair Professional "
        End If

        Me.Text = Me.Text + " " + strVersion

    End Sub

    ''' <summary>
    ''' For type 10 it disables the security and makes-and-models menu items.
    ''' </summary>
    Private Sub SetupMenu()
        If PublicSoftwareType = 10 Then
            'auto paint
            Me.SecurityToolStripMenuItem1.Enabled = False
            Me.VehicleMakesAndModelsToolStripMenuItem.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Types 10 and 15 share the first block, and type 15 then turns off more buttons. Controls
    ''' disabled in both blocks simply stay disabled.
    ''' </summary>
    Private Sub SoftwareTypeDisables()
        ' if auto paint, then disable misc/job packs
        ' may not need code;  just have new pages that do not show Misc/JobPacks etc
        If PublicSoftwareType = 10 Or PublicSoftwareType = 15 Then
            Me.ToolStripButtonMiscItems.Enabled = False
            Me.btnSublets.Enabled = False
            Me.btnJobPacks.Enabled = False
            Me.ToolStripButtonSched.Enabled = False
            Me.ToolStripButtonBays.Enabled = False
            Me.ToolStripButtonSuppliers.Enabled = False
            Me.ToolStripButtonExpenses.Enabled = False
            Me.ToolStripButtonMarketing.Enabled = False
            Me.ToolStripButtonSalesTickets.Enabled = False
        End If

        If PublicSoftwareType = 15 Then

            Me.ToolStripButtonEstimates.Enabled = False
            Me.ToolStripButtonTechs.Enabled = False
            Me.ToolStripButtonLabor.Enabled = False
            Me.ToolStripButtonParts.Enabled = False

            Me.ToolStripButtonReports.Enabled = False
            Me.ToolStripButtonSalesTickets.Enabled = False
            Me.ToolStripButtonSuppliers.Enabled = False
            Me.ToolStripButtonExpenses.Enabled = False
            Me.ToolStripButtonMarketing.Enabled = False
            Me.ToolStripButtonReceivables.Enabled = False


        End If


    End Sub

    ''' <summary>
    ''' On Yes, opens the quick-start page through Utils.DisplayURL. No then does nothing.
    ''' </summary>
    Private Sub ViewQuickStartVideo()

        ' first time this form is run

        Dim vp As New Utils
        Dim mySR As DialogResult
        Dim strMessage As String

        strMessage = "View QuickStart Video?"

        mySR = MessageBox.Show(strMessage, "", MessageBoxButtons.YesNo)

        If mySR.Equals(DialogResult.Yes) Then
            vp.DisplayURL("http://www.product.example/videos/sa_quickstart.html")
        End If

    End Sub

#Region " Suppliers Click "
    ''' <summary>
    ''' Opens the dialog without an AllowAccessToModule check. Whether the button can be used
    ''' depends only on SoftwareTypeDisables.
    ''' </summary>
    Private Sub ToolStripButtonSuppliers_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonSuppliers.Click

        Dim frm As New Suppliers.frmMain(PublicConnectionString, "se", PublicLoginID)
        frm.ShowDialog()
    End Sub
#End Region

#Region " Bays Click "
    ''' <summary>
    ''' Passes "sa" as the app initials. The Bays form stores them and loads its icon from a file
    ''' named after them, here "sa.ico".
    ''' </summary>
    Private Sub ToolStripButtonBays_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonBays.Click

        Dim frm As New Bays.frmMain(PublicConnectionString, "sa", PublicLoginID)
        frm.ShowDialog()
    End Sub
#End Region

#Region " Customers Click "
    Private Sub ToolStripButtonCustomers_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonCustomers.Click

        Dim s As New Security(PublicConnectionString)
        If s.AllowAccessToModule("Customers", PublicLoginID) = False Then
            SecurityAccessDenied("Customers")
            Exit Sub
        End If

        ' The software type is passed on, so the Customers form can adapt to the edition.
        Dim frm As New Customers.frmMain(PublicConnectionString, "se", PublicLoginID, Enums.EquipmentTypes.Equipment, PublicSoftwareType)
        frm.ShowDialog()

    End Sub
#End Region

#Region " Techs Click "
    Private Sub ToolStripButtonTechs_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonTechs.Click

        Dim s As New Security(PublicConnectionString)
        If s.AllowAccessToModule("Employees", PublicLoginID) = False Then
            SecurityAccessDenied("Employees")
            Exit Sub
        End If

        Dim frm As New Employees.frmMain(PublicConnectionString, "se", PublicLoginID)

        frm.ShowDialog()

    End Sub
#End Region

#Region " ToolstripButtonLabor_Click "
    Private Sub ToolStripButtonLabor_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonLabor.Click

        Dim s As New Security(PublicConnectionString)
        If s.AllowAccessToModule("Labor", PublicLoginID) = False Then
            SecurityAccessDenied("Labor")
            Exit Sub
        End If

        Dim frm As New Items.frmMain(PublicConnectionString, "se", PublicLoginID, Enums.ItemTypes.Labor, PublicSoftwareType)
        frm.ShowDialog()


    End Sub
#End Region

#Region " ToolStripButtonParts_Click "
    Private Sub ToolStripButtonParts_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonParts.Click

        Dim s As New Security(PublicConnectionString)
        If s.AllowAccessToModule("Parts", PublicLoginID) = False Then
            SecurityAccessDenied("Parts")
            Exit Sub
        End If

        Dim frm As New Items.frmMain(PublicConnectionString, "se", PublicLoginID, Enums.ItemTypes.Parts, PublicSoftwareType)

        frm.ShowDialog()

    End Sub
#End Region


#Region " Sublets Click "
    Private Sub btnSublets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSublets.Click

        ' check for access
        Dim s As New Security(PublicConnectionString)
        If s.AllowAccessToModule("Sublets", PublicLoginID) = False Then
            SecurityAccessDenied("Sublets")
            Exit Sub
        End If

        Dim frm As New Items.frmMain(PublicConnectionString, "se", PublicLoginID, Enums.ItemTypes.Sublets, PublicSoftwareType)

        frm.ShowDialog()


    End Sub
#End Region

#Region " Misc Items Click "
    Private Sub ToolStripButtonMiscItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripButtonMiscItems.Click

        Dim s As New Security(PublicConnectionString)
        If s.AllowAccessToModule("MiscItems", PublicLoginID) = False Then
            SecurityAccessDenied("MiscItems")
            Exit Sub
        End If

        ' A second guard for type 10. SoftwareTypeDisables already disables this button for that
        ' type, so this matters only if the button is enabled again or the handler is called
        ' directly.
        If PublicSoftwareType = 10 Then
            Dim u As New Utils
            u.ExpressVersion()
            Exit Sub
        End If


        Dim frm As New Items.frmMain(PublicConnectionString, "se", PublicLoginID, Enums.ItemTypes.MiscItems, PublicSoftwareType)

        frm.ShowDialog()


    End Sub
#End Region

#Region " JobPacks Click "
    Private Sub btnJobPacks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJobPacks.Click

        Dim s As New Security(PublicConnectionString)
        If s.AllowAccessToModule("JobPacks", PublicLoginID) = False Then
            SecurityAccessDenied("JobPacks")
            Exit Sub
        End If

        If PublicSoftwareType = 10 Then
            Dim u As New Utils
            u.ExpressVersion()
            Exit Sub
        End If

        Dim frm As New JobPacks.frmMain(PublicConnectionString, "se", PublicLoginID)

        frm.ShowDialog()

    End Sub
#End Region

#Region " SalesTickets Click "
    Private Sub ToolStripButtonSalesTickets_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonSalesTickets.Click

        Dim s As New Security(PublicConnectionString)
        If s.AllowAccessToModule("SalesTickets", PublicLoginID) = False Then
            SecurityAccessDenied("SalesTickets")
            Exit Sub
        End If

        If PublicSoftwareType = 10 Then
            Dim u As New Utils
            u.ExpressVersion()
            Exit Sub
        End If

        Dim frm As New SalesTickets.frmMain(PublicConnectionString, "se", PublicLoginID)

        frm.ShowDialog()

    End Sub
#End Region

#Region " Estimates/Invoices Click "
    Private Sub ToolStripButtonEstimates_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonEstimates.Click

        Dim s As New Security(PublicConnectionString)
        If s.AllowAccessToModule("Estimates", PublicLoginID) = False Then
            SecurityAccessDenied("Estimates")
            Exit Sub
        End If


        Dim frm As New Orders.frmMain(PublicConnectionString, "se", PublicLoginID, Enums.OrderTypes.Estimate, PublicSoftwareType)

        frm.ShowDialog()
    End Sub
    Private Sub ToolStripButtonInvoices_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonInvoices.Click

        Dim s As New Security(PublicConnectionString)
        If s.AllowAccessToModule("Invoices", PublicLoginID) = False Then
            ' The denial message shows "Invoice", while the access check uses the module name
            ' "Invoices".
            SecurityAccessDenied("Invoice")
            Exit Sub
        End If

        Dim frm As New Orders.frmMain(PublicConnectionString, "se", PublicLoginID, Enums.OrderTypes.Invoice, PublicSoftwareType)

        frm.ShowDialog()

    End Sub
#End Region

#Region " Appts/Scheduling Bypass using code "

    ''' <summary>
    ''' Default workday start and end times are written before the access check. They are therefore
    ''' saved even when access is then denied.
    ''' </summary>
    Private Sub ToolStripButtonSched_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles ToolStripButtonSched.Click

        '#### 2012-05-05 moved code from another click events into here
        ' ####' normal processing
        Dim dp As New DBGetSetSettings(PublicConnectionString)
        Dim strWorkdayStartTime As String = dp.WorkdayStartTime

        Dim ht As New ApptProcs(PublicConnectionString)

        ' if no workdaystarttime, then populate 8 - 5
        If strWorkdayStartTime = "" Then
            ht.WriteGenericStartTime()
        End If

        ' A start time and an end time are each filled on their own, so a missing end time is
        ' written even when a start time exists.
        If (IsDBNull(dp.WorkdayEndTime)) Or (dp.WorkdayEndTime = "") Then
            ht.WriteGenericEndTime()
        End If

        Dim s As New Security(PublicConnectionString)
        If s.AllowAccessToModule("Scheduling", PublicLoginID) = False Then
            SecurityAccessDenied("Scheduling")
            Exit Sub
        End If

        Dim frm As New Scheduling.frmMainPage1(PublicConnectionString, "se", PublicLoginID, PublicSoftwareType)
        frm.ShowDialog()

    End Sub
#End Region

#Region " sysafenSoft click"

    ''' <summary>
    ''' Opens the support site in the browser through Utils.DisplayURL.
    ''' </summary>
    Private Sub ToolStripButtonbbtSoft_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)
        Dim dp As New Utils
        dp.DisplayURL("http://support.example")
    End Sub

#Region " Software Activation Menu "
    ''' <summary>
    ''' A business name must already exist before the activation dialog opens. Otherwise the user is
    ''' told where to enter one.
    ''' </summary>
    Private Sub SoftwareActivationToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles SoftwareActivationToolStripMenuItem.Click

        ' check to make sure business name is not blank
        ' if so, then alert user
        Dim ap3 As New ActivationProcs2(PublicConnectionString)
        Dim strBusinessName As String = ap3.GetBusinessName()

        If strBusinessName = String.Empty Then
            MsgBox("You have not entered a business name.  " _
            + "Please click Tools/Settings and enter a business name.")
            Exit Sub
        End If

        ' instead of what the enum states;  hardcode to do less with any issues with activating
        Dim frm As New Tools.frmActivationsMain(PublicConnectionString, "se", _
        10, "2014")

        frm.ShowDialog()


    End Sub
#End Region
#End Region

#Region " Settings Click "

    ''' <summary>
    ''' The settings form gets the current software type, the "se" initials and the EquipmentRepair
    ''' application name.
    ''' </summary>
    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click

        Dim frm As New Settings.frmMain2(PublicConnectionString, PublicSoftwareType, "se", Enums.ApplicationName.EquipmentRepair, PublicLoginID)
        frm.ShowDialog()

    End Sub

#End Region

#Region " Tools Menu "
    ''' <summary>
    ''' These Tools handlers pass PublicAppInitials and do no module access check. ValidateLogin
    ''' disables the Tools menu for other logins instead.
    ''' </summary>
    Private Sub ImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportToolStripMenuItem.Click
        Dim frm As New Tools.frmImport(PublicConnectionString, PublicAppInitials, PublicLoginID)
        frm.ShowDialog()
    End Sub

    Private Sub SecuritySettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecuritySettingsToolStripMenuItem.Click
        Dim frm As New Tools.frmSecuritySettings(PublicConnectionString, PublicAppInitials)
        frm.ShowDialog()
    End Sub

    Private Sub ModuleAccessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModuleAccessToolStripMenuItem.Click
        Dim frm As New Tools.frmSecurityModuleAccess(PublicConnectionString, PublicAppInitials)
        frm.ShowDialog()
    End Sub

    Private Sub VehicleMakesAndModelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VehicleMakesAndModelsToolStripMenuItem.Click
        Dim frm As New Tools.frmEquipmentMakesModels(PublicConnectionString, PublicAppInitials)
        frm.ShowDialog()
    End Sub

    Private Sub PerformMaintenanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformMaintenanceToolStripMenuItem.Click
        Dim frm As New Tools.frmPerformMaintenance(PublicConnectionString, PublicAppInitials, PublicLoginID)
        frm.ShowDialog()
    End Sub
#End Region

#Region " About Click "
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        Dim frm As New frmAbout
        frm.ShowDialog()

    End Sub
#End Region

#Region " Reports Click "
    ''' <summary>
    ''' No access check here. ValidateSecurity and SoftwareTypeDisables control whether this button
    ''' can be clicked.
    ''' </summary>
    Private Sub ToolStripButtonReports_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonReports.Click

        Dim frm As New ReportsAndCharts.frmMainMenuEquip(PublicConnectionString, "se")
        frm.ShowDialog()


    End Sub
#End Region

#Region " Expenses Click "
    Private Sub ToolStripButtonExpenses_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonExpenses.Click

        Dim frm As New Expenses.frmMain(PublicConnectionString, "se", PublicLoginID)
        frm.ShowDialog()

    End Sub
#End Region

#Region " Marketing Click "
    Private Sub ToolStripButtonMarketing_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonMarketing.Click

        Dim frm As New Marketing.frmMain(PublicConnectionString, "se", PublicLoginID)
        frm.ShowDialog()

    End Sub
#End Region

#Region " Receivables Click "
    Private Sub ToolStripButtonReceivables_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButtonReceivables.Click

        Dim frm As New Receivables.frmMain(PublicConnectionString, "se", PublicLoginID)
        frm.ShowDialog()

    End Sub
#End Region

#Region " Licensing "
    ''' <summary>
    ''' Reads the encrypted LD2 setting and decrypts it. Unless the software type is already 15, it
    ''' maps that text to a software type through ApplicationIdentity. A decrypted value of "trial"
    ''' shows the unregistered-software dialog modally.
    ''' </summary>
    Sub CheckIfTrial()

        Dim n As New NcryptDcrypt
        Dim vp As New DBGetSetCommon(PublicConnectionString)

        ' first time load, check if this is a trial
        strAppType = vp.GetSettings2("LD2")

        strAppType = n.Dcrypt(strAppType)

        ' Type 15 is kept as it is, so the stored app type cannot replace it.
        If PublicSoftwareType <> 15 Then    ' if importing, then no lisence issues;  this was a convenient hack
            Dim ai As New ApplicationIdentity
            PublicSoftwareType = ai.GetSoftwareTypeEnum(strAppType)
        End If


        If strAppType = "trial" Then
            My.Forms.frmUnregisteredSoftware.ShowDialog()
        End If

    End Sub


#End Region
#Region " All Help Menus"
    ''' <summary>
    ''' Each help item passes a bare PDF file name to Utils.RunExternalProgram, so the file is
    ''' looked up by that relative name.
    ''' </summary>
    Private Sub OverviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverviewToolStripMenuItem.Click

        Dim ru As New Utils
        ru.RunExternalProgram("overview.pdf")

    End Sub

    Private Sub EstimatesRepairOrdersInvoicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstimatesRepairOrdersInvoicesToolStripMenuItem.Click
        Dim ru As New Utils
        ru.RunExternalProgram("estimatesinvoices.pdf")

    End Sub

    Private Sub CustomersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomersToolStripMenuItem.Click
        Dim ru As New Utils
        ru.RunExternalProgram("customers.pdf")

    End Sub

    Private Sub TechniciansToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TechniciansToolStripMenuItem.Click
        Dim ru As New Utils
        ru.RunExternalProgram("employees.pdf")

    End Sub

    Private Sub PartsToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartsToolStripMenuItem2.Click
        Dim ru As New Utils
        ru.RunExternalProgram("partsproducts.pdf")

    End Sub

    Private Sub LaborToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaborToolStripMenuItem2.Click
        Dim ru As New Utils
        ru.RunExternalProgram("laborservices.pdf")

    End Sub

    Private Sub SubletsFuelOilMiscToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubletsFuelOilMiscToolStripMenuItem.Click
        Dim ru As New Utils
        ru.RunExternalProgram("subletsmiscitemsfueloil.pdf")

    End Sub

    Private Sub SuppliersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuppliersToolStripMenuItem.Click
        Dim ru As New Utils
        ru.RunExternalProgram("suppliers.pdf")

    End Sub

    Private Sub SoftwareActivationToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoftwareActivationToolStripMenuItem1.Click
        Dim ru As New Utils
        ru.RunExternalProgram("softwareactivation.pdf")

    End Sub

    Private Sub VehicleDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VehicleDatabaseToolStripMenuItem.Click
        Dim ru As New Utils
        ru.RunExternalProgram("VehicleDatabase.pdf")

    End Sub

    Private Sub JobPacksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobPacksToolStripMenuItem.Click
        Dim ru As New Utils
        ru.RunExternalProgram("JobPacks.pdf")

    End Sub

    Private Sub MaintenanceSchedulingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaintenanceSchedulingToolStripMenuItem.Click
        Dim ru As New Utils
        ru.RunExternalProgram("MaintenanceScheduling.pdf")

    End Sub

    Private Sub SecurityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecurityToolStripMenuItem.Click
        Dim ru As New Utils
        ru.RunExternalProgram("Security.pdf")

    End Sub

    ''' <summary>
    ''' Lets the user pick a different Access database. This item is made visible in Load.
    ''' </summary>
    Private Sub SelectDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectDatabaseToolStripMenuItem.Click

        Dim frm As New frmToolsSelectAccessDatabase
        frm.ShowDialog()

    End Sub

#End Region

End Class
