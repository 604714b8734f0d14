''' <summary>
''' Declares the class frmMaintenanceMod, which has no members here.
''' </summary>
Public Class frmMaintenanceMod

End Class
