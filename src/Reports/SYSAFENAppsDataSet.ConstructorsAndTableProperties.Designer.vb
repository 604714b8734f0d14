'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("SYSAFENAppsDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class SYSAFENAppsDataSet
    Inherits Global.System.Data.DataSet
    
    Private tablerptCustomerList As rptCustomerListDataTable
    
    Private tablerptItemsList As rptItemsListDataTable
    
    Private tablerptPartsReorder As rptPartsReorderDataTable
    
    Private tablerptPaymentReceipt As rptPaymentReceiptDataTable
    
    Private tablerptSales As rptSalesDataTable
    
    Private tablerptTechnicianList As rptTechnicianListDataTable
    
    Private tablerptVehicleHistory As rptVehicleHistoryDataTable
    
    Private tablerptViewHoursEmployee As rptViewHoursEmployeeDataTable
    
    Private tablerptInvoiceAllJobPacks As rptInvoiceAllJobPacksDataTable
    
    Private tablerptInvoiceAllLabor As rptInvoiceAllLaborDataTable
    
    Private tablerptInvoiceAllMain As rptInvoiceAllMainDataTable
    
    Private tablerptInvoiceAllOther As rptInvoiceAllOtherDataTable
    
    Private tablerptInvoiceAllParts As rptInvoiceAllPartsDataTable
    
    Private tablerptInvoiceAllSymptoms As rptInvoiceAllSymptomsDataTable
    
    Private tablerptPartsReordermelraVio As rptPartsReordermelraVioDataTable
    
    Private tablerptSalesmelraVio As rptSalesmelraVioDataTable
    
    Private tablerptTechnicianListmelraVio As rptTechnicianListmelraVioDataTable
    
    Private tablerptCost As rptCostDataTable
    
    Private tablerptCustomerStatement As rptCustomerStatementDataTable
    
    Private tablerptPartialPaymentReceipt As rptPartialPaymentReceiptDataTable
    
    Private tablerptApptSingleEmployeeSchedule As rptApptSingleEmployeeScheduleDataTable
    
    Private tablerptCustomerLastVisit As rptCustomerLastVisitDataTable
    
    Private tablerptCustomerVisits As rptCustomerVisitsDataTable
    
    Private tablerptDeletedAppointments As rptDeletedAppointmentsDataTable
    
    Private tablerptNoShows As rptNoShowsDataTable
    
    Private tablerptEmployeeCommissions As rptEmployeeCommissionsDataTable
    
    Private tablerptEmployeeOpenAppointments As rptEmployeeOpenAppointmentsDataTable
    
    Private tablerptSalesByCategory As rptSalesByCategoryDataTable
    
    Private tablerptSalesTicketsContaining As rptSalesTicketsContainingDataTable
    
    Private tablerptTotalSales As rptTotalSalesDataTable
    
    Private tablerptTotalTax As rptTotalTaxDataTable
    
    Private tablerptTotalTips As rptTotalTipsDataTable
    
    Private tablerptTotalsEndOfDay As rptTotalsEndOfDayDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("rptCustomerList")) Is Nothing) Then
                MyBase.Tables.Add(New rptCustomerListDataTable(ds.Tables("rptCustomerList")))
            End If
            If (Not (ds.Tables("rptItemsList")) Is Nothing) Then
                MyBase.Tables.Add(New rptItemsListDataTable(ds.Tables("rptItemsList")))
            End If
            If (Not (ds.Tables("rptPartsReorder")) Is Nothing) Then
                MyBase.Tables.Add(New rptPartsReorderDataTable(ds.Tables("rptPartsReorder")))
            End If
            If (Not (ds.Tables("rptPaymentReceipt")) Is Nothing) Then
                MyBase.Tables.Add(New rptPaymentReceiptDataTable(ds.Tables("rptPaymentReceipt")))
            End If
            If (Not (ds.Tables("rptSales")) Is Nothing) Then
                MyBase.Tables.Add(New rptSalesDataTable(ds.Tables("rptSales")))
            End If
            If (Not (ds.Tables("rptTechnicianList")) Is Nothing) Then
                MyBase.Tables.Add(New rptTechnicianListDataTable(ds.Tables("rptTechnicianList")))
            End If
            If (Not (ds.Tables("rptVehicleHistory")) Is Nothing) Then
                MyBase.Tables.Add(New rptVehicleHistoryDataTable(ds.Tables("rptVehicleHistory")))
            End If
            If (Not (ds.Tables("rptViewHoursEmployee")) Is Nothing) Then
                MyBase.Tables.Add(New rptViewHoursEmployeeDataTable(ds.Tables("rptViewHoursEmployee")))
            End If
            If (Not (ds.Tables("rptInvoiceAllJobPacks")) Is Nothing) Then
                MyBase.Tables.Add(New rptInvoiceAllJobPacksDataTable(ds.Tables("rptInvoiceAllJobPacks")))
            End If
            If (Not (ds.Tables("rptInvoiceAllLabor")) Is Nothing) Then
                MyBase.Tables.Add(New rptInvoiceAllLaborDataTable(ds.Tables("rptInvoiceAllLabor")))
            End If
            If (Not (ds.Tables("rptInvoiceAllMain")) Is Nothing) Then
                MyBase.Tables.Add(New rptInvoiceAllMainDataTable(ds.Tables("rptInvoiceAllMain")))
            End If
            If (Not (ds.Tables("rptInvoiceAllOther")) Is Nothing) Then
                MyBase.Tables.Add(New rptInvoiceAllOtherDataTable(ds.Tables("rptInvoiceAllOther")))
            End If
            If (Not (ds.Tables("rptInvoiceAllParts")) Is Nothing) Then
                MyBase.Tables.Add(New rptInvoiceAllPartsDataTable(ds.Tables("rptInvoiceAllParts")))
            End If
            If (Not (ds.Tables("rptInvoiceAllSymptoms")) Is Nothing) Then
                MyBase.Tables.Add(New rptInvoiceAllSymptomsDataTable(ds.Tables("rptInvoiceAllSymptoms")))
            End If
            If (Not (ds.Tables("rptPartsReordermelraVio")) Is Nothing) Then
                MyBase.Tables.Add(New rptPartsReordermelraVioDataTable(ds.Tables("rptPartsReordermelraVio")))
            End If
            If (Not (ds.Tables("rptSalesmelraVio")) Is Nothing) Then
                MyBase.Tables.Add(New rptSalesmelraVioDataTable(ds.Tables("rptSalesmelraVio")))
            End If
            If (Not (ds.Tables("rptTechnicianListmelraVio")) Is Nothing) Then
                MyBase.Tables.Add(New rptTechnicianListmelraVioDataTable(ds.Tables("rptTechnicianListmelraVio")))
            End If
            If (Not (ds.Tables("rptCost")) Is Nothing) Then
                MyBase.Tables.Add(New rptCostDataTable(ds.Tables("rptCost")))
            End If
            If (Not (ds.Tables("rptCustomerStatement")) Is Nothing) Then
                MyBase.Tables.Add(New rptCustomerStatementDataTable(ds.Tables("rptCustomerStatement")))
            End If
            If (Not (ds.Tables("rptPartialPaymentReceipt")) Is Nothing) Then
                MyBase.Tables.Add(New rptPartialPaymentReceiptDataTable(ds.Tables("rptPartialPaymentReceipt")))
            End If
            If (Not (ds.Tables("rptApptSingleEmployeeSchedule")) Is Nothing) Then
                MyBase.Tables.Add(New rptApptSingleEmployeeScheduleDataTable(ds.Tables("rptApptSingleEmployeeSchedule")))
            End If
            If (Not (ds.Tables("rptCustomerLastVisit")) Is Nothing) Then
                MyBase.Tables.Add(New rptCustomerLastVisitDataTable(ds.Tables("rptCustomerLastVisit")))
            End If
            If (Not (ds.Tables("rptCustomerVisits")) Is Nothing) Then
                MyBase.Tables.Add(New rptCustomerVisitsDataTable(ds.Tables("rptCustomerVisits")))
            End If
            If (Not (ds.Tables("rptDeletedAppointments")) Is Nothing) Then
                MyBase.Tables.Add(New rptDeletedAppointmentsDataTable(ds.Tables("rptDeletedAppointments")))
            End If
            If (Not (ds.Tables("rptNoShows")) Is Nothing) Then
                MyBase.Tables.Add(New rptNoShowsDataTable(ds.Tables("rptNoShows")))
            End If
            If (Not (ds.Tables("rptEmployeeCommissions")) Is Nothing) Then
                MyBase.Tables.Add(New rptEmployeeCommissionsDataTable(ds.Tables("rptEmployeeCommissions")))
            End If
            If (Not (ds.Tables("rptEmployeeOpenAppointments")) Is Nothing) Then
                MyBase.Tables.Add(New rptEmployeeOpenAppointmentsDataTable(ds.Tables("rptEmployeeOpenAppointments")))
            End If
            If (Not (ds.Tables("rptSalesByCategory")) Is Nothing) Then
                MyBase.Tables.Add(New rptSalesByCategoryDataTable(ds.Tables("rptSalesByCategory")))
            End If
            If (Not (ds.Tables("rptSalesTicketsContaining")) Is Nothing) Then
                MyBase.Tables.Add(New rptSalesTicketsContainingDataTable(ds.Tables("rptSalesTicketsContaining")))
            End If
            If (Not (ds.Tables("rptTotalSales")) Is Nothing) Then
                MyBase.Tables.Add(New rptTotalSalesDataTable(ds.Tables("rptTotalSales")))
            End If
            If (Not (ds.Tables("rptTotalTax")) Is Nothing) Then
                MyBase.Tables.Add(New rptTotalTaxDataTable(ds.Tables("rptTotalTax")))
            End If
            If (Not (ds.Tables("rptTotalTips")) Is Nothing) Then
                MyBase.Tables.Add(New rptTotalTipsDataTable(ds.Tables("rptTotalTips")))
            End If
            If (Not (ds.Tables("rptTotalsEndOfDay")) Is Nothing) Then
                MyBase.Tables.Add(New rptTotalsEndOfDayDataTable(ds.Tables("rptTotalsEndOfDay")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptCustomerList() As rptCustomerListDataTable
        Get
            Return Me.tablerptCustomerList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptItemsList() As rptItemsListDataTable
        Get
            Return Me.tablerptItemsList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptPartsReorder() As rptPartsReorderDataTable
        Get
            Return Me.tablerptPartsReorder
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptPaymentReceipt() As rptPaymentReceiptDataTable
        Get
            Return Me.tablerptPaymentReceipt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptSales() As rptSalesDataTable
        Get
            Return Me.tablerptSales
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTechnicianList() As rptTechnicianListDataTable
        Get
            Return Me.tablerptTechnicianList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptVehicleHistory() As rptVehicleHistoryDataTable
        Get
            Return Me.tablerptVehicleHistory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptViewHoursEmployee() As rptViewHoursEmployeeDataTable
        Get
            Return Me.tablerptViewHoursEmployee
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptInvoiceAllJobPacks() As rptInvoiceAllJobPacksDataTable
        Get
            Return Me.tablerptInvoiceAllJobPacks
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptInvoiceAllLabor() As rptInvoiceAllLaborDataTable
        Get
            Return Me.tablerptInvoiceAllLabor
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptInvoiceAllMain() As rptInvoiceAllMainDataTable
        Get
            Return Me.tablerptInvoiceAllMain
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptInvoiceAllOther() As rptInvoiceAllOtherDataTable
        Get
            Return Me.tablerptInvoiceAllOther
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptInvoiceAllParts() As rptInvoiceAllPartsDataTable
        Get
            Return Me.tablerptInvoiceAllParts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptInvoiceAllSymptoms() As rptInvoiceAllSymptomsDataTable
        Get
            Return Me.tablerptInvoiceAllSymptoms
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptPartsReordermelraVio() As rptPartsReordermelraVioDataTable
        Get
            Return Me.tablerptPartsReordermelraVio
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptSalesmelraVio() As rptSalesmelraVioDataTable
        Get
            Return Me.tablerptSalesmelraVio
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTechnicianListmelraVio() As rptTechnicianListmelraVioDataTable
        Get
            Return Me.tablerptTechnicianListmelraVio
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptCost() As rptCostDataTable
        Get
            Return Me.tablerptCost
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptCustomerStatement() As rptCustomerStatementDataTable
        Get
            Return Me.tablerptCustomerStatement
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptPartialPaymentReceipt() As rptPartialPaymentReceiptDataTable
        Get
            Return Me.tablerptPartialPaymentReceipt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptApptSingleEmployeeSchedule() As rptApptSingleEmployeeScheduleDataTable
        Get
            Return Me.tablerptApptSingleEmployeeSchedule
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptCustomerLastVisit() As rptCustomerLastVisitDataTable
        Get
            Return Me.tablerptCustomerLastVisit
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptCustomerVisits() As rptCustomerVisitsDataTable
        Get
            Return Me.tablerptCustomerVisits
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptDeletedAppointments() As rptDeletedAppointmentsDataTable
        Get
            Return Me.tablerptDeletedAppointments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptNoShows() As rptNoShowsDataTable
        Get
            Return Me.tablerptNoShows
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptEmployeeCommissions() As rptEmployeeCommissionsDataTable
        Get
            Return Me.tablerptEmployeeCommissions
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptEmployeeOpenAppointments() As rptEmployeeOpenAppointmentsDataTable
        Get
            Return Me.tablerptEmployeeOpenAppointments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptSalesByCategory() As rptSalesByCategoryDataTable
        Get
            Return Me.tablerptSalesByCategory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptSalesTicketsContaining() As rptSalesTicketsContainingDataTable
        Get
            Return Me.tablerptSalesTicketsContaining
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTotalSales() As rptTotalSalesDataTable
        Get
            Return Me.tablerptTotalSales
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTotalTax() As rptTotalTaxDataTable
        Get
            Return Me.tablerptTotalTax
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTotalTips() As rptTotalTipsDataTable
        Get
            Return Me.tablerptTotalTips
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTotalsEndOfDay() As rptTotalsEndOfDayDataTable
        Get
            Return Me.tablerptTotalsEndOfDay
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As SYSAFENAppsDataSet = CType(MyBase.Clone,SYSAFENAppsDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
End Class
