' Builds a one-line text summary of today's day-close sales figures and sends short messages as
' email to a phone carrier's text gateway address. SMSDayClose reads the first DayClose row opened
' today and formats its totals. GetSMSSuffix maps a carrier name to a mail domain suffix.
' SendSMSMessage cleans the phone number, appends that suffix and hands the address to
' SendSMSMessage2, which reads the stored SMTP settings and sends the mail. Each database and
' settings lookup uses the ConnectionString given to the constructor, and failures are logged
' rather than thrown.
Imports System.Net.Mail
Imports Reminders.DayClose
Imports Tools.Utils
Public Class MessagingProcs

    ''' <summary>
    ''' Backing field for ConnectionString, used by SMSDayClose for the day-close query and by
    ''' SendSMSMessage2 for the email settings lookup.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property


    Public Sub New(ByVal classConnectionString As String)

        ConnectionString = classConnectionString

    End Sub

    ''' <summary>
    ''' Returns the summary text for today; an empty string means either that no row matched or that
    ''' an error was logged.
    ''' </summary>
    Public Function SMSDayClose() As String
        Dim strMessage As String = ""
        Dim oleDBConn As OleDb.OleDbConnection = Nothing
        Dim Reader As OleDb.OleDbDataReader = Nothing
        Try
            'get the daily sales data
            Dim str_Query As String = "SELECT * from DayClose where OpeningCashDateTime >= ? and OpeningCashDateTime < ?"

            oleDBConn = New OleDb.OleDbConnection(ConnectionString)
            oleDBConn.Open()
            Dim oleDBCommand As New OleDb.OleDbCommand(str_Query, oleDBConn)
            ' OleDb binds ? placeholders by position, not by name, so these two Adds must stay in
            ' this order: the start of today at midnight, then midnight of the next day, giving a
            ' half-open range that leaves out a record opened exactly at the next midnight.
            oleDBCommand.Parameters.Add("@DayStart", OleDb.OleDbType.Date).Value = Date.Today
            oleDBCommand.Parameters.Add("@DayEnd", OleDb.OleDbType.Date).Value = Date.Today.AddDays(1)
            Reader = oleDBCommand.ExecuteReader()
            ' Only the first matching row is used; if several closings were recorded today, the
            ' rest are ignored, and because the query has no ORDER BY, which row comes first
            ' depends on the database.
            If Reader.Read() Then
                Dim ClosingCashDateTime As Date
                Dim FormattingProcs As New FormattingProcs
                ' Prefixing an empty string turns a DBNull column into "" so Val yields 0; Val
                ' also reads only the leading number, so "125.50" gives 125.5 and a non-numeric
                ' value gives 0.
                Dim CashSales As Double = Val("" & Reader.Item("CashSales"))
                Dim CashSaleCC As Double = Val("" & Reader.Item("CreditCardSales"))
                Dim CashSaleChk As Double = Val("" & Reader.Item("CheckSales"))
                Dim ProductSales As Double = Val("" & Reader.Item("ProductSales"))
                Dim ServicePackageSales As Double = Val("" & Reader.Item("ServicePackageSales"))
                Dim ServiceSales As Double = Val("" & Reader.Item("ServiceSales"))
                Dim DaysVariance As Double = Val("" & Reader.Item("Variance"))
                ' Unlike the totals, this column is not null-guarded: a DBNull here throws before
                ' strMessage is built, the error is logged, and the method returns an empty
                ' string.
                ClosingCashDateTime = Reader.Item("ClosingCashDateTime")

                ' Builds comma-separated label:value pairs in a fixed order (Cash, CC, Chk, Prod,
                ' then Svc, Pkg, Var), short enough for a text message.
                strMessage = "Cash:" & FormattingProcs.FormatNumber2(CashSales) & ",CC:" & FormattingProcs.FormatNumber2(CashSaleCC) & ",Chk:" & FormattingProcs.FormatNumber2(CashSaleChk) & ",Prod:" & FormattingProcs.FormatNumber2(ProductSales)
                strMessage = strMessage + (",Svc:" & FormattingProcs.FormatNumber2(ServiceSales) & ",Pkg:" & FormattingProcs.FormatNumber2(ServicePackageSales) & ",Var:" & FormattingProcs.FormatNumber2(DaysVariance))
                ' Appends the raw column value, turned to text by string concatenation, as the
                ' last field.
                strMessage = strMessage + ("," & Reader.Item("ClosingCashDateTime"))

            End If
            ' Closing here releases the connection on the normal path; the Finally block repeats
            ' the closes so the exception path releases them too, and a second Close on an already
            ' closed reader or connection has no effect.
            Reader.Close()
            oleDBConn.Close()


        Catch ex As Exception
            Dim NameOfThisDll As String
            Dim ErrorLogging As New ErrorLogging
            ' The log entry records this assembly's name, the method name and only the exception
            ' message, without its stack trace.
            NameOfThisDll = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            ErrorLogging.LogError(NameOfThisDll, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        Finally
            If Reader IsNot Nothing Then Reader.Close()
            If oleDBConn IsNot Nothing Then oleDBConn.Close()
        End Try
        Return strMessage
    End Function

    ''' <summary>
    ''' Punctuation is removed from the number, the carrier suffix is appended, and the result
    ''' becomes the recipient email address; for example "555-123.4567" with suffix S becomes
    ''' "5551234567" followed by S. Spaces, parentheses and a leading country code are left in
    ''' place.
    ''' </summary>
    Public Sub SendSMSMessage(ByVal CellPhoneNumber As String, ByVal SMSSuffix As String, ByVal Message As String, ByVal subject As String)


        'The format for a US based Sprint cell phone is the 10 digits of the user's cell phone number followed by "@messaging.sprintpcs.com"

        'Strip off dashes and periods
        CellPhoneNumber = Replace(CellPhoneNumber, "-", "")
        CellPhoneNumber = Replace(CellPhoneNumber, ".", "")

        CellPhoneNumber = CellPhoneNumber

        ' Only an empty or all-blank number is rejected, with a message box and no send; any other
        ' text is passed on unchecked.
        If CellPhoneNumber.Trim = "" Then
            MsgBox("Invalid Cell Phone Number.")
            Exit Sub
        End If

        ' An empty suffix, as GetSMSSuffix returns for an unknown carrier, leaves a bare number,
        ' which MailAddress rejects inside SendSMSMessage2, where the error is logged.
        SendSMSMessage2(CellPhoneNumber + SMSSuffix, Message, subject)

    End Sub

    ''' <summary>
    ''' Sends Message as an email to the given address; nothing is sent and nothing is shown when
    ''' CheckEmailSettings returns False.
    ''' </summary>
    Private Sub SendSMSMessage2(ByVal CellPhoneNumber As String, ByVal Message As String, ByVal subject As String)
        Dim Utils As New Tools.Utils
        Dim SmtpTextMessage As Net.Mail.MailMessage = Nothing
        Dim smtpClient As SmtpClient = Nothing
        Try

            If Utils.CheckEmailSettings(ConnectionString) Then


                'Use system settings to get the parameters for listing
                Dim DBGetSetSettings As New DBGetSetSettings(ConnectionString)
                ' Sender address, password, host and port all come from the stored settings, and
                ' the sender address also serves as the login user name.
                Dim EmailAddress As String = DBGetSetSettings.EmailAddress
                Dim EmailPassword As String = DBGetSetSettings.EmailPassword
                Dim OutgoingMailServer As String = DBGetSetSettings.SMTPHost
                SmtpTextMessage = New Net.Mail.MailMessage()
                smtpClient = New SmtpClient(OutgoingMailServer, DBGetSetSettings.EmailOutgoingPortNumber)
                Dim basicAuthenticationInfo As New System.Net.NetworkCredential(EmailAddress, EmailPassword)

                ' Turning off default credentials before assigning explicit ones makes the client
                ' log in with the stored account rather than the current Windows login.
                smtpClient.UseDefaultCredentials = False
                smtpClient.Credentials = basicAuthenticationInfo
                SmtpTextMessage.To.Add(New MailAddress(CellPhoneNumber))
                SmtpTextMessage.From = New MailAddress(EmailAddress)
                SmtpTextMessage.Subject = subject
                SmtpTextMessage.Body = Message
                SmtpTextMessage.IsBodyHtml = "False"
                smtpClient.Host = OutgoingMailServer

                ' Send blocks until the server accepts the message or an exception is thrown, so
                ' the confirmation box below appears only after a successful send.
                smtpClient.Send(SmtpTextMessage)

                MsgBox("Text Message sent.", MsgBoxStyle.Information, "")

            End If

        Catch ex As Exception
            Dim NameOfThisDll As String
            Dim ErrorLogging As New ErrorLogging
            NameOfThisDll = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ErrorText As String
            ' When the exception wraps another, the inner one's text is logged, since the outer
            ' can be a general wrapper; either way ToString records the full text with stack
            ' trace.
            If ex.InnerException IsNot Nothing Then
                ErrorText = ex.InnerException.ToString
            Else
                ErrorText = ex.ToString
            End If
            ErrorLogging.LogError(NameOfThisDll, System.Reflection.MethodBase.GetCurrentMethod.Name, ErrorText)
        Finally
            ' Both objects are disposed whether or not sending succeeded; either may still be
            ' Nothing if the settings check returned False or construction threw.
            If SmtpTextMessage IsNot Nothing Then SmtpTextMessage.Dispose()
            If smtpClient IsNot Nothing Then smtpClient.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Maps a carrier name to the email domain suffix of its text gateway by exact string
    ''' comparison, so spelling and spacing must match the listed names; any other name, including
    ''' Nothing, returns an empty string.
    ''' </summary>
    Public Function GetSMSSuffix(ByVal CellPhoneCarrier As String)
        Dim SMSSuffix As Object = ""

        If CellPhoneCarrier = "Aliant" Then
            SMSSuffix = "@chat.wirefree.ca"
        ElseIf CellPhoneCarrier = "Alltel" Then
            SMSSuffix = "@message.alltel.com"
        ElseIf CellPhoneCarrier = "Ameritech" Then
            SMSSuffix = "@paging.acswireless.com"
        ElseIf CellPhoneCarrier = "AT&T" Then
            SMSSuffix = "@txt.att.net"
        ElseIf CellPhoneCarrier = "Bell Mobility Canada" Then
            SMSSuffix = "@txt.bellmobility.ca"
        ElseIf CellPhoneCarrier = "Bellsouth" Then
            SMSSuffix = "@bellsouth.cl"
        ElseIf CellPhoneCarrier = "Bellsouth Mobility" Then
            SMSSuffix = "@blsdcs.net"
        ElseIf CellPhoneCarrier = "Cellular South" Then
            SMSSuffix = "@csouth1.com"
        ElseIf CellPhoneCarrier = "CellularOne (Dobson)" Then
            SMSSuffix = "@mobile.celloneusa.com"
        ElseIf CellPhoneCarrier = "CellularOne West" Then
            SMSSuffix = "@mycellone.com"
        ElseIf CellPhoneCarrier = "Cincinnati Bell" Then
            SMSSuffix = "@gocbw.com"
        ElseIf CellPhoneCarrier = "Manitoba Telecom Systems" Then
            SMSSuffix = "@text.mtsmobility.com"
        ElseIf CellPhoneCarrier = "Metro PCS" Then
            SMSSuffix = "@mymetropcs.com"
        ElseIf CellPhoneCarrier = "MobileOne" Then
            SMSSuffix = "@m1.com.sg"
        ElseIf CellPhoneCarrier = "Nextel" Then
            SMSSuffix = "@messaging.nextel.com"
        ElseIf CellPhoneCarrier = "Pagenet" Then
            SMSSuffix = "@pagenet.net"
        ElseIf CellPhoneCarrier = "PSC Wireless" Then
            SMSSuffix = "@pscel.com"
        ElseIf CellPhoneCarrier = "Qualcomm" Then
            SMSSuffix = "@pager.qualcomm.com"
        ElseIf CellPhoneCarrier = "Qwest" Then
            SMSSuffix = "@qwestmp.com"
        ElseIf CellPhoneCarrier = "Sprint PCS" Then
            SMSSuffix = "@messaging.sprintpcs.com"
        ElseIf CellPhoneCarrier = "T-Mobile UK" Then
            SMSSuffix = "@t-mobile.uk.net"
        ElseIf CellPhoneCarrier = "T-Mobile USA" Then
            SMSSuffix = "@tmomail.net"
        ElseIf CellPhoneCarrier = "US Cellular" Then
            SMSSuffix = "@email.uscc.net"
        ElseIf CellPhoneCarrier = "Verizon Wireless" Then
            SMSSuffix = "@vtext.com"
        ElseIf CellPhoneCarrier = "Virgin Mobile Canada" Then
            SMSSuffix = "@vtext.com"
        End If

        Return SMSSuffix
    End Function
End Class
