' Checks the stored outgoing mail settings and sends plain-text email over SMTP.
' CheckEmailSettings reads DBGetSetSettings and tells the user through message boxes what is
' missing. SendEmail takes host and credentials from its caller but the port from
' DBGetSetSettings.
Imports renveNix.Enums
Imports System.Net
Imports System.Net.Mail

Public Class EmailProcs
  Private Property ConnectionString As String
  Public Sub New(classConnectionString As String)
    ConnectionString = classConnectionString
  End Sub

  ''' <summary>
  ''' Returns True unless a check fails; the address is checked before the host, so at most one
  ''' message box appears and the result is then False.
  ''' </summary>
  Public Function CheckEmailSettings()
    CheckEmailSettings = True

    Dim settings As DBGetSetSettings = New DBGetSetSettings(ConnectionString)

    Dim emailAddress As String = settings.EmailAddress
    Dim smtpHost As String = settings.SMTPHost

    'check email address
    If emailAddress = "" Then
      CheckEmailSettings = False
      MsgBox("Invalid Company Email Address." & vbCrLf & "Click Tools/Settings to change.")
      Exit Function
    End If

    If smtpHost = "" Then
      CheckEmailSettings = False
      MsgBox("Invalid Outgoing Mail Server." & vbCrLf & "Click Tools/Settings to change.")
      Exit Function
    End If

  End Function


  Public Sub SendEmail(ByVal toEmailAddress As String, ByVal fromEmailAddress As String, ByVal fromEmailPassword As String,
                       ByVal subject As String, ByVal body As String, ByVal smtpHost As String)
    Dim oMsg As MailMessage = Nothing
    Dim oSmtp As SmtpClient = Nothing
    Try
      oMsg = New MailMessage
      ' The port comes from the stored settings while the host is the argument, so the stored port
      ' must suit whichever host the caller passes.
      oSmtp = New SmtpClient(smtpHost, New DBGetSetSettings(ConnectionString).EmailOutgoingPortNumber)
      Dim credentials As NetworkCredential = New NetworkCredential(fromEmailAddress, fromEmailPassword)

      oSmtp.UseDefaultCredentials = False
      oSmtp.Credentials = credentials

      ' MailAddress throws on a malformed address, which the Catch logs before any send is tried.
      oMsg.To.Add(New MailAddress(toEmailAddress))
      oMsg.From = New MailAddress(fromEmailAddress)

      Dim version As System.Diagnostics.FileVersionInfo
      version = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)

      oMsg.Subject = subject
      oMsg.Body = body

      version = Nothing

      oMsg.IsBodyHtml = False
      oSmtp.Host = smtpHost
      oSmtp.Send(oMsg)
      ' Reached only after Send returns without error; a failure skips it and is reported through
      ' ErrorLogging instead.
      MsgBox("Message Sent.")
    Catch ex As Exception
      Dim errorLog As ErrorLogging = New ErrorLogging()

      Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
      Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      errorLog.LogError(appName, methodName, ex.Message)
    Finally
      ' Finally disposes both objects whether or not sending failed; the null checks cover a
      ' failure before either was created.
      If oMsg IsNot Nothing Then oMsg.Dispose()
      If oSmtp IsNot Nothing Then oSmtp.Dispose()
    End Try

  End Sub
End Class
