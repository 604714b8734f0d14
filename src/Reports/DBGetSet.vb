''' <summary>
''' Wraps the application's database reads and writes as one-shot helpers that each build a SQL
''' statement string, run it and hand back a single value. Reads go through a new GetData object
''' whose ReadData returns a DataSet. Most lookups start from a default, walk every row of the first
''' table and keep the value from the last row, so finding no match leaves the default in place.
''' Writes pass their statement to RunSQL or RunSQLNoError with a label naming the caller. Most
''' methods share the strSQL field as a scratch buffer, and GetMainID pairs with DeleteBlankRecords
''' through a placeholder value built from strPublicLoginID.
''' </summary>
Public Class DBGetSet
    ''' <summary>
    ''' Scratch buffer for the statement being built. Each method that uses it overwrites it before
    ''' use, so it carries nothing meaningful from one call to the next. WriteNumberValue and
    ''' WriteTextSetting declare a local of the same name instead.
    ''' </summary>
    Private strSQL As String
    ''' <summary>
    ''' Set only by AppIDAlreadyExists when it finds a non-empty AppID. It is not cleared when a
    ''' later call finds none, so it keeps the last value found.
    ''' </summary>
    Private strExistingAppID As String
    ''' <summary>
    ''' Statement buffer for the per-row updates in UpdateBaySortOrder; UpdateEmployeeSortOrder
    ''' declares its own local of this name instead.
    ''' </summary>
    Private strSQL2 As String

    ''' <summary>
    ''' Sets Fieldname on every row of Tablename, since the statement has no WHERE clause. Value is
    ''' sent as a quoted text literal, so the database has to convert it to the column's type.
    ''' </summary>
    Public Sub WriteNumberValue(ByVal Tablename As String, ByVal Fieldname As String, ByVal Value As Double)
        ' This local shadows the class field, so the shared strSQL is left untouched by this call.
        Dim strSQL As String
        ' InvariantCulture keeps a '.' decimal separator whatever the machine's locale, so 2.5 is
        ' written as '2.5' rather than '2,5'.
        strSQL = "Update " & Tablename & " SET " & Fieldname & " = '" & Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
        RunSQL(strSQL, "DBGetSet")
    End Sub
    ''' <summary>
    ''' Looks up FullName by numeric ID. Returns "Unknown" when no row matches, when the read fails,
    ''' or when CustomerID cannot be converted to a Long.
    ''' </summary>
    Public Function GetCustomerName(ByVal CustomerID) As String
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetCustomerName = "Unknown"
        Try
            ' CLng runs inside the Try, so a non-numeric CustomerID such as "abc" raises an
            ' exception that is logged and leaves the "Unknown" default.
            strSQL = "Select ID, FullName from CustomersMain where ID=" & CLng(CustomerID)
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            ' When several rows match, each one overwrites the result and the last row returned
            ' wins; with no rows the loop body never runs. A null FullName cannot convert to the
            ' String return type, so the Catch handles it and the earlier value is kept.
            For Each rowData In rsData.Tables(0).Rows
                GetCustomerName = rowData("FullName")
            Next
        Catch ex As Exception
            ' The reflected method name puts the caller in the message, so the log entry reads
            ' "DBGetSet: GetCustomerName: " followed by the exception text.
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Matches ItemsMain on the text ItemCode and returns "Unknown" when nothing matches. Single
    ''' quotes are doubled, so a code like O'Ring stays inside one literal.
    ''' </summary>
    Public Function GetItemName(ByVal ItemCode) As String
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetItemName = "Unknown"
        ' The statement is built before the Try, so any exception raised while building it is not
        ' handled here and reaches the caller.
        strSQL = "Select ID, ItemName from ItemsMain where ItemCode='" & Replace(ItemCode, "'", "''") & "'"
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetItemName = rowData("ItemName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as GetItemName, but by numeric ID. The return type is Object, so a null ItemName
    ''' comes back as DBNull.Value instead of raising.
    ''' </summary>
    Public Function GetItemNameFromID(ByVal ItemID)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetItemNameFromID = "Unknown"
        Try
            strSQL = "Select ID, ItemName from ItemsMain where ID=" & CLng(ItemID)
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetItemNameFromID = rowData("ItemName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' CustomerID is quoted as text, so the comparison relies on the database converting the
    ''' literal; a value of 12 becomes ID='12'.
    ''' </summary>
    Public Function GetCompanyName(ByVal CustomerID)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetCompanyName = "Unknown"
        strSQL = "Select ID, CompanyName from CustomersMain where ID='" & Replace(CustomerID, "'", "''") & "'"
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetCompanyName = rowData("CompanyName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Returns 0 when no supplier has exactly that CompanyName. When names repeat, the ID from the
    ''' last row returned wins.
    ''' </summary>
    Public Function GetSupplierID(ByVal SupplierName) As Integer
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetSupplierID = 0
        strSQL = "Select ID from SuppliersMain where CompanyName='" & Replace(SupplierName, "'", "''") & "'"
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                ' Prefixing "" turns a DBNull into an empty string, and Val("") is 0, so a null ID
                ' yields 0 instead of raising.
                GetSupplierID = Val("" & rowData("ID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetSupplierName(ByVal SupplierID As Integer) As String
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetSupplierName = ""
        ' An ID of 0 skips the query and returns "", so 0 acts as "no supplier" and costs no
        ' database call.
        If SupplierID <> 0 Then
            strSQL = "Select CompanyName from SuppliersMain where ID=" & SupplierID
            Try
                Dim objData As New GetData
                rsData = New DataSet
                rsData = objData.ReadData(strSQL)
                For Each rowData In rsData.Tables(0).Rows
                    GetSupplierName = "" & rowData("CompanyName")
                Next
            Catch ex As Exception
                LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
            End Try
        End If
    End Function
    Public Function GetEmployeeName(ByVal EmployeeID As Integer) As String
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetEmployeeName = ""
        ' As in GetSupplierName, 0 short-circuits to "" without a query. A null FullName fails the
        ' String conversion and is handled by the Catch.
        If EmployeeID <> 0 Then
            strSQL = "Select FullName from EmployeesMain where ID=" & EmployeeID
            Try
                Dim objData As New GetData
                rsData = New DataSet
                rsData = objData.ReadData(strSQL)
                For Each rowData In rsData.Tables(0).Rows
                    GetEmployeeName = rowData("FullName")
                Next
            Catch ex As Exception
                LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
            End Try
        End If
    End Function
    ''' <summary>
    ''' Matches EmployeesMain on the exact FullName; 0 means no match or a failed read. A null ID
    ''' fails the Integer conversion and is handled by the Catch.
    ''' </summary>
    Public Function GetEmployeeID(ByVal EmployeeName As String) As Integer
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetEmployeeID = 0
        strSQL = "Select ID from EmployeesMain where FullName='" & Replace(EmployeeName, "'", "''") & "'"
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetEmployeeID = rowData("ID")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Reads one column from every row of Table and keeps the last non-null value. The result is
    ''' the raw column value as Object, not converted to Boolean, so its type is whatever the
    ''' provider returns for that column.
    ''' </summary>
    Public Function GetBooleanSetting(ByVal Table As String, ByVal FieldName As String)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetBooleanSetting = False
        ' Table and FieldName go straight into the statement, so both must be valid identifiers.
        ' FieldName also names the column read back in the loop.
        strSQL = "Select " & FieldName & " from " & Table
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                ' Null rows are skipped rather than overwriting the result, so a null in the last
                ' row leaves the value from an earlier row, or False.
                If IsDBNull(rowData(FieldName)) = False Then GetBooleanSetting = rowData(FieldName)
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetNumberSetting(ByVal Table As String, ByVal FieldName As String)
        'gets a value from the database with a specified fieldname and converts it to a number
        Dim rsData As DataSet
        ' Unlike GetBooleanSetting, this converts each row through Val, so a null column gives 0
        ' rather than being skipped.
        Dim rowData As DataRow
        GetNumberSetting = 0
        strSQL = "Select " & FieldName & " from " & Table
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                ' Val reads the leading number and stops at the first character it cannot use:
                ' "3.5" gives 3.5, "12abc" gives 12, and "1,234" gives 1.
                GetNumberSetting = Val("" & rowData(FieldName))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetStringSetting(ByVal Table As String, ByVal FieldName As String)
        'gets a value from the database with a specified fieldname
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetStringSetting = ""
        strSQL = "Select " & FieldName & " from " & Table
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                ' A null becomes "" through the concatenation and overwrites any earlier row, so
                ' the last row always decides the result.
                GetStringSetting = "" & rowData(FieldName)
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Builds two-letter initials from FirstName and LastName. An EmployeeID of 0 returns ""
    ''' without a query.
    ''' </summary>
    Public Function GetEmployeeInitials(ByVal EmployeeID As Integer)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetEmployeeInitials = ""
        If EmployeeID <> 0 Then
            strSQL = "Select FirstName, LastName from EmployeesMain where ID=" & EmployeeID
            Try
                Dim objData As New GetData
                rsData = New DataSet
                rsData = objData.ReadData(strSQL)
                For Each rowData In rsData.Tables(0).Rows
                    ' Left takes the first character of each name, so Ann Lee gives "AL", and a
                    ' blank FirstName with Lee gives "L". A null name fails the String conversion,
                    ' and the Catch returns whatever had been assigned before.
                    GetEmployeeInitials = Left(rowData("FirstName"), 1)
                    GetEmployeeInitials = GetEmployeeInitials + Left(rowData("LastName"), 1)
                Next
            Catch ex As Exception
                LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
            End Try
        End If
    End Function
    ''' <summary>
    ''' This overload derives both the table and the column from ItemType: "Labor" reads LaborName
    ''' from LaborMain, and any other type is pluralised, so "Part" reads PartName from PartsMain.
    ''' The default here is "", not "Unknown".
    ''' </summary>
    Public Function GetItemName(ByVal ItemType As String, ByVal ItemCode As String)
        Dim strTable As String
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetItemName = ""
        ' Labor is the one type whose table name is not pluralised.
        If ItemType = "Labor" Then
            strTable = "Labor"
        Else
            strTable = ItemType & "s"
        End If

        strSQL = "Select " & ItemType & "Name from " & strTable & "Main where ItemCode='" & Replace(ItemCode, "'", "''") & "'"
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                ' The column name is rebuilt the same way as in the select, so the two must stay
                ' in step. Because the result is Object, a null is returned as DBNull.
                GetItemName = rowData(ItemType & "Name")
            Next

        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Reads every column of SettingsMain and returns the named one from the last row as text. A
    ''' FieldName that is not a column raises inside the loop, which is logged and leaves "".
    ''' </summary>
    Public Function GetTextSetting(ByVal FieldName) As Object
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetTextSetting = ""
        strSQL = "Select * from SettingsMain"
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetTextSetting = "" & rowData(FieldName)
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Sub WriteTextSetting(ByVal Tablename As String, ByVal Fieldname As String, ByVal Value As String)
        'Writes a value to the database
        Dim strSQL As String
        ' There is no WHERE clause, so every row of Tablename gets the value. A Value of It's is
        ' sent as 'It''s'.
        strSQL = "Update " & Tablename & " SET " & Fieldname & " = '" & Replace(Value, "'", "''") & "'"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    Public Sub WriteBooleanSetting(ByVal Tablename As String, ByVal Fieldname As String, ByVal Value As Boolean)
        ' Concatenating a Boolean gives its text, so every row of Tablename receives the string
        ' 'True' or 'False'. This uses the shared strSQL field rather than a local.
        strSQL = "Update " & Tablename & " SET " & Fieldname & " = '" & Value & "'"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub

    ''' <summary>
    ''' Creates a placeholder row and returns its new ID. The insert stores "*" followed by
    ''' strPublicLoginID in FieldName, and a select on that same value finds the row.
    ''' DeleteBlankRecords later removes any rows that still hold the value.
    ''' </summary>
    Public Function GetMainID(ByVal TableName As String, ByVal FieldName As String)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetMainID = 0
        strSQL = "Insert into " & TableName & " ("
        strSQL = strSQL & FieldName & ""
        strSQL = strSQL & ") Values ( "
        ' The leading * marks the row as a placeholder; if strPublicLoginID were "7", the field
        ' would hold '*7'.
        strSQL = strSQL & "'*" & strPublicLoginID & "')"
        ' The insert runs outside the Try, so any exception it raises is not handled by this
        ' method.
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        PauseTime(0)
        ' The select has to follow the insert, because it looks for the row the insert just
        ' created. If nothing matches, the method returns 0.
        strSQL = "select ID from " & TableName & " where " & FieldName & "='*" & strPublicLoginID & "'"
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            ' If earlier placeholder rows with the same value were never deleted, several rows
            ' match and the ID of the last one returned is used.
            For Each rowData In rsData.Tables(0).Rows
                GetMainID = rowData("ID")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Sub DeleteBlankRecords(ByVal TableName As String, ByVal FieldName As String)
        ' Removes every row whose FieldName still holds the placeholder written by GetMainID, for
        ' the current strPublicLoginID only.
        strSQL = "DELETE FROM " & TableName & " where " & FieldName & "='*" & strPublicLoginID & "'"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        PauseTime(0)
    End Sub
    Public Sub DeleteBlankRecordsNoAppID(ByVal TableName As String, ByVal FieldName As String)
        ' Builds and runs the same statement as DeleteBlankRecords.
        strSQL = "DELETE FROM " & TableName & " where " & FieldName & "='*" & strPublicLoginID & "'"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        PauseTime(0)

    End Sub
    ''' <summary>
    ''' Runs the caller's full statement and counts the returned rows one by one, which gives the
    ''' same number as Rows.Count. A failed read is logged and returns 0.
    ''' </summary>
    Public Function GetRecordCount(ByVal SQLStatement As String)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetRecordCount = 0
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(SQLStatement)
            For Each rowData In rsData.Tables(0).Rows
                GetRecordCount = GetRecordCount + 1
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try

    End Function
    Public Sub WriteSettings2(ByVal FieldName As String, ByVal Value As String)
        ' Writes one column on every row of Settings2. GetSettings2 reads the value back from the
        ' last row.
        strSQL = "Update Settings2 SET " & FieldName & " = '" & Replace(Value, "'", "''") & "'"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    Public Function GetSettings2(ByVal FieldName As String)
        'gets a value from the database with a specified fieldname
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetSettings2 = ""
        ' ID is selected alongside the field, but only FieldName is read back.
        strSQL = "Select ID, " & FieldName & " from Settings2"
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetSettings2 = "" & rowData(FieldName)
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetYearMakeModel(ByVal VehicleID As Integer) As String
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetYearMakeModel = ""
        ' Returns "" when no vehicle has that ID. A null YearMakeModel fails the String
        ' conversion, and the Catch returns the default.
        strSQL = "Select ID, YearMakeModel from CustomersVehicles where ID = " & VehicleID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetYearMakeModel = rowData("YearMakeModel")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetSymptomName(ByVal SymptomID As Integer) As String
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetSymptomName = ""
        ' Same pattern by ID; a null SymptomName is handled by the Catch rather than becoming "".
        strSQL = "select ID, SymptomName from SymptomsMain where ID=" & SymptomID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetSymptomName = rowData("SymptomName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Sub WriteTextValue(ByVal TableName As String, ByVal FieldName As String, ByVal Value As String, ByVal ID As Integer)
        ' Unlike the other writers, this update is limited by ID to a single row. An ID with no
        ' matching row updates nothing.
        strSQL = "Update " & TableName & " SET " & FieldName & " = '" & Replace(Value, "'", "''") & "' where ID=" & ID
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    Public Function GetServiceID(ByVal ServiceName As String) As Integer
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetServiceID = 0
        ' Finds an ItemsMain ID by exact ItemName. When several items share the name, the last ID
        ' returned wins.
        strSQL = "Select ID, ItemName from ItemsMain where ItemName='" & Replace(ServiceName, "'", "''") & "'"
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetServiceID = Val("" & rowData("ID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetCategoryIDFromServiceID(ByVal ServiceID As Integer)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetCategoryIDFromServiceID = 0
        ' Returns the item's CategoryID as a number: 0 when the item is missing or its CategoryID
        ' is null.
        strSQL = "Select ID, CategoryID from ItemsMain where ID=" & ServiceID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetCategoryIDFromServiceID = Val("" & rowData("CategoryID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetCategoryName(ByVal CategoryID As Integer)
        Dim rsData As DataSet
        Dim rowData As DataRow
        ' Defaults to "Unknown" like GetCustomerName, but returns Object, so a null CategoryName
        ' comes back as DBNull.
        GetCategoryName = "Unknown"
        strSQL = "Select ID, CategoryName from ServiceCategoriesMain where ID=" & CategoryID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetCategoryName = rowData("CategoryName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetCategoryColor(ByVal CategoryID As Integer)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetCategoryColor = 0
        ' The Color value is returned as Object with no conversion, so the caller gets whatever
        ' type the column holds, or 0 when no category matches.
        strSQL = "Select ID, Color from ServiceCategoriesMain where ID=" & CategoryID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetCategoryColor = rowData("Color")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetServiceName(ByVal ID As Integer)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetServiceName = ""
        ' Same query as GetItemNameFromID, but a null or missing name gives "" instead of
        ' "Unknown" or DBNull.
        strSQL = "Select ItemName from ItemsMain where ID=" & ID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetServiceName = "" & rowData("ItemName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetVehiclePicture(ByVal VehicleID As Integer)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetVehiclePicture = ""
        ' Returns the stored ImageName text for a vehicle, not image data; a null or unmatched
        ' vehicle gives "".
        strSQL = "Select ID, ImageName from CustomersVehicles where ID=" & VehicleID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetVehiclePicture = "" & rowData("ImageName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Sub PublicDropTable(ByVal TableName As String)
        Try
            ' TruncateTable runs only if RunSQLNoError itself throws an exception, not if it
            ' reports a failure some other way.
            strSQL = "DROP TABLE " & TableName
            RunSQLNoError(strSQL, "DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Catch ex As Exception
            'if we get an error, truncate the table instead
            TruncateTable(TableName)
        End Try
    End Sub
    Public Sub TruncateTable(ByVal TableName As String)
        ' Deletes every row but keeps the table and its structure. An empty label is passed to
        ' RunSQLNoError.
        strSQL = "DELETE from " & TableName
        RunSQLNoError(strSQL, "")
    End Sub
    ''' <summary>
    ''' Returns True when the record's AppID is non-null and non-empty, also saving it to
    ''' strExistingAppID. A missing record returns False and leaves that field as it was.
    ''' </summary>
    Public Function AppIDAlreadyExists(ByVal TableName As String, ByVal RecordID As Integer)
        Dim rsData As DataSet
        Dim rowData As DataRow
        AppIDAlreadyExists = False
        strSQL = "Select AppID from " & TableName & " where ID=" & RecordID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                If IsDBNull(rowData("AppID")) = False Then
                    ' Len measures the value's text, so '' counts as no AppID while a single
                    ' space, with length 1, counts as present.
                    If Len(rowData("AppID")) > 0 Then
                        AppIDAlreadyExists = True
                        strExistingAppID = "" & rowData("AppID")
                    End If
                End If
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetJobPackID(ByVal JobPackCode As String) As Integer
        'Given a Job Pack Code, returns the Job Pack ID
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetJobPackID = 0
        ' Returns 0 when no Job Pack has exactly that code; the quotes in the code are doubled as
        ' elsewhere.
        strSQL = "select ID from JobPacksMain where JobPackCode='" & Replace(JobPackCode, "'", "''") & "'"
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetJobPackID = Val("" & rowData("ID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetJobPackItemCode(ByVal ID As Integer) As String
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetJobPackItemCode = ""
        ' Reads ItemCode from ItemsMain for the given ID, the same query GetItemCodeByID runs.
        strSQL = "select ID, ItemCode from ItemsMain where ID=" & ID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetJobPackItemCode = "" & rowData("ItemCode")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function IsDuplicateItemCode(ByVal ItemCode As String) As Boolean
        'checks to see if the ItemCode exists as an ItemCode or ItemCode2
        Dim rsData As DataSet
        Dim rowData As DataRow
        IsDuplicateItemCode = False
        ' The same doubled-quote value is tested against both columns, and any single matching row
        ' makes the result True.
        strSQL = "SELECT ID FROM ItemsMain where ItemCode='" & Replace(ItemCode, "'", "''") & "' or ItemCode2='" & Replace(ItemCode, "'", "''") & "'"

        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)

            For Each rowData In rsData.Tables(0).Rows
                IsDuplicateItemCode = True
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetItemCodeByName(ByVal ItemName As String) As String
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetItemCodeByName = ""
        ' Returns the ItemCode of the last item with that exact name, or "" when there is none.
        strSQL = "SELECT ID,ItemCode FROM ItemsMain where ItemName='" & Replace(ItemName, "'", "''") & "'"

        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetItemCodeByName = "" & rowData("ItemCode")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Returns True only if SettingsMain in the given database has at least one row. An empty table
    ''' counts as invalid, and any error returns False without logging.
    ''' </summary>
    Public Function ValidDBConnection(ByVal ConnectionString As String)
        'Returns true if connection string points to a valid database, false if it doesn't
        ValidDBConnection = False
        strSQL = "Select ID from SettingsMain"
        Try
            ' Unlike the other methods, which build GetData with no arguments, this builds its
            ' reader from the supplied connection string, so a database can be tested before the
            ' rest of the code uses it.
            Dim objData As New renveNix.GetData(ConnectionString)
            Dim rsData As New DataSet
            rsData = objData.ReadData(strSQL)
            If rsData.Tables(0).Rows.Count > 0 Then
                ValidDBConnection = True
            End If
        Catch ex As Exception
            ValidDBConnection = False
        End Try
    End Function
    Public Function IsValidEmployee(ByVal FullName As String)
        'Determines if the specified name is in the database
        IsValidEmployee = True
        ' The initial True is always replaced: a matching row gives True, no match gives False,
        ' and any error gives False without logging.
        strSQL = "Select ID from EmployeesMain where FullName='" & Replace(FullName, "'", "''") & "'"
        Try
            Dim objData As New GetData
            Dim rsData As New DataSet
            rsData = objData.ReadData(strSQL)
            If rsData.Tables(0).Rows.Count > 0 Then
                IsValidEmployee = True
            Else
                IsValidEmployee = False
            End If
        Catch ex As Exception
            IsValidEmployee = False
        End Try
    End Function
    Public Function GetCustomerIDByVehicleID(ByVal VehicleID As Integer) As Integer
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetCustomerIDByVehicleID = 0
        ' Returns 0 when the vehicle is missing or its CustomerID is null.
        strSQL = "Select CustomerID from CustomersVehicles where ID=" & VehicleID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetCustomerIDByVehicleID = Val("" & rowData("CustomerID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetTotalQty(ByVal ItemID As Integer)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetTotalQty = 0
        strSQL = "Select * from ItemsMain where ID=" & ItemID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                ' Adds the ten per-location quantities, with each null counting as 0, so Loc1=5,
                ' Loc2=3 and the rest null gives 8. A missing column raises before the assignment,
                ' so the Catch returns 0 unless an earlier row had been summed.
                GetTotalQty = Val("" & rowData("Loc1QtyOnHand")) + Val("" & rowData("Loc2QtyOnHand")) + Val("" & rowData("Loc3QtyOnHand")) + Val("" & rowData("Loc4QtyOnHand")) + Val("" & rowData("Loc5QtyOnHand")) + Val("" & rowData("Loc6QtyOnHand")) + Val("" & rowData("Loc7QtyOnHand")) + Val("" & rowData("Loc8QtyOnHand")) + Val("" & rowData("Loc9QtyOnHand")) + Val("" & rowData("Loc10QtyOnHand"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Sub UpdateEmployeeSortOrder()
        'Updates the sort order of employees
        strSQL = "select ID, LastName from EmployeesMain where IncludeInApptNotebook=1 order by LastName"
        ' Numbering starts at 1 and rises by one per row in LastName order, so Adams, Brown and
        ' Clark get 1, 2 and 3. Equal last names take whatever order the database returns.
        Dim i As Integer = 1
        ' This local shadows the class field strSQL2.
        Dim strSQL2 As String
        Dim rowData As DataRow

        Try
            Dim objData As New GetData
            Dim rsData As New DataSet
            rsData = objData.ReadData(strSQL)

            For Each rowData In rsData.Tables(0).Rows
                strSQL2 = "Update EmployeesMain SET "
                strSQL2 = strSQL2 & "NotebookSortOrder =" & i & " "
                strSQL2 = strSQL2 + "where ID=" & rowData("ID")
                ' Each update runs on its own, so if an exception stops the loop, the updates
                ' already run stay applied and later rows keep their old order.
                RunSQL(strSQL2, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
                i = i + 1
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try

    End Sub
    Public Sub UpdateBaySortOrder()
        'Updates the sort order of bays
        strSQL = "select ID, BayName from BaysMain  order by BayName"
        Dim i As Integer = 1
        Dim rowData As DataRow
        Try
            Dim objData As New GetData
            Dim rsData As New DataSet
            rsData = objData.ReadData(strSQL)

            For Each rowData In rsData.Tables(0).Rows
                strSQL2 = "Update BaysMain SET "
                strSQL2 = strSQL2 & "NotebookSortOrder=" & i & " "
                strSQL2 = strSQL2 + "where ID=" & rowData("ID")
                RunSQL(strSQL2, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
                i = i + 1
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try

    End Sub
    Public Function GetCustomerID(ByVal CustomerName As String)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetCustomerID = 0
        ' Matches the exact FullName; when names repeat, the last ID returned wins, and no match
        ' gives 0.
        strSQL = "select ID from CustomersMain where FullName='" & Replace(CustomerName, "'", "''") & "'"
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetCustomerID = Val("" & rowData("ID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetVehicleID(ByVal CustomerID As Integer, ByVal YearMakeModel As String)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetVehicleID = 0
        ' Both the customer and the exact YearMakeModel text must match; otherwise the result is
        ' 0.
        strSQL = "select ID from CustomersVehicles where CustomerID=" & CustomerID & " and YearMakeModel='" & Replace(YearMakeModel, "'", "''") & "'"
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetVehicleID = Val("" & rowData("ID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function

    Public Function GetVehicleName(ByVal VehicleID As Integer)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetVehicleName = ""
        ' Same query as GetYearMakeModel, but a null or missing value gives "" through the
        ' concatenation instead of going through the Catch.
        strSQL = "select ID, YearMakeModel from CustomersVehicles where ID=" & VehicleID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetVehicleName = "" & rowData("YearMakeModel")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetItemCodeByID(ByVal ID As Integer)
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetItemCodeByID = ""
        ' Returns "" when no item has that ID or its ItemCode is null.
        strSQL = "select ID, ItemCode from ItemsMain where ID=" & ID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetItemCodeByID = "" & rowData("ItemCode")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetCustomerLastName(ByVal CustomerID As Integer) As String
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetCustomerLastName = ""
        ' A null LastName becomes "" rather than raising.
        strSQL = "select ID, LastName from CustomersMain where ID=" & CustomerID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                GetCustomerLastName = "" & rowData("LastName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function GetVehicleCurrentMileage(ByVal VehicleID As Integer) As Double
        Dim rsData As DataSet
        Dim rowData As DataRow
        GetVehicleCurrentMileage = 0
        strSQL = "select ID, Mileage from CustomersVehicles where ID=" & VehicleID
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                ' Val turns the stored mileage into a Double, so "123456.7" gives 123456.7 and a
                ' null gives 0.
                GetVehicleCurrentMileage = Val("" & rowData("Mileage"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    Public Function IsItemTaxed(ByVal ItemID As Integer, ByVal Tax1 As Boolean) As Boolean
        Dim rsData As DataSet
        Dim rowData As DataRow
        ' Returns true if specified tax is charged for the specific ItemID
        ' Tax1 = true will return true if Tax 1 is charged
        ' Tax1 = false will return true if Tax 2 is charged

        IsItemTaxed = False
        ' Only the requested tax column is selected, so the loop must read that same column.
        If Tax1 = True Then
            strSQL = "select ID, Tax1 from ItemsMain where ID=" & ItemID
        Else
            strSQL = "select ID, Tax2 from ItemsMain where ID=" & ItemID
        End If
        Try
            Dim objData As New GetData
            rsData = New DataSet
            rsData = objData.ReadData(strSQL)
            For Each rowData In rsData.Tables(0).Rows
                If Tax1 = True Then
                    ' A flag counts as charged when its text is numerically 1 or reads "True" in
                    ' any case, so 1, "true" and a Boolean True all pass, while 0, null and
                    ' "False" leave False.
                    If Val("" & rowData("Tax1")) = 1 OrElse String.Equals("" & rowData("Tax1"), "True", StringComparison.OrdinalIgnoreCase) Then IsItemTaxed = True
                Else
                    If Val("" & rowData("Tax2")) = 1 OrElse String.Equals("" & rowData("Tax2"), "True", StringComparison.OrdinalIgnoreCase) Then IsItemTaxed = True
                End If
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function

End Class
