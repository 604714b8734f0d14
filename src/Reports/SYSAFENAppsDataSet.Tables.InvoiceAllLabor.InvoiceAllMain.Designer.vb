Option Strict Off
Option Explicit On

Partial Public Class SYSAFENAppsDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptInvoiceAllLaborDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LaborHoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLaborHours
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SinglePriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSinglePrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExtendedPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtendedPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As rptInvoiceAllLaborRow
            Get
                Return CType(Me.Rows(index),rptInvoiceAllLaborRow)
            End Get
        End Property
        
        Public Event rptInvoiceAllLaborRowChanging As rptInvoiceAllLaborRowChangeEventHandler
        
        Public Event rptInvoiceAllLaborRowChanged As rptInvoiceAllLaborRowChangeEventHandler
        
        Public Event rptInvoiceAllLaborRowDeleting As rptInvoiceAllLaborRowChangeEventHandler
        
        Public Event rptInvoiceAllLaborRowDeleted As rptInvoiceAllLaborRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddrptInvoiceAllLaborRow(ByVal row As rptInvoiceAllLaborRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddrptInvoiceAllLaborRow(ByVal LaborHours As Double, ByVal ItemCode As String, ByVal ItemName As String, ByVal SinglePrice As Double, ByVal ExtendedPrice As Double) As rptInvoiceAllLaborRow
            Dim rowrptInvoiceAllLaborRow As rptInvoiceAllLaborRow = CType(Me.NewRow,rptInvoiceAllLaborRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, LaborHours, ItemCode, ItemName, SinglePrice, ExtendedPrice}
            rowrptInvoiceAllLaborRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrptInvoiceAllLaborRow)
            Return rowrptInvoiceAllLaborRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As rptInvoiceAllLaborRow
            Return CType(Me.Rows.Find(New Object() {ID}),rptInvoiceAllLaborRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rptInvoiceAllLaborDataTable = CType(MyBase.Clone,rptInvoiceAllLaborDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rptInvoiceAllLaborDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnLaborHours = MyBase.Columns("LaborHours")
            Me.columnItemCode = MyBase.Columns("ItemCode")
            Me.columnItemName = MyBase.Columns("ItemName")
            Me.columnSinglePrice = MyBase.Columns("SinglePrice")
            Me.columnExtendedPrice = MyBase.Columns("ExtendedPrice")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnLaborHours = New Global.System.Data.DataColumn("LaborHours", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLaborHours)
            Me.columnItemCode = New Global.System.Data.DataColumn("ItemCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode)
            Me.columnItemName = New Global.System.Data.DataColumn("ItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemName)
            Me.columnSinglePrice = New Global.System.Data.DataColumn("SinglePrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSinglePrice)
            Me.columnExtendedPrice = New Global.System.Data.DataColumn("ExtendedPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtendedPrice)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnItemCode.MaxLength = 50
            Me.columnItemName.MaxLength = 536870910
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewrptInvoiceAllLaborRow() As rptInvoiceAllLaborRow
            Return CType(Me.NewRow,rptInvoiceAllLaborRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New rptInvoiceAllLaborRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(rptInvoiceAllLaborRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.rptInvoiceAllLaborRowChangedEvent) Is Nothing) Then
                RaiseEvent rptInvoiceAllLaborRowChanged(Me, New rptInvoiceAllLaborRowChangeEvent(CType(e.Row,rptInvoiceAllLaborRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.rptInvoiceAllLaborRowChangingEvent) Is Nothing) Then
                RaiseEvent rptInvoiceAllLaborRowChanging(Me, New rptInvoiceAllLaborRowChangeEvent(CType(e.Row,rptInvoiceAllLaborRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.rptInvoiceAllLaborRowDeletedEvent) Is Nothing) Then
                RaiseEvent rptInvoiceAllLaborRowDeleted(Me, New rptInvoiceAllLaborRowChangeEvent(CType(e.Row,rptInvoiceAllLaborRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.rptInvoiceAllLaborRowDeletingEvent) Is Nothing) Then
                RaiseEvent rptInvoiceAllLaborRowDeleting(Me, New rptInvoiceAllLaborRowChangeEvent(CType(e.Row,rptInvoiceAllLaborRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoverptInvoiceAllLaborRow(ByVal row As rptInvoiceAllLaborRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As SYSAFENAppsDataSet = New SYSAFENAppsDataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "rptInvoiceAllLaborDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptInvoiceAllMainDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnDatePrinted As Global.System.Data.DataColumn
        
        Private columnBusinessName As Global.System.Data.DataColumn
        
        Private columnBusinessStreet As Global.System.Data.DataColumn
        
        Private columnBusinessCityStatePostalCode As Global.System.Data.DataColumn
        
        Private columnBusinessPhoneFax As Global.System.Data.DataColumn
        
        Private columnBusinessEmailAddress As Global.System.Data.DataColumn
        
        Private columnBusinessWebsite As Global.System.Data.DataColumn
        
        Private columnCustomerName As Global.System.Data.DataColumn
        
        Private columnCustomerStreet As Global.System.Data.DataColumn
        
        Private columnCustomerCityStatePostalCode As Global.System.Data.DataColumn
        
        Private columnCustomerEmail As Global.System.Data.DataColumn
        
        Private columnCustomerPhone As Global.System.Data.DataColumn
        
        Private columnEmployeeName As Global.System.Data.DataColumn
        
        Private columnTTLLabor As Global.System.Data.DataColumn
        
        Private columnTTLParts As Global.System.Data.DataColumn
        
        Private columnTTLSublets As Global.System.Data.DataColumn
        
        Private columnTTLFuelOil As Global.System.Data.DataColumn
        
        Private columnTTLMiscItems As Global.System.Data.DataColumn
        
        Private columnTTLOther As Global.System.Data.DataColumn
        
        Private columnTTLShopMats As Global.System.Data.DataColumn
        
        Private columnTTLFees As Global.System.Data.DataColumn
        
        Private columnTTLTax1 As Global.System.Data.DataColumn
        
        Private columnTTLTax2 As Global.System.Data.DataColumn
        
        Private columnTTLTTL As Global.System.Data.DataColumn
        
        Private columnPaidText As Global.System.Data.DataColumn
        
        Private columnTax1Name As Global.System.Data.DataColumn
        
        Private columnTax2Name As Global.System.Data.DataColumn
        
        Private columnFooter As Global.System.Data.DataColumn
        
        Private columnOrderNumber As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnEstInvHeader1 As Global.System.Data.DataColumn
        
        Private columnOrderType As Global.System.Data.DataColumn
        
        Private columnWarrantyInfo As Global.System.Data.DataColumn
        
        Private columnIntendedPaymentMethod As Global.System.Data.DataColumn
        
        Private columnLogo1Location As Global.System.Data.DataColumn
        
        Private columnLogo2Location As Global.System.Data.DataColumn
        
        Private columnEquipmentName As Global.System.Data.DataColumn
        
        Private columnEIN As Global.System.Data.DataColumn
        
        Private columnTagNumber As Global.System.Data.DataColumn
        
        Private columnRunTimePrevious As Global.System.Data.DataColumn
        
        Private columnRunTimeCurrent As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "rptInvoiceAllMain"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DatePrintedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatePrinted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BusinessNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusinessName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BusinessStreetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusinessStreet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BusinessCityStatePostalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusinessCityStatePostalCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BusinessPhoneFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusinessPhoneFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BusinessEmailAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusinessEmailAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BusinessWebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusinessWebsite
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerStreetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerStreet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerCityStatePostalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerCityStatePostalCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployeeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLLaborColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLLabor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLPartsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLParts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLSubletsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLSublets
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLFuelOilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLFuelOil
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLMiscItemsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLMiscItems
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLOtherColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLOther
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLShopMatsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLShopMats
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLFeesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLFees
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLTax1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLTax1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLTax2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLTax2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLTTLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLTTL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaidTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaidText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tax1NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax1Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tax2NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax2Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FooterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFooter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EstInvHeader1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEstInvHeader1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WarrantyInfoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWarrantyInfo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IntendedPaymentMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntendedPaymentMethod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Logo1LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogo1Location
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Logo2LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogo2Location
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EquipmentNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEquipmentName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TagNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTagNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RunTimePreviousColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRunTimePrevious
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RunTimeCurrentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRunTimeCurrent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As rptInvoiceAllMainRow
            Get
                Return CType(Me.Rows(index),rptInvoiceAllMainRow)
            End Get
        End Property
        
        Public Event rptInvoiceAllMainRowChanging As rptInvoiceAllMainRowChangeEventHandler
        
        Public Event rptInvoiceAllMainRowChanged As rptInvoiceAllMainRowChangeEventHandler
        
        Public Event rptInvoiceAllMainRowDeleting As rptInvoiceAllMainRowChangeEventHandler
        
        Public Event rptInvoiceAllMainRowDeleted As rptInvoiceAllMainRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddrptInvoiceAllMainRow(ByVal row As rptInvoiceAllMainRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
