''' <summary>
''' Holds one customer's row from CustomersMain. GetInfo fills the properties. The Write methods
''' take their values as arguments rather than from the properties, except that WriteDataSalon reads
''' LID from this instance.
''' </summary>
Public Class DBGetSetCustomers
    ''' <summary>
    ''' Set once by the constructor. Every GetData reader and RunSql writer that this class creates
    ''' receives it, so all reads and writes in an instance go to the same database.
    ''' </summary>
    Dim ConnectionString As String
    ''' <summary>
    ''' Every string property that GetInfo fills is built as "" &amp; field, so a loaded row yields
    ''' "" for a null column. Before any load, these properties are Nothing.
    ''' </summary>
    Public Property FirstName() As String
        Get
            Return _FirstName
        End Get
        Set(ByVal Value As String)
            _FirstName = Value
        End Set
    End Property
    Private _FirstName As String
    Public Property LastName() As String
        Get
            Return _LastName
        End Get
        Set(ByVal Value As String)
            _LastName = Value
        End Set
    End Property
    Private _LastName As String
    Public Property FullName() As String
        Get
            Return _FullName
        End Get
        Set(ByVal Value As String)
            _FullName = Value
        End Set
    End Property
    Private _FullName As String
    Public Property CompanyName() As String
        Get
            Return _CompanyName
        End Get
        Set(ByVal Value As String)
            _CompanyName = Value
        End Set
    End Property
    Private _CompanyName As String
    Public Property Street() As String
        Get
            Return _Street
        End Get
        Set(ByVal Value As String)
            _Street = Value
        End Set
    End Property
    Private _Street As String
    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal Value As String)
            _Email = Value
        End Set
    End Property
    Private _Email As String
    Public Property City() As String
        Get
            Return _City
        End Get
        Set(ByVal Value As String)
            _City = Value
        End Set
    End Property
    Private _City As String
    Public Property State() As String
        Get
            Return _State
        End Get
        Set(ByVal Value As String)
            _State = Value
        End Set
    End Property
    Private _State As String
    Public Property PostalCode() As String
        Get
            Return _PostalCode
        End Get
        Set(ByVal Value As String)
            _PostalCode = Value
        End Set
    End Property
    Private _PostalCode As String
    Public Property HomePhone() As String
        Get
            Return _HomePhone
        End Get
        Set(ByVal Value As String)
            _HomePhone = Value
        End Set
    End Property
    Private _HomePhone As String
    Public Property WorkPhone() As String
        Get
            Return _WorkPhone
        End Get
        Set(ByVal Value As String)
            _WorkPhone = Value
        End Set
    End Property
    Private _WorkPhone As String
    Public Property CellPhone() As String
        Get
            Return _CellPhone
        End Get
        Set(ByVal Value As String)
            _CellPhone = Value
        End Set
    End Property
    Private _CellPhone As String
    Public Property ContactPhone() As String
        Get
            Return _ContactPhone
        End Get
        Set(ByVal Value As String)
            _ContactPhone = Value
        End Set
    End Property
    Private _ContactPhone As String
    Public Property Pager() As String
        Get
            Return _Pager
        End Get
        Set(ByVal Value As String)
            _Pager = Value
        End Set
    End Property
    Private _Pager As String
    Public Property Comments() As String
        Get
            Return _Comments
        End Get
        Set(ByVal Value As String)
            _Comments = Value
        End Set
    End Property
    Private _Comments As String
    ''' <summary>
    ''' GetInfo copies this column straight from the row without a DBNull check.
    ''' GetCustomerOrCompanyName reads the same column to choose between CompanyName and FullName.
    ''' </summary>
    Public Property CompanyNameDefault() As Boolean
        Get
            Return _CompanyNameDefault
        End Get
        Set(ByVal Value As Boolean)
            _CompanyNameDefault = Value
        End Set
    End Property
    Private _CompanyNameDefault As Boolean
    ''' <summary>
    ''' GetInfo loads this through Val, so a null or non-numeric column becomes 0.
    ''' </summary>
    Public Property PreferredEmployeeID() As Integer
        Get
            Return _PreferredEmployeeID
        End Get
        Set(ByVal Value As Integer)
            _PreferredEmployeeID = Value
        End Set
    End Property
    Private _PreferredEmployeeID As Integer
    ''' <summary>
    ''' Only PopulateVars or a direct assignment sets this, because GetInfo never reads an LID
    ''' column. WriteDataSalon writes whatever value is held here at call time.
    ''' </summary>
    Public Property LID() As String
        Get
            Return _LID
        End Get
        Set(ByVal Value As String)
            _LID = Value
        End Set
    End Property
    Private _LID As String
    ''' <summary>
    ''' Only PopulateVars sets this. GetInfo does not load it, and the Write methods take their
    ''' LastLogin values from elsewhere.
    ''' </summary>
    Public Property LastLogin() As DateTime
        Get
            Return _LastLogin
        End Get
        Set(ByVal Value As DateTime)
            _LastLogin = Value
        End Set
    End Property
    Private _LastLogin As DateTime
    Public Property SortName() As String
        Get
            Return _SortName
        End Get
        Set(ByVal Value As String)
            _SortName = Value
        End Set
    End Property
    Private _SortName As String
    Public Property BillName() As String
        Get
            Return _BillName
        End Get
        Set(ByVal Value As String)
            _BillName = Value
        End Set
    End Property
    Private _BillName As String
    Public Property BillStreet() As String
        Get
            Return _BillStreet
        End Get
        Set(ByVal Value As String)
            _BillStreet = Value
        End Set
    End Property
    Private _BillStreet As String
    Public Property AccountNumber() As String
        Get
            Return _AccountNumber
        End Get
        Set(ByVal Value As String)
            _AccountNumber = Value
        End Set
    End Property
    Private _AccountNumber As String
    Public Property TaxExemptID() As String
        Get
            Return _TaxExemptID
        End Get
        Set(ByVal Value As String)
            _TaxExemptID = Value
        End Set
    End Property
    Private _TaxExemptID As String
    Public Property BillCity() As String
        Get
            Return _BillCity
        End Get
        Set(ByVal Value As String)
            _BillCity = Value
        End Set
    End Property
    Private _BillCity As String
    Public Property BillState() As String
        Get
            Return _BillState
        End Get
        Set(ByVal Value As String)
            _BillState = Value
        End Set
    End Property
    Private _BillState As String
    Public Property BillPostalCode() As String
        Get
            Return _BillPostalCode
        End Get
        Set(ByVal Value As String)
            _BillPostalCode = Value
        End Set
    End Property
    Private _BillPostalCode As String
    Public Property BillAttention() As String
        Get
            Return _BillAttention
        End Get
        Set(ByVal Value As String)
            _BillAttention = Value
        End Set
    End Property
    Private _BillAttention As String
    Public Property PartsMarkup() As String
        Get
            Return _PartsMarkup
        End Get
        Set(ByVal Value As String)
            _PartsMarkup = Value
        End Set
    End Property
    Private _PartsMarkup As String
    Public Property LaborRate() As String
        Get
            Return _LaborRate
        End Get
        Set(ByVal Value As String)
            _LaborRate = Value
        End Set
    End Property
    Private _LaborRate As String
    ''' <summary>
    ''' String-typed even though GetInfo assigns a Val result. A stored 12.5 becomes the text
    ''' "12.5", and a null column becomes "0". PopulateVars assigns a Double here in the same way.
    ''' </summary>
    Public Property PartsDiscount() As String
        Get
            Return _PartsDiscount
        End Get
        Set(ByVal Value As String)
            _PartsDiscount = Value
        End Set
    End Property
    Private _PartsDiscount As String
    Public Property LaborDiscount() As String
        Get
            Return _LaborDiscount
        End Get
        Set(ByVal Value As String)
            _LaborDiscount = Value
        End Set
    End Property
    Private _LaborDiscount As String
    Public Property OtherDiscount() As String
        Get
            Return _OtherDiscount
        End Get
        Set(ByVal Value As String)
            _OtherDiscount = Value
        End Set
    End Property
    Private _OtherDiscount As String
    Public Property Terms() As String
        Get
            Return _Terms
        End Get
        Set(ByVal Value As String)
            _Terms = Value
        End Set
    End Property
    Private _Terms As String
    Public Property TaxExempt() As Boolean
        Get
            Return _TaxExempt
        End Get
        Set(ByVal Value As Boolean)
            _TaxExempt = Value
        End Set
    End Property
    Private _TaxExempt As Boolean
    Public Property UseBillingInformation() As Boolean
        Get
            Return _UseBillingInformation
        End Get
        Set(ByVal Value As Boolean)
            _UseBillingInformation = Value
        End Set
    End Property
    Private _UseBillingInformation As Boolean
    Public Property ImageNameMain() As String
        Get
            Return _ImageNameMain
        End Get
        Set(ByVal Value As String)
            _ImageNameMain = Value
        End Set
    End Property
    Private _ImageNameMain As String
    Public Property ImageNameBefore() As String
        Get
            Return _ImageNameBefore
        End Get
        Set(ByVal Value As String)
            _ImageNameBefore = Value
        End Set
    End Property
    Private _ImageNameBefore As String
    Public Property ImageNameAfter() As String
        Get
            Return _ImageNameAfter
        End Get
        Set(ByVal Value As String)
            _ImageNameAfter = Value
        End Set
    End Property
    Private _ImageNameAfter As String
    Public Property Gender() As String
        Get
            Return _Gender
        End Get
        Set(ByVal Value As String)
            _Gender = Value
        End Set
    End Property
    Private _Gender As String
    ''' <summary>
    ''' GetInfo assigns this only when the column is not null. Loading a row with a null Birthday
    ''' therefore keeps whatever value the instance already held.
    ''' </summary>
    Public Property Birthday() As String
        Get
            Return _Birthday
        End Get
        Set(ByVal Value As String)
            _Birthday = Value
        End Set
    End Property
    Private _Birthday As String
    Public Property Anniversary() As String
        Get
            Return _Anniversary
        End Get
        Set(ByVal Value As String)
            _Anniversary = Value
        End Set
    End Property
    Private _Anniversary As String
    Public Property SpecialDay() As String
        Get
            Return _SpecialDay
        End Get
        Set(ByVal Value As String)
            _SpecialDay = Value
        End Set
    End Property
    Private _SpecialDay As String
    ''' <summary>
    ''' Filled through Val like the discounts, so a null column gives "0" rather than "".
    ''' </summary>
    Public Property LoyaltyPoints() As String
        Get
            Return _LoyaltyPoints
        End Get
        Set(ByVal Value As String)
            _LoyaltyPoints = Value
        End Set
    End Property
    Private _LoyaltyPoints As String
    ''' <summary>
    ''' GetInfo passes the column through a string ("True" or "False") before it lands in this
    ''' Boolean. A null column leaves the previous value in place.
    ''' </summary>
    Public Property EnableCustomerApptMsg() As Boolean
        Get
            Return _EnableCustomerApptMsg
        End Get
        Set(ByVal Value As Boolean)
            _EnableCustomerApptMsg = Value
        End Set
    End Property
    Private _EnableCustomerApptMsg As Boolean
    Public Property CustomerApptMessage() As String
        Get
            Return _CustomerApptMessage
        End Get
        Set(ByVal Value As String)
            _CustomerApptMessage = Value
        End Set
    End Property
    Private _CustomerApptMessage As String
    Public Property AgeGroup() As String
        Get
            Return _AgeGroup
        End Get
        Set(ByVal Value As String)
            _AgeGroup = Value
        End Set
    End Property
    Private _AgeGroup As String
    Public Property SkinType() As String
        Get
            Return _SkinType
        End Get
        Set(ByVal Value As String)
            _SkinType = Value
        End Set
    End Property
    Private _SkinType As String
    Public Property ReferredBy() As String
        Get
            Return _ReferredBy
        End Get
        Set(ByVal Value As String)
            _ReferredBy = Value
        End Set
    End Property
    Private _ReferredBy As String
    ''' <summary>
    ''' Assigned only for a non-null column. A customer with no recorded visit keeps the DateTime
    ''' default or the earlier value.
    ''' </summary>
    Public Property LastVisit() As DateTime
        Get
            Return _LastVisit
        End Get
        Set(ByVal Value As DateTime)
            _LastVisit = Value
        End Set
    End Property
    Private _LastVisit As DateTime
    Public Property ApptMessage() As String
        Get
            Return _ApptMessage
        End Get
        Set(ByVal Value As String)
            _ApptMessage = Value
        End Set
    End Property
    Private _ApptMessage As String

    ''' <summary>
    ''' The instance keeps only this string. Each query below opens its own GetData or RunSql with
    ''' it, so no connection is held between calls.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString

    End Sub
    ''' <summary>
    ''' Doubles each single quote so that text can sit inside a quoted SQL literal. For example,
    ''' O'Brien becomes O''Brien, which the database reads back as O'Brien. Every text column in the
    ''' Write methods passes through here.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' Turns a loosely typed flag into SQL text. TryParse accepts "true" or " FALSE " in any case
    ''' and yields "True" or "False". Any other input goes through Val: "1" gives "1", "-1" gives
    ''' "-1", and "yes" or "" gives "0".
    ''' </summary>
    Private Function SqlBoolean(ByVal value As String) As String
        Dim flag As Boolean
        If Boolean.TryParse(value, flag) Then Return flag.ToString()
        Return CStr(Val(value))
    End Function
    ''' <summary>
    ''' Loads one customer by ID into this instance's properties. Missing row: properties unchanged.
    ''' A failure mid-row keeps earlier columns, logs, and returns normally, so callers cannot tell
    ''' a failure from a missing customer.
    ''' </summary>
    Public Sub GetInfo(ByVal customerID As Integer)
        Dim sqlstring As String
        ' The ID is an Integer, so it goes into the WHERE clause unquoted and needs no SqlText
        ' escaping.
        sqlstring = "Select * from CustomersMain where ID=" & customerID
        Try
            Dim dsGetData As GetData
            dsGetData = New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dsGetData.ReadData(sqlstring)
            Dim dr As DataRow
            ' Each row overwrites every property. If more than one row matched, the last row read
            ' would win.
            For Each dr In ds.Tables(0).Rows
                ' VB's & operator treats DBNull as an empty string, so a null FirstName becomes ""
                ' instead of raising a cast error.
                FirstName = "" & dr("FirstName")
                LastName = "" & dr("LastName")
                FullName = "" & dr("FullName")
                CompanyName = "" & dr("CompanyName")
                Street = "" & dr("Street")
                Email = "" & dr("Email")
                City = "" & dr("City")
                State = "" & dr("State")
                PostalCode = "" & dr("PostalCode")
                HomePhone = "" & dr("HomePhone")
                WorkPhone = "" & dr("WorkPhone")
                CellPhone = "" & dr("CellPhone")
                ContactPhone = "" & dr("ContactPhone")
                Pager = "" & dr("Pager")
                Comments = "" & dr("Comments")
                ' A DBNull here cannot convert to Boolean. It throws into the Catch below, and the
                ' properties after this line keep their previous values.
                CompanyNameDefault = dr("CompanyNameDefault")
                ' Val reads leading digits only. For example, "12" gives 12, "12abc" gives 12, and
                ' "" gives 0.
                PreferredEmployeeID = Val("" & dr("PreferredEmployeeID"))
                SortName = "" & dr("SortName")
                BillName = "" & dr("BillName")
                BillStreet = "" & dr("BillStreet")
                AccountNumber = "" & dr("AccountNumber")
                TaxExemptID = "" & dr("TaxExemptID")
                BillCity = "" & dr("BillCity")
                BillState = "" & dr("BillState")
                BillPostalCode = "" & dr("BillPostalCode")
                BillAttention = "" & dr("BillAttention")
                PartsMarkup = "" & dr("PartsMarkup")
                LaborRate = "" & dr("LaborRate")
                ' The three discounts are read as numbers and stored back as text, which strips
                ' any trailing non-numeric characters. For example, "10%" is stored as "10".
                PartsDiscount = Val("" & dr("PartsDiscount"))
                LaborDiscount = Val("" & dr("LaborDiscount"))
                OtherDiscount = Val("" & dr("OtherDiscount"))
                Terms = "" & dr("Terms")
                ' TaxExempt and UseBillingInformation are copied without a DBNull guard. A null in
                ' either column stops the load at that point, as with CompanyNameDefault.
                TaxExempt = dr("TaxExempt")
                UseBillingInformation = dr("UseBillingInformation")
                ImageNameMain = "" & dr("ImageNameMain")
                ImageNameBefore = "" & dr("ImageNameBefore")
                ImageNameAfter = "" & dr("ImageNameAfter")
                Gender = "" & dr("Gender")
                ' DataRow looks columns up case-insensitively when no exact match exists, so
                ' "BirthDay" here and "Birthday" below refer to the same column.
                If Not IsDBNull(dr("BirthDay")) Then
                    Birthday = dr("Birthday")
                End If
                If Not IsDBNull(dr("Anniversary")) Then Anniversary = dr("Anniversary")
                If Not IsDBNull(dr("SpecialDay")) Then SpecialDay = dr("SpecialDay")
                ' A null points column becomes "0" through Val instead of being skipped like the
                ' dates above.
                LoyaltyPoints = Val("" & dr("LoyaltyPoints"))
                If Not IsDBNull(dr("EnableCustomerApptMsg")) Then
                    ' The field is turned into text, then implicitly converted back to Boolean by
                    ' the property setter.
                    EnableCustomerApptMsg = "" & dr("EnableCustomerApptMsg")
                End If
                CustomerApptMessage = "" & dr("CustomerApptMessage")
                AgeGroup = "" & dr("AgeGroup")
                SkinType = "" & dr("SkinType")
                ReferredBy = "" & dr("ReferredBy")
                If Not IsDBNull(dr("LastVisit")) Then LastVisit = dr("LastVisit")
                ApptMessage = "" & dr("ApptMessage")
            Next
        Catch ex As Exception
            ' Errors are logged with the assembly name, this method's name and the exception
            ' message, then swallowed. Nothing is rethrown to the caller.
            Dim el As New ErrorLogging()
            Dim assm As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim meth As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(assm, meth, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the arguments into the properties without touching the database. This is the only
    ''' member that sets both LID and LastLogin. The salon, image and visit properties are left as
    ''' they were.
    ''' </summary>
    Public Sub PopulateVars( _
        ByVal firstName__1 As String, _
        ByVal lastName__2 As String, _
        ByVal fullName__3 As String, _
        ByVal companyName__4 As String, _
        ByVal street__5 As String, _
        ByVal email__6 As String, _
        ByVal city__7 As String, _
        ByVal state__8 As String, _
        ByVal postalCode__9 As String, _
        ByVal homePhone__10 As String, _
        ByVal workpPhone As String, _
        ByVal cellPhone__11 As String, _
        ByVal pager__12 As String, _
        ByVal contactPhone__13 As String, _
        ByVal comments__14 As String, _
        ByVal companyNameDefault__15 As Boolean, _
        ByVal preferredEmployeeID__16 As Integer, _
        ByVal lid__17 As String, _
        ByVal lastLogin__18 As DateTime, _
        ByVal sortName__19 As String, _
        ByVal billName__1 As String, _
        ByVal billStreet__2 As String, _
        ByVal accountNumber__3 As String, _
        ByVal taxExemptID__4 As String, _
        ByVal billCity__5 As String, _
        ByVal billState__6 As String, _
        ByVal billPostalCode__7 As String, _
        ByVal billAttention__8 As String, _
        ByVal partsMarkup__9 As String, _
        ByVal laborRate__10 As String, _
        ByVal partsDiscount__11 As Double, _
        ByVal laborDiscount__12 As Double, _
        ByVal otherDiscount__13 As Double, _
        ByVal terms__14 As String, _
        ByVal taxExempt__15 As Boolean, _
        ByVal useBillingInformation__16 As Boolean)

        ' Note that the parameter list puts pager__12 before contactPhone__13. Positional callers
        ' must pass the pager number in the thirteenth slot and the contact phone in the
        ' fourteenth.
        FirstName = firstName__1
        LastName = lastName__2
        FullName = fullName__3
        CompanyName = companyName__4
        Street = street__5
        Email = email__6
        City = city__7
        State = state__8
        PostalCode = postalCode__9
        HomePhone = homePhone__10
        WorkPhone = workpPhone
        CellPhone = cellPhone__11
        ContactPhone = contactPhone__13
        Pager = pager__12
        Comments = comments__14
        CompanyNameDefault = companyNameDefault__15
        PreferredEmployeeID = preferredEmployeeID__16
        LID = lid__17
        LastLogin = lastLogin__18
        SortName = sortName__19
        BillName = billName__1
        BillStreet = billStreet__2
        AccountNumber = accountNumber__3
        TaxExemptID = taxExemptID__4
        BillCity = billCity__5
        BillState = billState__6
        BillPostalCode = billPostalCode__7
        BillAttention = billAttention__8
        PartsMarkup = partsMarkup__9
        LaborRate = laborRate__10
        PartsDiscount = partsDiscount__11
        LaborDiscount = laborDiscount__12
        OtherDiscount = otherDiscount__13
        Terms = terms__14
        TaxExempt = taxExempt__15
        UseBillingInformation = useBillingInformation__16
    End Sub
    ''' <summary>
    ''' Builds one UPDATE that rewrites the main, billing and flag columns of row iD from the
    ''' arguments. The instance's properties are neither read nor changed. The TaxExemptID column
    ''' takes its value from the last parameter, TaxExemptID_1.
    ''' </summary>
    Public Sub WriteData( _
        ByVal iD As Integer, _
        ByVal FirstName_1 As String, _
        ByVal LastName_1 As String, _
        ByVal CompanyName_1 As String, _
        ByVal Street_1 As String, _
        ByVal City_1 As String, _
        ByVal State_1 As String, _
        ByVal PostalCode_1 As String, _
        ByVal Email_1 As String, _
        ByVal HomePhone_1 As String, _
        ByVal WorkPhone_1 As String, _
        ByVal CellPhone_1 As String, _
        ByVal ContactPhone_1 As String, _
        ByVal pager_1 As String, _
        ByVal Comments_1 As String, _
        ByVal PreferredEmployeeID_1 As Integer, _
        ByVal LID_1 As String, _
        ByVal BillName_1 As String, _
        ByVal BillStreet_1 As String, _
        ByVal AccountNumber_1 As String, _
        ByVal TaxExmptID_1 As String, _
        ByVal BillCity_1 As String, _
        ByVal BillState_1 As String, _
        ByVal BillPostalCode_1 As String, _
        ByVal BillAttention_1 As String, _
        ByVal PartsMarkup_1 As String, _
        ByVal LaborRate_1 As String, _
        ByVal PartsDiscount_1 As Double, _
        ByVal LaborDiscount_1 As Double, _
        ByVal OtherDiscount_1 As Double, _
        ByVal Terms_1 As String, _
        ByVal TaxExempt_1 As Boolean, _
        ByVal UseBillingInformation_1 As Boolean, _
        ByVal SortName_1 As String, _
        ByVal CompanyNameDefault_1 As Boolean, _
        ByVal TaxExemptID_1 As String)

        Dim execSql As String
        execSql = "Update CustomersMain SET "
        execSql += "FirstName='" & SqlText(FirstName_1) & "', "
        execSql += "LastName='" & SqlText(LastName_1) & "', "
        execSql += "CompanyName='" & SqlText(CompanyName_1) & "', "
        ' FullName is never passed in; it is always FirstName and LastName joined by a space. For
        ' example, "Ann" and "Lee" store "Ann Lee", which is the text IsACustomer and
        ' GetFullNameByID later match and return.
        execSql += "FullName='" & SqlText(FirstName_1) & " " & SqlText(LastName_1) & "', "
        execSql += "SortName='" & SqlText(SortName_1) & "', "
        ' Booleans, Integers and Doubles are concatenated unquoted, as VB renders them. A Boolean
        ' appears as True or False, the same text SqlBoolean produces for parsed flags.
        execSql += "CompanyNameDefault=" & CompanyNameDefault_1 & ", "
        execSql += "Street='" & SqlText(Street_1) & "', "
        execSql += "City='" & SqlText(City_1) & "', "
        execSql += "State='" & SqlText(State_1) & "', "
        execSql += "PostalCode='" & SqlText(PostalCode_1) & "', "
        execSql += "Email='" & SqlText(Email_1) & "', "
        execSql += "HomePhone='" & SqlText(HomePhone_1) & "', "
        execSql += "WorkPhone='" & SqlText(WorkPhone_1) & "',"
        execSql += "CellPhone='" & SqlText(CellPhone_1) & "', "
        execSql += "ContactPhone ='" & SqlText(ContactPhone_1) & "', "
        execSql += "Pager='" & SqlText(pager_1) & "', "
        execSql += "Comments='" & SqlText(Comments_1) & "', "
        execSql += "PreferredEmployeeID=" & PreferredEmployeeID_1 & ", "
        execSql += "LID='" & SqlText(LID_1) & "', "
        ' LastLogin is stamped with the current time on every save, not taken from an argument.
        ' The value is VB's default text form of the date, placed inside quotes.
        execSql += "LastLogin='" & Now & "', "
        execSql += "BillName='" & SqlText(BillName_1) & "', "
        execSql += "BillStreet='" & SqlText(BillStreet_1) & "', "
        execSql += "AccountNumber='" & SqlText(AccountNumber_1) & "', "
        execSql += "TaxExemptID='" & SqlText(TaxExemptID_1) & "', "
        execSql += "BillCity='" & SqlText(BillCity_1) & "', "
        execSql += "BillState='" & SqlText(BillState_1) & "', "
        execSql += "BillPostalCode='" & SqlText(BillPostalCode_1) & "', "
        execSql += "BillAttention='" & SqlText(BillAttention_1) & "', "
        execSql += "PartsMarkup='" & SqlText(PartsMarkup_1) & "', "
        execSql += "LaborRate='" & SqlText(LaborRate_1) & "', "
        execSql += "PartsDiscount=" & PartsDiscount_1 & ", "
        execSql += "LaborDiscount=" & LaborDiscount_1 & ", "
        execSql += "OtherDiscount=" & OtherDiscount_1 & ", "
        execSql += "Terms='" & SqlText(Terms_1) & "', "
        execSql += "TaxExempt=" & TaxExempt_1 & ", "
        execSql += "UseBillingInformation=" & UseBillingInformation_1 & " "
        ' Without this clause every customer row would be updated. iD selects the one row.
        execSql += " where ID=" & iD

        ' The second argument is the text "DBGetSetCustomers:WriteData", built by reflection from
        ' the declaring type and method name.
        Dim rs As RunSql = New RunSql(ConnectionString)
        rs.RunQuery(execSql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Same column set and order as the first part of WriteData, including the derived FullName and
    ''' the LastLogin stamp. Billing columns are not touched, so this can save the contact form
    ''' without overwriting billing data.
    ''' </summary>
    Public Sub WriteMainData( _
        ByVal iD As Integer, _
        ByVal FirstName_1 As String, _
        ByVal LastName_1 As String, _
        ByVal CompanyName_1 As String, _
        ByVal Street_1 As String, _
        ByVal City_1 As String, _
        ByVal State_1 As String, _
        ByVal PostalCode_1 As String, _
        ByVal Email_1 As String, _
        ByVal HomePhone_1 As String, _
        ByVal WorkPhone_1 As String, _
        ByVal CellPhone_1 As String, _
        ByVal ContactPhone_1 As String, _
        ByVal pager_1 As String, _
        ByVal Comments_1 As String, _
        ByVal PreferredEmployeeID_1 As Integer, _
        ByVal LID_1 As String, _
        ByVal SortName_1 As String, _
        ByVal CompanyNameDefault_1 As Boolean)

        Dim execSql As String
        execSql = "Update CustomersMain SET "
        execSql += "FirstName='" & SqlText(FirstName_1) & "', "
        execSql += "LastName='" & SqlText(LastName_1) & "', "
        execSql += "CompanyName='" & SqlText(CompanyName_1) & "', "
        execSql += "FullName='" & SqlText(FirstName_1) & " " & SqlText(LastName_1) & "', "
        execSql += "SortName='" & SqlText(SortName_1) & "', "
        execSql += "CompanyNameDefault=" & CompanyNameDefault_1 & ", "
        execSql += "Street='" & SqlText(Street_1) & "', "
        execSql += "City='" & SqlText(City_1) & "', "
        execSql += "State='" & SqlText(State_1) & "', "
        execSql += "PostalCode='" & SqlText(PostalCode_1) & "', "
        execSql += "Email='" & SqlText(Email_1) & "', "
        execSql += "HomePhone='" & SqlText(HomePhone_1) & "', "
        execSql += "WorkPhone='" & SqlText(WorkPhone_1) & "',"
        execSql += "CellPhone='" & SqlText(CellPhone_1) & "', "
        execSql += "ContactPhone ='" & SqlText(ContactPhone_1) & "', "
        execSql += "Pager='" & SqlText(pager_1) & "', "
        execSql += "Comments='" & SqlText(Comments_1) & "', "
        execSql += "PreferredEmployeeID=" & PreferredEmployeeID_1 & ", "
        execSql += "LID='" & SqlText(LID_1) & "', "
        ' This is the last assignment, so it ends without a comma before the WHERE clause.
        execSql += "LastLogin='" & Now & "' "
        execSql += " where ID=" & iD

        Dim rs As RunSql = New RunSql(ConnectionString)
        rs.RunQuery(execSql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' All arguments arrive as strings. Numbers go through Val and flags through SqlBoolean before
    ''' being placed unquoted. Only billing columns change, and LastLogin is left alone.
    ''' </summary>
    Public Sub WriteBillingData( _
        ByVal dbID As Integer, _
        ByVal BillName_1 As String, _
        ByVal BillStreet_1 As String, _
        ByVal AccountNumber_1 As String, _
        ByVal TaxExemptID_1 As String, _
        ByVal BillCity_1 As String, _
        ByVal BillState_1 As String, _
        ByVal BillPostalCode_1 As String, _
        ByVal BillAttention_1 As String, _
        ByVal PartsMarkup_1 As String, _
        ByVal LaborRate_1 As String, _
        ByVal PartsDiscount_1 As String, _
        ByVal LaborDiscount_1 As String, _
        ByVal OtherDiscount_1 As String, _
        ByVal Terms_1 As String, _
        ByVal TaxExempt_1 As String, _
        ByVal UseBillingInformation_1 As String)

        Dim execSql As String
        execSql = "Update CustomersMain SET "
        execSql += "BillName='" & SqlText(BillName_1) & "', "
        execSql += "BillStreet='" & SqlText(BillStreet_1) & "', "
        execSql += "AccountNumber='" & SqlText(AccountNumber_1) & "', "
        execSql += "TaxExemptID='" & SqlText(TaxExemptID_1) & "', "
        execSql += "BillCity='" & SqlText(BillCity_1) & "', "
        execSql += "BillState='" & SqlText(BillState_1) & "', "
        execSql += "BillPostalCode='" & SqlText(BillPostalCode_1) & "', "
        execSql += "BillAttention='" & SqlText(BillAttention_1) & "', "
        execSql += "PartsMarkup='" & SqlText(PartsMarkup_1) & "', "
        execSql += "LaborRate='" & SqlText(LaborRate_1) & "', "
        ' Val reads leading digits, so "15.5" gives 15.5, "10%" gives 10, and "" gives 0.
        ' Malformed input still produces a valid numeric literal.
        execSql += "PartsDiscount=" & Val(PartsDiscount_1) & ", "
        execSql += "LaborDiscount=" & Val(LaborDiscount_1) & ", "
        execSql += "OtherDiscount=" & Val(OtherDiscount_1) & ", "
        execSql += "Terms='" & SqlText(Terms_1) & "', "
        ' For example, "true" becomes True, "1" stays 1, and "" becomes 0.
        execSql += "TaxExempt=" & SqlBoolean(TaxExempt_1) & ", "
        execSql += "UseBillingInformation=" & SqlBoolean(UseBillingInformation_1) & " "
        execSql += " where ID=" & dbID

        Dim rs As RunSql = New RunSql(ConnectionString)
        rs.RunQuery(execSql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Saves the salon-specific layout of row dbID: contact fields, images, gender, three dates,
    ''' discounts, appointment message, age group and skin type. LastLogin comes from an argument
    ''' instead of Now.
    ''' </summary>
    Public Sub WriteDataSalon( _
        ByVal dbID As Integer, _
        ByVal firstName_1 As String, _
        ByVal lastName_1 As String, _
        ByVal street_1 As String, _
        ByVal city_1 As String, _
        ByVal state_1 As String, _
        ByVal postalCode_1 As String, _
         ByVal homePhone_1 As String, _
        ByVal preferredEmployeeID_1 As String, _
        ByVal workphone_1 As String, _
        ByVal cellPhone_1 As String, _
        ByVal contactPhone_1 As String, _
        ByVal imageNameMain_1 As String, _
        ByVal imageNameBefore_1 As String, _
        ByVal imageNameAfter_1 As String, _
        ByVal gender_1 As String, _
        ByVal email_1 As String, _
        ByVal birthday_1 As Date, _
        ByVal anniversary_1 As Date, _
        ByVal specialday_1 As Date, _
        ByVal partsDiscount_1 As Double, _
        ByVal laborDiscount_1 As Double, _
        ByVal enableCustomerApptMsg_1 As Boolean, _
        ByVal customerApptMessage_1 As String, _
        ByVal lastLogin_1 As Date, _
        ByVal ageGroup_1 As String, _
        ByVal skinType_1 As String)

        ' Used only to reformat the three Date arguments below; the other values are written
        ' without it.
        Dim tD As New TranslateDates
        Dim execSql As String = String.Empty
        execSql = "Update CustomersMain SET "
        execSql += "FirstName='" & SqlText(firstName_1) & "', "
        execSql += "LastName='" & SqlText(lastName_1) & "', "
        execSql += "FullName='" & SqlText(firstName_1) & " " & SqlText(lastName_1) & "', "
        execSql += "Street='" & SqlText(street_1) & "', "
        execSql += "City='" & SqlText(city_1) & "', "
        execSql += "State='" & SqlText(state_1) & "', "
        execSql += "PostalCode='" & SqlText(postalCode_1) & "', "
        execSql += "HomePhone='" & SqlText(homePhone_1) & "', "
        ' The employee ID arrives as text and goes through Val, so "7" gives 7, and "" or "none"
        ' gives 0.
        execSql += "PreferredEmployeeID=" & Val(preferredEmployeeID_1) & ", "
        execSql += "WorkPhone='" & SqlText(workphone_1) & "',"
        execSql += "CellPhone='" & SqlText(cellPhone_1) & "', "
        execSql += "ContactPhone='" & SqlText(contactPhone_1) & "', "
        execSql += "ImageNameMain='" & SqlText(imageNameMain_1) & "', "
        execSql += "ImageNameBefore='" & SqlText(imageNameBefore_1) & "', "
        execSql += "ImageNameAfter='" & SqlText(imageNameAfter_1) & "', "
        execSql += "Gender='" & SqlText(gender_1) & "', "
        execSql += "Email='" & SqlText(LCase(email_1)) & "', "
        ' Each date is first rendered with ToShortDateString in the current culture and then
        ' passed to MakeUSDate. Because these parameters are Date values, an unset date arrives as
        ' Date's default (year 1) and is still written.
        execSql += "Birthday='" & tD.MakeUSDate(birthday_1.ToShortDateString) & "', "
        execSql += "Anniversary='" & tD.MakeUSDate(anniversary_1.ToShortDateString) & "', "
        execSql += "SpecialDay='" & tD.MakeUSDate(specialday_1.ToShortDateString) & "', "
        ' PartsDiscount and LaborDiscount are Doubles inserted unquoted. OtherDiscount is not part
        ' of this update.
        execSql += "PartsDiscount=" & partsDiscount_1 & ","
        execSql += "LaborDiscount=" & laborDiscount_1 & ","
        ' GetInfo does not load LID, so it must be set through PopulateVars or the property before
        ' this call.
        execSql += "LID='" & SqlText(LID) & "', "
        execSql += "EnableCustomerApptMsg=" & enableCustomerApptMsg_1 & ","
        execSql += "CustomerApptMessage='" & SqlText(customerApptMessage_1) & "', "
        ' Unlike the three dates above, this value is not passed through MakeUSDate. It is VB's
        ' default text form of the Date, placed inside quotes.
        execSql += "LastLogin='" & lastLogin_1 & "', "
        execSql += "AgeGroup='" & SqlText(ageGroup_1) & "', "
        execSql += "SkinType='" & SqlText(skinType_1) & "' "
        execSql += "where ID=" & dbID

        Dim rs As RunSql = New RunSql(ConnectionString)
        rs.RunQuery(execSql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Returns the CustomerID linked to an equipment ID in CustomerEquipment. A missing row or any
    ''' error gives 0; if several rows match, the last one read is returned.
    ''' </summary>
    Public Function GetCustomerIDByEquipmentID(ByVal equipmentID As Integer) As Integer
        Dim id As Integer = 0
        Dim sqlstring As String = "Select CustomerID from CustomerEquipment where EquipmentID=" & equipmentID
        Try
            Dim dsGetData As GetData
            dsGetData = New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dsGetData.ReadData(sqlstring)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                id = Val("" & dr("CustomerID"))
            Next
        Catch ex As Exception
            Dim el As New ErrorLogging()
            Dim assm As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim meth As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(assm, meth, ex.Message)
        End Try
        Return id
    End Function
    ''' <summary>
    ''' Returns CompanyName when the row's CompanyNameDefault is true, otherwise FullName. The
    ''' result stays Nothing when no row matches or an error occurs, unlike GetFullNameByID, which
    ''' returns "".
    ''' </summary>
    Public Function GetCustomerOrCompanyName(ByVal CustomerID As Integer) As String
        Dim name As String = Nothing
        Dim sqlstring As String = "select ID, CompanyName, FullName, CompanyNameDefault from CustomersMain where ID=" & CustomerID
        Try
            Dim dsGetData As GetData
            dsGetData = New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dsGetData.ReadData(sqlstring)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                ' The column value is an Object used directly as the If condition and converted to
                ' Boolean. A DBNull here throws into the Catch, and the result stays Nothing.
                If dr("CompanynameDefault") Then
                    name = "" & dr("CompanyName")
                Else
                    name = "" & dr("FullName")
                End If
            Next
        Catch ex As Exception
            Dim el As New ErrorLogging()
            Dim assm As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim meth As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(assm, meth, ex.Message)
        End Try
        Return name
    End Function
    ''' <summary>
    ''' Builds the text from the City, State and PostalCode properties, with no query, so GetInfo
    ''' must run first. For example, Springfield, IL and 62701 give "Springfield, IL 62701". An
    ''' instance that was never loaded gives ",  ".
    ''' </summary>
    Public Function GetCityStatePostalCode(ByVal customerID As Integer) As String
        Dim value As String = String.Empty
        value = City & ", " & State & " " & PostalCode
        Return value
    End Function
    ''' <summary>
    ''' Reads only FullName for one ID. A missing row or an error returns String.Empty.
    ''' </summary>
    Public Function GetFullNameByID(ByVal customerID As Integer) As String
        Dim name As String = String.Empty
        Dim sqlstring As String = "select ID, FullName from CustomersMain where ID=" & customerID
        Try
            Dim dsGetData As GetData
            dsGetData = New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dsGetData.ReadData(sqlstring)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                name = "" & dr("FullName")
            Next
        Catch ex As Exception
            Dim el As New ErrorLogging()
            Dim assm As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim meth As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(assm, meth, ex.Message)
        End Try
        Return name
    End Function
    ''' <summary>
    ''' Walks every EquipmentMain row for the customer and keeps the ID of the last row read. The
    ''' query has no ORDER BY, so "last" means the order the database returns. No rows or an error
    ''' gives 0.
    ''' </summary>
    Public Function GetCustomersLastEquipmentID(ByVal customerID As Integer) As Integer
        Dim value As Integer = 0
        Dim sqlstring As String = "select ID from EquipmentMain where CustomerID=" & customerID
        Try
            Dim dsGetData As GetData
            dsGetData = New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dsGetData.ReadData(sqlstring)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                value = Val("" & dr("ID"))
            Next
        Catch ex As Exception
            Dim el As New ErrorLogging()
            Dim assm As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim meth As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(assm, meth, ex.Message)
        End Try
        Return value
    End Function
    Public Function GetFirstVisit(ByVal customerID As Integer) As Date
        Return Now
    End Function
    Public Function GetLastVisit(ByVal customerID As Integer) As Date
        Return Now
    End Function
    ''' <summary>
    ''' Updates only the contact and name columns plus PreferredEmployeeID, again deriving FullName
    ''' from first and last name. SortName, CompanyNameDefault, LID, LastLogin and billing columns
    ''' stay as stored.
    ''' </summary>
    Public Sub WriteDataQuickEditCustomer( _
             ByVal iD As Integer, _
             ByVal FirstName_1 As String, _
             ByVal LastName_1 As String, _
             ByVal CompanyName_1 As String, _
            ByVal Street_1 As String, _
            ByVal City_1 As String, _
            ByVal State_1 As String, _
            ByVal PostalCode_1 As String, _
            ByVal Email_1 As String, _
            ByVal HomePhone_1 As String, _
            ByVal WorkPhone_1 As String, _
            ByVal CellPhone_1 As String, _
            ByVal ContactPhone_1 As String, _
            ByVal pager_1 As String, _
            ByVal Comments_1 As String, _
            ByVal PreferredEmployeeID_1 As Integer)

        Dim execSql As String
        execSql = "Update CustomersMain SET "
        execSql += "FirstName='" & SqlText(FirstName_1) & "', "
        execSql += "LastName='" & SqlText(LastName_1) & "', "
        execSql += "CompanyName='" & SqlText(CompanyName_1) & "', "
        execSql += "FullName='" & SqlText(FirstName_1) & " " & SqlText(LastName_1) & "', "
        execSql += "Street='" & SqlText(Street_1) & "', "
        execSql += "City='" & SqlText(City_1) & "', "
        execSql += "State='" & SqlText(State_1) & "', "
        execSql += "PostalCode='" & SqlText(PostalCode_1) & "', "
        execSql += "Email='" & SqlText(Email_1) & "', "
        execSql += "HomePhone='" & SqlText(HomePhone_1) & "', "
        execSql += "WorkPhone='" & SqlText(WorkPhone_1) & "',"
        execSql += "CellPhone='" & SqlText(CellPhone_1) & "', "
        execSql += "ContactPhone ='" & SqlText(ContactPhone_1) & "', "
        execSql += "Pager='" & SqlText(pager_1) & "', "
        execSql += "Comments='" & SqlText(Comments_1) & "', "
        execSql += "PreferredEmployeeID=" & PreferredEmployeeID_1 & " "
        execSql += " where ID=" & iD

        Dim rs As RunSql = New RunSql(ConnectionString)
        rs.RunQuery(execSql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Loads the customer into a separate instance, so this object's own properties are not
    ''' overwritten. It then picks the first non-empty of ContactPhone, HomePhone and WorkPhone;
    ''' CellPhone is never considered.
    ''' </summary>
    Public Function GetCustomerPhone(ByVal CustomerID As Integer) As String
        Dim value As String = String.Empty
        Dim gs As New DBGetSetCustomers(ConnectionString)
        gs.GetInfo(CustomerID)
        ' For example, if ContactPhone is "" and HomePhone is "555-0100", the home number is
        ' returned. If no row was found, the properties are Nothing, which VB compares equal to
        ' String.Empty, so the result is "".
        If gs.ContactPhone <> String.Empty Then
            value = gs.ContactPhone
        ElseIf gs.HomePhone <> String.Empty Then
            value = gs.HomePhone
        ElseIf gs.WorkPhone <> String.Empty Then
            value = gs.WorkPhone
        End If
        Return value
    End Function

    ''' <summary>
    ''' Matches the name exactly against FullName, so "Ann Lee" only matches a row saved as first
    ''' "Ann", last "Lee". The result starts True and becomes False only when the query succeeds
    ''' with zero rows, so a failed query reports True.
    ''' </summary>
    Public Function IsACustomer(ByVal customerName_1 As String) As Boolean
        Dim value As Boolean = True
        Dim sqlstring As String = "select ID from CustomersMain where FullName='" & SqlText(customerName_1) & "'"
        Try
            Dim dsGetData As GetData
            dsGetData = New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dsGetData.ReadData(sqlstring)
            If ds.Tables(0).Rows.Count < 1 Then value = False
        Catch ex As Exception
            Dim el As New ErrorLogging()
            Dim assm As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim meth As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(assm, meth, ex.Message)
        End Try
        Return value
    End Function
    ''' <summary>
    ''' Records a first visit only once. The stored date is read, and WriteFirstVisit2 is called
    ''' only when FirstVisit is null or empty, so an existing first-visit date is never replaced.
    ''' </summary>
    Private Sub WriteFirstVisit(ByVal customerID_1 As Integer, ByVal dateVisited_1 As Date)
        Dim tD As New TranslateDates
        Dim sqlstring As String
        sqlstring = "select ID, FirstVisit from CustomersMain where ID=" & customerID_1
        Try
            Dim dsGetData As GetData
            dsGetData = New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dsGetData.ReadData(sqlstring)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows()
                ' "" & DBNull gives "", so both a null and an empty FirstVisit count as "not yet
                ' recorded".
                If "" & dr("FirstVisit") = String.Empty Then
                    WriteFirstVisit2(customerID_1, dateVisited_1)
                End If
            Next
        Catch ex As Exception
            Dim el As New ErrorLogging()
            Dim assm As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim meth As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(assm, meth, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Writes FirstVisit unconditionally for the given customer. The date goes through
    ''' ToShortDateString and then MakeUSDate, the same path the salon dates use.
    ''' </summary>
    Sub WriteFirstVisit2(ByVal customerID_1 As Integer, ByVal dateVisited_1 As Date)
        Dim tD As New TranslateDates
        Dim execSql As String = String.Empty
        execSql = "Update CustomersMain set "
        execSql += "FirstVisit= '" & tD.MakeUSDate(dateVisited_1.ToShortDateString) & "'"
        execSql += " where ID=" & customerID_1

        Dim rs As RunSql = New RunSql(ConnectionString)
        rs.RunQuery(execSql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Unlike the first-visit path, this overwrites LastVisit every time, whatever date is already
    ''' stored, so the row always holds the most recently written visit.
    ''' </summary>
    Sub WriteLastVisit(ByVal customerID_1 As Integer, ByVal dateVisited_1 As Date)
        Dim tD As New TranslateDates
        Dim execSql As String = String.Empty
        execSql = "Update CustomersMain set "
        execSql += "LastVisit= '" & tD.MakeUSDate(dateVisited_1.ToShortDateString) & "'"
        execSql += " where ID=" & customerID_1

        Dim rs As RunSql = New RunSql(ConnectionString)
        rs.RunQuery(execSql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
End Class
