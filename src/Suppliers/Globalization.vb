''' <summary>
''' The screens' text in the user's language; frmMod makes one on Load and reads nothing from it yet.
''' </summary>
Public Class Globalization
End Class
