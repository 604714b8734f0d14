' Starts the scheduling module from the command line. On load, the connection string and login are
' read from the arguments, and ModuleArguments then supplies the application initials. Without
' initials the process ends. Otherwise the appointment book opens as a modal dialog, and this form
' closes once that dialog returns.
Imports System.Data.OleDb
Imports renveNix
Imports System.Reflection
Public Class frmMain

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Initial Calls to all subroutines
        GetArguments()
        If PublicVars.PublicAppInitials = String.Empty Then
            MsgBox(MethodBase.GetCurrentMethod().Name() & ":" & "Invalid Application Identity.")
            End
        End If
        Dim appIdentity As New ApplicationIdentity
        GetMain(appIdentity.AppInitialsToAppID(PublicVars.PublicAppInitials))

    End Sub

    Private Sub GetMain(ByVal appID As Integer)
        ' ShowDialog blocks until the appointment book is closed.
        frmMainPage1.ShowDialog()
        ' The appointment book is the module's window: closing it ends the program.
        Me.Close()

    End Sub

    Private Sub GetArguments()
        Dim strArgs() As String = System.Environment.GetCommandLineArgs()
        ' Element 0 is the executable's own path, so a length of 1 means no arguments were given.
        If strArgs.Length = 1 Then
            MsgBox("This file cannot be executed directly.")
            End
        End If

        PublicVars.PublicConnectionString = strArgs(1)
        ' Each "~" becomes a space again, which lets the connection string travel as one argument
        ' without spaces.
        PublicVars.PublicConnectionString = PublicVars.PublicConnectionString.Replace("~", " ")
        PublicVars.PublicLoginID = strArgs(2)

        'Get the arguments
        Dim ma As New ModuleArguments(PublicVars.PublicConnectionString, PublicVars.PublicLoginID)
        ' Runs only after the connection string and login are stored, since ModuleArguments is
        ' built from both.
        ma.GetModuleArguments()
        PublicVars.PublicAppInitials = ma.AppInitials

    End Sub

    Private Sub GetArgumentsTesting()
        PublicVars.PublicAppInitials = "ba"
        PublicVars.PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\" & PublicVars.PublicAppInitials & "\SYSAFENApps.accdb;Persist Security Info=False;"
        PublicVars.PublicLoginID = "demoUser"
    End Sub


End Class
