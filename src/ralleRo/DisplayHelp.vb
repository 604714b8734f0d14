Imports System
Imports System.Reflection
Imports System.Diagnostics

Public Class DisplayHelp
    ''' <summary>
    ''' Constructing the object opens the file; the name is joined to the assembly's directory.
    ''' </summary>
    Public Sub New(ByVal fileName As String)
        Dim appPath As String
        appPath = System.IO.Path.GetDirectoryName _
        (New Uri(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase).LocalPath)

        fileName = appPath & "\" & fileName

        ' Display the document in the default viewer.
        Try ' Start the document in its associated application. 
            Diagnostics.Process.Start(fileName)
        Catch
            MsgBox("Cannot find file requested.", MsgBoxStyle.Information)
        End Try
    End Sub
End Class
