' The first-run setup pages that frmMain.FirstRunSetup shows one after another (naming the business,
' default folders, backup, users, export, security, e-mail, registration). Nothing calls FirstRunSetup,
' so each page holds only what it calls: a form's own ShowDialog.
Public Class frmStartup1
    Inherits Form
End Class
Public Class frmStartup2
    Inherits Form
End Class
Public Class frmStartup3
    Inherits Form
End Class
Public Class frmStartup4
    Inherits Form
End Class
Public Class frmStartup5
    Inherits Form
End Class
Public Class frmStartup6
    Inherits Form
End Class
Public Class frmStartup7
    Inherits Form
End Class
Public Class frmStartup8
    Inherits Form
End Class
