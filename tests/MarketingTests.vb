Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' 004 Marketing: choosing customers and sending them a group e-mail, through Marketing.frmMain as Marketing.exe
''' constructs it.
''' </summary>
Public Class MarketingTests

    Private ReadOnly cs As String = TestDb.NewDatabase("ss")

    ''' <summary>Four customers; Cy has no e-mail address. The mail goes to a server on this machine.</summary>
    Public Sub New()
        For Each customer As String In {"'Ann Lee', 'Lee Ann', 'Springfield', 'IL', '62701', 'ann@lee.example'",
                                        "'Bob Ray', 'Ray Bob', 'Chicago', 'IL', '60601', 'bob@ray.example'",
                                        "'Cy Doe', 'Doe Cy', 'Austin', 'TX', '73301', ''",
                                        "'Dee Fox', 'Fox Dee', 'Austin', 'TX', '73301', 'dee@fox.example'"}
            ' Each string is the value list for one insert, in the column order named in the
            ' query. The third customer's empty Email is what keeps them out of one-by-one
            ' choosing, and it is also why the send test removes them by hand.
            Call New renveNix.RunSql(cs).RunQuery("insert into CustomersMain (FullName, SortName, City, State, PostalCode, Email) values (" & customer & ")", "MarketingTests")
        Next
        ' SMTPHost points at the loopback address where MailServer listens. The port is left out
        ' here because each send test writes its own port setting.
        Dim settings As New renveNix.DBGetSetSettings(cs)
        settings.WriteSettingsMainSetting("SMTPHost", "127.0.0.1")
        settings.WriteSettingsMainSetting("EmailAddress", "shop@shop.example")
        settings.WriteSettingsMainSetting("EmailUserName", "shop")
        settings.WriteSettingsMainSetting("EmailPassword", "pw")
    End Sub

    ''' <summary>The Marketing screen after the user has clicked Group Email.</summary>
    Private Function OpenInEmailMode() As Form
        Dim main As New Marketing.frmMain(cs, "ss", "admin")
        UI.Open(main)
        UI.Ctl(Of RadioButton)(main, "radGroupEmail").Checked = True
        Return main
    End Function

    ''' <summary>
    ''' Picks an item in a combo the way a user would, so that the combo's selection handler runs.
    ''' </summary>
    Private Shared Sub Choose(ByVal main As Form, ByVal combo As String, ByVal item As String)
        Dim box As ComboBox = UI.Ctl(Of ComboBox)(main, combo)
        ' FindStringExact gives -1 when the text is not an item, and that clears the selection
        ' without throwing. A misspelled item therefore shows up as a wrong count in the next
        ' assertion, not as an error.
        box.SelectedIndex = box.FindStringExact(item)
    End Sub

    ''' <summary>Clicks Send Email on the Marketing screen and gives back the e-mail screen it opens.</summary>
    Private Shared Function OpenEmail(ByVal main As Form) As Form
        ' On this screen the button named btnPrint is the one that opens the e-mail screen.
        UI.Click(main, "btnPrint")
        ' Application.OpenForms keeps forms in the order they were opened, so Last returns the
        ' e-mail screen this click just opened. Last throws if none was opened.
        Return Application.OpenForms.OfType(Of Marketing.frmEmail)().Last()
    End Function

    ''' <summary>
    ''' A mail server on 127.0.0.1 for the given number of sessions: it answers each command and keeps the lines it gets.
    ''' </summary>
    Private Shared Function MailServer(ByVal received As List(Of String), ByVal sessions As Integer) As Integer
        ' Port 0 lets the system choose a free port. The chosen port is read back at the end and
        ' returned.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        ' The listener starts before the task runs and before the port is returned. A client that
        ' connects early waits in the listen queue and is not refused.
        listener.Start()
        Threading.Tasks.Task.Run(
            Sub()
                ' Each session is one accepted connection, served until the client closes it.
                ' After the given number of sessions the listener stops, so any further connection
                ' fails.
                For session As Integer = 1 To sessions
                    Using client = listener.AcceptTcpClient(), reader As New IO.StreamReader(client.GetStream()), writer As New IO.StreamWriter(client.GetStream())
                        ' AutoFlush sends each reply at once. Without it, replies would stay in
                        ' the buffer while the client waits for them.
                        writer.AutoFlush = True
                        writer.Write("220 localhost" & vbCrLf)
                        ' inData is true between the DATA command and the lone "." line. Message
                        ' lines in that span are recorded but get no reply of their own.
                        Dim inData As Boolean = False
                        Dim line As String = reader.ReadLine()
                        Do Until line Is Nothing
                            ' The list is filled on this background task, so each add takes a lock
                            ' on it.
                            SyncLock received : received.Add(line) : End SyncLock
                            If inData Then
                                If line = "." Then inData = False : writer.Write("250 queued" & vbCrLf)
                            ElseIf line.StartsWith("DATA") Then
                                inData = True : writer.Write("354 go on" & vbCrLf)
                            Else
                                ' Any other command gets 250, even one this server does not
                                ' understand, and QUIT gets 221. The loop ends when the client
                                ' closes the connection and ReadLine returns Nothing.
                                writer.Write(If(line.StartsWith("QUIT"), "221 bye", "250 ok") & vbCrLf)
                            End If
                            line = reader.ReadLine()
                        Loop
                    End Using
                Next
                listener.Stop()
            End Sub)
        Return CType(listener.LocalEndpoint, Net.IPEndPoint).Port
    End Function

    <Fact>
    Public Sub CustomersAreChosenAllOneOrByCityStateOrPostalCode()
        Dim main As Form = OpenInEmailMode()
        ' This is a function, not a value, so each call reads the label as it stands after the
        ' latest choice.
        Dim selected = Function() UI.Ctl(Of Label)(main, "lblCustomersSelected").Text
        ' One by one, only the customers with an address are offered; every area list stays filled.
        Assert.Equal({"Dee Fox", "Ann Lee", "Bob Ray"}, UI.Ctl(Of ComboBox)(main, "cmbSelect1Customer").Items.Cast(Of String)())
        Assert.Equal({"IL", "TX"}, UI.Ctl(Of ComboBox)(main, "cmbState").Items.Cast(Of String)())
        ' Select All counts all four customers, including the one without an e-mail address.
        UI.Ctl(Of CheckBox)(main, "chkSelectAll").Checked = True
        Assert.Equal("4 Customer(s) selected.", selected())
        Choose(main, "cmbCity", "Springfield")
        Assert.Equal("1 Customer(s) selected.", selected())
        ' A state choice replaces the city choice rather than narrowing it. IL matches two
        ' customers, not only the one in Springfield.
        Choose(main, "cmbState", "IL")
        Assert.Equal("2 Customer(s) selected.", selected())
        ' Postal code 73301 matches the two customers in Austin, one of whom has no address.
        Choose(main, "cmbPostalCode", "73301")
        Assert.Equal("2 Customer(s) selected.", selected())
        ' The selection query is kept in a shared field of frmMain and holds only the latest area
        ' choice.
        Assert.Equal("select * from CustomersMain where PostalCode='73301'", Marketing.frmMain.strMarketingSelectionSQL)
        ' A one-by-one choice also replaces the area choice, leaving a single customer.
        Choose(main, "cmbSelect1Customer", "Dee Fox")
        Assert.Equal("1 Customer(s) selected.", selected())
        main.Close()
    End Sub

    <Fact>
    Public Sub GroupEmailGoesToEachCustomerLeftOnTheList()
        Dim received As New List(Of String)
        ' Three sessions cover the three addresses the test expects to be sent to. The returned
        ' port is saved as the outgoing port setting before the screen opens.
        Call New renveNix.DBGetSetSettings(cs).WriteSettingsMainSetting("EmailOutgoingPortNumber", MailServer(received, 3))
        Dim main As Form = OpenInEmailMode()
        UI.Ctl(Of CheckBox)(main, "chkSelectAll").Checked = True
        Dim email As Form = OpenEmail(main)
        Dim list As ListBox = UI.Ctl(Of ListBox)(email, "ListBox1")
        ' The customer without an address is removed from the e-mail list before sending.
        list.SelectedIndex = list.FindStringExact("Cy Doe")
        UI.Click(email, "btnRemoveCustomerFromList")
        Assert.Equal({"Ann Lee", "Bob Ray", "Dee Fox"}, list.Items.Cast(Of Object)().Select(Function(item) item.ToString()))
        UI.SetText(email, "txtSubject", "Spring sale")
        UI.SetText(email, "txtBody", "Half price this week.")
        ' Messages shown while the screens opened are cleared, so the assertion sees only the
        ' send's confirmation and its result.
        UI.Messages.Clear()
        UI.Click(email, "btnSendEMail")
        main.Close()
        Assert.Equal({"Send message(s) to Customer(s)?", "3 Message(s) sent."}, UI.Messages)
        ' Each recipient appears as one RCPT line, in the order of the list.
        Assert.Equal({"RCPT TO:<ann@lee.example>", "RCPT TO:<bob@ray.example>", "RCPT TO:<dee@fox.example>"}, received.Where(Function(line) line.StartsWith("RCPT")))
        Assert.Contains("Subject: Spring sale", received)
    End Sub

    <Fact>
    Public Sub GroupEmailNeedsABodyAndCountsNothingWhenTheServerRefuses()
        ' A port on this machine where nothing listens.
        Dim closed As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        ' Starting a listener on port 0 yields a free port. Stopping it right away leaves that
        ' port with nothing listening, so the send's connection is refused.
        closed.Start()
        Call New renveNix.DBGetSetSettings(cs).WriteSettingsMainSetting("EmailOutgoingPortNumber", CType(closed.LocalEndpoint, Net.IPEndPoint).Port)
        closed.Stop()
        Dim main As Form = OpenInEmailMode()
        Choose(main, "cmbSelect1Customer", "Ann Lee")
        Dim email As Form = OpenEmail(main)
        UI.SetText(email, "txtSubject", "Spring sale")
        UI.Messages.Clear()
        ' With a subject but no body, the send is refused before any connection is tried.
        UI.Click(email, "btnSendEMail")
        Assert.Equal({"Invalid Message Body."}, UI.Messages)
        UI.SetText(email, "txtBody", "Half price this week.")
        UI.Click(email, "btnSendEMail")
        main.Close()
        ' The refused connection counts as not sent, so the total reads zero.
        Assert.Equal("0 Message(s) sent.", UI.Messages.Last())
    End Sub

End Class
