Option Strict Off
Option Explicit On

Partial Public Class SYSAFENAppsDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptVehicleHistoryRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GrossProfit() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptVehicleHistory.GrossProfitColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrossProfit' in table 'rptVehicleHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptVehicleHistory.GrossProfitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetProfit() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptVehicleHistory.NetProfitColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetProfit' in table 'rptVehicleHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptVehicleHistory.NetProfitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionDateNull() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.TransactionDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionDateNull()
            Me(Me.tablerptVehicleHistory.TransactionDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInvNumberNull() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.InvNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInvNumberNull()
            Me(Me.tablerptVehicleHistory.InvNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployeeNameNull() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.EmployeeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployeeNameNull()
            Me(Me.tablerptVehicleHistory.EmployeeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerNameNull() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.CustomerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerNameNull()
            Me(Me.tablerptVehicleHistory.CustomerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsYearMakeModelNull() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.YearMakeModelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetYearMakeModelNull()
            Me(Me.tablerptVehicleHistory.YearMakeModelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalSaleNull() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.TotalSaleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalSaleNull()
            Me(Me.tablerptVehicleHistory.TotalSaleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.ItemNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemNameNull()
            Me(Me.tablerptVehicleHistory.ItemNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNull() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.QtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNull()
            Me(Me.tablerptVehicleHistory.QtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesPriceNull() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.SalesPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesPriceNull()
            Me(Me.tablerptVehicleHistory.SalesPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax1Null() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.Tax1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax1Null()
            Me(Me.tablerptVehicleHistory.Tax1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax2Null() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.Tax2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax2Null()
            Me(Me.tablerptVehicleHistory.Tax2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrossProfitNull() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.GrossProfitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrossProfitNull()
            Me(Me.tablerptVehicleHistory.GrossProfitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNetProfitNull() As Boolean
            Return Me.IsNull(Me.tablerptVehicleHistory.NetProfitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNetProfitNull()
            Me(Me.tablerptVehicleHistory.NetProfitColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptViewHoursEmployeeRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptViewHoursEmployee As rptViewHoursEmployeeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptViewHoursEmployee = CType(Me.Table,rptViewHoursEmployeeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tablerptViewHoursEmployee.IDColumn),Integer)
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WorkDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerptViewHoursEmployee.WorkDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WorkDate' in table 'rptViewHoursEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.WorkDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Employee() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptViewHoursEmployee.EmployeeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Employee' in table 'rptViewHoursEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.EmployeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TimeIn() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptViewHoursEmployee.TimeInColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TimeIn' in table 'rptViewHoursEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.TimeInColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TimeOut() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptViewHoursEmployee.TimeOutColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TimeOut' in table 'rptViewHoursEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.TimeOutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Minutes() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptViewHoursEmployee.MinutesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Minutes' in table 'rptViewHoursEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.MinutesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hours() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptViewHoursEmployee.HoursColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hours' in table 'rptViewHoursEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.HoursColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLTimeMinutes() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptViewHoursEmployee.TTLTimeMinutesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLTimeMinutes' in table 'rptViewHoursEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.TTLTimeMinutesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLTimeHours() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptViewHoursEmployee.TTLTimeHoursColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLTimeHours' in table 'rptViewHoursEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.TTLTimeHoursColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLRegularPay() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptViewHoursEmployee.TTLRegularPayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLRegularPay' in table 'rptViewHoursEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.TTLRegularPayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLOvertimePay() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptViewHoursEmployee.TTLOvertimePayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLOvertimePay' in table 'rptViewHoursEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.TTLOvertimePayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLTimeDisplay() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptViewHoursEmployee.TTLTimeDisplayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLTimeDisplay' in table 'rptViewHoursEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.TTLTimeDisplayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GrandTTLTimeDisplay() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptViewHoursEmployee.GrandTTLTimeDisplayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandTTLTimeDisplay' in table 'rptViewHoursEmployee' is" & _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptViewHoursEmployee.GrandTTLTimeDisplayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWorkDateNull() As Boolean
            Return Me.IsNull(Me.tablerptViewHoursEmployee.WorkDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWorkDateNull()
            Me(Me.tablerptViewHoursEmployee.WorkDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployeeNull() As Boolean
            Return Me.IsNull(Me.tablerptViewHoursEmployee.EmployeeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployeeNull()
            Me(Me.tablerptViewHoursEmployee.EmployeeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeInNull() As Boolean
            Return Me.IsNull(Me.tablerptViewHoursEmployee.TimeInColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeInNull()
            Me(Me.tablerptViewHoursEmployee.TimeInColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeOutNull() As Boolean
            Return Me.IsNull(Me.tablerptViewHoursEmployee.TimeOutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeOutNull()
            Me(Me.tablerptViewHoursEmployee.TimeOutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMinutesNull() As Boolean
            Return Me.IsNull(Me.tablerptViewHoursEmployee.MinutesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMinutesNull()
            Me(Me.tablerptViewHoursEmployee.MinutesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHoursNull() As Boolean
            Return Me.IsNull(Me.tablerptViewHoursEmployee.HoursColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHoursNull()
            Me(Me.tablerptViewHoursEmployee.HoursColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLTimeMinutesNull() As Boolean
            Return Me.IsNull(Me.tablerptViewHoursEmployee.TTLTimeMinutesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLTimeMinutesNull()
            Me(Me.tablerptViewHoursEmployee.TTLTimeMinutesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLTimeHoursNull() As Boolean
            Return Me.IsNull(Me.tablerptViewHoursEmployee.TTLTimeHoursColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLTimeHoursNull()
            Me(Me.tablerptViewHoursEmployee.TTLTimeHoursColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLRegularPayNull() As Boolean
            Return Me.IsNull(Me.tablerptViewHoursEmployee.TTLRegularPayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLRegularPayNull()
            Me(Me.tablerptViewHoursEmployee.TTLRegularPayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLOvertimePayNull() As Boolean
            Return Me.IsNull(Me.tablerptViewHoursEmployee.TTLOvertimePayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLOvertimePayNull()
            Me(Me.tablerptViewHoursEmployee.TTLOvertimePayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLTimeDisplayNull() As Boolean
            Return Me.IsNull(Me.tablerptViewHoursEmployee.TTLTimeDisplayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLTimeDisplayNull()
            Me(Me.tablerptViewHoursEmployee.TTLTimeDisplayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrandTTLTimeDisplayNull() As Boolean
            Return Me.IsNull(Me.tablerptViewHoursEmployee.GrandTTLTimeDisplayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrandTTLTimeDisplayNull()
            Me(Me.tablerptViewHoursEmployee.GrandTTLTimeDisplayColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptInvoiceAllJobPacksRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptInvoiceAllJobPacks As rptInvoiceAllJobPacksDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptInvoiceAllJobPacks = CType(Me.Table,rptInvoiceAllJobPacksDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tablerptInvoiceAllJobPacks.IDColumn),Integer)
            End Get
            Set
                Me(Me.tablerptInvoiceAllJobPacks.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllJobPacks.QtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'rptInvoiceAllJobPacks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllJobPacks.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllJobPacks.ItemCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode' in table 'rptInvoiceAllJobPacks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllJobPacks.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllJobPacks.ItemNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemName' in table 'rptInvoiceAllJobPacks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllJobPacks.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemType() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllJobPacks.ItemTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemType' in table 'rptInvoiceAllJobPacks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllJobPacks.ItemTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SinglePrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllJobPacks.SinglePriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SinglePrice' in table 'rptInvoiceAllJobPacks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllJobPacks.SinglePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExtendedPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllJobPacks.ExtendedPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExtendedPrice' in table 'rptInvoiceAllJobPacks' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllJobPacks.ExtendedPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllJobPacks.QtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNull()
            Me(Me.tablerptInvoiceAllJobPacks.QtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCodeNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllJobPacks.ItemCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCodeNull()
            Me(Me.tablerptInvoiceAllJobPacks.ItemCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllJobPacks.ItemNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemNameNull()
            Me(Me.tablerptInvoiceAllJobPacks.ItemNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemTypeNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllJobPacks.ItemTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemTypeNull()
            Me(Me.tablerptInvoiceAllJobPacks.ItemTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSinglePriceNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllJobPacks.SinglePriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSinglePriceNull()
            Me(Me.tablerptInvoiceAllJobPacks.SinglePriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExtendedPriceNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllJobPacks.ExtendedPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExtendedPriceNull()
            Me(Me.tablerptInvoiceAllJobPacks.ExtendedPriceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptInvoiceAllLaborRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptInvoiceAllLabor As rptInvoiceAllLaborDataTable
        
    End Class
    
End Class
