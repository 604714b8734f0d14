Namespace My

    ''' <summary>
    ''' Tools.exe: the connection string (spaces written as ~) and the login come on the command line,
    ''' and the screen to open is the LoadForm of this login's ModuleArguments row.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Dim connectionString As String = CommandLineArgs(0).Replace("~", " ")
            PublicVars.PublicLoginID = CommandLineArgs(1)

            Dim arguments As New renveNix.ModuleArguments(connectionString, PublicVars.PublicLoginID)
            arguments.GetModuleArguments()
            Select Case arguments.LoadForm
                Case "frmSendEmail"
                    Me.MainForm = New frmSendEmail(connectionString, arguments.AppInitials, arguments.Option1, arguments.Option2, arguments.Option3)
                Case "frmSendSMS"
                    Me.MainForm = New frmSendSMS(connectionString, arguments.AppInitials, arguments.Option1, arguments.Option2)
                Case "frmWildCards"
                    Me.MainForm = New frmWildCards(arguments.AppInitials)
            End Select
        End Sub

    End Class

End Namespace
