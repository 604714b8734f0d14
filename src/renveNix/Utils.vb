' Stateless helpers for a Windows Forms program: message boxes, shell launching of URLs and files,
' thread pauses, folder creation, a date default and a date-range check, and an email-settings
' check. Only the settings check touches stored data, through DBGetSetSettings built from the
' given connection string. Every user-facing failure is reported with MsgBox rather than thrown.
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Windows.Forms
Public Class Utils

    ''' <summary>
    ''' Blocks the calling thread for Seconds * 1000 milliseconds, so 2 sleeps 2000 ms; the default
    ''' 0 yields only the rest of the time slice. Always returns 0.
    ''' </summary>
    Public Function PauseTime(Optional ByVal Seconds As Long = 0)
        Dim ReturnValue As Object = 0
        System.Threading.Thread.Sleep(Seconds * 1000)
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Path is untyped. CreateDirectory also creates any missing parent folders.
    ''' </summary>
    Public Sub CreateNewFolder(ByVal Path)
        If Not Directory.Exists(Path) Then Directory.CreateDirectory(Path)
    End Sub

    Public Sub DisplayURL(ByVal URL As String)
        Try
            ' The shell opens the URL with its default handler. Any failure shows the same
            ' connection message, whatever the cause.
            System.Diagnostics.Process.Start(URL)
        Catch
            MsgBox("Cannot Display. Please check your internet connection.")
        End Try
    End Sub

    Public Sub ThisFeatureDisabledInExpressVersion()
        MsgBox("Upgrade to the Pro version to use this feature.")
    End Sub


    Public Function GetDefaultDate() As Date
        ' The string is converted to Date under the current culture. "1/1" reads the same in
        ' either day or month order.
        Dim returnValue As Date = "1/1/1900"
        Return returnValue
    End Function

    Public Function PassToFromDatesValidation(ByVal toDate As Date, ByVal fromDate As Date) As Boolean
        Dim returnValue As Boolean = True
        ' Returns False only when toDate is earlier than fromDate; equal dates pass.
        If toDate < fromDate Then
            returnValue = False
        End If
        Return returnValue
    End Function

    Public Sub AccessDenied()
        MsgBox("Access to this module is Denied." & vbCrLf & "Please contact your Administrator to obtain access permissions.", MsgBoxStyle.Exclamation)
    End Sub

    Public Sub RunExternalProgram(ByVal FileName As String)
        Try
            ' The exception message is shown instead of being rethrown, so callers cannot tell
            ' that the launch failed.
            System.Diagnostics.Process.Start(FileName)
        Catch e As Exception
            MsgBox(e.Message)
        End Try
    End Sub

    Public Sub ExpressVersion()
        MsgBox("This feature is not included in the Express version.  Please obtain an upgrade.")
    End Sub

    Public Function CheckEmailSettings(ByVal classConnectionString As String) As Boolean
        Dim returnValue As Boolean = True
        Dim DBGetSetSettings As New DBGetSetSettings(classConnectionString)
        Dim strEmailAddress As String = DBGetSetSettings.EmailAddress
        Dim strSmtpHost As String = DBGetSetSettings.SMTPHost
        Dim strEmailPassword As String = DBGetSetSettings.EmailPassword
        ' The address is checked before the host, so only the first empty one is reported. Only
        ' these two values decide the result.
        If strEmailAddress = "" Then
            returnValue = False
            MsgBox("Invalid Company Email Address." & vbCrLf & "Click Tools/Settings to change.", MsgBoxStyle.OkOnly)
        ElseIf strSmtpHost = "" Then
            returnValue = False
            MsgBox("Invalid Outgoing Mail Server." & vbCrLf & "Click Tools/Settings to change.", MsgBoxStyle.OkOnly)
        End If
        Return returnValue
    End Function

    Public Sub SendFeedbackRoutine(ByVal Demo As Boolean, ByVal webAddress As String)
        Dim response As String
        Dim Title As String
        If Demo Then
            Title = webAddress & " Demonstration Software Feedback"
        Else
            Title = webAddress & " Software Feedback"
        End If
        ' webAddress serves both as the dialog title prefix and as the page opened on Yes.
        response = MsgBox("Would you like to give Feedback on our Software?", MsgBoxStyle.YesNo, Title)
        If response = MsgBoxResult.Yes Then
            ' User chose Yes.  Send to homepage
            Dim u As New Utils
            u.DisplayURL(webAddress)
        End If
    End Sub

End Class
