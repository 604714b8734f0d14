''' <summary>
''' Reads and updates equipment records in the EquipmentMain table, and hands out numbered generic
''' EIN or tag values whose counters live in SettingsMain. The constructor stores a connection
''' string that every method passes to GetData for reads or to RunSql for writes. GetInfoByID copies
''' one row's columns into the public fields. WriteData instead takes every value as a parameter and
''' never reads those fields, so a caller that loads, edits and saves must pass the values back
''' itself. SQL is built by string concatenation: text goes through SqlText and doubles are written
''' in invariant culture. The read methods catch and log exceptions through ErrorLogging, while the
''' write methods have no Try block of their own.
''' </summary>
Public Class DBGetSetEquipment
    ''' <summary>
    ''' Set only by the constructor and handed to each GetData and RunSql this class creates.
    ''' </summary>
    Private ConnectionString As String
    Private AppInitials As String

    ''' <summary>
    ''' The public fields below hold one equipment record. Only GetInfoByID assigns them, and the
    ''' other methods use parameters of the same names, which shadow these fields.
    ''' </summary>
    Public CustomerID As Integer
    Public EquipmentYear As String
    Public Make As String
    Public Model As String
    Public EIN As String
    Public ManufactureDate As String
    Public BodyType As String
    Public Engine As String
    ''' <summary>
    ''' Run times are doubles. Val turns a null or non-numeric column into 0, and a leading-number
    ''' text such as "12abc" into 12.
    ''' </summary>
    Public RunTimePrevious As Double
    Public RunTimeCurrent As Double
    Public ImageName As String
    Public Notes As String
    Public Transmission As String
    Public Color As String
    Public GVW As String
    Public Brakes As String
    Public Steering As String
    Public TirePressureFront As String
    Public TirePressureRear As String
    Public AirConditioning As Boolean
    Public EquipType As Integer
    Public Department As String
    Public TagNumber As String
    ''' <summary>
    ''' These dates are taken straight from the row, so they cannot represent a missing value. Only
    ''' CustomDate maps DBNull to Nothing, which for a Date is its default minimum value.
    ''' </summary>
    Public RegistrationDate As Date
    Public EmissionsDate As Date
    Public InspectionDate As Date
    Public InsuranceDate As Date
    Public EquipmentNumber As String
    Public EquipmentName As String
    Public OwnershipType As String
    Public UnitNumber As String
    Public PrimaryOperatorID As Integer
    Public Location As String
    Public Category As String
    Public CustomDate As Date
    Public CustomField1 As String
    Public CustomField2 As String
    Public CustomField3 As String
    Public CustomField4 As String
    Public TransactionDate As Date
    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal. For example, it's
    ''' becomes it''s, which the database stores back as it's.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' Loads the EquipmentMain row with the given ID into the public fields. It returns nothing, so
    ''' a caller cannot tell a loaded record from a missing one except by the fields' contents.
    ''' </summary>
    Public Sub GetInfoByID(ByVal equipmentID As Integer)

        Dim query As String
        ' The ID is an Integer, so it is appended without quotes and needs no escaping.
        query = "Select * from EquipmentMain where ID=" & equipmentID

        Try
            Dim objData As New GetData(ConnectionString)
            Dim ds As New DataSet

            ds = objData.ReadData(query)

            ' If no row matches, no field is touched and earlier values remain. If several rows
            ' came back, the last one would win.
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Concatenating with "" turns DBNull into an empty string before Val, so a null
                ' CustomerID becomes 0 instead of raising an error.
                CustomerID = Val("" & dr("CustomerID"))
                TagNumber = "" & dr("TagNumber")
                EquipmentName = "" & dr("EquipmentName")
                EquipmentNumber = "" & dr("EquipmentNumber")
                EquipmentYear = "" & dr("EquipmentYear")
                Make = "" & dr("Make")
                Model = "" & dr("Model")
                ManufactureDate = "" & dr("ManufactureDate")
                Notes = "" & dr("Notes")
                BodyType = "" & dr("BodyType")
                Engine = "" & dr("Engine")
                RunTimePrevious = Val("" & dr("RunTimePrevious"))
                RunTimeCurrent = Val("" & dr("RunTimeCurrent"))
                EIN = "" & dr("EIN")
                Notes = "" & dr("Notes")
                ' A DBNull here cannot convert to Date and raises an exception. The Catch below
                ' then logs it, leaving the fields after this point with their earlier values.
                RegistrationDate = dr("RegistrationDate")
                TransactionDate = dr("TransactionDate")
                InspectionDate = dr("InspectionDate")
                EmissionsDate = dr("EmissionsDate")
                InsuranceDate = dr("InsuranceDate")
                EquipmentName = "" & dr("EquipmentName")
                EquipType = Val("" & dr("EquipType"))
                OwnershipType = "" & dr("OwnershipType")
                UnitNumber = "" & dr("UnitNumber")
                PrimaryOperatorID = Val("" & dr("PrimaryOperatorID"))
                Location = "" & dr("Location")
                Department = "" & dr("Department")
                Category = "" & dr("Category")
                Transmission = "" & dr("Transmission")
                Color = "" & dr("Color")
                GVW = "" & dr("GVW")
                Brakes = "" & dr("Brakes")
                Steering = "" & dr("Steering")
                TirePressureFront = "" & dr("TirePressureFront")
                TirePressureRear = "" & dr("TirePressureRear")
                AirConditioning = dr("AirConditioning")
                ' Unlike the other dates, a null CustomDate is mapped to Nothing before CDate is
                ' called.
                CustomDate = If(IsDBNull(dr("CustomDate")), Nothing, CDate(dr("CustomDate")))
                CustomField1 = "" & dr("CustomField1")
                CustomField2 = "" & dr("CustomField2")
                CustomField3 = "" & dr("CustomField3")
                CustomField4 = "" & dr("CustomField4")
                ImageName = "" & dr("ImageName")
                CustomerID = Val("" & dr("CustomerID"))
                EquipmentYear = "" & dr("EquipmentYear")
                Make = "" & dr("Make")
                Model = "" & dr("Model")
                ManufactureDate = "" & dr("ManufactureDate")
                Engine = "" & dr("Engine")
                RunTimePrevious = Val("" & dr("RunTimePrevious"))
                RunTimeCurrent = Val("" & dr("RunTimeCurrent"))
                EIN = "" & dr("EIN")
                ImageName = "" & dr("ImageName")
                Transmission = "" & dr("Transmission")
                Color = "" & dr("Color")
                GVW = "" & dr("GVW")
                Brakes = "" & dr("Brakes")
                Steering = "" & dr("Steering")
                TirePressureFront = "" & dr("TirePressureFront")
                TirePressureRear = "" & dr("TirePressureRear")
                AirConditioning = dr("AirConditioning")
                EquipType = Val("" & dr("EquipType"))
                RegistrationDate = dr("RegistrationDate")
                EmissionsDate = dr("EmissionsDate")
                InspectionDate = dr("InspectionDate")
                InsuranceDate = dr("InsuranceDate")
                EquipmentNumber = "" & dr("EquipmentNumber")
                EquipmentName = "" & dr("EquipmentName")
                OwnershipType = "" & dr("OwnershipType")
                UnitNumber = "" & dr("UnitNumber")
                PrimaryOperatorID = Val("" & dr("PrimaryOperatorID"))
                Location = "" & dr("Location")
                Category = "" & dr("Category")
                CustomDate = If(IsDBNull(dr("CustomDate")), Nothing, CDate(dr("CustomDate")))
                CustomField1 = "" & dr("CustomField1")
                CustomField2 = "" & dr("CustomField2")
                CustomField3 = "" & dr("CustomField3")
                CustomField4 = "" & dr("CustomField4")

            Next
        Catch ex As Exception
            ' The error is logged with the assembly and method name and is not rethrown, so
            ' callers continue with whatever fields were already set.
            Dim objErrorLog As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objErrorLog.LogError(assemblyName, methodName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites every listed column of one EquipmentMain row in a single UPDATE. All values come
    ''' from the parameters, so omitted data is overwritten with whatever the caller passes,
    ''' including blank strings and default dates.
    ''' </summary>
    Public Sub WriteData(ByVal equipmentID As Integer, ByVal customerID As String, ByVal year As String, ByVal make As String, ByVal model As String, ByVal manufactureDate As String, ByVal engine As String, ByVal tagNumber As String, ByVal RunTimePrevious As Double, ByVal RunTimeCurrent As Double, ByVal ein As String, ByVal imageName As String, ByVal transmission As String, ByVal color As String, ByVal gvw As String, ByVal brakes As String, ByVal steering As String, ByVal tirePressureFront As String, ByVal tirePressureRear As String, ByVal airConditioning As Boolean, ByVal primaryOperatorID As Integer, ByVal registrationDate As Date, ByVal emissionsDate As Date, ByVal inspectionDate As Date, ByVal insuranceDate As Date, ByVal equipmentNumber As String, ByVal equipmentName As String, ByVal bodyType As String, ByVal ownershipType As String, ByVal unitNumber As String, ByVal location As String, ByVal department As String, ByVal category As String, ByVal customDate1 As Date, ByVal customField1 As String, ByVal customField2 As String, ByVal customField3 As String, ByVal customField4 As String, ByVal equipType As Integer, ByVal transactionDate As Date, ByVal notes As String)
        ' MakeUSDate formats each Date for the SQL text. The format it produces is whatever
        ' TranslateDates defines.
        Dim objTrans As New TranslateDates

        Dim sql As String
        sql = "Update EquipmentMain SET "
        ' customerID arrives as text and is converted with Val, so "42" is written as 42, and an
        ' empty string is written as 0.
        sql = sql & "CustomerID=" & Val(customerID) & ","
        sql = sql & "EquipmentYear='" & SqlText(year) & "',"
        sql = sql & "Make='" & SqlText(make) & "',"
        sql = sql & "Model='" & SqlText(model) & "',"
        sql = sql & "ManufactureDate='" & SqlText(manufactureDate) & "',"
        sql = sql & "Engine='" & SqlText(engine) & "',"
        sql = sql & "TagNumber='" & SqlText(tagNumber) & "',"
        ' Invariant culture keeps the decimal point a dot. For example, 1234.5 is written as
        ' 1234.5 rather than 1234,5 under a comma-decimal culture, which would split the value in
        ' the SQL.
        sql = sql & "RunTimePrevious=" & RunTimePrevious.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "RunTimeCurrent=" & RunTimeCurrent.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "EIN='" & SqlText(ein) & "',"
        sql = sql & "ImageName='" & SqlText(imageName) & "',"
        sql = sql & "Transmission='" & SqlText(transmission) & "',"
        sql = sql & "Color='" & SqlText(color) & "',"
        sql = sql & "GVW='" & SqlText(gvw) & "',"
        sql = sql & "Brakes='" & SqlText(brakes) & "',"
        sql = sql & "Steering='" & SqlText(steering) & "',"
        sql = sql & "TirePressureFront='" & SqlText(tirePressureFront) & "',"
        sql = sql & "TirePressureRear='" & SqlText(tirePressureRear) & "',"
        ' VB converts the Boolean to the text True or False when concatenating, and it is written
        ' unquoted.
        sql = sql & "AirConditioning=" & airConditioning & ","
        sql = sql & "RegistrationDate='" & objTrans.MakeUSDate(registrationDate) & "',"
        sql = sql & "EmissionsDate='" & objTrans.MakeUSDate(emissionsDate) & "',"
        sql = sql & "InspectionDate='" & objTrans.MakeUSDate(inspectionDate) & "',"
        sql = sql & "InsuranceDate='" & objTrans.MakeUSDate(insuranceDate) & "',"
        sql = sql & "EquipmentNumber='" & SqlText(equipmentNumber) & "',"
        sql = sql & "EquipmentName='" & SqlText(equipmentName) & "',"
        sql = sql & "BodyType='" & SqlText(bodyType) & "',"
        sql = sql & "OwnershipType='" & SqlText(ownershipType) & "',"
        sql = sql & "UnitNumber='" & SqlText(unitNumber) & "',"
        sql = sql & "PrimaryOperatorID=" & primaryOperatorID & ","
        sql = sql & "Location='" & SqlText(location) & "',"
        sql = sql & "Department='" & SqlText(department) & "',"
        sql = sql & "Category='" & SqlText(category) & "',"
        sql = sql & "CustomDate='" & objTrans.MakeUSDate(customDate1) & "',"
        sql = sql & "CustomField1='" & SqlText(customField1) & "',"
        sql = sql & "CustomField2='" & SqlText(customField2) & "',"
        sql = sql & "CustomField3='" & SqlText(customField3) & "',"
        sql = sql & "CustomField4='" & SqlText(customField4) & "',"
        sql = sql & "EquipType=" & equipType & ","
        sql = sql & "TransactionDate='" & objTrans.MakeUSDate(transactionDate) & "',"
        ' Notes is the last column, so it ends with a space instead of a comma before the WHERE
        ' clause.
        sql = sql & "Notes='" & SqlText(notes) & "' "
        sql = sql & "where ID=" & equipmentID

        Dim runsql As New RunSql(ConnectionString)
        ' The second argument labels the call with the class and method name, for example
        ' DBGetSetEquipment:WriteData.
        runsql.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Updates only RunTimeCurrent for one row, leaving every other column, including
    ''' RunTimePrevious, unchanged.
    ''' </summary>
    Public Sub WriteCurrentRunTime(ByVal currentRunTime_1 As Double, ByVal equipmentID_1 As Integer)
        Dim objTrans As New TranslateDates

        Dim sql As String
        sql = "Update EquipmentMain SET "
        sql = sql & "RunTimeCurrent=" & currentRunTime_1.ToString(System.Globalization.CultureInfo.InvariantCulture) & " "
        sql = sql & "where ID=" & equipmentID_1

        Dim runsql As New RunSql(ConnectionString)
        runsql.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Returns the next generic identifier and advances the stored counter. A True argument selects
    ''' the EIN counter, and False selects the tag-number counter.
    ''' </summary>
    Public Function GetAndIncrementCurrenGenericEINOrTagNumber(ByVal EIN As Boolean) As String
        Dim currrentNumber As Integer
        Dim genericIDs As String = ""
        Dim query As String
        If EIN = True Then
            ' Both counters sit in SettingsMain; only the selected column is read.
            query = "Select ID, GenericEquipmentEINNumber from SettingsMain"
        Else
            query = "Select ID, GenericEquipmentTagNumber from SettingsMain"
        End If

        Try
            Dim objData As New GetData(ConnectionString)
            Dim ds As New DataSet

            ds = objData.ReadData(query)

            For Each dr As DataRow In ds.Tables(0).Rows
                If EIN = True Then
                    currrentNumber = Val("" & dr("GenericEquipmentEINNumber"))
                    ' Example: a stored counter of 5 yields GenericEIN5 and writes 6 back. A null
                    ' counter gives Val of 0, so it yields GenericEIN0 and writes 1.
                    genericIDs = "GenericEIN" & currrentNumber
                    ' The increment is a separate UPDATE that runs once per row read. With several
                    ' SettingsMain rows, each one triggers a write, and the string returned is
                    ' built from the last row.
                    IncrementCurrentGenericEINorTagNumber(True, currrentNumber + 1)
                Else
                    currrentNumber = Val("" & dr("GenericEquipmentTagNumber"))
                    genericIDs = "GenericTagNumber" & currrentNumber
                    IncrementCurrentGenericEINorTagNumber(False, currrentNumber + 1)
                End If

            Next
        Catch ex As Exception
            Dim objErrorLog As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objErrorLog.LogError(assemblyName, methodName, ex.Message)
        End Try

        ' An empty string comes back when SettingsMain has no rows or an exception was caught and
        ' logged.
        Return genericIDs

    End Function
    ''' <summary>
    ''' Stores the given value as the new counter. Callers pass the number just used plus one.
    ''' </summary>
    Private Sub IncrementCurrentGenericEINorTagNumber(ByVal EIN As Boolean, ByVal IncrementedNumber As Integer)
        Dim sql As String = ""

        If EIN = True Then
            ' The UPDATE has no WHERE clause, so every SettingsMain row receives the same counter
            ' value.
            sql = "Update SettingsMain SET GenericEquipmentEINNumber = " & IncrementedNumber
        Else
            sql = "Update SettingsMain SET GenericEquipmentTagNumber = " & IncrementedNumber
        End If
        Dim runsql As New RunSql(ConnectionString)
        runsql.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub
    ''' <summary>
    ''' Returns the stored ImageName for one equipment row. It returns Nothing when no row matches
    ''' or an error is logged, and an empty string when the column is null.
    ''' </summary>
    Public Function GetEquipmentPicture(ByVal EquipmentID As Integer) As String
        Dim returnValue As String = Nothing
        Dim query As String = "Select ID, ImageName from EquipmentMain where ID=" & EquipmentID


        Try
            Dim objData As New GetData(ConnectionString)
            Dim ds As New DataSet

            ds = objData.ReadData(query)

            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    ' The "" prefix turns a null ImageName into an empty string instead of
                    ' Nothing.
                    returnValue = "" & dr("ImageName")
                Next
            End If
        Catch ex As Exception
            Dim objErrorLog As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objErrorLog.LogError(assemblyName, methodName, ex.Message)
        End Try

        Return returnValue
    End Function
    ''' <summary>
    ''' Returns the CustomerID of one equipment row as text, or Nothing when no row matches or an
    ''' error is logged.
    ''' </summary>
    Public Function GetCustomerIDByEquipmentID(ByVal EquipmentID As Integer) As String
        Dim returnValue As String = Nothing
        Dim query As String = "Select ID, CustomerID from EquipmentMain where ID=" & EquipmentID

        Try
            Dim objData As New GetData(ConnectionString)
            Dim ds As New DataSet

            ds = objData.ReadData(query)

            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    ' Val returns a Double that is converted to text on assignment. A CustomerID
                    ' of 17 becomes "17", and a null column becomes "0".
                    returnValue = Val("" & dr("CustomerID"))
                Next
            End If
        Catch ex As Exception
            Dim objErrorLog As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objErrorLog.LogError(assemblyName, methodName, ex.Message)
        End Try

        Return returnValue
    End Function
End Class
