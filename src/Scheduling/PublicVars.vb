''' <summary>
''' Holds application-wide values shared across forms, such as the database connection string, the
''' logged-in ID, the initials used to name the icon file, and flags.
''' </summary>
Module PublicVars
    Public PublicConnectionString As String
    Public PublicLoginID As String
    Public PublicSoftwareType As String
    Public PublicAppInitials As String
    Public PublicfrmCustomersModCalledFrom As String
    Public booPublicSecurityAllowModify As Boolean
    Public booPublicSetupRecurringAppointment As Boolean
    Public booPublicValidateLogin As Boolean
    Public PublicCategoryReferenceItemType As Int32
    Public PublicFirstNameNew As String
    Public PublicLastNameNew As String
End Module
