Partial _
Public Class SYSAFENAppsDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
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
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablerptCustomerList = CType(MyBase.Tables("rptCustomerList"),rptCustomerListDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptCustomerList) Is Nothing) Then
                Me.tablerptCustomerList.InitVars
            End If
        End If
        Me.tablerptItemsList = CType(MyBase.Tables("rptItemsList"),rptItemsListDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptItemsList) Is Nothing) Then
                Me.tablerptItemsList.InitVars
            End If
        End If
        Me.tablerptPartsReorder = CType(MyBase.Tables("rptPartsReorder"),rptPartsReorderDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptPartsReorder) Is Nothing) Then
                Me.tablerptPartsReorder.InitVars
            End If
        End If
        Me.tablerptPaymentReceipt = CType(MyBase.Tables("rptPaymentReceipt"),rptPaymentReceiptDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptPaymentReceipt) Is Nothing) Then
                Me.tablerptPaymentReceipt.InitVars
            End If
        End If
        Me.tablerptSales = CType(MyBase.Tables("rptSales"),rptSalesDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptSales) Is Nothing) Then
                Me.tablerptSales.InitVars
            End If
        End If
        Me.tablerptTechnicianList = CType(MyBase.Tables("rptTechnicianList"),rptTechnicianListDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptTechnicianList) Is Nothing) Then
                Me.tablerptTechnicianList.InitVars
            End If
        End If
        Me.tablerptVehicleHistory = CType(MyBase.Tables("rptVehicleHistory"),rptVehicleHistoryDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptVehicleHistory) Is Nothing) Then
                Me.tablerptVehicleHistory.InitVars
            End If
        End If
        Me.tablerptViewHoursEmployee = CType(MyBase.Tables("rptViewHoursEmployee"),rptViewHoursEmployeeDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptViewHoursEmployee) Is Nothing) Then
                Me.tablerptViewHoursEmployee.InitVars
            End If
        End If
        Me.tablerptInvoiceAllJobPacks = CType(MyBase.Tables("rptInvoiceAllJobPacks"),rptInvoiceAllJobPacksDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptInvoiceAllJobPacks) Is Nothing) Then
                Me.tablerptInvoiceAllJobPacks.InitVars
            End If
        End If
        Me.tablerptInvoiceAllLabor = CType(MyBase.Tables("rptInvoiceAllLabor"),rptInvoiceAllLaborDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptInvoiceAllLabor) Is Nothing) Then
                Me.tablerptInvoiceAllLabor.InitVars
            End If
        End If
        Me.tablerptInvoiceAllMain = CType(MyBase.Tables("rptInvoiceAllMain"),rptInvoiceAllMainDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptInvoiceAllMain) Is Nothing) Then
                Me.tablerptInvoiceAllMain.InitVars
            End If
        End If
        Me.tablerptInvoiceAllOther = CType(MyBase.Tables("rptInvoiceAllOther"),rptInvoiceAllOtherDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptInvoiceAllOther) Is Nothing) Then
                Me.tablerptInvoiceAllOther.InitVars
            End If
        End If
        Me.tablerptInvoiceAllParts = CType(MyBase.Tables("rptInvoiceAllParts"),rptInvoiceAllPartsDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptInvoiceAllParts) Is Nothing) Then
                Me.tablerptInvoiceAllParts.InitVars
            End If
        End If
        Me.tablerptInvoiceAllSymptoms = CType(MyBase.Tables("rptInvoiceAllSymptoms"),rptInvoiceAllSymptomsDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptInvoiceAllSymptoms) Is Nothing) Then
                Me.tablerptInvoiceAllSymptoms.InitVars
            End If
        End If
        Me.tablerptPartsReordermelraVio = CType(MyBase.Tables("rptPartsReordermelraVio"),rptPartsReordermelraVioDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptPartsReordermelraVio) Is Nothing) Then
                Me.tablerptPartsReordermelraVio.InitVars
            End If
        End If
        Me.tablerptSalesmelraVio = CType(MyBase.Tables("rptSalesmelraVio"),rptSalesmelraVioDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptSalesmelraVio) Is Nothing) Then
                Me.tablerptSalesmelraVio.InitVars
            End If
        End If
        Me.tablerptTechnicianListmelraVio = CType(MyBase.Tables("rptTechnicianListmelraVio"),rptTechnicianListmelraVioDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptTechnicianListmelraVio) Is Nothing) Then
                Me.tablerptTechnicianListmelraVio.InitVars
            End If
        End If
        Me.tablerptCost = CType(MyBase.Tables("rptCost"),rptCostDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptCost) Is Nothing) Then
                Me.tablerptCost.InitVars
            End If
        End If
        Me.tablerptCustomerStatement = CType(MyBase.Tables("rptCustomerStatement"),rptCustomerStatementDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptCustomerStatement) Is Nothing) Then
                Me.tablerptCustomerStatement.InitVars
            End If
        End If
        Me.tablerptPartialPaymentReceipt = CType(MyBase.Tables("rptPartialPaymentReceipt"),rptPartialPaymentReceiptDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptPartialPaymentReceipt) Is Nothing) Then
                Me.tablerptPartialPaymentReceipt.InitVars
            End If
        End If
        Me.tablerptApptSingleEmployeeSchedule = CType(MyBase.Tables("rptApptSingleEmployeeSchedule"),rptApptSingleEmployeeScheduleDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptApptSingleEmployeeSchedule) Is Nothing) Then
                Me.tablerptApptSingleEmployeeSchedule.InitVars
            End If
        End If
        Me.tablerptCustomerLastVisit = CType(MyBase.Tables("rptCustomerLastVisit"),rptCustomerLastVisitDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptCustomerLastVisit) Is Nothing) Then
                Me.tablerptCustomerLastVisit.InitVars
            End If
        End If
        Me.tablerptCustomerVisits = CType(MyBase.Tables("rptCustomerVisits"),rptCustomerVisitsDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptCustomerVisits) Is Nothing) Then
                Me.tablerptCustomerVisits.InitVars
            End If
        End If
        Me.tablerptDeletedAppointments = CType(MyBase.Tables("rptDeletedAppointments"),rptDeletedAppointmentsDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptDeletedAppointments) Is Nothing) Then
                Me.tablerptDeletedAppointments.InitVars
            End If
        End If
        Me.tablerptNoShows = CType(MyBase.Tables("rptNoShows"),rptNoShowsDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptNoShows) Is Nothing) Then
                Me.tablerptNoShows.InitVars
            End If
        End If
        Me.tablerptEmployeeCommissions = CType(MyBase.Tables("rptEmployeeCommissions"),rptEmployeeCommissionsDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptEmployeeCommissions) Is Nothing) Then
                Me.tablerptEmployeeCommissions.InitVars
            End If
        End If
        Me.tablerptEmployeeOpenAppointments = CType(MyBase.Tables("rptEmployeeOpenAppointments"),rptEmployeeOpenAppointmentsDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptEmployeeOpenAppointments) Is Nothing) Then
                Me.tablerptEmployeeOpenAppointments.InitVars
            End If
        End If
        Me.tablerptSalesByCategory = CType(MyBase.Tables("rptSalesByCategory"),rptSalesByCategoryDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptSalesByCategory) Is Nothing) Then
                Me.tablerptSalesByCategory.InitVars
            End If
        End If
        Me.tablerptSalesTicketsContaining = CType(MyBase.Tables("rptSalesTicketsContaining"),rptSalesTicketsContainingDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptSalesTicketsContaining) Is Nothing) Then
                Me.tablerptSalesTicketsContaining.InitVars
            End If
        End If
        Me.tablerptTotalSales = CType(MyBase.Tables("rptTotalSales"),rptTotalSalesDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptTotalSales) Is Nothing) Then
                Me.tablerptTotalSales.InitVars
            End If
        End If
        Me.tablerptTotalTax = CType(MyBase.Tables("rptTotalTax"),rptTotalTaxDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptTotalTax) Is Nothing) Then
                Me.tablerptTotalTax.InitVars
            End If
        End If
        Me.tablerptTotalTips = CType(MyBase.Tables("rptTotalTips"),rptTotalTipsDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptTotalTips) Is Nothing) Then
                Me.tablerptTotalTips.InitVars
            End If
        End If
        Me.tablerptTotalsEndOfDay = CType(MyBase.Tables("rptTotalsEndOfDay"),rptTotalsEndOfDayDataTable)
        If (initTable = True) Then
            If (Not (Me.tablerptTotalsEndOfDay) Is Nothing) Then
                Me.tablerptTotalsEndOfDay.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "SYSAFENAppsDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/SYSAFENAppsDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablerptCustomerList = New rptCustomerListDataTable()
        MyBase.Tables.Add(Me.tablerptCustomerList)
        Me.tablerptItemsList = New rptItemsListDataTable()
        MyBase.Tables.Add(Me.tablerptItemsList)
        Me.tablerptPartsReorder = New rptPartsReorderDataTable()
        MyBase.Tables.Add(Me.tablerptPartsReorder)
        Me.tablerptPaymentReceipt = New rptPaymentReceiptDataTable()
        MyBase.Tables.Add(Me.tablerptPaymentReceipt)
        Me.tablerptSales = New rptSalesDataTable()
        MyBase.Tables.Add(Me.tablerptSales)
        Me.tablerptTechnicianList = New rptTechnicianListDataTable()
        MyBase.Tables.Add(Me.tablerptTechnicianList)
        Me.tablerptVehicleHistory = New rptVehicleHistoryDataTable()
        MyBase.Tables.Add(Me.tablerptVehicleHistory)
        Me.tablerptViewHoursEmployee = New rptViewHoursEmployeeDataTable()
        MyBase.Tables.Add(Me.tablerptViewHoursEmployee)
        Me.tablerptInvoiceAllJobPacks = New rptInvoiceAllJobPacksDataTable()
        MyBase.Tables.Add(Me.tablerptInvoiceAllJobPacks)
        Me.tablerptInvoiceAllLabor = New rptInvoiceAllLaborDataTable()
        MyBase.Tables.Add(Me.tablerptInvoiceAllLabor)
        Me.tablerptInvoiceAllMain = New rptInvoiceAllMainDataTable()
        MyBase.Tables.Add(Me.tablerptInvoiceAllMain)
        Me.tablerptInvoiceAllOther = New rptInvoiceAllOtherDataTable()
        MyBase.Tables.Add(Me.tablerptInvoiceAllOther)
        Me.tablerptInvoiceAllParts = New rptInvoiceAllPartsDataTable()
        MyBase.Tables.Add(Me.tablerptInvoiceAllParts)
        Me.tablerptInvoiceAllSymptoms = New rptInvoiceAllSymptomsDataTable()
        MyBase.Tables.Add(Me.tablerptInvoiceAllSymptoms)
        Me.tablerptPartsReordermelraVio = New rptPartsReordermelraVioDataTable()
        MyBase.Tables.Add(Me.tablerptPartsReordermelraVio)
        Me.tablerptSalesmelraVio = New rptSalesmelraVioDataTable()
        MyBase.Tables.Add(Me.tablerptSalesmelraVio)
        Me.tablerptTechnicianListmelraVio = New rptTechnicianListmelraVioDataTable()
        MyBase.Tables.Add(Me.tablerptTechnicianListmelraVio)
        Me.tablerptCost = New rptCostDataTable()
        MyBase.Tables.Add(Me.tablerptCost)
        Me.tablerptCustomerStatement = New rptCustomerStatementDataTable()
        MyBase.Tables.Add(Me.tablerptCustomerStatement)
        Me.tablerptPartialPaymentReceipt = New rptPartialPaymentReceiptDataTable()
        MyBase.Tables.Add(Me.tablerptPartialPaymentReceipt)
        Me.tablerptApptSingleEmployeeSchedule = New rptApptSingleEmployeeScheduleDataTable()
        MyBase.Tables.Add(Me.tablerptApptSingleEmployeeSchedule)
        Me.tablerptCustomerLastVisit = New rptCustomerLastVisitDataTable()
        MyBase.Tables.Add(Me.tablerptCustomerLastVisit)
        Me.tablerptCustomerVisits = New rptCustomerVisitsDataTable()
        MyBase.Tables.Add(Me.tablerptCustomerVisits)
        Me.tablerptDeletedAppointments = New rptDeletedAppointmentsDataTable()
        MyBase.Tables.Add(Me.tablerptDeletedAppointments)
        Me.tablerptNoShows = New rptNoShowsDataTable()
        MyBase.Tables.Add(Me.tablerptNoShows)
        Me.tablerptEmployeeCommissions = New rptEmployeeCommissionsDataTable()
        MyBase.Tables.Add(Me.tablerptEmployeeCommissions)
        Me.tablerptEmployeeOpenAppointments = New rptEmployeeOpenAppointmentsDataTable()
        MyBase.Tables.Add(Me.tablerptEmployeeOpenAppointments)
        Me.tablerptSalesByCategory = New rptSalesByCategoryDataTable()
        MyBase.Tables.Add(Me.tablerptSalesByCategory)
        Me.tablerptSalesTicketsContaining = New rptSalesTicketsContainingDataTable()
        MyBase.Tables.Add(Me.tablerptSalesTicketsContaining)
        Me.tablerptTotalSales = New rptTotalSalesDataTable()
        MyBase.Tables.Add(Me.tablerptTotalSales)
        Me.tablerptTotalTax = New rptTotalTaxDataTable()
        MyBase.Tables.Add(Me.tablerptTotalTax)
        Me.tablerptTotalTips = New rptTotalTipsDataTable()
        MyBase.Tables.Add(Me.tablerptTotalTips)
        Me.tablerptTotalsEndOfDay = New rptTotalsEndOfDayDataTable()
        MyBase.Tables.Add(Me.tablerptTotalsEndOfDay)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptCustomerList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptItemsList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptPartsReorder() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptPaymentReceipt() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptSales() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTechnicianList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptVehicleHistory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptViewHoursEmployee() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptInvoiceAllJobPacks() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptInvoiceAllLabor() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptInvoiceAllMain() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptInvoiceAllOther() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptInvoiceAllParts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptInvoiceAllSymptoms() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptPartsReordermelraVio() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptSalesmelraVio() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTechnicianListmelraVio() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptCost() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptCustomerStatement() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptPartialPaymentReceipt() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptApptSingleEmployeeSchedule() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptCustomerLastVisit() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptCustomerVisits() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptDeletedAppointments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptNoShows() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptEmployeeCommissions() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptEmployeeOpenAppointments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptSalesByCategory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptSalesTicketsContaining() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTotalSales() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTotalTax() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTotalTips() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTotalsEndOfDay() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As SYSAFENAppsDataSet = New SYSAFENAppsDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
End Class
