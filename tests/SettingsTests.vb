Imports Xunit

''' <summary>
''' Settings: the shop hub frmMain2 as 005 opens it (cs, type, "se", 10, login), the salon hub frmMain1 as 024's
''' frmSettingsMain opens it, and each settings screen they open, saved to SettingsMain and read back on reopening.
''' </summary>
Public Class SettingsTests

    ''' <summary>
    ''' Returns the first row of the table, SettingsMain by default. The table must hold at least
    ''' one row, because Rows(0) throws on an empty table.
    ''' </summary>
    Private Shared Function Row(ByVal cs As String, Optional ByVal table As String = "SettingsMain") As DataRow
        Return New renveNix.GetData(cs).ReadData("select * from " & table).Tables(0).Rows(0)
    End Function

    ''' <summary>
    ''' Opens the shop hub the way the tests' callers open it. Each call makes a new form, so a
    ''' second call reads the saved values back from the database.
    ''' </summary>
    Private Shared Function ShopHub(ByVal cs As String) As Form
        Dim hub As New Settings.frmMain2(cs, renveNix.Enums.SoftwareType.Pro, "se", 10, "admin")
        UI.Open(hub)
        Return hub
    End Function

    ''' <summary>
    ''' Opens the salon hub with the salon application name. Like ShopHub, it gives a new form on
    ''' each call so that reopening shows what was saved.
    ''' </summary>
    Private Shared Function SalonHub(ByVal cs As String) As Form
        Dim hub As New Settings.frmMain1(cs, renveNix.Enums.SoftwareType.Pro, "ss", renveNix.Enums.ApplicationName.Salon, "admin")
        UI.Open(hub)
        Return hub
    End Function

    ''' <summary>Clicks a hub's button on the tab that holds it, as the user picks the tab first.</summary>
    Private Shared Sub ClickOnTab(ByVal hub As Form, ByVal name As String, ByVal ParamArray onDialogs() As Action(Of Form))
        ' Climbs from the button through its containers until it reaches the TabPage that holds
        ' it. The button must sit inside some TabPage, or the walk runs out of parents.
        Dim page = UI.Ctl(Of Control)(hub, name).Parent
        Do Until TypeOf page Is TabPage
            page = page.Parent
        Loop
        ' Selecting the tab first puts the button on the visible page before it is clicked, as a
        ' user would have to do.
        CType(page.Parent, TabControl).SelectedTab = CType(page, TabPage)
        UI.Click(hub, name, onDialogs)
    End Sub

    ''' <summary>Sets the named text boxes and combo boxes, then saves the screen.</summary>
    Private Shared Function SaveWith(ByVal ParamArray pairs() As String) As Action(Of Form)
        ' The pairs alternate between control name and text, so the count must be even. For
        ' example, ("txtMonths", "12", "txtMileage", "1000") sets two controls before Save and
        ' Close is pressed.
        Return Sub(f)
                   For i As Integer = 0 To pairs.Length - 1 Step 2
                       UI.SetText(f, pairs(i), pairs(i + 1))
                   Next
                   UI.Click(f, "btnSaveAndClose")
               End Sub
    End Function

    ''' <summary>Reads the named controls' text (or Checked) into texts, then closes the screen.</summary>
    Private Shared Function Shown(ByVal texts As List(Of String), ByVal ParamArray names() As String) As Action(Of Form)
        Return Sub(f)
                   For Each n In names
                       Dim c = UI.Ctl(Of Control)(f, n)
                       ' CheckBox and RadioButton values are recorded as "True" or "False" from
                       ' Checked, and any other control gives its Text. This lets one list of
                       ' strings mix both kinds.
                       texts.Add(If(TypeOf c Is CheckBox, CStr(CType(c, CheckBox).Checked), If(TypeOf c Is RadioButton, CStr(CType(c, RadioButton).Checked), c.Text)))
                   Next
                   ' Closing the screen after reading it returns control to the hub without saving
                   ' anything.
                   f.Close()
               End Sub
    End Function

    <Fact>
    Public Sub ShopHubSavesBusinessEmailAndBackupAndKeepsLoginValidation()
        Dim cs = TestDb.NewDatabase()
        ' ValidateLogin is written before the hub opens, so the test can show that saving the
        ' business details keeps this setting.
        Call New renveNix.DBGetSetSettings(cs).WriteSettingsMainSetting("ValidateLogin", "on")
        UI.Messages.Clear()
        Dim hub = ShopHub(cs)
        ' On a new database the hub asks for business information as soon as it opens, and this is
        ' the only message raised.
        Assert.Equal({"Please enter your business information, then click the Save and Close button."}, UI.Messages)
        UI.SetText(hub, "txtBusinessName", "Ace Repair")
        UI.SetText(hub, "txtEmail", "ace@ace.example")
        UI.SetText(hub, "txtSMTP", "mail.ace.example")
        UI.SetText(hub, "txtAutoBackupLocation", "/srv/backup")
        UI.Click(hub, "btnSaveAndClose")
        Dim r = Row(cs)
        Assert.Equal({"Ace Repair", "ace@ace.example", "mail.ace.example", "/srv/backup", "on"}, {r("BusinessName"), r("EmailAddress"), r("SMTPHost"), r("AutoBackupLocation"), r("ValidateLogin")})
        ' A second hub reads the values back from SettingsMain, which proves they were stored and
        ' not just left in the first form's controls.
        Dim again = ShopHub(cs)
        Assert.Equal({"Ace Repair", "mail.ace.example", "/srv/backup"}, {"txtBusinessName", "txtSMTP", "txtAutoBackupLocation"}.Select(Function(n) UI.Ctl(Of TextBox)(again, n).Text))
        again.Close()
    End Sub

    <Fact>
    Public Sub SalonHubSavesBusinessAndBackupAndItsEmailSettings()
        Dim cs = TestDb.NewDatabase("ss")
        Dim hub = SalonHub(cs)
        UI.SetText(hub, "txtBusinessName", "Bella Salon")
        UI.SetText(hub, "txtPhone", "555-0100")
        UI.SetText(hub, "txtAutoBackupLocation", "/srv/bk")
        ' The email fields live on a separate screen opened from a tab. SaveWith fills them in and
        ' saves that screen before the hub itself is saved.
        ClickOnTab(hub, "btnEmailSettings", SaveWith("txtEmail", "bella@bella.example", "txtEmailPassword", "pw", "txtSMTP", "smtp.bella.example", "txtEmailUserName", "bella", "txtEmailOutgoingPortNumber", "587"))
        UI.Click(hub, "btnSaveAndClose")
        Dim r = Row(cs)
        ' The business fields typed on the hub and the email fields saved on the sub-screen all
        ' land in the same SettingsMain row.
        Assert.Equal({"Bella Salon", "555-0100", "/srv/bk", "bella@bella.example", "smtp.bella.example", "bella", "587"}, {"BusinessName", "Phone", "AutoBackupLocation", "EmailAddress", "SMTPHost", "EmailUserName", "EmailOutgoingPortNumber"}.Select(Function(c) CStr(r(c))))
        Dim texts As New List(Of String)
        Dim again = SalonHub(cs)
        texts.Add(UI.Ctl(Of TextBox)(again, "txtBusinessName").Text)
        ' The reopened email screen must show the saved SMTP host and port, so saving on the
        ' screen and loading on it use the same columns.
        ClickOnTab(again, "btnEmailSettings", Shown(texts, "txtSMTP", "txtEmailOutgoingPortNumber"))
        again.Close()
        Assert.Equal({"Bella Salon", "smtp.bella.example", "587"}, texts)
    End Sub

    <Fact>
    Public Sub SalonHubSavesItsOptionBoxesAsTickedAndShowsThemAgain()
        Dim cs = TestDb.NewDatabase("ss")
        Dim boxes = {"chkColorDayOff", "chkColorTimeOff", "chkUpdateInventory", "chkUseEmployeeSchedule"}
        ' Both True and False are run on one database, so the second pass must overwrite the first
        ' pass's ticks in both directions.
        For Each ticked In {True, False}
            Dim hub = SalonHub(cs)
            For Each box In boxes
                UI.Ctl(Of CheckBox)(hub, box).Checked = ticked
            Next
            UI.Click(hub, "btnSaveAndClose")
            Dim r = Row(cs)
            ' Each column name is the checkbox name minus its three-letter prefix. For example,
            ' chkColorDayOff is checked against the ColorDayOff column.
            Assert.Equal(boxes.Select(Function(b) ticked), boxes.Select(Function(b) CBool(r(b.Substring(3)))))
            Dim again = SalonHub(cs)
            Assert.Equal(boxes.Select(Function(b) ticked), boxes.Select(Function(b) UI.Ctl(Of CheckBox)(again, b).Checked))
            again.Close()
        Next
    End Sub

    <Fact>
    Public Sub TaxationIsSavedThroughTaxProcsAndReadBack()
        Dim cs = TestDb.NewDatabase()
        Dim hub = ShopHub(cs)
        ClickOnTab(hub, "btnSetupTaxation", Sub(f)
                                                 UI.Ctl(Of RadioButton)(f, "radMultiLineTaxation").Checked = True
                                                 ' Rates are typed as percentages. With multi-line
                                                 ' taxation chosen, 5 and 7 are saved as 0.05 and
                                                 ' 0.07, and TaxationType is stored as 1.
                                                 SaveWith("txtTax1Name", "GST", "txtTax1Rate", "5", "txtTax2Name", "PST", "txtTax2Rate", "7")(f)
                                             End Sub)
        Dim r = Row(cs)
        Assert.Equal({"1", "GST", "0.05", "PST", "0.07"}, {"TaxationType", "Tax1Name", "Tax1Rate", "Tax2Name", "Tax2Rate"}.Select(Function(c) CStr(r(c))))
        Dim texts As New List(Of String)
        ' Reopening the tax screen turns the stored fractions back into percentages, so 0.05 shows
        ' as 5 and 0.07 as 7.
        ClickOnTab(hub, "btnSetupTaxation", Shown(texts, "radMultiLineTaxation", "txtTax1Name", "txtTax1Rate", "txtTax2Rate"))
        hub.Close()
        Assert.Equal({"True", "GST", "5", "7"}, texts)
    End Sub

    <Fact>
    Public Sub EachFooterIsSavedInItsOwnColumn()
        Dim cs = TestDb.NewDatabase()
        Dim shop = ShopHub(cs)
        ' All three buttons open a screen with a single txtFooter. Each footer's text is set to
        ' its button name, so a mix-up between columns would show in the final assertion.
        For Each b In {"btnFooterEstimate", "btnFooterInvoice", "btnCustomerStatementFooter"}
            ClickOnTab(shop, b, SaveWith("txtFooter", b))
        Next
        Dim texts As New List(Of String)
        ' Reopening the invoice footer must show the invoice text and not the text of the last
        ' footer saved.
        ClickOnTab(shop, "btnFooterInvoice", Shown(texts, "txtFooter"))
        shop.Close()
        ' The salon hub writes its footers into the same SettingsMain row, and saving them must
        ' keep the three shop footers already there.
        Dim salon = SalonHub(cs)
        ClickOnTab(salon, "btnFooterPayReceipt", SaveWith("txtFooter", "Thank you"))
        ClickOnTab(salon, "btnReturnFooter", SaveWith("txtFooter", "No cash back"))
        salon.Close()
        Dim r = Row(cs)
        Assert.Equal({"btnFooterEstimate", "btnFooterInvoice", "btnCustomerStatementFooter", "Thank you", "No cash back"}, {"EstimateFooter", "InvoiceFooter", "CustomerStatementFooter", "PaymentReceiptFooter", "ReturnFooter"}.Select(Function(c) CStr(r(c))))
        Assert.Equal({"btnFooterInvoice"}, texts)
    End Sub

    <Fact>
    Public Sub LogoIsPickedFromAFileAndRemoved()
        Dim cs = TestDb.NewDatabase()
        ' A real 30 by 20 bitmap is written to a randomly named temp file, so the picture screen
        ' has a loadable image to pick.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".bmp")
        Using picture As New Bitmap(30, 20)
            picture.Save(file, Imaging.ImageFormat.Bmp)
        End Using
        Dim hub = ShopHub(cs)
        ClickOnTab(hub, "btnLogos", Sub(logos)
                                        UI.Click(logos, "btnFindLogo2", Sub(pick)
                                                                            ' The nested callbacks follow the chain of windows:
                                                                            ' the logos screen, then the picture picker, then
                                                                            ' the file dialog, where the file is chosen.
                                                                            UI.Click(pick, "btnFindPicture", Sub(dialog) UI.ChooseFile(dialog, file))
                                                                            UI.Click(pick, "btnSaveAndClose")
                                                                        End Sub)
                                        ' The file path is stored in Logo2 as soon as the picker
                                        ' is saved, while the logos screen is still open. The
                                        ' picture box shows the image at once.
                                        Assert.Equal(file, CStr(Row(cs)("Logo2")))
                                        Assert.NotNull(UI.Ctl(Of PictureBox)(logos, "PictureBox2").Image)
                                        UI.Click(logos, "btnRemoveLogo2")
                                        logos.Close()
                                    End Sub)
        hub.Close()
        ' Removing the logo leaves an empty string in Logo2, not the old path.
        Assert.Equal("", CStr(Row(cs)("Logo2")))
    End Sub

    <Fact>
    Public Sub AFileThatIsNoPictureIsRefusedAndTheLogoKept()
        Dim cs = TestDb.NewDatabase()
        ' A text file with an image extension stands in the dialog for a picture that cannot be
        ' opened.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".txt")
        IO.File.WriteAllText(file, "not a picture")
        Dim hub = ShopHub(cs)
        UI.Messages.Clear()
        ClickOnTab(hub, "btnLogos", Sub(logos)
                                        UI.Click(logos, "btnFindLogo1", Sub(pick)
                                                                            UI.Click(pick, "btnFindPicture", Sub(dialog) UI.ChooseFile(dialog, file))
                                                                            UI.Click(pick, "btnSaveAndClose")
                                                                        End Sub)
                                        logos.Close()
                                    End Sub)
        hub.Close()
        ' Loading the text file as an image fails, which raises one message and writes nothing to
        ' Logo1, so it stays empty.
        Assert.Equal({"The selected file could not be opened as an image."}, UI.Messages)
        Assert.Equal("", Row(cs)("Logo1").ToString())
    End Sub

    ''' <summary>A mail server on 127.0.0.1 for one session: it answers each command and keeps the lines it gets.</summary>
    Private Shared Function MailServer(ByVal received As List(Of String)) As Integer
        ' Port 0 lets the operating system choose a free loopback port. The port is read from
        ' LocalEndpoint after Start, before any client connects.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        ' The session runs on a background task, so the form's send can connect and talk to it
        ' while the test thread waits inside the click.
        Threading.Tasks.Task.Run(
            Sub()
                Using client = listener.AcceptTcpClient(), reader As New IO.StreamReader(client.GetStream()), writer As New IO.StreamWriter(client.GetStream()) With {.AutoFlush = True}
                    ' The server greets first, then reads one command per line until the client
                    ' closes the connection and ReadLine returns Nothing.
                    writer.Write("220 localhost" & vbCrLf)
                    Dim inData As Boolean = False
                    Dim line As String = reader.ReadLine()
                    Do Until line Is Nothing
                        ' The list is locked on each add because the task writes to it while the
                        ' test thread reads it later.
                        SyncLock received : received.Add(line) : End SyncLock
                        If inData Then
                            ' Inside DATA, message lines are only recorded. The lone "." line ends
                            ' the message and gets the 250 reply.
                            If line = "." Then inData = False : writer.Write("250 queued" & vbCrLf)
                        Else
                            inData = line.StartsWith("DATA")
                            ' DATA gets 354 and switches to message mode, QUIT gets 221, and every
                            ' other command gets 250, which is enough for a client to send one
                            ' message.
                            writer.Write(If(inData, "354 go on", If(line.StartsWith("QUIT"), "221 bye", "250 ok")) & vbCrLf)
                        End If
                        line = reader.ReadLine()
                    Loop
                End Using
                listener.Stop()
            End Sub)
        ' The port is saved as the outgoing port setting, so the form's mail is sent to this
        ' server and not to a real host.
        Return CType(listener.LocalEndpoint, Net.IPEndPoint).Port
    End Function

    <Fact>
    Public Sub TextMessagingSavesTheCarrierAndSendsATestMessage()
        Dim cs = TestDb.NewDatabase("ss")
        Dim settings As New renveNix.DBGetSetSettings(cs)
        settings.WriteSettingsMainSetting("EmailAddress", "bella@bella.example")
        settings.WriteSettingsMainSetting("SMTPHost", "127.0.0.1")
        Dim received As New List(Of String)
        settings.WriteSettingsMainSetting("EmailOutgoingPortNumber", MailServer(received))
        Dim hub = SalonHub(cs)
        ' No callback is passed here because the text messaging screen stays open after the click.
        ' It is then found among the application's open forms.
        ClickOnTab(hub, "btnTextMessageSettings")
        Dim texting = Application.OpenForms.OfType(Of Settings.frmTextMessaging)().Single()
        UI.Ctl(Of ComboBox)(texting, "cmbMgr1CellPhoneCarrier").SelectedItem = "T-Mobile USA"
        UI.SetText(texting, "txtMgr1CellPhoneNumber", "555-010-0123")
        UI.Messages.Clear()
        UI.Click(texting, "btnSendTestMessage")
        ' The send asks for confirmation, naming the number, and then reports success. Those two
        ' prompts are the only messages raised.
        Assert.Equal({"Send Test Message to 555-010-0123?" & vbCrLf, "Text Message sent."}, UI.Messages)
        ' The recipient is the manager's number with its dashes removed plus the carrier's suffix.
        ' For example, 555-010-0123 becomes 5550100123 before the @ part.
        Assert.Contains("RCPT TO:<5550100123@tmomail.net>", received)
        Assert.Contains("Subject: SS Test Message", received)
        UI.Click(texting, "btnSaveAndClose")
        hub.Close()
        Dim r = Row(cs)
        ' Saving stores the carrier name, its suffix and the number as typed, dashes included.
        Assert.Equal({"T-Mobile USA", "@tmomail.net", "555-010-0123"}, {"SMSCarrier1", "SMSSuffix1", "Mgr1CellPhoneNumber"}.Select(Function(c) CStr(r(c))))
    End Sub

    <Fact>
    Public Sub SchedulingHoursAndApptIntervalAreSavedAndReadBack()
        Dim cs = TestDb.NewDatabase("ss")
        ' A colour setting is written before the hub opens, so the test can show that saving the
        ' scheduling screens leaves it as it was.
        Call New renveNix.DBGetSetSettings(cs).WriteSettingsMainSetting("TimeOffColor", "-65536")
        Dim hub = SalonHub(cs)
        ClickOnTab(hub, "btnSchedulingSettings", Sub(f)
                                                      UI.Ctl(Of CheckBox)(f, "chkUseEmployeeSchedule").Checked = True
                                                      ' The start time and length are both set through the
                                                      ' combo boxes' text.
                                                      SaveWith("cmbWorkdayStartTime", "9:00 AM", "cmbWorkdayLength", "6")(f)
                                                  End Sub)
        ClickOnTab(hub, "btnApptOptions", Sub(f)
                                              ' Index 2 of the interval list is stored as 30 and
                                              ' shown again as "30 minutes".
                                              UI.Ctl(Of ComboBox)(f, "cmbDefaultApptInterval").SelectedIndex = 2
                                              UI.Click(f, "btnSaveAndClose")
                                          End Sub)
        Dim r = Row(cs)
        Assert.Equal({"9:00 AM", "6", "True", "30", "-65536"}, {"WorkdayStartTime", "WorkdayLength", "UseEmployeeSchedule", "DefaultApptInterval", "TimeOffColor"}.Select(Function(c) CStr(r(c))))
        ' The end time is derived from the start time and the length: 9:00 AM plus 6 hours gives
        ' 15:00.
        Assert.Equal(New TimeSpan(15, 0, 0), CDate(r("WorkdayEndTime")).TimeOfDay)
        Dim texts As New List(Of String)
        ClickOnTab(hub, "btnSchedulingSettings", Shown(texts, "cmbWorkdayStartTime", "cmbWorkdayLength", "chkUseEmployeeSchedule"))
        ClickOnTab(hub, "btnApptOptions", Shown(texts, "cmbDefaultApptInterval"))
        hub.Close()
        Assert.Equal({"9:00 AM", "6", "True", "30 minutes"}, texts)
    End Sub

    <Fact>
    Public Sub InvoiceOrderNumbersWarrantyShopMaterialsAndPartLocationsAreSavedAndReadBack()
        Dim cs = TestDb.NewDatabase()
        Dim hub = ShopHub(cs)
        ClickOnTab(hub, "btnInvoiceSettings", Sub(f)
                                                  ' Choosing radCalifornia saves InvoiceType as 30, as
                                                  ' the assertion below checks.
                                                  UI.Ctl(Of RadioButton)(f, "radCalifornia").Checked = True
                                                  UI.Click(f, "btnSaveAndClose")
                                              End Sub)
        ClickOnTab(hub, "btnOrderNumbers", SaveWith("txtCurrentEstimateNumber", "120", "txtCurrentInvoiceNumber", "500"))
        ClickOnTab(hub, "btnWarrantyInfo", SaveWith("txtMonths", "12", "txtMileage", "1000"))
        ClickOnTab(hub, "btnShopMaterials", Sub(f)
                                                UI.Ctl(Of CheckBox)(f, "chkUseShopMaterials").Checked = True
                                                ' The two percentages are typed as whole numbers,
                                                ' and 5 and 40 are stored as 0.05 and 0.4.
                                                SaveWith("txtShopMaterialsName", "Shop supplies", "txtShopMaterialsPercentageAmount", "5", "txtShopMaterialsCostPercentage", "40")(f)
                                            End Sub)
        ' Only the first and tenth part locations are filled in, which shows that the two ends of
        ' the range map to PartLoc1 and PartLoc10.
        ClickOnTab(hub, "btnPartLocations", SaveWith("txtPartLoc1", "Bin A", "txtPartLoc10", "Loft"))
        Dim r = Row(cs)
        Assert.Equal({"30", "120", "500", "12", "1000", "Shop supplies", "0.05", "0.4", "Bin A", "Loft"}, {"InvoiceType", "CurrentEstimateNumber", "CurrentInvoiceNumber", "WarrantyMonths", "WarrantyRunTime", "ShopMaterialsName", "ShopMaterialsPercentageAmount", "ShopMaterialsCostPercentage", "PartLoc1", "PartLoc10"}.Select(Function(c) CStr(r(c))))
        Dim texts As New List(Of String)
        ClickOnTab(hub, "btnInvoiceSettings", Shown(texts, "radCalifornia"))
        ClickOnTab(hub, "btnOrderNumbers", Shown(texts, "txtCurrentInvoiceNumber"))
        ClickOnTab(hub, "btnWarrantyInfo", Shown(texts, "txtMonths", "txtMileage"))
        ClickOnTab(hub, "btnShopMaterials", Shown(texts, "chkUseShopMaterials", "txtShopMaterialsPercentageAmount", "txtShopMaterialsCostPercentage"))
        ClickOnTab(hub, "btnPartLocations", Shown(texts, "txtPartLoc10"))
        hub.Close()
        ' Reopening each screen gives back what was typed, so stored fractions show as 5 and 40
        ' again.
        Assert.Equal({"True", "500", "12", "1000", "True", "5", "40", "Loft"}, texts)
    End Sub

    <Fact>
    Public Sub RenamedMarkupAndLaborRateMoveTheirCustomers()
        Dim cs = TestDb.NewDatabase()
        Dim run As New renveNix.RunSql(cs)
        Dim hub = ShopHub(cs)
        ' The names are given and saved first, so the customers inserted next can refer to them.
        ClickOnTab(hub, "btnMarkups", SaveWith("txtMarkup1Name", "Retail", "txtMarkup4Name", "Fleet"))
        ClickOnTab(hub, "btnLaborRates", SaveWith("txtLaborRate1Name", "Shop", "txtLaborRate1PerHourAmt", "95"))
        run.RunQuery("insert into CustomersMain (LastName, PartsMarkup, LaborRate) values ('Lee', 'Fleet', 'Shop')", "test")
        run.RunQuery("insert into CustomersMain (LastName, PartsMarkup, LaborRate) values ('Kim', 'Retail', 'Other')", "test")
        ' Renaming markup slot 4 from Fleet to Fleet 2 must move every customer who held Fleet to
        ' the new name.
        ClickOnTab(hub, "btnMarkups", SaveWith("txtMarkup4Name", "Fleet 2"))
        ' Renaming labor rate slot 1 from Shop to Standard moves its customers. A customer on a
        ' rate that no slot held, Other, stays as it was.
        ClickOnTab(hub, "btnLaborRates", SaveWith("txtLaborRate1Name", "Standard"))
        Dim texts As New List(Of String)
        ClickOnTab(hub, "btnMarkups", Shown(texts, "txtMarkup1Name", "txtMarkup4Name"))
        ClickOnTab(hub, "btnLaborRates", Shown(texts, "txtLaborRate1Name", "txtLaborRate1PerHourAmt"))
        hub.Close()
        Assert.Equal({"Retail", "Fleet 2", "Standard", "95"}, texts)
        Dim customers = New renveNix.GetData(cs).ReadData("select LastName, PartsMarkup, LaborRate from CustomersMain order by LastName").Tables(0).Rows.Cast(Of DataRow)()
        ' One customer keeps its untouched markup and rate, while the other follows both renames.
        Assert.Equal({"Kim Retail Other", "Lee Fleet 2 Standard"}, customers.Select(Function(c) String.Join(" ", c.ItemArray)))
    End Sub

    <Fact>
    Public Sub LaborImportTimeClockAndToolTipsSaveTheirOptions()
        Dim cs = TestDb.NewDatabase()
        Dim run As New renveNix.RunSql(cs)
        ' A ToolTipsMain row is inserted first so there is an entry for disable-all to switch on.
        run.RunQuery("insert into ToolTipsMain (ToolTipNumber, Disable) values (1, False)", "test")
        ' The shop hub hides these three buttons (labor import for application 10, the other two in the designer);
        ' the screens are made as its handlers make them.
        Dim import As New Settings.frmLaborImport(cs, "se")
        UI.Open(import)
        UI.Ctl(Of ComboBox)(import, "cmbLaborChoice").SelectedItem = "Average"
        UI.Ctl(Of CheckBox)(import, "chkTax2").Checked = True
        ' These choices are saved as ImportLaborChoice Average, ImportLaborTax2 True and
        ' ImportLaborTax1 False.
        UI.Click(import, "btnSaveAndClose")
        Dim clock As New Settings.frmTimeClockPayroll(cs)
        UI.Open(clock)
        UI.Ctl(Of RadioButton)(clock, "radRound30Minutes").Checked = True
        UI.Ctl(Of CheckBox)(clock, "chkAllowViewPrintHours").Checked = True
        UI.SetText(clock, "txtPayPeriodOvertimeHours", "40")
        UI.Ctl(Of RadioButton)(clock, "radUsePIN").Checked = True
        ' The 30-minute rounding option is stored as RoundingType 10, along with the overtime
        ' hours and the view and print flag.
        UI.Click(clock, "btnSaveAndClose")
        Dim tips As New Settings.frmToolTips(cs, "se")
        UI.Open(tips)
        UI.Click(tips, "btnDisableAllToolTips")
        tips.Close()
        Dim r = Row(cs)
        Assert.Equal({"Average", "False", "True", "10", "40", "True"}, {"ImportLaborChoice", "ImportLaborTax1", "ImportLaborTax2", "RoundingType", "OvertimeHours", "AllowViewPrintHours"}.Select(Function(c) CStr(r(c))))
        Assert.True(CBool(Row(cs, "ToolTipsMain")("Disable")))
        Dim texts As New List(Of String)
        ' New instances of the screens load from the database, so their controls show only what
        ' was stored.
        import = New Settings.frmLaborImport(cs, "se")
        UI.Open(import)
        ' Shown is called directly on the open form here, not through a click, and it closes the
        ' form after reading it.
        Shown(texts, "cmbLaborChoice", "chkTax2")(import)
        clock = New Settings.frmTimeClockPayroll(cs)
        UI.Open(clock)
        Shown(texts, "radRound30Minutes", "chkAllowViewPrintHours", "txtPayPeriodOvertimeHours", "radUsePIN")(clock)
        Assert.Equal({"Average", "True", "True", "True", "40", "True"}, texts)
    End Sub

    <Fact>
    Public Sub MaintenanceDefaultIsAddedFromANewServiceToAllEquipmentAndDeleted()
        Dim cs = TestDb.NewDatabase()
        Dim run As New renveNix.RunSql(cs)
        ' Two equipment rows let the test check that adding a default reaches every item of
        ' equipment.
        run.RunQuery("insert into EquipmentMain (CustomerID) values (1)", "test")
        run.RunQuery("insert into EquipmentMain (CustomerID) values (2)", "test")
        Dim hub = ShopHub(cs)
        UI.Messages.Clear()
        ClickOnTab(hub, "btnMaintenanceScheduling", Sub(f)
                                                         UI.Click(f, "btnAddServiceLabor", Sub(labor)
                                                                                               ' A new service is created from the maintenance
                                                                                               ' screen through the labor list, which puts it first
                                                                                               ' in cmbMaintSchedService.
                                                                                               UI.Click(labor, "btnAdd", SaveWith("txtItemCode", "OIL", "txtItemName", "Oil change"))
                                                                                               labor.Close()
                                                                                           End Sub)
                                                         UI.Ctl(Of ComboBox)(f, "cmbMaintSchedService").SelectedIndex = 0
                                                         UI.Ctl(Of RadioButton)(f, "optMonthsMaintenance").Checked = True
                                                         UI.SetText(f, "cmbMonthsInterval", "6")
                                                         ' After the confirmation, the default is added to
                                                         ' the list and to each item of equipment.
                                                         UI.Click(f, "btnAdd")
                                                         Dim list = UI.Ctl(Of ListBox)(f, "ListBox1")
                                                         Assert.Equal({"Oil change"}, list.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
                                                         ' Each equipment row gets the 6-month interval with
                                                         ' MaintType 5, one row for each of the two equipment
                                                         ' IDs.
                                                         Assert.Equal({"1 6 5", "2 6 5"}, New renveNix.GetData(cs).ReadData("select EquipmentID, MonthsInterval, MaintType from EquipmentMaintenance order by EquipmentID").Tables(0).Rows.Cast(Of DataRow)().Select(Function(m) String.Join(" ", m.ItemArray)))
                                                         list.SelectedIndex = 0
                                                         ' Deleting asks for confirmation and removes the
                                                         ' schedule entry together with the equipment records
                                                         ' made from it.
                                                         UI.Click(f, "btnDelete")
                                                         Assert.Empty(list.Items)
                                                         f.Close()
                                                     End Sub)
        hub.Close()
        Assert.Equal({"Add Default Maintenance to all?" & vbCrLf, "Delete Maintenance Records for Service Oil change?" & vbCrLf}, UI.Messages)
        ' The counts of both tables are added together, so a zero total proves that the delete
        ' emptied both of them.
        Assert.Equal(0, New renveNix.GetData(cs).ReadData("select * from SettingsEquipmentMaintSched").Tables(0).Rows.Count + New renveNix.GetData(cs).ReadData("select * from EquipmentMaintenance").Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub SwappedMarkupAndLaborRateNamesKeepTheirCustomersApart()
        Dim cs = TestDb.NewDatabase()
        Dim run As New renveNix.RunSql(cs)
        Dim hub = ShopHub(cs)
        ClickOnTab(hub, "btnMarkups", SaveWith("txtMarkup1Name", "Retail", "txtMarkup2Name", "Fleet"))
        ClickOnTab(hub, "btnLaborRates", SaveWith("txtLaborRate1Name", "Shop", "txtLaborRate2Name", "Field"))
        run.RunQuery("insert into CustomersMain (LastName, PartsMarkup, LaborRate) values ('Lee', 'Fleet', 'Shop')", "test")
        run.RunQuery("insert into CustomersMain (LastName, PartsMarkup, LaborRate) values ('Kim', 'Retail', 'Field')", "test")
        ' The names of markup slots 1 and 2 are swapped in a single save. Customers must follow
        ' their slot and not their old name, or both would end up on the same name.
        ClickOnTab(hub, "btnMarkups", SaveWith("txtMarkup1Name", "Fleet", "txtMarkup2Name", "Retail"))
        ClickOnTab(hub, "btnLaborRates", SaveWith("txtLaborRate1Name", "Field", "txtLaborRate2Name", "Shop"))
        hub.Close()
        Dim customers = New renveNix.GetData(cs).ReadData("select LastName, PartsMarkup, LaborRate from CustomersMain order by LastName").Tables(0).Rows.Cast(Of DataRow)()
        ' The customer on slot 2 markup, once Fleet, now shows Retail. The customer on slot 1
        ' labor, once Shop, now shows Field. So the two customers stay apart.
        Assert.Equal({"Kim Fleet Shop", "Lee Retail Field"}, customers.Select(Function(c) String.Join(" ", c.ItemArray)))
    End Sub

    <Fact>
    Public Sub NamingAnEmptyMarkupOrLaborRateSlotLeavesCustomersWithoutOneAlone()
        Dim cs = TestDb.NewDatabase()
        Dim run As New renveNix.RunSql(cs)
        Dim hub = ShopHub(cs)
        ClickOnTab(hub, "btnMarkups", SaveWith("txtMarkup1Name", "Retail"))
        ClickOnTab(hub, "btnLaborRates", SaveWith("txtLaborRate1Name", "Shop"))
        run.RunQuery("insert into CustomersMain (LastName, PartsMarkup, LaborRate) values ('Lee', 'Retail', 'Shop')", "test")
        run.RunQuery("insert into CustomersMain (LastName, PartsMarkup, LaborRate) values ('Kim', '', '')", "test")
        ' Giving a name to a slot that was empty must not be treated as a rename of the empty
        ' name. Otherwise customers with blank values would take on the new name.
        ClickOnTab(hub, "btnMarkups", SaveWith("txtMarkup2Name", "Wholesale"))
        ClickOnTab(hub, "btnLaborRates", SaveWith("txtLaborRate2Name", "Field"))
        hub.Close()
        Dim customers = New renveNix.GetData(cs).ReadData("select LastName, PartsMarkup, LaborRate from CustomersMain order by LastName").Tables(0).Rows.Cast(Of DataRow)()
        ' The customer whose values were blank keeps both of them empty, which is why the joined
        ' text ends in two spaces.
        Assert.Equal({"Kim  ", "Lee Retail Shop"}, customers.Select(Function(c) String.Join(" ", c.ItemArray)))
    End Sub

    <Fact>
    Public Sub FractionalRateAndMarkupTypedWithADecimalCommaAreSavedWhole()
        Dim cs = TestDb.NewDatabase()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' Under the German culture the comma is the decimal separator, so "95,5" and "12,5" are
        ' fractional values.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim hub = ShopHub(cs)
            ClickOnTab(hub, "btnLaborRates", SaveWith("txtLaborRate1Name", "Shop", "txtLaborRate1PerHourAmt", "95,5"))
            ClickOnTab(hub, "btnMarkups", SaveWith("txtMarkup1Name", "Retail", "txtAutoMarkupNonInventoriedPartsMarkupPercentage", "12,5"))
            hub.Close()
        Finally
            ' The original culture is restored in Finally, so a failing step cannot leave other
            ' tests running under de-DE.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Dim r = Row(cs)
        Assert.Equal({"Shop", "Retail"}, {r("LaborRate1Name").ToString(), r("Markup1Name").ToString()})
        ' 95,5 is stored as 95.5, and the 12,5 percentage is stored as the fraction 0.125.
        Assert.Equal({95.5, 0.125}, {CDbl(r("LaborRate1PerHourAmt")), CDbl(r("AutoMarkupNonInventoriedPartsMarkupPercentage"))})
    End Sub

    <Fact>
    Public Sub MaintenanceDefaultTakesOnlyTheIntervalOfTheCheckedOption()
        Dim cs = TestDb.NewDatabase()
        Dim run As New renveNix.RunSql(cs)
        ' The service row is inserted directly, so it is the only entry in cmbMaintSchedService at
        ' index 0.
        run.RunQuery("insert into ItemsMain (ItemType, ItemName) values (10, 'Oil change')", "test")
        run.RunQuery("insert into EquipmentMain (CustomerID) values (1)", "test")
        Dim hub = ShopHub(cs)
        UI.Messages.Clear()
        ClickOnTab(hub, "btnMaintenanceScheduling", Sub(f)
                                                         UI.Ctl(Of ComboBox)(f, "cmbMaintSchedService").SelectedIndex = 0
                                                         UI.SetText(f, "txtRunTimeInterval", "3000")
                                                         UI.Ctl(Of RadioButton)(f, "optMonthsMaintenance").Checked = True
                                                         ' The months option is checked but the months
                                                         ' interval is empty, so this add is refused with
                                                         ' "Enter Months or Mileage." and nothing is written.
                                                         UI.Click(f, "btnAdd")
                                                         UI.SetText(f, "cmbMonthsInterval", "6")
                                                         UI.Ctl(Of RadioButton)(f, "optMileageMaintenance").Checked = True
                                                         ' With the mileage option checked, only the run-time
                                                         ' interval of 3000 is taken. The 6 months typed in
                                                         ' the combo box are ignored.
                                                         UI.Click(f, "btnAdd")
                                                         f.Close()
                                                     End Sub)
        hub.Close()
        Assert.Equal({"Enter Months or Mileage.", "Add Default Maintenance to all?" & vbCrLf}, UI.Messages)
        Dim rows = From t In {"SettingsEquipmentMaintSched", "EquipmentMaintenance"}
                   From m In New renveNix.GetData(cs).ReadData("select MonthsInterval, RunTimeInterval, MaintType from " & t).Tables(0).Rows.Cast(Of DataRow)()
                   Select String.Join(" ", m.ItemArray)
        ' Both the default schedule table and the one equipment row get months 0, run time 3000
        ' and MaintType 10.
        Assert.Equal({"0 3000 10", "0 3000 10"}, rows)
    End Sub

End Class
