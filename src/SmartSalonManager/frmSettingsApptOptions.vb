''' <summary>
''' Declares the class with no members or behavior defined here.
''' </summary>
Public Class frmSettingsApptOptions

End Class
