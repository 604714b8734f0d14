Imports Xunit

''' <summary>
''' 016 Tools: activation (refused), security settings, module access, import, makes and models, and
''' the e-mail and SMS screens of Tools.exe.
''' </summary>
Public Class ToolsTests

    ''' <summary>
    ''' Returns the first column of the first row, or Nothing when the query finds no row, so a test
    ''' can assert that a record is gone.
    ''' </summary>
    Private Shared Function Value(ByVal cs As String, ByVal sql As String) As Object
        Dim ds As DataSet = New renveNix.GetData(cs).ReadData(sql)
        Return If(ds.Tables(0).Rows.Count = 0, Nothing, ds.Tables(0).Rows(0)(0))
    End Function

    <Fact>
    Public Sub ActivationIsRefusedOnlineAndForAWrongManualCode()
        Dim cs As String = TestDb.NewDatabase()
        Dim settings2 As New renveNix.DBGetSetSettings2(cs)
        ' LD2 is kept from before the attempts so the end of the test can show it was left
        ' unchanged.
        Dim ld2 As String = settings2.LD2
        UI.Messages.Clear()
        ' Both forms as frmActivationsMain opens them.
        Dim instant As New Tools.frmActivationsInstant(cs, "se", 10, "2014")
        ' On the online path, validating an e-mail address the check does not find must show the
        ' not-found message. It must also keep btnActivate hidden, so activation cannot go on from
        ' this form.
        UI.Open(instant)
        UI.SetText(instant, "txtEmailAddress", "owner@shop.example")
        UI.Click(instant, "btnValidateEmail")
        Assert.Contains(UI.Messages, Function(m) m.StartsWith("This Email Address is not found"))
        Assert.False(UI.Ctl(Of Button)(instant, "btnActivate").Visible)
        instant.Close()
        Dim manual As New Tools.frmActivationsManual(cs, "se", "2014", 10)
        UI.Open(manual)
        ' The manual path is given a code that does not match. The form must refuse it and never
        ' report success.
        UI.SetText(manual, "txtCustomerCode", "Bob's Repair")
        UI.SetText(manual, "txtActivationCode", "123456")
        UI.Click(manual, "btnActivate")
        manual.Close()
        Assert.Contains("Invalid Activation Code, please re-enter.", UI.Messages)
        Assert.DoesNotContain("Activation Successful.", UI.Messages)
        ' A fresh settings instance re-reads the stored values, proving neither refused attempt
        ' wrote anything: LD2 is as before and XT6 is still empty.
        settings2 = New renveNix.DBGetSetSettings2(cs)
        Assert.Equal(ld2, settings2.LD2)
        Assert.Equal("", settings2.XT6)
    End Sub

    <Fact>
    Public Sub SecuritySettingsTurnLoginValidationOnWithTheAdminPassword()
        Dim cs As String = TestDb.NewDatabase()
        Dim form As New Tools.frmSecuritySettings(cs, "se")
        UI.Open(form)
        ' Turning security on with two different passwords must be refused with the match message.
        ' The second save, with both fields equal, stores the settings.
        UI.Ctl(Of CheckBox)(form, "chkUseSecurity").Checked = True
        UI.SetText(form, "txtAdminPassword", "secret")
        UI.SetText(form, "txtAdminPassword2", "other")
        UI.Click(form, "btnSaveAndClose")
        Assert.Contains("Passwords must match.", UI.Messages)
        UI.SetText(form, "txtAdminPassword2", "secret")
        UI.Click(form, "btnSaveAndClose")
        Dim n As New renveNix.NcryptDcrypt
        Dim settings As New renveNix.DBGetSetSettings(cs)
        ' Both values are stored encrypted, so they are compared after Dcrypt. ValidateLogin holds
        ' the same word the suppliers test writes to turn login checks on.
        Assert.Equal("validateloginyes", n.Dcrypt(settings.ValidateLogin))
        Assert.Equal("secret", n.Dcrypt(settings.AdminPassword))
    End Sub

    <Fact>
    Public Sub SavingWithABlankAdminPasswordKeepsItsLastUpdatedDate()
        Dim cs As String = TestDb.NewDatabase()
        ' A known time is written first so the comparison below can show that a save with no
        ' password typed leaves AdminPasswordLastUpdated untouched.
        Call New renveNix.RunSql(cs).RunQuery("update SettingsMain set AdminPasswordLastUpdated=#3/14/2026 9:30:00 AM#", "")
        Dim form As New Tools.frmSecuritySettings(cs, "se")
        UI.Open(form)
        UI.Click(form, "btnSaveAndClose")
        Assert.Equal(#3/14/2026 9:30:00 AM#, CDate(Value(cs, "select AdminPasswordLastUpdated from SettingsMain")))
    End Sub

    <Fact>
    Public Sub SecuritySettingsWantAPasswordAndStoreItAsTheLoginComparesIt()
        Dim cs As String = TestDb.NewDatabase()
        Dim form As New Tools.frmSecuritySettings(cs, "se")
        UI.Open(form)
        UI.Ctl(Of CheckBox)(form, "chkUseSecurity").Checked = True
        ' With security ticked and both password boxes empty, the save is refused.
        UI.Click(form, "btnSaveAndClose")
        Assert.Contains("Password cannot be blank.", UI.Messages)
        ' 005's login compares the trimmed entry with the stored password.
        UI.SetText(form, "txtAdminPassword", "secret ")
        UI.SetText(form, "txtAdminPassword2", "secret ")
        UI.Click(form, "btnSaveAndClose")
        Assert.Equal("secret", New renveNix.NcryptDcrypt().Dcrypt(New renveNix.DBGetSetSettings(cs).AdminPassword))
    End Sub

    <Fact>
    Public Sub ModuleAccessGivesALoginTheTickedModulesOnly()
        Dim cs As String = TestDb.NewDatabase()
        Dim common As New renveNix.DBGetSetCommon(cs)
        ' Seeds an employee row with a login ID and a full name. Index 0 of cmbLoginID picks it,
        ' and picking it fills txtLoginName from the same row.
        common.GetMainID("EmployeesMain", "LoginID", "bob")
        common.WriteTextSetting("EmployeesMain", "LoginID", "bob")
        common.WriteTextSetting("EmployeesMain", "FullName", "Bob Lee")
        Dim form As New Tools.frmSecurityModuleAccess(cs, "se")
        UI.Open(form)
        UI.Ctl(Of ComboBox)(form, "cmbLoginID").SelectedIndex = 0
        Assert.Equal("Bob Lee", UI.Ctl(Of TextBox)(form, "txtLoginName").Text)
        ' Only the Customers view box is ticked. After the save, the Security check allows that
        ' module for the login and refuses Parts.
        UI.Ctl(Of CheckBox)(form, "chkCustomersView").Checked = True
        UI.Click(form, "btnSave")
        form.Close()
        Dim security As New renveNix.Security(cs)
        Assert.True(security.AllowAccessToModule("Customers", "bob"))
        Assert.False(security.AllowAccessToModule("Parts", "bob"))
    End Sub

    <Fact>
    Public Sub ImportReadsCustomersPartsAndLaborFromCsvFiles()
        Dim cs As String = TestDb.NewDatabase()
        Dim form As New Tools.frmImport(cs, "se", "admin")
        UI.Open(form)
        ' Writes a two-line CSV (a header line and one record) to a temp file named after the
        ' radio button. It then ticks that radio button for the record kind, chooses the file and
        ' imports it.
        Dim import = Sub(radio As String, lines As String)
                         Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), radio & ".csv")
                         IO.File.WriteAllText(file, "header" & vbCrLf & lines & vbCrLf)
                         UI.Ctl(Of RadioButton)(form, radio).Checked = True
                         UI.Click(form, "btnGetCSVFile", Sub(dialog) UI.ChooseFile(dialog, file))
                         UI.Click(form, "btnImport")
                     End Sub
        import("radCustomers", "Ann,Lee,1 Main St.,Springfield,IL,62701,555-0100,ann@lee.example")
        ' The count is 1 although the file has two lines, so the header line is skipped.
        Assert.Equal("1 records imported.", UI.Ctl(Of Label)(form, "lblImportCount").Text)
        ' In a parts record, the third field is the price, the fourth the cost, and the fifth is
        ' stored as Loc1QtyOnHand (12 here). A labor record runs code, name, hours, price and
        ' cost, so 120 becomes Price.
        import("radParts", "P-1,Oil Filter,9.5,4,12,0")
        import("radLabor", "L-1,Brake Job,1.5,120,60")
        form.Close()
        ' The customer's first two fields are joined with a space into FullName, and the last
        ' field becomes Email.
        Assert.Equal("ann@lee.example", Value(cs, "select Email from CustomersMain where FullName='Ann Lee'"))
        ' An order's line items take an item by its type and name (frmLineItems GetItemDescriptionAndPrice).
        Assert.Equal(12.0, CDbl(Value(cs, "select Loc1QtyOnHand from ItemsMain where ItemType=5 and ItemName='Oil Filter'")))
        Assert.Equal(120.0, CDbl(Value(cs, "select Price from ItemsMain where ItemType=10 and ItemName='Brake Job'")))
        ' 005's Parts and Labor lists, and its Customers list with the customer's editor.
        Dim listed As String = ""
        ' Kinds 5 and 10 are the ItemType values of the imported part and labor item. Each list
        ' holds one row, whose second cell is the item name.
        For Each kind In {5, 10}
            Dim list As New Items.frmMain(cs, "se", "admin", kind, 5)
            UI.Open(list)
            listed &= CStr(UI.Ctl(Of DataGridView)(list, "DataGridView1").Rows(0).Cells(1).Value) & "|"
            list.Close()
        Next
        Assert.Equal("Oil Filter|Brake Job|", listed)
        Dim customers As New Customers.frmMain(cs, "se", "admin", 10, 5)
        UI.Open(customers)
        Dim grid As DataGridView = UI.Ctl(Of DataGridView)(customers, "DataGridView1")
        ' The imported phone must show both in the grid's ContactPhone column and in the editor's
        ' txtHomePhone box, hence the same value twice in the expected string.
        listed = CStr(grid.Rows(0).Cells("ContactPhone").Value)
        UI.ClickCell(grid, 1, 0)
        UI.Click(customers, "btnEdit", Sub(dlg)
                                           listed &= "|" & UI.Ctl(Of TextBox)(dlg, "txtHomePhone").Text
                                           dlg.Close()
                                       End Sub)
        customers.Close()
        Assert.Equal("555-0100|555-0100", listed)
    End Sub

    <Fact>
    Public Sub ImportedLaborHoursAreStoredAsMinutesAndEditBackAsHours()
        Dim cs As String = TestDb.NewDatabase()
        Dim form As New Tools.frmImport(cs, "se", "admin")
        UI.Open(form)
        ' Import before a file is chosen is refused.
        UI.Click(form, "btnImport")
        Assert.Equal("Please select a file to import.", UI.Messages.Last())
        ' A GUID file name keeps this CSV apart from the files other tests write to the same temp
        ' folder.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllText(file, "header" & vbCrLf & "L-1,Brake Job,1.5,120,60" & vbCrLf)
        UI.Ctl(Of RadioButton)(form, "radLabor").Checked = True
        UI.Click(form, "btnGetCSVFile", Sub(dialog) UI.ChooseFile(dialog, file))
        UI.Click(form, "btnImport")
        form.Close()
        ' 022's labor editor stores and reads the column in minutes.
        Assert.Equal(90.0, CDbl(Value(cs, "select EstimatedLaborHours from ItemsMain where ItemName='Brake Job'")))
        Dim list As New Items.frmMain(cs, "se", "admin", 10, 5)
        UI.Open(list)
        UI.ClickCell(UI.Ctl(Of DataGridView)(list, "DataGridView1"), 1, 0)
        Dim hours As String = ""
        UI.Click(list, "btnEdit", Sub(dlg)
                                      hours = UI.Ctl(Of ComboBox)(dlg, "cmbEstimatedLaborHours").Text
                                      dlg.Close()
                                  End Sub)
        list.Close()
        Assert.Equal("1.5", hours)
    End Sub

    <Fact>
    Public Sub ImportKeepsFractionalPricesUnderADecimalComma()
        Dim cs As String = TestDb.NewDatabase()
        Dim form As New Tools.frmImport(cs, "se", "admin")
        ' The current culture is saved so the Finally block can restore it. The replacement keeps
        ' en-US but swaps the separators, so a parse that followed it could read 4.25 as 425.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Dim comma = CType(Globalization.CultureInfo.GetCultureInfo("en-US").Clone(), Globalization.CultureInfo)
        comma.NumberFormat.NumberDecimalSeparator = ","
        comma.NumberFormat.NumberGroupSeparator = "."
        Threading.Thread.CurrentThread.CurrentCulture = comma
        Try
            UI.Open(form)
            ' Each pair is a radio button name and a CSV record that uses dots for decimals, as
            ' the other import tests do.
            For Each import In {({"radParts", "P-1,Oil Filter,9.5,4.25,12,0"}), ({"radLabor", "L-1,Brake Job,0.51,120.5,60.75"})}
                Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
                IO.File.WriteAllText(file, "header" & vbCrLf & import(1) & vbCrLf)
                UI.Ctl(Of RadioButton)(form, import(0)).Checked = True
                UI.Click(form, "btnGetCSVFile", Sub(dialog) UI.ChooseFile(dialog, file))
                UI.Click(form, "btnImport")
            Next
            form.Close()
        Finally
            ' Restoring in Finally, even after a failed import, keeps the swapped culture from
            ' reaching later code on this thread. That includes the number-to-string formatting in
            ' the assertions below.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Dim row As DataRow = New renveNix.GetData(cs).ReadData("select Price, Cost from ItemsMain where ItemName='Oil Filter'").Tables(0).Rows(0)
        Assert.Equal("9.5:4.25", row("Price") & ":" & row("Cost"))
        row = New renveNix.GetData(cs).ReadData("select Price, Cost, EstimatedLaborHours from ItemsMain where ItemName='Brake Job'").Tables(0).Rows(0)
        ' Labor hours 0.51 become 0.51 × 60 = 30.6. Rounding to six places removes any
        ' floating-point residue of that product before the string comparison.
        Assert.Equal("120.5:60.75:30.6", row("Price") & ":" & row("Cost") & ":" & Math.Round(CDbl(row("EstimatedLaborHours")), 6))
    End Sub

    <Fact>
    Public Sub MakesAndModelsAreAddedAndDeleted()
        Dim cs As String = TestDb.NewDatabase()
        Dim form As New Tools.frmEquipmentMakesModels(cs, "se")
        UI.Open(form)
        UI.SetText(form, "txtMake", "Kubota")
        UI.SetText(form, "txtModel", "BX23")
        UI.Click(form, "btnAdd")
        ' Finding the row by make, model and EquipType 10 shows the add stored both text boxes
        ' under that type.
        Dim id As Object = Value(cs, "select ID from EquipmentMakesModels where Make='Kubota' and Model='BX23' and EquipType=10")
        Assert.NotNull(id)
        Dim grid As DataGridView = UI.Ctl(Of DataGridView)(form, "DataGridView1")
        UI.ClickCell(grid, 1, 0)
        UI.Click(form, "btnDelete")
        form.Close()
        ' Value returns Nothing when no row matches, so this shows the delete removed the pair.
        Assert.Null(Value(cs, "select ID from EquipmentMakesModels where Make='Kubota'"))
    End Sub

    ''' <summary>
    ''' A mail server on 127.0.0.1 for one session: it answers each command and keeps the lines it gets.
    ''' </summary>
    Private Shared Function MailServer(ByVal received As List(Of String)) As Integer
        ' Port 0 lets the system pick a free port. The real port is read from LocalEndpoint once
        ' the listener has started.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        ' The session runs on a background task so the form's send can talk to it while the test
        ' thread waits. It serves one client and then stops the listener, so each send needs a new
        ' server.
        Threading.Tasks.Task.Run(
            Sub()
                Using client = listener.AcceptTcpClient(), reader As New IO.StreamReader(client.GetStream()), writer As New IO.StreamWriter(client.GetStream())
                    writer.AutoFlush = True
                    ' Replies use the mail protocol's codes: 220 to greet, 354 after DATA, and 250
                    ' for every other command and for the lone dot that ends the message. QUIT
                    ' gets 221.
                    writer.Write("220 localhost" & vbCrLf)
                    Dim inData As Boolean = False
                    Dim line As String = reader.ReadLine()
                    ' ReadLine returns Nothing once the client closes the connection, which ends
                    ' the loop.
                    Do Until line Is Nothing
                        ' Every line is recorded under a lock, including headers and body inside
                        ' the data section, because the test thread reads the same list.
                        SyncLock received : received.Add(line) : End SyncLock
                        If inData Then
                            If line = "." Then inData = False : writer.Write("250 queued" & vbCrLf)
                        ElseIf line.StartsWith("DATA") Then
                            inData = True : writer.Write("354 go on" & vbCrLf)
                        Else
                            writer.Write(If(line.StartsWith("QUIT"), "221 bye", "250 ok") & vbCrLf)
                        End If
                        line = reader.ReadLine()
                    Loop
                End Using
                listener.Stop()
            End Sub)
        Return CType(listener.LocalEndpoint, Net.IPEndPoint).Port
    End Function

    <Fact>
    Public Sub SendEmailAndSendSMSGoToTheMailServerInSettings()
        Dim cs As String = TestDb.NewDatabase()
        Dim settings As New renveNix.DBGetSetSettings(cs)
        settings.WriteSettingsMainSetting("SMTPHost", "127.0.0.1")
        settings.WriteSettingsMainSetting("EmailAddress", "shop@shop.example")
        settings.WriteSettingsMainSetting("EmailPassword", "pw")
        Dim received As New List(Of String)
        ' The server's port is stored as the outgoing port setting, so the form connects to this
        ' server.
        settings.WriteSettingsMainSetting("EmailOutgoingPortNumber", MailServer(received))
        UI.Messages.Clear()
        ' As renveNix ApptProcs and Tools.exe create it.
        Dim email As Form = Activator.CreateInstance(Type.GetType("Tools.frmSendEmail, Tools", True), cs, "se", "Reminder", "See you at 9.", "ann@lee.example")
        UI.Open(email)
        UI.Click(email, "btnSend")
        email.Close()
        Assert.Contains("Message Sent.", UI.Messages)
        ' The recipient appears in the RCPT TO command, and the subject appears as a header line
        ' inside the data section.
        Assert.Contains("RCPT TO:<ann@lee.example>", received)
        Assert.Contains("Subject: Reminder", received)

        received.Clear()
        ' The first server stopped after its one session, so the SMS send gets a fresh server on a
        ' new port.
        settings.WriteSettingsMainSetting("EmailOutgoingPortNumber", MailServer(received))
        Dim sms As New Tools.frmSendSMS(cs, "sa", "555-010-0123", "See you at 9.")
        UI.Open(sms)
        UI.Ctl(Of ComboBox)(sms, "cmbCarrier").Text = "Verizon Wireless"
        UI.Click(sms, "btnSend")
        sms.Close()
        Assert.Contains("Text Message sent.", UI.Messages)
        ' The SMS goes out as e-mail. The recipient is the phone number with its dashes removed,
        ' at the domain that the asserted address shows for the chosen carrier.
        Assert.Contains("RCPT TO:<5550100123@vtext.com>", received)
    End Sub

End Class
