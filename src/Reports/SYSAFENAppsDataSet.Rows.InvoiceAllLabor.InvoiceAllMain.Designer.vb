Option Strict Off
Option Explicit On

Partial Public Class SYSAFENAppsDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptInvoiceAllLaborRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptInvoiceAllLabor = CType(Me.Table,rptInvoiceAllLaborDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tablerptInvoiceAllLabor.IDColumn),Integer)
            End Get
            Set
                Me(Me.tablerptInvoiceAllLabor.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LaborHours() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllLabor.LaborHoursColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LaborHours' in table 'rptInvoiceAllLabor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllLabor.LaborHoursColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllLabor.ItemCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode' in table 'rptInvoiceAllLabor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllLabor.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllLabor.ItemNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemName' in table 'rptInvoiceAllLabor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllLabor.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SinglePrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllLabor.SinglePriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SinglePrice' in table 'rptInvoiceAllLabor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllLabor.SinglePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExtendedPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllLabor.ExtendedPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExtendedPrice' in table 'rptInvoiceAllLabor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllLabor.ExtendedPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLaborHoursNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllLabor.LaborHoursColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLaborHoursNull()
            Me(Me.tablerptInvoiceAllLabor.LaborHoursColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCodeNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllLabor.ItemCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCodeNull()
            Me(Me.tablerptInvoiceAllLabor.ItemCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllLabor.ItemNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemNameNull()
            Me(Me.tablerptInvoiceAllLabor.ItemNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSinglePriceNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllLabor.SinglePriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSinglePriceNull()
            Me(Me.tablerptInvoiceAllLabor.SinglePriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExtendedPriceNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllLabor.ExtendedPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExtendedPriceNull()
            Me(Me.tablerptInvoiceAllLabor.ExtendedPriceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptInvoiceAllMainRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptInvoiceAllMain As rptInvoiceAllMainDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptInvoiceAllMain = CType(Me.Table,rptInvoiceAllMainDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tablerptInvoiceAllMain.IDColumn),Integer)
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DatePrinted() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.DatePrintedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DatePrinted' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.DatePrintedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BusinessName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.BusinessNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BusinessName' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.BusinessNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BusinessStreet() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.BusinessStreetColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BusinessStreet' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.BusinessStreetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BusinessCityStatePostalCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.BusinessCityStatePostalCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BusinessCityStatePostalCode' in table 'rptInvoiceAllMain' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.BusinessCityStatePostalCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BusinessPhoneFax() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.BusinessPhoneFaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BusinessPhoneFax' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.BusinessPhoneFaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BusinessEmailAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.BusinessEmailAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BusinessEmailAddress' in table 'rptInvoiceAllMain' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.BusinessEmailAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BusinessWebsite() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.BusinessWebsiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BusinessWebsite' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.BusinessWebsiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.CustomerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerName' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.CustomerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerStreet() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.CustomerStreetColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerStreet' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.CustomerStreetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerCityStatePostalCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.CustomerCityStatePostalCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerCityStatePostalCode' in table 'rptInvoiceAllMain' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.CustomerCityStatePostalCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.CustomerEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerEmail' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.CustomerEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.CustomerPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerPhone' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.CustomerPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployeeName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.EmployeeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeName' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.EmployeeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLLabor() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.TTLLaborColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLLabor' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.TTLLaborColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLParts() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.TTLPartsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLParts' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.TTLPartsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLSublets() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.TTLSubletsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLSublets' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.TTLSubletsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLFuelOil() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.TTLFuelOilColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLFuelOil' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.TTLFuelOilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLMiscItems() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.TTLMiscItemsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLMiscItems' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.TTLMiscItemsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLOther() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.TTLOtherColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLOther' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.TTLOtherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLShopMats() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.TTLShopMatsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLShopMats' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.TTLShopMatsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLFees() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.TTLFeesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLFees' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.TTLFeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLTax1() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.TTLTax1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLTax1' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.TTLTax1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLTax2() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.TTLTax2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLTax2' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.TTLTax2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TTLTTL() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.TTLTTLColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TTLTTL' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.TTLTTLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaidText() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.PaidTextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidText' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.PaidTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax1Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.Tax1NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax1Name' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.Tax1NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax2Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.Tax2NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax2Name' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.Tax2NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Footer() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.FooterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Footer' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.FooterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNumber() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.OrderNumberColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderNumber' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.OrderNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EstInvHeader1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.EstInvHeader1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EstInvHeader1' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.EstInvHeader1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderType() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.OrderTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderType' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.OrderTypeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
