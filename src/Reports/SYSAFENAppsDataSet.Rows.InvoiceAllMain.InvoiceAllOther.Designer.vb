Option Strict Off
Option Explicit On

Partial Public Class SYSAFENAppsDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptInvoiceAllMainRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WarrantyInfo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.WarrantyInfoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WarrantyInfo' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.WarrantyInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IntendedPaymentMethod() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.IntendedPaymentMethodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IntendedPaymentMethod' in table 'rptInvoiceAllMain' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.IntendedPaymentMethodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Logo1Location() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.Logo1LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Logo1Location' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.Logo1LocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Logo2Location() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.Logo2LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Logo2Location' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.Logo2LocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EquipmentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.EquipmentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EquipmentName' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.EquipmentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EIN() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.EINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EIN' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.EINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TagNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.TagNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TagNumber' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.TagNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RunTimePrevious() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.RunTimePreviousColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RunTimePrevious' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.RunTimePreviousColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RunTimeCurrent() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllMain.RunTimeCurrentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RunTimeCurrent' in table 'rptInvoiceAllMain' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllMain.RunTimeCurrentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDatePrintedNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.DatePrintedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDatePrintedNull()
            Me(Me.tablerptInvoiceAllMain.DatePrintedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBusinessNameNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.BusinessNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBusinessNameNull()
            Me(Me.tablerptInvoiceAllMain.BusinessNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBusinessStreetNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.BusinessStreetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBusinessStreetNull()
            Me(Me.tablerptInvoiceAllMain.BusinessStreetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBusinessCityStatePostalCodeNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.BusinessCityStatePostalCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBusinessCityStatePostalCodeNull()
            Me(Me.tablerptInvoiceAllMain.BusinessCityStatePostalCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBusinessPhoneFaxNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.BusinessPhoneFaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBusinessPhoneFaxNull()
            Me(Me.tablerptInvoiceAllMain.BusinessPhoneFaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBusinessEmailAddressNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.BusinessEmailAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBusinessEmailAddressNull()
            Me(Me.tablerptInvoiceAllMain.BusinessEmailAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBusinessWebsiteNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.BusinessWebsiteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBusinessWebsiteNull()
            Me(Me.tablerptInvoiceAllMain.BusinessWebsiteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerNameNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.CustomerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerNameNull()
            Me(Me.tablerptInvoiceAllMain.CustomerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerStreetNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.CustomerStreetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerStreetNull()
            Me(Me.tablerptInvoiceAllMain.CustomerStreetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerCityStatePostalCodeNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.CustomerCityStatePostalCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerCityStatePostalCodeNull()
            Me(Me.tablerptInvoiceAllMain.CustomerCityStatePostalCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerEmailNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.CustomerEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerEmailNull()
            Me(Me.tablerptInvoiceAllMain.CustomerEmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerPhoneNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.CustomerPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerPhoneNull()
            Me(Me.tablerptInvoiceAllMain.CustomerPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployeeNameNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.EmployeeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployeeNameNull()
            Me(Me.tablerptInvoiceAllMain.EmployeeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLLaborNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.TTLLaborColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLLaborNull()
            Me(Me.tablerptInvoiceAllMain.TTLLaborColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLPartsNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.TTLPartsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLPartsNull()
            Me(Me.tablerptInvoiceAllMain.TTLPartsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLSubletsNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.TTLSubletsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLSubletsNull()
            Me(Me.tablerptInvoiceAllMain.TTLSubletsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLFuelOilNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.TTLFuelOilColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLFuelOilNull()
            Me(Me.tablerptInvoiceAllMain.TTLFuelOilColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLMiscItemsNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.TTLMiscItemsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLMiscItemsNull()
            Me(Me.tablerptInvoiceAllMain.TTLMiscItemsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLOtherNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.TTLOtherColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLOtherNull()
            Me(Me.tablerptInvoiceAllMain.TTLOtherColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLShopMatsNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.TTLShopMatsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLShopMatsNull()
            Me(Me.tablerptInvoiceAllMain.TTLShopMatsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLFeesNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.TTLFeesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLFeesNull()
            Me(Me.tablerptInvoiceAllMain.TTLFeesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLTax1Null() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.TTLTax1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLTax1Null()
            Me(Me.tablerptInvoiceAllMain.TTLTax1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLTax2Null() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.TTLTax2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLTax2Null()
            Me(Me.tablerptInvoiceAllMain.TTLTax2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTTLTTLNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.TTLTTLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTTLTTLNull()
            Me(Me.tablerptInvoiceAllMain.TTLTTLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaidTextNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.PaidTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaidTextNull()
            Me(Me.tablerptInvoiceAllMain.PaidTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax1NameNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.Tax1NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax1NameNull()
            Me(Me.tablerptInvoiceAllMain.Tax1NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax2NameNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.Tax2NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax2NameNull()
            Me(Me.tablerptInvoiceAllMain.Tax2NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFooterNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.FooterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFooterNull()
            Me(Me.tablerptInvoiceAllMain.FooterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderNumberNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.OrderNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderNumberNull()
            Me(Me.tablerptInvoiceAllMain.OrderNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tablerptInvoiceAllMain.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEstInvHeader1Null() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.EstInvHeader1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEstInvHeader1Null()
            Me(Me.tablerptInvoiceAllMain.EstInvHeader1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderTypeNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.OrderTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderTypeNull()
            Me(Me.tablerptInvoiceAllMain.OrderTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWarrantyInfoNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.WarrantyInfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWarrantyInfoNull()
            Me(Me.tablerptInvoiceAllMain.WarrantyInfoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIntendedPaymentMethodNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.IntendedPaymentMethodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIntendedPaymentMethodNull()
            Me(Me.tablerptInvoiceAllMain.IntendedPaymentMethodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLogo1LocationNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.Logo1LocationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLogo1LocationNull()
            Me(Me.tablerptInvoiceAllMain.Logo1LocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLogo2LocationNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.Logo2LocationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLogo2LocationNull()
            Me(Me.tablerptInvoiceAllMain.Logo2LocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEquipmentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.EquipmentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEquipmentNameNull()
            Me(Me.tablerptInvoiceAllMain.EquipmentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEINNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.EINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEINNull()
            Me(Me.tablerptInvoiceAllMain.EINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTagNumberNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.TagNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTagNumberNull()
            Me(Me.tablerptInvoiceAllMain.TagNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRunTimePreviousNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.RunTimePreviousColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRunTimePreviousNull()
            Me(Me.tablerptInvoiceAllMain.RunTimePreviousColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRunTimeCurrentNull() As Boolean
            Return Me.IsNull(Me.tablerptInvoiceAllMain.RunTimeCurrentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRunTimeCurrentNull()
            Me(Me.tablerptInvoiceAllMain.RunTimeCurrentColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptInvoiceAllOtherRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptInvoiceAllOther As rptInvoiceAllOtherDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptInvoiceAllOther = CType(Me.Table,rptInvoiceAllOtherDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tablerptInvoiceAllOther.IDColumn),Integer)
            End Get
            Set
                Me(Me.tablerptInvoiceAllOther.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllOther.QtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'rptInvoiceAllOther' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllOther.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllOther.ItemCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode' in table 'rptInvoiceAllOther' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllOther.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllOther.ItemNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemName' in table 'rptInvoiceAllOther' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllOther.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemType() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllOther.ItemTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemType' in table 'rptInvoiceAllOther' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllOther.ItemTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SinglePrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllOther.SinglePriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SinglePrice' in table 'rptInvoiceAllOther' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllOther.SinglePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExtendedPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptInvoiceAllOther.ExtendedPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExtendedPrice' in table 'rptInvoiceAllOther' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInvoiceAllOther.ExtendedPriceColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
