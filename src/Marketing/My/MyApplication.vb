Namespace My

    ''' <summary>
    ''' Marketing.exe: the connection string (spaces written as ~) and the login come on the command line,
    ''' and the application initials from this login's ModuleArguments row.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Dim connectionString As String = CommandLineArgs(0).Replace("~", " ")
            Dim arguments As New renveNix.ModuleArguments(connectionString, CommandLineArgs(1))
            arguments.GetModuleArguments()
            Me.MainForm = New frmMain(connectionString, arguments.AppInitials, CommandLineArgs(1))
        End Sub

    End Class

End Namespace
