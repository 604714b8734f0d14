''' <summary>
''' Shares session-wide settings as module properties, which stay Nothing or zero until some code
''' assigns them.
''' </summary>
Module PublicVars

    Public Property PublicConnectionString As String
    Public Property PublicLoginID As String
    Public Property PublicAppInitials As String
    Public Property PublicSoftwareTypeEnum As Integer
    Public Property PublicCustomerID As Integer
    Public Property PublicEquipTypeEnum As Integer

End Module
