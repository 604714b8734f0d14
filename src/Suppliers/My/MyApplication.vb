Namespace My
    Partial Friend Class MyApplication

        ' Suppliers.exe: frmMain's GetArguments reads the connection string (spaces written as ~) and
        ' the login from the command line.
        Protected Overrides Sub OnCreateMainForm()
            Global.Suppliers.frmMain.GetArguments()
            Me.MainForm = New Global.Suppliers.frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID)
        End Sub

    End Class
End Namespace
