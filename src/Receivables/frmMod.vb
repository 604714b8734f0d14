''' <summary>
''' Form that frmMain opens modally from both its Add and Edit buttons.
''' </summary>
Public Class frmMod

End Class
