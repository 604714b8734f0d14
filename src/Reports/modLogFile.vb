' Shows each error message in a message box, then appends it with a timestamp to a log file under
' a fixed folder, creating the folder and file on first use. Every exception while writing is
' caught and dropped, so logging never raises to the caller.
Option Explicit On

Imports System.IO
Imports System.IO.Directory


Module modLogFile
    Dim strPublicLogFileLocation = "c:\bbtapps\logs"


    Public Sub LogError(ByVal ErrorMessage As String)
        MsgBox(ErrorMessage)
        Dim di As DirectoryInfo
        Dim FilePath As String
        Dim strPath As String = strPublicLogFileLocation & "\"
        FilePath = strPublicLogFileLocation & "\ LogFile.log"
        di = New DirectoryInfo(strPath)
        Dim strAppVersion As String
        Dim vinfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location)
        ' Uses only the major and build parts, e.g. major 2 and build 15 give "ver. 2.15"; it is
        ' written only on the first line of a new file.
        strAppVersion = "ver. " & vinfo.FileMajorPart & "." & vinfo.FileBuildPart
        vinfo = Nothing
        ' An existing file gets appended lines without the version string.
        If (System.IO.File.Exists(FilePath)) Then
            'THE FILE EXISTS.
            'BUSINESS AS USUAL.
            Try
                Using myFileStream As New FileStream(FilePath, FileMode.Append, FileAccess.Write)
                    Using myStreamWriter As New StreamWriter(myFileStream)
                        myStreamWriter.WriteLine(DateTime.Now & " - " & ErrorMessage)
                        myStreamWriter.Close()
                        myFileStream.Close()
                    End Using
                End Using
            Catch exDI As System.IO.DirectoryNotFoundException
            Catch exFI As System.IO.FileNotFoundException
            Catch ex As Exception
            End Try
        Else
            'DAMN THE FILE DOESN'T EXISTS.
            Try
                ' The folder is created first because File.Create fails when the directory is
                ' missing; CreateDirectory does nothing if it already exists.
                di = System.IO.Directory.CreateDirectory(di.FullName)
                Dim myFileStream As FileStream = System.IO.File.Create(FilePath)
                Dim myStreamWriter As New StreamWriter(myFileStream)
                myStreamWriter.WriteLine(DateTime.Now & " - " & strAppVersion & " - " & ErrorMessage)
                myStreamWriter.Close()
                myFileStream.Close()
            Catch exFI As System.IO.FileNotFoundException
            Catch exDI As System.IO.DirectoryNotFoundException
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Sub LogInfo(ByVal message As String)
        Try
        Catch ex As Exception
        End Try
    End Sub

    Public Sub CreateNewFolder(ByVal Path)
        ' Exists and CreateDirectory are shared members of Directory, usable unqualified through
        ' the Imports.
        If Not Exists(Path) Then
            CreateDirectory(Path)
        End If
    End Sub


End Module
