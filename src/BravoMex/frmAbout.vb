' Shows the about box, with the licensed business name from stored settings and a version string
' from the running assembly's file version.
Imports System.Reflection

Public Class frmAbout

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closes only this dialog.
        Me.Close()
    End Sub

    Private Sub txtWebAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWebAddress.Click
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim gs As New renveNix.DBGetSetSettings(PublicConnectionString)
        lblLicensedTo.Text = "Licensed  To:" & gs.BusinessName

        ' Get the version information for this assembly.  
        Dim _fileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly.Location())
        lblVersion.Text = "ver. " & _fileVersionInfo.FileMajorPart & "." & _fileVersionInfo.FileBuildPart
        _fileVersionInfo = Nothing

    End Sub

End Class
