Namespace My
    Partial Friend Class MyApplication

        ' Form1 reads the command line and the ModuleArguments row, then opens the report asked for.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Reports.Form1
        End Sub

    End Class
End Namespace
