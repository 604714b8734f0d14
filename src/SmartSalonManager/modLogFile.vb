' LogError shows the message to the user and then appends a time-stamped line to one fixed log
' file. The file's name is built from the application name. The folder and the file are created on
' first use. Errors while writing the file are caught and end the call quietly, but the message
' box and the version lookup sit outside those Try blocks.
Imports System.IO
Imports System.Diagnostics.FileVersionInfo
Imports System.Reflection.Assembly
Module modLogFile

    Public Sub LogError(ByVal ErrorMessage As String)

        ' The message box appears before anything is written and blocks until the user dismisses
        ' it, so it is shown even when the file write fails.
        MsgBox(ErrorMessage)

        'Setup directory info for each new folder
        Dim strLogFileLocation = "c:\bbtapps\logs\"
        ' With strPublicAppName "Smart Salon Manager" this is c:\bbtapps\logs\Smart Salon Manager
        ' LogFile.log.
        Dim strLogFileName As String = "c:\bbtapps\logs\" & PublicVars.strPublicAppName & " " & "LogFile.log"
        Dim fi As New System.IO.DirectoryInfo(strLogFileLocation)
        Dim strPublicVersion As String

        'Define application version
        Dim VerInfo As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo( _
        System.Reflection.Assembly.GetExecutingAssembly.Location)
        strPublicVersion = "ver. " & VerInfo.FileMajorPart & "." & VerInfo.FileBuildPart

        VerInfo = Nothing

        'Create the new log file, if necessary
        ' --------------------------------------------------------------------------------------------------

        If System.IO.File.Exists(strLogFileName) Then
            Try
                'Create a new file using .NET 
                Dim fs As New System.IO.FileStream(strLogFileName, IO.FileMode.Append, IO.FileAccess.Write)
                Dim sw As StreamWriter = New StreamWriter(fs)
                ' Lines appended to an existing file carry only the time and the message. The
                ' version is written only on the line that creates the file.
                sw.WriteLine(Date.Now & " - " & ErrorMessage) 'Write constant to log file
                sw.Close()
                fs.Close()
            Catch eDirNotFound As DirectoryNotFoundException
                Return
            Catch eFileNotFound As FileNotFoundException
                Return
            Catch eGenFile As Exception
                Return
            End Try
        Else
            'Create a DirectoryInfo object
            Try
                'Create a new directory
                fi = System.IO.Directory.CreateDirectory(fi.FullName)
                'Create a new file using .NET 
                Dim fs As FileStream = System.IO.File.Create(strLogFileName)
                ' Directory.CreateDirectory succeeds whether or not the folder already exists, so
                ' this branch works both on first run and when only the file was removed.
                Dim sw As StreamWriter = New StreamWriter(fs)
                sw.WriteLine(System.DateTime.Now & " - " & strPublicVersion & " - " & ErrorMessage) 'Write constant to log file
                sw.Close()
                fs.Close()
            Catch eFileNotFound As FileNotFoundException
                Return
            Catch eDirNotFound As DirectoryNotFoundException
                Return
            Catch eGenFile As Exception
                Return
            End Try
        End If
    End Sub
    Public Sub LogInfo(ByVal message As String)
        Try

        Catch ex As Exception

        End Try
       
    End Sub

    ''' <summary>
    ''' Path is untyped, so any value that Directory accepts as a path string can be passed.
    ''' </summary>
    Sub CreateNewFolder(ByVal Path)
        If Not Directory.Exists(Path) Then
            Directory.CreateDirectory(Path)
        End If
    End Sub

End Module
