'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Partial Public Class SYSAFENAppsDataSet
    Inherits Global.System.Data.DataSet
    
    Public Class DataTable1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Partial Public Class rptCostRowChangeEvent
        Inherits Global.System.EventArgs
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptCustomerStatementRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptCustomerStatementRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptCustomerStatementRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptCustomerStatementRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptPartialPaymentReceiptRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptPartialPaymentReceiptRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptPartialPaymentReceiptRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptPartialPaymentReceiptRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptApptSingleEmployeeScheduleRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptApptSingleEmployeeScheduleRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptApptSingleEmployeeScheduleRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptApptSingleEmployeeScheduleRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptCustomerLastVisitRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptCustomerLastVisitRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptCustomerLastVisitRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptCustomerLastVisitRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptCustomerVisitsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptCustomerVisitsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptCustomerVisitsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptCustomerVisitsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptDeletedAppointmentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptDeletedAppointmentsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptDeletedAppointmentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptDeletedAppointmentsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptNoShowsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptNoShowsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptNoShowsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptNoShowsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptEmployeeCommissionsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptEmployeeCommissionsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptEmployeeCommissionsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptEmployeeCommissionsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptEmployeeOpenAppointmentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptEmployeeOpenAppointmentsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptEmployeeOpenAppointmentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptEmployeeOpenAppointmentsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptSalesByCategoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptSalesByCategoryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptSalesByCategoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptSalesByCategoryRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptSalesTicketsContainingRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptSalesTicketsContainingRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptSalesTicketsContainingRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptSalesTicketsContainingRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptTotalSalesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptTotalSalesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptTotalSalesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptTotalSalesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptTotalTaxRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptTotalTaxRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptTotalTaxRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptTotalTaxRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptTotalTipsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptTotalTipsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptTotalTipsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptTotalTipsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptTotalsEndOfDayRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptTotalsEndOfDayRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As rptTotalsEndOfDayRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As rptTotalsEndOfDayRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    Public Delegate Sub rptApptSingleEmployeeScheduleRowChangeEventHandler(ByVal sender As Object, ByVal e As rptApptSingleEmployeeScheduleRowChangeEvent)
    
    Public Delegate Sub rptCostRowChangeEventHandler(ByVal sender As Object, ByVal e As rptCostRowChangeEvent)
    
    Public Delegate Sub rptCustomerLastVisitRowChangeEventHandler(ByVal sender As Object, ByVal e As rptCustomerLastVisitRowChangeEvent)
    
    Public Delegate Sub rptCustomerListRowChangeEventHandler(ByVal sender As Object, ByVal e As rptCustomerListRowChangeEvent)
    
    Public Delegate Sub rptCustomerStatementRowChangeEventHandler(ByVal sender As Object, ByVal e As rptCustomerStatementRowChangeEvent)
    
    Public Delegate Sub rptCustomerVisitsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptCustomerVisitsRowChangeEvent)
    
    Public Delegate Sub rptDeletedAppointmentsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptDeletedAppointmentsRowChangeEvent)
    
    Public Delegate Sub rptEmployeeCommissionsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptEmployeeCommissionsRowChangeEvent)
    
    Public Delegate Sub rptEmployeeOpenAppointmentsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptEmployeeOpenAppointmentsRowChangeEvent)
    
    Public Delegate Sub rptInvoiceAllJobPacksRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInvoiceAllJobPacksRowChangeEvent)
    
    Public Delegate Sub rptInvoiceAllLaborRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInvoiceAllLaborRowChangeEvent)
    
    Public Delegate Sub rptInvoiceAllMainRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInvoiceAllMainRowChangeEvent)
    
    Public Delegate Sub rptInvoiceAllOtherRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInvoiceAllOtherRowChangeEvent)
    
    Public Delegate Sub rptInvoiceAllPartsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInvoiceAllPartsRowChangeEvent)
    
    Public Delegate Sub rptInvoiceAllSymptomsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInvoiceAllSymptomsRowChangeEvent)
    
    Public Delegate Sub rptItemsListRowChangeEventHandler(ByVal sender As Object, ByVal e As rptItemsListRowChangeEvent)
    
    Public Delegate Sub rptNoShowsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptNoShowsRowChangeEvent)
    
    Public Delegate Sub rptPartialPaymentReceiptRowChangeEventHandler(ByVal sender As Object, ByVal e As rptPartialPaymentReceiptRowChangeEvent)
    
    Public Delegate Sub rptPartsReorderRowChangeEventHandler(ByVal sender As Object, ByVal e As rptPartsReorderRowChangeEvent)
    
    Public Delegate Sub rptPartsReordermelraVioRowChangeEventHandler(ByVal sender As Object, ByVal e As rptPartsReordermelraVioRowChangeEvent)
    
    Public Delegate Sub rptPaymentReceiptRowChangeEventHandler(ByVal sender As Object, ByVal e As rptPaymentReceiptRowChangeEvent)
    
    Public Delegate Sub rptSalesByCategoryRowChangeEventHandler(ByVal sender As Object, ByVal e As rptSalesByCategoryRowChangeEvent)
    
    Public Delegate Sub rptSalesRowChangeEventHandler(ByVal sender As Object, ByVal e As rptSalesRowChangeEvent)
    
    Public Delegate Sub rptSalesTicketsContainingRowChangeEventHandler(ByVal sender As Object, ByVal e As rptSalesTicketsContainingRowChangeEvent)
    
    Public Delegate Sub rptSalesmelraVioRowChangeEventHandler(ByVal sender As Object, ByVal e As rptSalesmelraVioRowChangeEvent)
    
    Public Delegate Sub rptTechnicianListRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTechnicianListRowChangeEvent)
    
    Public Delegate Sub rptTechnicianListmelraVioRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTechnicianListmelraVioRowChangeEvent)
    
    Public Delegate Sub rptTotalSalesRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTotalSalesRowChangeEvent)
    
    Public Delegate Sub rptTotalTaxRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTotalTaxRowChangeEvent)
    
    Public Delegate Sub rptTotalTipsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTotalTipsRowChangeEvent)
    
    Public Delegate Sub rptTotalsEndOfDayRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTotalsEndOfDayRowChangeEvent)
    
    Public Delegate Sub rptVehicleHistoryRowChangeEventHandler(ByVal sender As Object, ByVal e As rptVehicleHistoryRowChangeEvent)
    
    Public Delegate Sub rptViewHoursEmployeeRowChangeEventHandler(ByVal sender As Object, ByVal e As rptViewHoursEmployeeRowChangeEvent)
    
End Class
