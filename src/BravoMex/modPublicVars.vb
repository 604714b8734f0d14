''' <summary>
''' Holds state shared by every form and module: fixed app identity and web addresses as constants,
''' plus changeable flags and login and connection details. PublicConnectionString is Nothing until
''' the database selection form assigns it on closing.
''' </summary>
Module modPublicVars
    Public booPublicFromToolsSplash As Boolean
    Public booPublicFirstRun As Boolean

    ''' <summary>
    ''' These identify the app to the activation form that frmUnregisteredSoftware opens.
    ''' </summary>
    Public Const PublicAppInitials As String = "se"
    Public Const PublicAppEnumID As Integer = 10
    Public Const PublicAppName As String = "CALDAVIO Equipment Repair"
    Public Const PublicVersionYear As String = "2014"

    Public Const PublicPurchaseWebAddress As String = "http://www.purchase.example"
    Public Const PublicSupportWebAddress As String = "http://support.example"
    Public Const strPublicLogFileLocation As String = "c:\bbtapps\logs"
    Public PublicConnectionString As String
    Public strPublicBusinessName As String
    Public booPublicTrial As Boolean
    Public booPublicValidateLogin As Boolean
    Public booPublicSecurityAllowModify As Boolean
    Public PublicSoftwareType As Integer
    Public PublicLoginID As String

End Module
