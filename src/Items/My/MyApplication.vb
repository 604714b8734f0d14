Namespace My

    ''' <summary>
    ''' Items.exe: the connection string (spaces written as ~) and the login come on the command line; the
    ''' launcher's application and the item type to list (Option1Numeric) come from this login's
    ''' ModuleArguments row, and the edition from the settings, as the launchers find it.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Dim connectionString As String = CommandLineArgs(0).Replace("~", " ")
            Dim arguments As New renveNix.ModuleArguments(connectionString, CommandLineArgs(1))
            arguments.GetModuleArguments()
            Dim edition As New renveNix.ActivationProcs2(connectionString)
            edition.GetMultiUserAndSoftwareType(False)
            Me.MainForm = New frmMain(connectionString, arguments.AppInitials, CommandLineArgs(1), arguments.Option1Numeric, edition.SoftwareType)
        End Sub

    End Class

End Namespace
