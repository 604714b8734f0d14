' Declares the CashDrawer class, which has no members.
Imports sysafenSQL
Public Class CashDrawer

End Class
