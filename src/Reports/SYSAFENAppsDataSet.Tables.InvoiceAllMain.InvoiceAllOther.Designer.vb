Option Strict Off
Option Explicit On

Partial Public Class SYSAFENAppsDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptInvoiceAllMainDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddrptInvoiceAllMainRow(ByVal DatePrinted As String, ByVal BusinessName As String, ByVal BusinessStreet As String, ByVal BusinessCityStatePostalCode As String, ByVal BusinessPhoneFax As String, ByVal BusinessEmailAddress As String, ByVal BusinessWebsite As String, ByVal CustomerName As String, ByVal CustomerStreet As String, ByVal CustomerCityStatePostalCode As String, ByVal CustomerEmail As String, ByVal CustomerPhone As String, ByVal EmployeeName As String, ByVal TTLLabor As Double, ByVal TTLParts As Double, ByVal TTLSublets As Double, ByVal TTLFuelOil As Double, ByVal TTLMiscItems As Double, ByVal TTLOther As Double, ByVal TTLShopMats As Double, ByVal TTLFees As Double, ByVal TTLTax1 As Double, ByVal TTLTax2 As Double, ByVal TTLTTL As Double, ByVal PaidText As String, ByVal Tax1Name As String, ByVal Tax2Name As String, ByVal Footer As String, ByVal OrderNumber As Integer, ByVal Notes As String, ByVal EstInvHeader1 As String, ByVal OrderType As String, ByVal WarrantyInfo As String, ByVal IntendedPaymentMethod As String, ByVal Logo1Location As String, ByVal Logo2Location As String, ByVal EquipmentName As String, ByVal EIN As String, ByVal TagNumber As String, ByVal RunTimePrevious As String, ByVal RunTimeCurrent As String) As rptInvoiceAllMainRow
            Dim rowrptInvoiceAllMainRow As rptInvoiceAllMainRow = CType(Me.NewRow,rptInvoiceAllMainRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, DatePrinted, BusinessName, BusinessStreet, BusinessCityStatePostalCode, BusinessPhoneFax, BusinessEmailAddress, BusinessWebsite, CustomerName, CustomerStreet, CustomerCityStatePostalCode, CustomerEmail, CustomerPhone, EmployeeName, TTLLabor, TTLParts, TTLSublets, TTLFuelOil, TTLMiscItems, TTLOther, TTLShopMats, TTLFees, TTLTax1, TTLTax2, TTLTTL, PaidText, Tax1Name, Tax2Name, Footer, OrderNumber, Notes, EstInvHeader1, OrderType, WarrantyInfo, IntendedPaymentMethod, Logo1Location, Logo2Location, EquipmentName, EIN, TagNumber, RunTimePrevious, RunTimeCurrent}
            rowrptInvoiceAllMainRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrptInvoiceAllMainRow)
            Return rowrptInvoiceAllMainRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As rptInvoiceAllMainRow
            Return CType(Me.Rows.Find(New Object() {ID}),rptInvoiceAllMainRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rptInvoiceAllMainDataTable = CType(MyBase.Clone,rptInvoiceAllMainDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rptInvoiceAllMainDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDatePrinted = MyBase.Columns("DatePrinted")
            Me.columnBusinessName = MyBase.Columns("BusinessName")
            Me.columnBusinessStreet = MyBase.Columns("BusinessStreet")
            Me.columnBusinessCityStatePostalCode = MyBase.Columns("BusinessCityStatePostalCode")
            Me.columnBusinessPhoneFax = MyBase.Columns("BusinessPhoneFax")
            Me.columnBusinessEmailAddress = MyBase.Columns("BusinessEmailAddress")
            Me.columnBusinessWebsite = MyBase.Columns("BusinessWebsite")
            Me.columnCustomerName = MyBase.Columns("CustomerName")
            Me.columnCustomerStreet = MyBase.Columns("CustomerStreet")
            Me.columnCustomerCityStatePostalCode = MyBase.Columns("CustomerCityStatePostalCode")
            Me.columnCustomerEmail = MyBase.Columns("CustomerEmail")
            Me.columnCustomerPhone = MyBase.Columns("CustomerPhone")
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnTTLLabor = MyBase.Columns("TTLLabor")
            Me.columnTTLParts = MyBase.Columns("TTLParts")
            Me.columnTTLSublets = MyBase.Columns("TTLSublets")
            Me.columnTTLFuelOil = MyBase.Columns("TTLFuelOil")
            Me.columnTTLMiscItems = MyBase.Columns("TTLMiscItems")
            Me.columnTTLOther = MyBase.Columns("TTLOther")
            Me.columnTTLShopMats = MyBase.Columns("TTLShopMats")
            Me.columnTTLFees = MyBase.Columns("TTLFees")
            Me.columnTTLTax1 = MyBase.Columns("TTLTax1")
            Me.columnTTLTax2 = MyBase.Columns("TTLTax2")
            Me.columnTTLTTL = MyBase.Columns("TTLTTL")
            Me.columnPaidText = MyBase.Columns("PaidText")
            Me.columnTax1Name = MyBase.Columns("Tax1Name")
            Me.columnTax2Name = MyBase.Columns("Tax2Name")
            Me.columnFooter = MyBase.Columns("Footer")
            Me.columnOrderNumber = MyBase.Columns("OrderNumber")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnEstInvHeader1 = MyBase.Columns("EstInvHeader1")
            Me.columnOrderType = MyBase.Columns("OrderType")
            Me.columnWarrantyInfo = MyBase.Columns("WarrantyInfo")
            Me.columnIntendedPaymentMethod = MyBase.Columns("IntendedPaymentMethod")
            Me.columnLogo1Location = MyBase.Columns("Logo1Location")
            Me.columnLogo2Location = MyBase.Columns("Logo2Location")
            Me.columnEquipmentName = MyBase.Columns("EquipmentName")
            Me.columnEIN = MyBase.Columns("EIN")
            Me.columnTagNumber = MyBase.Columns("TagNumber")
            Me.columnRunTimePrevious = MyBase.Columns("RunTimePrevious")
            Me.columnRunTimeCurrent = MyBase.Columns("RunTimeCurrent")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDatePrinted = New Global.System.Data.DataColumn("DatePrinted", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatePrinted)
            Me.columnBusinessName = New Global.System.Data.DataColumn("BusinessName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessName)
            Me.columnBusinessStreet = New Global.System.Data.DataColumn("BusinessStreet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessStreet)
            Me.columnBusinessCityStatePostalCode = New Global.System.Data.DataColumn("BusinessCityStatePostalCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessCityStatePostalCode)
            Me.columnBusinessPhoneFax = New Global.System.Data.DataColumn("BusinessPhoneFax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessPhoneFax)
            Me.columnBusinessEmailAddress = New Global.System.Data.DataColumn("BusinessEmailAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessEmailAddress)
            Me.columnBusinessWebsite = New Global.System.Data.DataColumn("BusinessWebsite", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessWebsite)
            Me.columnCustomerName = New Global.System.Data.DataColumn("CustomerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerName)
            Me.columnCustomerStreet = New Global.System.Data.DataColumn("CustomerStreet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerStreet)
            Me.columnCustomerCityStatePostalCode = New Global.System.Data.DataColumn("CustomerCityStatePostalCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerCityStatePostalCode)
            Me.columnCustomerEmail = New Global.System.Data.DataColumn("CustomerEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerEmail)
            Me.columnCustomerPhone = New Global.System.Data.DataColumn("CustomerPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerPhone)
            Me.columnEmployeeName = New Global.System.Data.DataColumn("EmployeeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeName)
            Me.columnTTLLabor = New Global.System.Data.DataColumn("TTLLabor", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTTLLabor)
            Me.columnTTLParts = New Global.System.Data.DataColumn("TTLParts", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTTLParts)
            Me.columnTTLSublets = New Global.System.Data.DataColumn("TTLSublets", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTTLSublets)
            Me.columnTTLFuelOil = New Global.System.Data.DataColumn("TTLFuelOil", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTTLFuelOil)
            Me.columnTTLMiscItems = New Global.System.Data.DataColumn("TTLMiscItems", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTTLMiscItems)
            Me.columnTTLOther = New Global.System.Data.DataColumn("TTLOther", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTTLOther)
            Me.columnTTLShopMats = New Global.System.Data.DataColumn("TTLShopMats", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTTLShopMats)
            Me.columnTTLFees = New Global.System.Data.DataColumn("TTLFees", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTTLFees)
            Me.columnTTLTax1 = New Global.System.Data.DataColumn("TTLTax1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTTLTax1)
            Me.columnTTLTax2 = New Global.System.Data.DataColumn("TTLTax2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTTLTax2)
            Me.columnTTLTTL = New Global.System.Data.DataColumn("TTLTTL", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTTLTTL)
            Me.columnPaidText = New Global.System.Data.DataColumn("PaidText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidText)
            Me.columnTax1Name = New Global.System.Data.DataColumn("Tax1Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax1Name)
            Me.columnTax2Name = New Global.System.Data.DataColumn("Tax2Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax2Name)
            Me.columnFooter = New Global.System.Data.DataColumn("Footer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFooter)
            Me.columnOrderNumber = New Global.System.Data.DataColumn("OrderNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNumber)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnEstInvHeader1 = New Global.System.Data.DataColumn("EstInvHeader1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEstInvHeader1)
            Me.columnOrderType = New Global.System.Data.DataColumn("OrderType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderType)
            Me.columnWarrantyInfo = New Global.System.Data.DataColumn("WarrantyInfo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWarrantyInfo)
            Me.columnIntendedPaymentMethod = New Global.System.Data.DataColumn("IntendedPaymentMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntendedPaymentMethod)
            Me.columnLogo1Location = New Global.System.Data.DataColumn("Logo1Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogo1Location)
            Me.columnLogo2Location = New Global.System.Data.DataColumn("Logo2Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogo2Location)
            Me.columnEquipmentName = New Global.System.Data.DataColumn("EquipmentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEquipmentName)
            Me.columnEIN = New Global.System.Data.DataColumn("EIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEIN)
            Me.columnTagNumber = New Global.System.Data.DataColumn("TagNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagNumber)
            Me.columnRunTimePrevious = New Global.System.Data.DataColumn("RunTimePrevious", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRunTimePrevious)
            Me.columnRunTimeCurrent = New Global.System.Data.DataColumn("RunTimeCurrent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRunTimeCurrent)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnDatePrinted.MaxLength = 50
            Me.columnBusinessName.MaxLength = 50
            Me.columnBusinessStreet.MaxLength = 50
            Me.columnBusinessCityStatePostalCode.MaxLength = 50
            Me.columnBusinessPhoneFax.MaxLength = 50
            Me.columnBusinessEmailAddress.MaxLength = 50
            Me.columnBusinessWebsite.MaxLength = 50
            Me.columnCustomerName.MaxLength = 50
            Me.columnCustomerStreet.MaxLength = 50
            Me.columnCustomerCityStatePostalCode.MaxLength = 50
            Me.columnCustomerEmail.MaxLength = 50
            Me.columnCustomerPhone.MaxLength = 50
            Me.columnEmployeeName.MaxLength = 50
            Me.columnPaidText.MaxLength = 50
            Me.columnTax1Name.MaxLength = 15
            Me.columnTax2Name.MaxLength = 15
            Me.columnFooter.MaxLength = 536870910
            Me.columnNotes.MaxLength = 536870910
            Me.columnEstInvHeader1.MaxLength = 50
            Me.columnOrderType.MaxLength = 20
            Me.columnWarrantyInfo.MaxLength = 536870910
            Me.columnIntendedPaymentMethod.MaxLength = 10
            Me.columnLogo1Location.MaxLength = 536870910
            Me.columnLogo2Location.MaxLength = 536870910
            Me.columnEquipmentName.MaxLength = 50
            Me.columnEIN.MaxLength = 50
            Me.columnTagNumber.MaxLength = 50
            Me.columnRunTimePrevious.MaxLength = 50
            Me.columnRunTimeCurrent.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewrptInvoiceAllMainRow() As rptInvoiceAllMainRow
            Return CType(Me.NewRow,rptInvoiceAllMainRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New rptInvoiceAllMainRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(rptInvoiceAllMainRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent rptInvoiceAllMainRowChanged(Me, New rptInvoiceAllMainRowChangeEvent(CType(e.Row,rptInvoiceAllMainRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent rptInvoiceAllMainRowChanging(Me, New rptInvoiceAllMainRowChangeEvent(CType(e.Row,rptInvoiceAllMainRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent rptInvoiceAllMainRowDeleted(Me, New rptInvoiceAllMainRowChangeEvent(CType(e.Row,rptInvoiceAllMainRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent rptInvoiceAllMainRowDeleting(Me, New rptInvoiceAllMainRowChangeEvent(CType(e.Row,rptInvoiceAllMainRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoverptInvoiceAllMainRow(ByVal row As rptInvoiceAllMainRow)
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
            attribute2.FixedValue = "rptInvoiceAllMainDataTable"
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
    Partial Public Class rptInvoiceAllOtherDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnItemCode As Global.System.Data.DataColumn
        
        Private columnItemName As Global.System.Data.DataColumn
        
        Private columnItemType As Global.System.Data.DataColumn
        
        Private columnSinglePrice As Global.System.Data.DataColumn
        
        Private columnExtendedPrice As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "rptInvoiceAllOther"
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
        Public ReadOnly Property QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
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
        Public ReadOnly Property ItemTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemType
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As rptInvoiceAllOtherRow
            Get
                Return CType(Me.Rows(index),rptInvoiceAllOtherRow)
            End Get
        End Property
        
        Public Event rptInvoiceAllOtherRowChanging As rptInvoiceAllOtherRowChangeEventHandler
        
        Public Event rptInvoiceAllOtherRowChanged As rptInvoiceAllOtherRowChangeEventHandler
        
        Public Event rptInvoiceAllOtherRowDeleting As rptInvoiceAllOtherRowChangeEventHandler
        
        Public Event rptInvoiceAllOtherRowDeleted As rptInvoiceAllOtherRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddrptInvoiceAllOtherRow(ByVal row As rptInvoiceAllOtherRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddrptInvoiceAllOtherRow(ByVal Qty As Double, ByVal ItemCode As String, ByVal ItemName As String, ByVal ItemType As String, ByVal SinglePrice As Double, ByVal ExtendedPrice As Double) As rptInvoiceAllOtherRow
            Dim rowrptInvoiceAllOtherRow As rptInvoiceAllOtherRow = CType(Me.NewRow,rptInvoiceAllOtherRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Qty, ItemCode, ItemName, ItemType, SinglePrice, ExtendedPrice}
            rowrptInvoiceAllOtherRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrptInvoiceAllOtherRow)
            Return rowrptInvoiceAllOtherRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As rptInvoiceAllOtherRow
            Return CType(Me.Rows.Find(New Object() {ID}),rptInvoiceAllOtherRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
    End Class
    
End Class
