Namespace My

    ''' <summary>
    ''' Customers.exe: frmMain's GetArguments reads the connection string (spaces written as ~) and
    ''' the login from the command line, and the equipment type (Option1Numeric) and the application
    ''' initials from this login's ModuleArguments row.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            frmMain.GetArguments()
            Me.MainForm = New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID, PublicEquipmentType, PublicSoftwareType)
        End Sub

    End Class

End Namespace
