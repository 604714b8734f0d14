Partial Public Class SYSAFENAppsDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptCustomerStatementDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event rptCustomerStatementRowDeleting As rptCustomerStatementRowChangeEventHandler
        
        Public Event rptCustomerStatementRowDeleted As rptCustomerStatementRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddrptCustomerStatementRow(ByVal row As rptCustomerStatementRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddrptCustomerStatementRow(ByVal DateTimeStamp As Date, ByVal TransactionType As String, ByVal OrderID As String, ByVal DebitAmount As Double, ByVal CreditAmount As Double, ByVal Balance As Double, ByVal FullName As String, ByVal Street As String, ByVal CityStatePostalCode As String, ByVal AccountNumber As String, ByVal Description As String, ByVal BusinessName As String, ByVal BusinessStreet As String, ByVal BusinessCityStatePostalCode As String) As rptCustomerStatementRow
            ' NewRow creates a detached row that follows the table schema. Setting ItemArray
            ' before Rows.Add means all values are in place when the constraints are checked on
            ' add.
            Dim rowrptCustomerStatementRow As rptCustomerStatementRow = CType(Me.NewRow,rptCustomerStatementRow)
            ' Values are taken by position, so this array must follow the column order set up in
            ' InitClass. The leading Nothing fills the ID slot, and the auto-increment column
            ' assigns the next negative key in its place. Moving or inserting a column without
            ' updating this array puts values in the wrong columns, or throws ArgumentException
            ' when a value cannot convert to its column's type.
            Dim columnValuesArray() As Object = New Object() {Nothing, DateTimeStamp, TransactionType, OrderID, DebitAmount, CreditAmount, Balance, FullName, Street, CityStatePostalCode, AccountNumber, Description, BusinessName, BusinessStreet, BusinessCityStatePostalCode}
            rowrptCustomerStatementRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrptCustomerStatementRow)
            Return rowrptCustomerStatementRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As rptCustomerStatementRow
            ' This returns Nothing when no row has the given ID.
            Return CType(Me.Rows.Find(New Object() {ID}),rptCustomerStatementRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' MyBase.Clone creates the copy through CreateInstance and then copies the schema. The
            ' column fields of the copy are not set by that step, so InitVars must run before any
            ' ...Column property is read on it.
            Dim cln As rptCustomerStatementDataTable = CType(MyBase.Clone,rptCustomerStatementDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Clone and Copy call this method, so their results stay typed tables and not plain
            ' DataTable instances.
            Return New rptCustomerStatementDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Columns are found by name. If a name here does not match the name used in InitClass,
            ' the field is left as Nothing.
            Me.columnID = MyBase.Columns("ID")
            Me.columnDateTimeStamp = MyBase.Columns("DateTimeStamp")
            Me.columnTransactionType = MyBase.Columns("TransactionType")
            Me.columnOrderID = MyBase.Columns("OrderID")
            Me.columnDebitAmount = MyBase.Columns("DebitAmount")
            Me.columnCreditAmount = MyBase.Columns("CreditAmount")
            Me.columnBalance = MyBase.Columns("Balance")
            Me.columnFullName = MyBase.Columns("FullName")
            Me.columnStreet = MyBase.Columns("Street")
            Me.columnCityStatePostalCode = MyBase.Columns("CityStatePostalCode")
            Me.columnAccountNumber = MyBase.Columns("AccountNumber")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnBusinessName = MyBase.Columns("BusinessName")
            Me.columnBusinessStreet = MyBase.Columns("BusinessStreet")
            Me.columnBusinessCityStatePostalCode = MyBase.Columns("BusinessCityStatePostalCode")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDateTimeStamp = New Global.System.Data.DataColumn("DateTimeStamp", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateTimeStamp)
            Me.columnTransactionType = New Global.System.Data.DataColumn("TransactionType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionType)
            Me.columnOrderID = New Global.System.Data.DataColumn("OrderID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderID)
            Me.columnDebitAmount = New Global.System.Data.DataColumn("DebitAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDebitAmount)
            Me.columnCreditAmount = New Global.System.Data.DataColumn("CreditAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditAmount)
            ' Balance is stored as passed in. Nothing in this table computes it from DebitAmount
            ' and CreditAmount.
            Me.columnBalance = New Global.System.Data.DataColumn("Balance", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBalance)
            Me.columnFullName = New Global.System.Data.DataColumn("FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFullName)
            Me.columnStreet = New Global.System.Data.DataColumn("Street", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStreet)
            Me.columnCityStatePostalCode = New Global.System.Data.DataColumn("CityStatePostalCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCityStatePostalCode)
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnBusinessName = New Global.System.Data.DataColumn("BusinessName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessName)
            Me.columnBusinessStreet = New Global.System.Data.DataColumn("BusinessStreet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessStreet)
            Me.columnBusinessCityStatePostalCode = New Global.System.Data.DataColumn("BusinessCityStatePostalCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessCityStatePostalCode)
            ' The last argument, true, makes ID the primary key as well as unique. FindByID calls
            ' Rows.Find, which needs a primary key and throws MissingPrimaryKeyException without
            ' one. Adding a second row with an existing ID throws ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            ' Keys assigned here run -1, -2, -3 and so on. They stay below zero, so they can never
            ' equal a positive ID that is loaded or merged into the table later.
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            ' Each MaxLength makes the table reject longer strings with ArgumentException. For
            ' example, a 101-character TransactionType fails when set on a row.
            Me.columnTransactionType.MaxLength = 100
            Me.columnOrderID.MaxLength = 100
            Me.columnFullName.MaxLength = 100
            Me.columnStreet.MaxLength = 150
            Me.columnCityStatePostalCode.MaxLength = 150
            Me.columnAccountNumber.MaxLength = 50
            Me.columnDescription.MaxLength = 200
            Me.columnBusinessName.MaxLength = 100
            Me.columnBusinessStreet.MaxLength = 150
            Me.columnBusinessCityStatePostalCode.MaxLength = 150
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewrptCustomerStatementRow() As rptCustomerStatementRow
            Return CType(Me.NewRow,rptCustomerStatementRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Because of this override, NewRow returns the typed row class. The CType casts in the
            ' Add and New...Row methods depend on it.
            Return New rptCustomerStatementRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(rptCustomerStatementRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The base handler runs first, so untyped RowChanged handlers see the change before
            ' the typed event does. The typed event is raised only when someone has subscribed to
            ' it.
            If (Not (Me.rptCustomerStatementRowChangedEvent) Is Nothing) Then
                RaiseEvent rptCustomerStatementRowChanged(Me, New rptCustomerStatementRowChangeEvent(CType(e.Row,rptCustomerStatementRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.rptCustomerStatementRowChangingEvent) Is Nothing) Then
                RaiseEvent rptCustomerStatementRowChanging(Me, New rptCustomerStatementRowChangeEvent(CType(e.Row,rptCustomerStatementRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.rptCustomerStatementRowDeletedEvent) Is Nothing) Then
                RaiseEvent rptCustomerStatementRowDeleted(Me, New rptCustomerStatementRowChangeEvent(CType(e.Row,rptCustomerStatementRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Deleting is raised before the row is marked Deleted. A handler can still read the
            ' row's current values here.
            If (Not (Me.rptCustomerStatementRowDeletingEvent) Is Nothing) Then
                RaiseEvent rptCustomerStatementRowDeleting(Me, New rptCustomerStatementRowChangeEvent(CType(e.Row,rptCustomerStatementRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoverptCustomerStatementRow(ByVal row As rptCustomerStatementRow)
            ' Rows.Remove takes the row out of the table entirely instead of marking it Deleted.
            ' After that the row no longer shows up in GetChanges.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As SYSAFENAppsDataSet = New SYSAFENAppsDataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            ' Any number of elements from the XML Schema namespace may appear, which lets an
            ' inline schema travel with the data.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            ' Exactly one diffgram element is required, which holds the row data together with its
            ' change state.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            ' The fixed attributes tie the XML to this DataSet's namespace and to this table type,
            ' so a reader can pick the correct typed table.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "rptCustomerStatementDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A set can already hold a schema for this target namespace when several typed tables
            ' from this DataSet are exported together. Adding the same schema twice would make the
            ' set invalid, so any schema already there is compared byte for byte first.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    ' All schemas registered under the target namespace are examined, because more
                    ' than one can share it.
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is reused for each candidate schema. Truncating it keeps bytes from
                        ' an earlier, longer schema out of the comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal length is checked first so that only schemas of the same size are
                        ' read byte by byte.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' This loop stops at the first differing byte. Only a run that reaches
                            ' the end of s1 means the two schemas are identical.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                ' An identical schema is already present, so the type is returned
                                ' without adding dsSchema again.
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
            ' This is reached when no schema for the namespace exists or none matched exactly.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class rptPartialPaymentReceiptDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "rptPartialPaymentReceipt"
            ' BeginInit and EndInit wrap InitClass so the columns and constraints are added as one
            ' initialization step.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' A property is copied only when the source table differs from its own DataSet. A
            ' matching value is inherited from the DataSet that this table joins. The table must
            ' belong to a DataSet, because table.DataSet is read directly.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Columns are not created here. The column fields stay Nothing until InitVars runs.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores the columns from the serialized data. InitVars then
            ' binds the typed column fields to them by name.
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
        Public ReadOnly Property InvoiceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SaleDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSaleDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaymentDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyStreetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyStreet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyCityStatePostalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyCityStatePostal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerCityStatePostalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerCityStatePostal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLInvoiceAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLInvoiceAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLPaymentAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLPaymentAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TTLAmountRemainingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTLAmountRemaining
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReportNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Logo1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogo1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Logo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogo2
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As rptPartialPaymentReceiptRow
            Get
                ' An index outside 0 to Count - 1 throws IndexOutOfRangeException. No Nothing is
                ' returned.
                Return CType(Me.Rows(index),rptPartialPaymentReceiptRow)
            End Get
        End Property
        
        Public Event rptPartialPaymentReceiptRowChanging As rptPartialPaymentReceiptRowChangeEventHandler
        
        Public Event rptPartialPaymentReceiptRowChanged As rptPartialPaymentReceiptRowChangeEventHandler
        
        Public Event rptPartialPaymentReceiptRowDeleting As rptPartialPaymentReceiptRowChangeEventHandler
        
        Public Event rptPartialPaymentReceiptRowDeleted As rptPartialPaymentReceiptRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddrptPartialPaymentReceiptRow(ByVal row As rptPartialPaymentReceiptRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddrptPartialPaymentReceiptRow(ByVal CustomerName As String, ByVal CustomerStreet As String, ByVal InvoiceNumber As Integer, ByVal SaleDate As Date, ByVal PaymentDate As Date, ByVal CompanyName As String, ByVal CompanyStreet As String, ByVal CompanyCityStatePostal As String, ByVal CustomerCityStatePostal As String, ByVal TTLInvoiceAmount As Double, ByVal TTLPaymentAmount As Double, ByVal TTLAmountRemaining As Double, ByVal ReportNumber As Integer, ByVal Logo1 As String, ByVal Logo2 As String) As rptPartialPaymentReceiptRow
            Dim rowrptPartialPaymentReceiptRow As rptPartialPaymentReceiptRow = CType(Me.NewRow,rptPartialPaymentReceiptRow)
            ' Values are taken by position and must follow the column order, with Nothing standing
            ' for the auto-increment ID. For example, InvoiceNumber must stay in the fourth slot
            ' to match its Integer column.
            Dim columnValuesArray() As Object = New Object() {Nothing, CustomerName, CustomerStreet, InvoiceNumber, SaleDate, PaymentDate, CompanyName, CompanyStreet, CompanyCityStatePostal, CustomerCityStatePostal, TTLInvoiceAmount, TTLPaymentAmount, TTLAmountRemaining, ReportNumber, Logo1, Logo2}
            rowrptPartialPaymentReceiptRow.ItemArray = columnValuesArray
            ' Rows.Add checks the unique key and the column rules. If it throws, the row is not
            ' added to the table.
            Me.Rows.Add(rowrptPartialPaymentReceiptRow)
            Return rowrptPartialPaymentReceiptRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As rptPartialPaymentReceiptRow
            ' This returns Nothing when no row has the given ID. It depends on ID being the
            ' primary key.
            Return CType(Me.Rows.Find(New Object() {ID}),rptPartialPaymentReceiptRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rptPartialPaymentReceiptDataTable = CType(MyBase.Clone,rptPartialPaymentReceiptDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rptPartialPaymentReceiptDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCustomerName = MyBase.Columns("CustomerName")
            Me.columnCustomerStreet = MyBase.Columns("CustomerStreet")
            Me.columnInvoiceNumber = MyBase.Columns("InvoiceNumber")
            Me.columnSaleDate = MyBase.Columns("SaleDate")
            Me.columnPaymentDate = MyBase.Columns("PaymentDate")
            Me.columnCompanyName = MyBase.Columns("CompanyName")
            Me.columnCompanyStreet = MyBase.Columns("CompanyStreet")
            Me.columnCompanyCityStatePostal = MyBase.Columns("CompanyCityStatePostal")
            Me.columnCustomerCityStatePostal = MyBase.Columns("CustomerCityStatePostal")
            Me.columnTTLInvoiceAmount = MyBase.Columns("TTLInvoiceAmount")
            Me.columnTTLPaymentAmount = MyBase.Columns("TTLPaymentAmount")
            Me.columnTTLAmountRemaining = MyBase.Columns("TTLAmountRemaining")
            Me.columnReportNumber = MyBase.Columns("ReportNumber")
            Me.columnLogo1 = MyBase.Columns("Logo1")
            Me.columnLogo2 = MyBase.Columns("Logo2")
        End Sub
        
    End Class
    
End Class
