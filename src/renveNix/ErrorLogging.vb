' Reports errors to the user and appends them to a log file. LogError, which the other classes
' call from their Catch blocks, first shows a message box and then writes one line per error,
' creating the log folder and file on first use. Failures while writing the file are swallowed.
' CreateNewFolder creates a directory when it is missing.
Imports renveNix.Enums
Imports System.IO
Imports System.Reflection

Public Class ErrorLogging
  Public Sub LogError(ByVal AppName As String, ByVal MethodName As String, ByVal ErrorMessage As String)
    ' Shown before any file work, so the user sees the error even when the log cannot be written.
    MsgBox(MethodName & ":" & ErrorMessage)

    Dim strLogPath As String = "C:\bbtapps\Logs\"
    Dim strLogFile As String = strLogPath & "LogFile.log"
    Dim strPath As String = strLogPath
    Dim diLogPath As DirectoryInfo = New DirectoryInfo(strPath)

    Dim strVersion As String
    With FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
      strVersion = "ver. " & .FileMajorPart & "." & .FileBuildPart
    End With

    ' An existing file is opened in Append mode so earlier entries remain.
    If File.Exists(strLogFile) Then 'The log file exists
      Try
        Dim fsLogFile As FileStream = New FileStream(strLogFile, FileMode.Append, FileAccess.Write)
        Dim swLogFile As StreamWriter = New StreamWriter(fsLogFile)
        ' Line layout is "timestamp - app|method|message", with the timestamp in the current
        ' culture's format.
        swLogFile.WriteLine(Date.Now & " - " & AppName & "|" & MethodName & "|" & ErrorMessage)
        swLogFile.Close()
        fsLogFile.Close()
      Catch e As DirectoryNotFoundException
        'Error logging not available
      Catch e As FileNotFoundException
        '' Error logging not available
      Catch ex As Exception
        '' Error logging not available
      End Try
    Else
      Try
        'The directory doesn't exist - create it
        diLogPath = Directory.CreateDirectory(diLogPath.FullName)

        'Then create/open the log file
        Dim fsLogFile As FileStream = File.Create(strLogFile)
        Dim swLogFile As StreamWriter = New StreamWriter(fsLogFile)
        swLogFile.WriteLine(Date.Now & " - " & AppName & "|" & MethodName & "|" & ErrorMessage)
        swLogFile.Close()
        fsLogFile.Close()
      Catch e As FileNotFoundException
        '' Error logging not available
      Catch e As DirectoryNotFoundException
        '' Error logging not available
      Catch ex As Exception
        '' Error logging not available
      End Try

    End If
  End Sub

  Public Sub LogInfo(ByVal message As String)
    Try

    Catch ex As Exception
      ''nothing
    End Try
  End Sub

  Public Sub CreateNewFolder(ByVal Path)
    ' Skips creation when the folder is already there; Path is untyped and is passed on as given.
    If Directory.Exists(Path) = False Then
      Directory.CreateDirectory(Path)
    End If
  End Sub
End Class
