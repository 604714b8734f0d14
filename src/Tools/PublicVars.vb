''' <summary>
''' PublicLoginID marks this login's placeholder rows; Tools.exe sets it from its command line.
''' </summary>
Module PublicVars
    Public PublicLoginID As String
End Module
