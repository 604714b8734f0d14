''' <summary>
''' Module members are shared by the whole process. Every form reads and writes the same values, and
''' they reset only on restart. Until assigned, strings are Nothing, Booleans False, Integers 0 and
''' Dates Date.MinValue.
''' </summary>
Module PublicVars

    'Master defaults
    Public strPublicConnectionString As String
    'The name that frmAbout and frmToolsSelectAccessDatabase use for strPublicConnectionString
    Public Property PublicConnectionString As String
        Get
            Return strPublicConnectionString
        End Get
        Set(ByVal value As String)
            strPublicConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' RunSQL and RunSQLNoError open strPublicConnectionString, not this one. RunOnlineSQL takes
    ''' its connection string as an argument.
    ''' </summary>
    Public strPublicOleDbConnectionString As String
    Public strPublicStartupDir As String
    Public strPathToApp As String
    Public strSettingsConnectionString As String

    Public strPublicSoftwareType As String

    Public strPublicVehicleQuickAddCalledFrom As String
    Public strPublicCompanyName As String
    Public strOnlineConnectionString As String
    Public strConnectionString As String
    Public strPublicOrderType As String
    Public strPublicPictureAddEditCalledFrom As String
    Public strServerPath As String
    Public strPublicRptConnectionString As String
    Public strPublicfrmCustomersModCalledFrom As String
    Public strPublicfrmSuppliersMainCalledFrom As String

    Public booTraining As Boolean
    Public strPublicFrmRptPartialPayReceiptCalledFrom As String

    'Default system variables
    Public strPublicPathToApp As String
    Public strPublicFooterType As String
    Public booPublicSecurityAllowView As Boolean
    Public booPublicSecurityAllowModify As Boolean
    Public booPublicValidateLogin As Boolean
    Public booPublicTrial As Boolean
    Public strPublicLoginID As String
    Public strPublicLoadedForm As String
    Public strPublicAppType As String
    Public strPublicFirstRunForm As String

    Public strPublicProcedureName As String

    'Error handling variables
    Public strPublicErrorSendEmailMessage As String

    'Business ID
    Public strPublicBusinessName As String

    'Report form called from variable
    Public strPublicRptInvoiceCalledFrom As String

    'Provides the vendor connection string
    Public strPublicZennoVoTechConnectionString As String

    'First Run Variables
    Public strPublicError As String
    Public booPublicFirstRun As Boolean

    'First Run Variables
    Public booPublicUseSQLServer As Boolean
    Public PublicUseCategories As Boolean

    'Send Email Public Variables
    Public strPublicFrmSendEmailCalledFrom As String

    Public strPublicFrmMaintenanceRequiredCalledFrom As String

    'Public variables for forms
    Public intPublicEstimatesInvoicesID As Integer

    'Public variable for GUID maintenance
    Public intPublicUniqueIDCounter As Integer

    'frmPrintSchedule
    Public strPublicFrmPrintScheduleCalledFrom As String

    'frmToolsSendEmail
    Public strPublicFrmToolsSendEmailCalledFrom As String

    'frmCustomerLabels
    Public strPublicFrmCustomerLabelsCalledFrom As String

    'frmToolsWebCam
    Public strPublicFrmToolsWebCamCalledFrom As String

    'Customer picture large location
    Public strPublicImageLargeLocation As String

    'frmCustomersAddEditVehicles
    Public strPublicFrmCustomersAddEditVehiclesCalledFrom As String

    'PublicCaption
    Public strPublicCaption As String

    'Standard sizes
    Public intPublicResizeWidth As Integer
    ''' <summary>
    ''' Both sizes stay 0 until assigned, so code dividing or scaling by them needs a set value
    ''' first.
    ''' </summary>
    Public intPublicResizeHeight As Integer

    'Scheduling start and end times
    Public dtPublicApptStartDate As Date
    ''' <summary>
    ''' Both dates stay Date.MinValue until assigned, so an unset range cannot be told apart from a
    ''' real one by type alone.
    ''' </summary>
    Public dtPublicApptEndDate As Date

    Public strPublicMaintenanceRequiredInfo As String

    'Public variables for forms
    Public strPublicCustomerStreet As String
    Public strPublicCustomerPhone As String

    'Business Inofrmation
    Public strPublicBusinessWebsite As String

    'Public variables for language
    Public strPublicCulture As String

    'frmPurchaseOrdersMain
    Public strFrmPurchaseOrdersMainCalledFrom As String

    'frmAddJob TaxationType switch
    Public PublicTaxationType As Integer

    Public booPublicFromToolsSplash As Boolean

    'Public constants
    'Master defaults
    Public Const strPublicLogFileLocation As String = "c:\bbtapps\logs"
    Public Const PublicAppInitials As String = "ss"
    ''' <summary>
    ''' This name is part of the log file name, so changing it starts a new log file and leaves the
    ''' old one in place.
    ''' </summary>
    Public Const strPublicAppName As String = "Smart Salon Manager"

End Module
