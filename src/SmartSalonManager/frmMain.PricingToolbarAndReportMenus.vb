Imports renveNix

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "CleanupJunk"
    Private Sub ChangeBackToNormalPrice()
        'clean out sale items
        Dim objTranslatedDates As New TranslateDates
        Try
            ' Today's date is written into the SQL as text returned by MakeUSDate, placed in
            ' quotes, and compared against SaleEndDate. Only rows still marked 'Sales Pricing'
            ' whose end date falls before that value are read.
            strSQL = "select ID, Price, SalePrice, SaleStartDate, SaleEndDate, NormalPrice, CurrentPricingType " & _
                     "from ItemsMain " & _
                     "where ItemType='Services' and CurrentPricingType = 'Sales Pricing' and '" & objTranslatedDates.MakeUSDate(Date.Now.ToShortDateString) & "' > SaleEndDate"
            ' The connection is opened by Using, so it is disposed even if the reader throws. The
            ' explicit Close calls below run only on the normal path.
            Using cn As New OleDb.OleDbConnection(strPublicConnectionString)
                cn.Open()
                Dim cmd As New OleDb.OleDbCommand(strSQL, cn)
                Dim oRead As OleDb.OleDbDataReader
                Dim strSQLUpdate As String
                oRead = cmd.ExecuteReader
                Do While oRead.Read
                    ' Each row is checked again in code against the current moment before any
                    ' price is changed.
                    If oRead("SaleEndDate") < Date.Now Then
                        ' Val reads both values as numbers before they are compared. Only rows
                        ' whose Price differs from SalePrice are updated. With Price 20 and
                        ' SalePrice 15 the row is reset. With both at 15 it keeps Sales Pricing
                        ' and is picked up again on the next run.
                        If Val(oRead("Price")) <> Val(oRead("SalePrice")) Then
                            ' NormalPrice and ID go into the statement without quotes, as numeric
                            ' literals. For a row with NormalPrice 25 and ID 7 this produces
                            ' "Update ItemsMain SET Price=25, CurrentPricingType='Normal Pricing'
                            ' where ID=7".
                            strSQLUpdate = ("Update ItemsMain SET Price=" & oRead("NormalPrice") & ", CurrentPricingType='Normal Pricing' where ID=" & oRead("ID"))
                            ' The second argument tags the statement with the form name and this
                            ' method's name, both read at run time through reflection.
                            RunSQL(strSQLUpdate, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
                        End If
                    End If
                Loop
                oRead.Close()
                cn.Close()
            End Using
        Catch ex As Exception
            ' The procedure name in the log comes from the shared strPublicProcedureName. This
            ' method never assigns it, so the log shows whatever value was last stored there.
            LogError(Me.Name & ": " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
        ' Each pass has its own Try, so an error in one pass is logged and the next pass still
        ' runs.
        Try
            ' This pass has no ItemType filter, so it takes Sales Pricing rows of every item type.
            strSQL = "select ID, Price, SalePrice, SaleStartDate, SaleEndDate, NormalPrice, CurrentPricingType " & _
                     "from ItemsMain " & _
                     "where CurrentPricingType = 'Sales Pricing' and '" & objTranslatedDates.MakeUSDate(Date.Now.ToShortDateString) & "' > SaleEndDate"



            ' This pass uses its own connection, command and reader. Otherwise its steps match the
            ' first pass.
            Using cn2 As New OleDb.OleDbConnection(strPublicConnectionString)

                cn2.Open()
                Dim cmd2 As New OleDb.OleDbCommand(strSQL, cn2)
                Dim oRead2 As OleDb.OleDbDataReader
                Dim strSQLUpdate2 As String
                oRead2 = cmd2.ExecuteReader
                Do While oRead2.Read
                    If oRead2("SaleEndDate") < Date.Now Then
                        If Val(oRead2("Price")) <> Val(oRead2("SalePrice")) Then
                            strSQLUpdate2 = ("Update ItemsMain SET Price=" & oRead2("NormalPrice") & ", CurrentPricingType='Normal Pricing' where ID=" & oRead2("ID"))
                            RunSQL(strSQLUpdate2, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
                        End If
                    End If
                Loop
                oRead2.Close()
                cn2.Close()
            End Using
        Catch ex As Exception
            LogError(Me.Name & ": " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
        Try
            ' The last pass is limited to ItemType 'Product' and repeats the same expiry check,
            ' price comparison and update.
            strSQL = "select ID, Price, SalePrice, SaleStartDate, SaleEndDate, NormalPrice, CurrentPricingType " & _
                     "from ItemsMain " & _
                     "where ItemType='Product' and CurrentPricingType = 'Sales Pricing' and '" & objTranslatedDates.MakeUSDate(Date.Now.ToShortDateString) & "' > SaleEndDate"
            Using cn As New OleDb.OleDbConnection(strPublicConnectionString)
                cn.Open()
                Dim cmd As New OleDb.OleDbCommand(strSQL, cn)
                Dim oRead As OleDb.OleDbDataReader
                Dim strSQLUpdate As String
                oRead = cmd.ExecuteReader
                Do While oRead.Read
                    If oRead("SaleEndDate") < Date.Now Then
                        If Val(oRead("Price")) <> Val(oRead("SalePrice")) Then
                            strSQLUpdate = ("Update ItemsMain SET Price=" & oRead("NormalPrice") & ", CurrentPricingType='Normal Pricing' where ID=" & oRead("ID"))
                            RunSQL(strSQLUpdate, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
                        End If
                    End If
                Loop
                oRead.Close()
                cn.Close()
            End Using
        Catch ex As Exception
            LogError(Me.Name & ": " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Sub
#End Region

#Region "HandlesEventsLite"
    ''' <summary>
    ''' Each tick runs the employee-count check first and then the product and service count check.
    ''' </summary>
    Private Sub timLicenseCompliance_Tick(sender As System.Object, e As System.EventArgs) Handles timLicenseCompliance.Tick
        'Use the max employees in the lic enum to keep the user in budget
        LicenceComplianceCheckEmployeeCount()
        LicenceComplianceCheckProductServiceCount()
    End Sub

    Private Sub ManualToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ManualToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' Lets the user pick the database file to back up and stores its full path in strDBToBackup.
    ''' The filter matches only files named SYSAFENApps.mdb, and the dialog opens in a fixed folder.
    ''' CheckFileExists stops a path to a missing file from being accepted. On Cancel, FileName
    ''' stays at its default empty string, and that empty string is stored.
    ''' </summary>
    Private Sub GetDBToBackup()
        Dim fileOpener As New OpenFileDialog()
        Dim folderName As String = ""
        With fileOpener
            .Filter = "SYSAFEN Applications Database | SYSAFENApps.mdb"
            .Title = "Select Database File"
            .Multiselect = False
            .CheckFileExists = True
            .InitialDirectory = "C:\SYSAFENApps\db"
            .ShowDialog()
            Dim shortfilenam As String
            shortfilenam = System.IO.Path.GetFileName(.FileName)
            strDBToBackup = .FileName
            ' The dialog is disposed only after its FileName has been copied into strDBToBackup.
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Fills strBackupFolderName from the form's FolderBrowserDialog1. The dialog is rooted at and
    ''' opens on the desktop, with no New Folder button. The field changes only when the user
    ''' presses OK, so on Cancel it keeps any earlier value.
    ''' </summary>
    Private Sub GetBackupToFolderName()
        FolderBrowserDialog1.Description =
            "Please select a folder for the download."
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.RootFolder =
            Environment.SpecialFolder.Desktop
        FolderBrowserDialog1.SelectedPath = My.Computer.FileSystem.SpecialDirectories.Desktop
        If FolderBrowserDialog1.ShowDialog() =
         Windows.Forms.DialogResult.OK Then
            strBackupFolderName = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.ShowDialog()

    End Sub

    Private Sub Button1_Click_4(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub ClientLabelsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClientLabelsToolStripMenuItem.Click

    End Sub
    ''' <summary>
    ''' Turns off sixteen report and sales menu items. The monthly sales, last-calendar-month,
    ''' last-calendar-year and list reports are not in this set and keep their current state.
    ''' </summary>
    Private Sub LiteDisables()
        LastVisitToolStripMenuItem.Enabled = False
        NoShowsToolStripMenuItem.Enabled = False
        VisitsToolStripMenuItem.Enabled = False
        ClientLabelsToolStripMenuItem.Enabled = False
        CommissionsToolStripMenuItem.Enabled = False
        OpenAppointmentsToolStripMenuItem.Enabled = False
        ProductReorderToolStripMenuItem.Enabled = False
        ProductSalesToolStripMenuItem.Enabled = False
        SalesTicketsContainingASpecificProductToolStripMenuItem.Enabled = False
        BarCodeLabelsToolStripMenuItem.Enabled = False
        SalesTicketsContainingASpecificServiceToolStripMenuItem.Enabled = False
        DailySalesToolStripMenuItem.Enabled = False
        WeeklySalesToolStripMenuItem.Enabled = False
        QuarterlySalesToolStripMenuItem.Enabled = False
        YearlySalesToolStripMenuItem.Enabled = False
        DayCloseToolStripMenuItem.Enabled = False
    End Sub
    Private Sub tim1Minute_Tick(sender As System.Object, e As System.EventArgs) Handles tim1Minute.Tick

    End Sub
#End Region

#Region "HandlesEvents"
    ''' <summary>
    ''' Shows the database location by cutting the password clause and the provider prefix out of
    ''' the connection string, leaving the data source path. Replace removes only exact text. Any
    ''' connection string worded differently, such as one with another provider, appears in the
    ''' message with that part unchanged.
    ''' </summary>
    Private Sub DisplayDatabasePathToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DisplayDatabasePathToolStripMenuItem.Click


        Dim msg As String = PublicVars.strPublicConnectionString

        msg = Replace(msg, ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;", "")
        msg = Replace(msg, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=", "")

        MsgBox("Your database is located here:" & vbCrLf & msg)

    End Sub

    ''' <summary>
    ''' Writes the scheduling help document type into Option1Numeric first, then calls
    ''' LoadModule("Help") with that argument already stored. The Clients, Employees, Products,
    ''' Services and Suppliers help items follow the same order.
    ''' </summary>
    Private Sub AppointmentSchedulingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AppointmentSchedulingToolStripMenuItem.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.WriteSingleIntegerItem("Option1Numeric", renveNix.Enums.HelpDocumentTypes.Scheduling)
        modProc.LoadModule("Help")
    End Sub

    ''' <summary>
    ''' Decrypts the XT4 value from the Settings2 section and maps it to three fields: an edition
    ''' name in strPublicAppType, a user label in strMultiUser and a user limit in intMultiUser. One
    ''' of the five known values gives 100 users and the other four give 1. A value that matches
    ''' none of the cases falls to Case Else, which sets "trial" with one user.
    ''' </summary>
    Private Sub GetMultiUserAndSoftwareType()
        Dim cEncryptDecrypt As New NcryptDcrypt
        Dim strsettingMulti As String = CStr(GetStringSetting("Settings2", "XT4"))


        strsettingMulti = cEncryptDecrypt.Dcrypt(strsettingMulti)


        Select Case strsettingMulti
            Case "freqownlite"
                strPublicAppType = "Lite"
                strMultiUser = "1 user"
                intMultiUser = 1
            Case "2014freqownuno"
                strPublicAppType = "Uno"
                strMultiUser = "1 user"
                intMultiUser = 1
            Case "2014freqownexpress"
                strPublicAppType = "Express"
                strMultiUser = "1 user"
                intMultiUser = 1
            Case "2014freqownpro"
                strPublicAppType = "Pro"
                strMultiUser = "1 user"
                intMultiUser = 1
            Case "2014freqownmulti"
                strPublicAppType = "Studio"
                strMultiUser = "100 user"
                intMultiUser = 100
            Case Else
                strPublicAppType = "trial"
                ' This label is "1 User" with a capital U, unlike the "1 user" set by the other
                ' cases, so an exact text comparison treats the two differently.
                strMultiUser = "1 User"
                intMultiUser = 1
        End Select
    End Sub

    ''' <summary>
    ''' Clears an expired LiveLogins row for the current login on this machine; the admin login
    ''' returns at once. Rows come back oldest ping first, and only that first row is tested. It is
    ''' deleted by ID once LastPing plus 10 minutes lies in the past. For example, LastPing 9:00 at
    ''' 9:11 gives 9:10 &lt; 9:11, so the row is deleted, while at 9:09 it stays. PingLiveLogins is
    ''' what moves LastPing forward.
    ''' </summary>
    Private Sub CheckLoginPingTime()
        If strPublicLoginID = "admin" Then Exit Sub

        Try
            Dim strSQL As String
            Dim oConnect As OleDb.OleDbConnection
            Dim oCmd As OleDb.OleDbCommand
            Dim oRead As OleDb.OleDbDataReader
            ' OleDb fills ? markers by position, so the two parameters must be added in this
            ' order. Their names play no part in the matching.
            strSQL = "select * from LiveLogins where LoginID=? and MachineName=? order by LastPing"
            oConnect = New OleDb.OleDbConnection(strPublicConnectionString)
            Using oConnect
                oConnect.Open()
                oCmd = New OleDb.OleDbCommand(strSQL, oConnect)
                ' A Nothing login ID is sent as an empty string.
                oCmd.Parameters.AddWithValue("@LoginID", If(strPublicLoginID, ""))
                oCmd.Parameters.AddWithValue("@MachineName", Environment.MachineName.ToString)
                oRead = oCmd.ExecuteReader
                If oRead.Read Then
                    If DateAdd("n", 10, oRead.Item("LastPing")) < Now Then
                        RunSQL("DELETE from LiveLogins where ID=" & oRead.Item("ID"), Me.Name.ToString & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
                    End If
                    oRead.Close()
                    oConnect.Close()
                End If
                oRead.Close()
                oConnect.Close()
            End Using
        Catch ex As Exception
            ' Unlike the pricing cleanup, this handler stores its own name in
            ' strPublicProcedureName before logging, so the log line names this method.
            strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
            LogError(Me.Name.ToString & ": " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Sub

    ''' <summary>
    ''' Sets LastPing on every LiveLogins row for this login and machine to the current date and
    ''' time. CheckLoginPingTime measures its ten-minute window from this value.
    ''' </summary>
    Private Sub PingLiveLogins()

        Dim [cdate] As New TranslateDates


        ' The date comes from MakeUSDate, and the time is formatted as 24-hour HH:mm:ss with the
        ' invariant culture, so 2:05:09 PM is always written as 14:05:09. Single quotes in the
        ' login ID and machine name are doubled, so a value such as ab'c stays inside its SQL
        ' string literal.
        strSQL = "Update LiveLogins SET LastPing = '" & [cdate].MakeUSDate(Date.Now.ToShortDateString) & " " & Date.Now.ToString("HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "' where LoginID='" & Replace(strPublicLoginID, "'", "''") & "' and MachineName='" & Replace(Environment.MachineName.ToString, "'", "''") & "'"
        RunSQL(strSQL, Me.Name.ToString & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' The Reports menu is enabled only when AllowModify grants "RunReports" to the current login,
    ''' and disabled in every other case.
    ''' </summary>
    Private Sub CheckMenuSecurity()
        Dim cSecurity As New renveNix.Security(strPublicConnectionString)
        If cSecurity.AllowModify("RunReports", strPublicLoginID) = True Then
            ReportsToolStripMenuItem.Enabled = True
        Else
            ReportsToolStripMenuItem.Enabled = False
        End If

    End Sub

    Private Sub ToolStripButtonSuppliers_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonSuppliers.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadModule("Suppliers")
    End Sub

    ''' <summary>
    ''' Two fixed login IDs, one of them admin, skip the module-access check. Any other login must
    ''' pass AllowAccessToModule; if it fails, SecurityAccessDenied is shown and the handler exits.
    ''' The toolbar handlers below repeat this gate, each with its own module key.
    ''' </summary>
    Private Sub ToolStripButtonSalesTickets_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonSalesTickets.Click
        If strPublicLoginID <> "melraVio" And strPublicLoginID <> "admin" Then
            If AllowAccessToModule("SalesTickets") = False Then
                SecurityAccessDenied("SalesTickets")
                Exit Sub
            End If
        End If
        ' When strPublicSoftwareType is "Express", ExpressVersion runs instead and the Sales
        ' Tickets module is not loaded. The Marketing button makes the same split.
        If strPublicSoftwareType = "Express" Then
            Dim expr As New UtilProcs
            expr.ExpressVersion()
        Else
            Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
            modProc.LoadModule("Sales Tickets")
        End If
    End Sub

    ''' <summary>
    ''' Products are checked against the "Parts" access key and open the shared Items module with
    ''' the Products item type in Option1Numeric.
    ''' </summary>
    Private Sub ToolStripButtonProducts_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonProducts.Click
        If strPublicLoginID <> "melraVio" And strPublicLoginID <> "admin" Then
            If AllowAccessToModule("Parts") = False Then
                SecurityAccessDenied("Parts")
                Exit Sub
            End If
        End If
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.WriteSingleIntegerItem("Option1Numeric", renveNix.Enums.ItemTypes.Products)
        modProc.LoadModule("Items")
    End Sub

    Private Sub ToolStripButtonEmployees_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonEmployees.Click
        If strPublicLoginID <> "melraVio" And strPublicLoginID <> "admin" Then
            If AllowAccessToModule("Employees") = False Then
                SecurityAccessDenied("Employees")
                Exit Sub
            End If
        End If
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadModule("Employees")
    End Sub

    Private Sub ToolStripButtonMarketing_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonMarketing.Click
        If strPublicLoginID <> "melraVio" And strPublicLoginID <> "admin" Then
            If AllowAccessToModule("Marketing") = False Then
                SecurityAccessDenied("Marketing")
                Exit Sub
            End If
        End If
        If strPublicSoftwareType = "Express" Then
            Dim expr As New UtilProcs
            expr.ExpressVersion()
        Else
            Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
            modProc.LoadModule("Marketing")
        End If
    End Sub

    Private Sub ToolStripButtonCustomers_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonCustomers.Click
        If strPublicLoginID <> "melraVio" And strPublicLoginID <> "admin" Then
            If AllowAccessToModule("Customers") = False Then
                SecurityAccessDenied("Customers")
                Exit Sub
            End If
        End If
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        ' The fixed value 5 is written to Option1Numeric before the Customers module loads. The
        ' Scheduling button writes the same value.
        modProc.WriteSingleIntegerItem("Option1Numeric", 5)
        modProc.LoadModule("Customers")
    End Sub

    Private Sub ToolStripButtonScheduling_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonScheduling.Click
        If strPublicLoginID <> "melraVio" And strPublicLoginID <> "admin" Then
            If AllowAccessToModule("Scheduling") = False Then
                SecurityAccessDenied("Scheduling")
                Exit Sub
            End If
        End If
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.WriteSingleIntegerItem("Option1Numeric", 5)
        modProc.LoadModule("Scheduling")

    End Sub
    Private Sub addclient()
    End Sub

    ''' <summary>
    ''' Services and service packages both check the "Labor" key and differ only in the ItemTypes
    ''' value handed to the Items module.
    ''' </summary>
    Private Sub ToolStripButtonServices_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonServices.Click
        If strPublicLoginID <> "melraVio" And strPublicLoginID <> "admin" Then
            If AllowAccessToModule("Labor") = False Then
                SecurityAccessDenied("Labor")
                Exit Sub
            End If
        End If
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.WriteSingleIntegerItem("Option1Numeric", renveNix.Enums.ItemTypes.Services)
        modProc.LoadModule("Items")
    End Sub

    Private Sub ToolStripButtonServicePackages_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonServicePackages.Click
        If strPublicLoginID <> "melraVio" And strPublicLoginID <> "admin" Then
            If AllowAccessToModule("Labor") = False Then
                SecurityAccessDenied("Labor")
                Exit Sub
            End If
        End If
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.WriteSingleIntegerItem("Option1Numeric", renveNix.Enums.ItemTypes.ServicePackages)
        modProc.LoadModule("Items")
    End Sub

    Private Sub ToolStripButtonGiftCerts_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonGiftCerts.Click
        If strPublicLoginID <> "melraVio" And strPublicLoginID <> "admin" Then
            If AllowAccessToModule("GiftCerts") = False Then
                SecurityAccessDenied("GiftCerts")
                Exit Sub
            End If
        End If
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadModule("GiftCerts")

    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Dim newform As New frmSettingsMain
        newform.ShowDialog()
    End Sub

    Private Sub ToolStripButtonExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonExit.Click
        EndProgram()
    End Sub

    Private Sub SoftwareActivationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SoftwareActivationToolStripMenuItem.Click
        Dim newfrm As New frmActivationMain
        newfrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The reindex runs only on an explicit Yes in the warning box. No, or closing the box, leaves
    ''' appointments untouched.
    ''' </summary>
    Private Sub ReindexAppointmentsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ReindexAppointmentsToolStripMenuItem.Click
        Dim msg As String = "Reindex Appointments?" & vbCrLf & "(Do this only under the direction of Technical Support)"
        Dim styleb As MessageBoxButtons = MessageBoxButtons.YesNo
        Dim result As DialogResult = MessageBox.Show(msg, "", styleb, MessageBoxIcon.Warning)
        If result = System.Windows.Forms.DialogResult.Yes Then
            Dim cApptProc As New ApptProcs(strPublicConnectionString)
            cApptProc.ReindexAppointments()
        End If
    End Sub

    ''' <summary>
    ''' Each report item builds a fresh ModuleArguments and passes one ReportNames value to
    ''' LoadReportModule. ToolStripMenuItem1 opens this same NoShow report.
    ''' </summary>
    Private Sub NoShowsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NoShowsToolStripMenuItem.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.NoShow)
    End Sub

    Private Sub ClientListToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClientListToolStripMenuItem.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.CustomerList)
    End Sub

    ''' <summary>
    ''' Opens the same LastVisit report as LastVisitToolStripMenuItem. ToolStripMenuItem3 and
    ''' ToolStripMenuItem4 likewise repeat the deleted-appointments and visits reports.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.LastVisit)
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.DeletedAppointments)
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.Visits)
    End Sub

    Private Sub EmployeeScheduleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EmployeeScheduleToolStripMenuItem.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.EmployeeSchedule)
    End Sub

    Private Sub LastVisitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LastVisitToolStripMenuItem.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.LastVisit)
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.NoShow)
    End Sub

    Private Sub VisitsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VisitsToolStripMenuItem.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.Visits)
    End Sub

    Private Sub DeletedAppointmentsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeletedAppointmentsToolStripMenuItem.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.DeletedAppointments)
    End Sub

    Private Sub ListToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListToolStripMenuItem.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.EmployeeList)
    End Sub

    Private Sub OpenAppointmentsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenAppointmentsToolStripMenuItem.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.OpenAppointments)
    End Sub

    Private Sub ProductListToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ProductListToolStripMenuItem.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        ' The item list is opened with "Parts" as its second argument, the same key that gates the
        ' Products toolbar button. The services list passes "Labor" instead.
        modProc.LoadReportModule(renveNix.Enums.ReportNames.ItemsList, "Parts")
    End Sub

    Private Sub ProductReorderToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ProductReorderToolStripMenuItem.Click
        Dim modProc As New ModuleArguments(strPublicConnectionString, strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        modProc.LoadReportModule(renveNix.Enums.ReportNames.PartsReorder)
    End Sub

    Private Sub SupplierListToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SupplierListToolStripMenuItem.Click

    End Sub
#End Region

End Class
