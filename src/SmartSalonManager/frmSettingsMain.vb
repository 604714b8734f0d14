''' <summary>
''' The salon settings window: 025's frmMain1, opened with this program's connection string,
''' edition, initials and login.
''' </summary>
Public Class frmSettingsMain
    Inherits Global.Settings.frmMain1

    Public Sub New()
        MyBase.New(strPublicConnectionString, [Enum].Parse(GetType(Enums.SoftwareType), strPublicSoftwareType), PublicAppInitials, Enums.ApplicationName.Salon, strPublicLoginID)
    End Sub
End Class
