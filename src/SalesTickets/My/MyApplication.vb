Namespace My

    ''' <summary>
    ''' SalesTickets.exe: the connection string (spaces written as ~) and the login come on the command
    ''' line, read by frmMain.GetArguments, and the application's initials from this login's
    ''' ModuleArguments row.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            frmMain.GetArguments()
            Me.MainForm = New frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID)
        End Sub

    End Class

End Namespace
