''' <summary>
''' Most methods here read or write one database value for the forms. Each getter builds a SQL
''' string in the shared strSQL field, hands it to GetData.ReadData and walks the returned rows, so
''' the last row's value wins. It returns a fixed default ('Unknown', empty text, 0 or False) when
''' no row matches or when an exception is caught and passed to LogError. Writers build an UPDATE,
''' INSERT or DELETE and pass it to RunSQL. Text values go through SqlText before being quoted,
''' while table and field names are spliced in as given. GetMainID and DeleteBlankRecords share a
''' marker built from strPublicLoginID: a placeholder row is created, its ID is read back, and rows
''' still holding the marker are deleted later.
''' </summary>
Public Class DBGetSet
    ''' <summary>
    ''' Holds the query text of the latest call; every method that assigns it overwrites the
    ''' previous query, so its contents describe only the most recent operation on this instance.
    ''' </summary>
    Dim strSQL As String
    Dim strExistingAppID As String
    ''' <summary>
    ''' Used only by UpdateBaySortOrder, to hold each per-row UPDATE text.
    ''' </summary>
    Dim strSQL2 As String

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. it's
    ''' becomes it''s; callers still add the surrounding quotes themselves.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Writes Value into Fieldname on every row of Tablename, as there is no WHERE clause. The
    ''' number is formatted with the invariant culture, so 95.5 is sent as '95.5' even on a
    ''' comma-decimal machine, and it is sent as a quoted literal.
    ''' </summary>
    Public Sub WriteNumberValue(ByVal Tablename As String, ByVal Fieldname As String, ByVal Value As Double)
        ' This local strSQL hides the class field, so this call leaves the field's last query text
        ' untouched.
        Dim strSQL As String = "Update " & Tablename & " SET " & Fieldname & " = '" & Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
        RunSQL(strSQL, "DBGetSet")
    End Sub

    ''' <summary>
    ''' Returns FullName for the customer ID, or 'Unknown' when no row matches or the read fails.
    ''' CustomerID is untyped and concatenated without quotes, so a numeric ID is expected.
    ''' </summary>
    Public Function GetCustomerName(ByVal CustomerID)
        Dim RetVal = "Unknown"
        strSQL = "Select ID, FullName from CustomersMain where ID=" & CustomerID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            ' If several rows come back, the loop keeps overwriting RetVal, so the last row's
            ' value is returned; the lookups below follow the same pattern.
            For Each dr In ds.Tables(0).Rows
                RetVal = dr("FullName")
            Next
        Catch ex As Exception
            ' The error is logged with the method name and then swallowed; the caller sees only
            ' the default value, so a failed read and a missing row look the same.
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Looks up by item code rather than ID; the code is quoted after SqlText escaping, e.g. AB'1
    ''' is sent as 'AB''1'. An overload further down also takes an item type.
    ''' </summary>
    Public Function GetItemName(ByVal ItemCode)
        Dim RetVal = "Unknown"
        strSQL = "Select ID, ItemName from ItemsMain where ItemCode='" & SqlText(ItemCode) & "'"
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = dr("ItemName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' Same lookup as GetItemName, but by the numeric ID, concatenated unquoted.
    ''' </summary>
    Public Function GetItemNameFromID(ByVal ItemID)
        Dim RetVal = "Unknown"
        strSQL = "Select ID, ItemName from ItemsMain where ID=" & ItemID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = dr("ItemName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' Reads CompanyName from CustomersMain; unlike GetCustomerName, the ID is escaped and quoted,
    ''' so the value is placed in the query as a text literal.
    ''' </summary>
    Public Function GetCompanyName(ByVal CustomerID)
        Dim RetVal = "Unknown"
        strSQL = "Select ID, CompanyName from CustomersMain where ID='" & SqlText(CustomerID) & "'"
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = dr("CompanyName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Maps a supplier's exact company name to its ID, giving 0 when none matches; Val turns the ID
    ''' text into a Double, which is then stored in the Integer result.
    ''' </summary>
    Public Function GetSupplierID(ByVal SupplierName) As Integer
        Dim RetVal As Integer = 0
        strSQL = "Select ID from SuppliersMain where CompanyName='" & SqlText(SupplierName) & "'"
        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = Val("" & dr("ID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function
    Public Function GetSupplierName(ByVal SupplierID As Integer) As String
        Dim RetVal As String = ""

        ' An ID of 0 means no supplier: the query is skipped and empty text is returned.
        If SupplierID <> 0 Then
            strSQL = "Select CompanyName from SuppliersMain where ID=" & SupplierID
            Try
                Dim getdata As New GetData
                Dim ds As New DataSet
                Dim dr As DataRow
                ds = getdata.ReadData(strSQL)
                For Each dr In ds.Tables(0).Rows
                    ' Prefixing "" turns a null CompanyName into empty text instead of a cast
                    ' error.
                    RetVal = "" & dr("CompanyName")
                Next
            Catch ex As Exception
                LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
            End Try
        End If

        Return RetVal
    End Function
    Public Function GetEmployeeName(ByVal EmployeeID As Integer) As String
        Dim RetVal As String = ""

        ' An ID of 0 skips the query and returns empty text.
        If EmployeeID <> 0 Then
            strSQL = "Select FullName from EmployeesMain where ID=" & EmployeeID
            Try
                Dim getdata As New GetData
                Dim ds As New DataSet
                Dim dr As DataRow
                ds = getdata.ReadData(strSQL)
                For Each dr In ds.Tables(0).Rows
                    ' Without the "" prefix used elsewhere, a null FullName makes this assignment
                    ' throw; the Catch logs it and the method returns what RetVal held before.
                    RetVal = dr("FullName")
                Next
            Catch ex As Exception
                LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
            End Try
        End If

        Return RetVal
    End Function
    ''' <summary>
    ''' Reverse of GetEmployeeName: gives 0 when no employee has exactly this FullName, and the last
    ''' row's ID when several share it.
    ''' </summary>
    Public Function GetEmployeeID(ByVal EmployeeName As String) As Integer
        Dim RetVal As Integer = 0
        strSQL = "Select ID from EmployeesMain where FullName='" & SqlText(EmployeeName) & "'"
        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = dr("ID")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Reads one column across every row of Table (no WHERE) and keeps the last non-null value. The
    ''' result is an Object of whatever type the column yields, and False when the table is empty,
    ''' every value is null or the read fails.
    ''' </summary>
    Public Function GetBooleanSetting(ByVal Table As String, ByVal FieldName As String)
        Dim RetVal = False
        strSQL = "Select " & FieldName & " from " & Table
        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                ' Null values are skipped rather than assigned, so a null column leaves the False
                ' default or an earlier row's value.
                If Not IsDBNull(dr(FieldName)) Then
                    RetVal = dr(FieldName)
                End If
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Same table-wide read as GetBooleanSetting, but Val parses the value's text: a null gives 0,
    ''' and text such as 12abc gives 12.
    ''' </summary>
    Public Function GetNumberSetting(ByVal Table As String, ByVal FieldName As String)
        Dim RetVal = 0
        strSQL = "Select " & FieldName & " from " & Table
        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = Val("" & dr(FieldName))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' Returns the column as text from the last row; a null becomes empty text.
    ''' </summary>
    Public Function GetStringSetting(ByVal Table As String, ByVal FieldName As String)
        Dim RetVal = ""
        strSQL = "Select " & FieldName & " from " & Table
        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = "" & dr(FieldName)
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' Builds initials from the first letter of FirstName and of LastName, e.g. Ann and Lee give
    ''' AL. An ID of 0 returns empty text without running a query.
    ''' </summary>
    Public Function GetEmployeeInitials(ByVal EmployeeID As Integer)
        Dim RetVal = ""

        If EmployeeID = 0 Then
            Return RetVal
        End If

        strSQL = "Select FirstName, LastName from EmployeesMain where ID=" & EmployeeID
        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                ' RetVal is reset from FirstName on each row, so only the last row's initials are
                ' kept.
                RetVal = Left(dr("FirstName"), 1)
                RetVal += Left(dr("LastName"), 1)
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' This overload picks the table and name column from ItemType: Part gives table PartsMain and
    ''' column PartName, while Labor is not pluralised and gives LaborMain and LaborName. ItemType
    ''' is spliced in unescaped, so it must be a known type name.
    ''' </summary>
    Public Function GetItemName(ByVal ItemType As String, ByVal ItemCode As String)
        Dim RetVal = ""
        Dim TableName As String

        ' Labor is the one type whose table name takes no trailing s.
        If ItemType = "Labor" Then
            TableName = "Labor"
        Else
            TableName = ItemType & "s"
        End If

        strSQL = "Select " & ItemType & "Name from " & TableName & "Main where ItemCode='" & SqlText(ItemCode) & "'"

        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                ' The column read here must match the one built into the SELECT above, or the
                ' lookup throws and is logged.
                RetVal = dr(ItemType & "Name")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Reads every column of SettingsMain and returns the named one as text. A name that is not a
    ''' column makes dr.Item throw, which is logged and gives empty text; with several rows, the
    ''' last row's value is returned.
    ''' </summary>
    Public Function GetTextSetting(ByVal FieldName)
        Dim RetVal = ""

        strSQL = "Select * from SettingsMain"

        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = "" & dr.Item(FieldName)
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Updates every row of Tablename with Value, escaped by SqlText and quoted; the local strSQL
    ''' hides the class field.
    ''' </summary>
    Public Sub WriteTextSetting(ByVal Tablename As String, ByVal Fieldname As String, ByVal Value As String)
        Dim strSQL As String = "Update " & Tablename & " SET " & Fieldname & " = '" & SqlText(Value) & "'"
        ' The label passed to RunSQL names modUtils rather than this class, so anything it reports
        ' carries that prefix.
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' A Boolean concatenated into a string gives the text True or False, so the column receives
    ''' 'True' or 'False' as a quoted literal on every row.
    ''' </summary>
    Public Sub WriteBooleanSetting(ByVal Tablename As String, ByVal Fieldname As String, ByVal Value As Boolean)
        strSQL = "Update " & Tablename & " SET " & Fieldname & " = '" & Value & "'"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Creates a placeholder row whose FieldName holds an asterisk followed by strPublicLoginID,
    ''' then selects the IDs of rows carrying that marker and returns the last one, or 0. Rows that
    ''' still hold the marker are the ones DeleteBlankRecords removes.
    ''' </summary>
    Public Function GetMainID(ByVal TableName As String, ByVal FieldName As String)
        Dim RetVal = 0

        ' The INSERT sets only FieldName, so the other columns take whatever defaults the table
        ' gives them.
        strSQL = "Insert into " & TableName & " ("
        strSQL = strSQL & FieldName & ""
        strSQL = strSQL & ") Values ( "
        strSQL = strSQL & "'*" & strPublicLoginID & "'"
        strSQL = strSQL & ")"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)

        PauseTime(0)

        ' The marker must be built exactly as in the INSERT, or the new row is not found. If an
        ' earlier placeholder with the same marker still exists, several rows match, and with no
        ' ORDER BY the last row read need not be the newest.
        strSQL = "select ID from " & TableName & " where " & FieldName & "='*" & strPublicLoginID & "'"

        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = dr("ID")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try

        Return RetVal

    End Function

    ''' <summary>
    ''' Runs the same INSERT and lookup as GetMainID, with the same marker and query text.
    ''' </summary>
    Public Function GetMainIDNoAppID(ByVal TableName As String, ByVal FieldName As String)
        Dim RetVal = 0

        strSQL = "Insert into " & TableName & " ("
        strSQL = strSQL & FieldName & ""
        strSQL = strSQL & ") Values ( "
        strSQL = strSQL & "'*" & strPublicLoginID & "')"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)

        PauseTime(0)

        strSQL = "select ID from " & TableName & " where " & FieldName & "='*" & strPublicLoginID & "'"

        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = dr("ID")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try

        Return RetVal

    End Function

    ''' <summary>
    ''' Deletes every row of TableName whose FieldName still equals the marker GetMainID wrote, that
    ''' is, placeholder rows that were never overwritten.
    ''' </summary>
    Public Sub DeleteBlankRecords(ByVal TableName As String, ByVal FieldName As String)
        strSQL = "DELETE FROM " & TableName & " where " & FieldName & "='*" & strPublicLoginID & "'"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        PauseTime(0)
    End Sub
    ''' <summary>
    ''' Builds and runs the same DELETE as DeleteBlankRecords.
    ''' </summary>
    Public Sub DeleteBlankRecordsNoAppID(ByVal TableName As String, ByVal FieldName As String)
        strSQL = "DELETE FROM " & TableName & " where " & FieldName & "='*" & strPublicLoginID & "'"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        PauseTime(0)
    End Sub


    ''' <summary>
    ''' Counts the rows of any caller-supplied query by walking them one by one; a failed query is
    ''' logged and reported as 0, the same as an empty result.
    ''' </summary>
    Public Function GetRecordCount(ByVal SQLStatement As String)
        Dim RetVal = 0
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(SQLStatement)
            For Each dr In ds.Tables(0).Rows
                RetVal += 1
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Writes one column on every row of Settings2 after SqlText escaping; GetSettings2 reads it
    ''' back.
    ''' </summary>
    Public Sub WriteSettings2(ByVal FieldName As String, ByVal Value As String)
        strSQL = "Update Settings2 SET " & FieldName & " = '" & SqlText(Value) & "'"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Returns the named column from Settings2 as text, taking the last row if there are several; a
    ''' null value and a failure both give empty text.
    ''' </summary>
    Public Function GetSettings2(ByVal FieldName As String)
        Dim RetVal = ""
        strSQL = "Select ID, " & FieldName & " from Settings2"
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = "" & dr(FieldName)
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Returns the equipment's YearMakeModel. A null value makes the String assignment throw, which
    ''' is logged and leaves empty text; GetVehicleName reads the same column without that throw.
    ''' </summary>
    Public Function GetYearMakeModel(ByVal EquipmentID As Integer) As String
        Dim RetVal As String = ""
        strSQL = "Select ID, YearMakeModel from CustomersEquipment where ID = " & EquipmentID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = dr("YearMakeModel")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    Public Function GetSymptomName(ByVal SymptomID As Integer) As String
        Dim RetVal As String = ""
        strSQL = "select ID, SymptomName from SymptomsMain where ID=" & SymptomID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = dr("SymptomName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Unlike the setting writers, this updates only the row with the given ID; Value is escaped
    ''' and quoted, and ID is numeric and unquoted.
    ''' </summary>
    Public Sub WriteTextValue(ByVal TableName As String, ByVal FieldName As String, ByVal Value As String, ByVal ID As Integer)
        strSQL = "Update " & TableName & " SET " & FieldName & " = '" & SqlText(Value) & "' where ID=" & ID
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Finds an item by its exact ItemName and returns its ID, or 0; GetServiceName is the reverse
    ''' lookup.
    ''' </summary>
    Public Function GetServiceID(ByVal ServiceName As String) As Integer
        Dim RetVal As Integer = 0
        strSQL = "Select ID, ItemName from ItemsMain where ItemName='" & SqlText(ServiceName) & "'"
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = Val("" & dr("ID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Returns the item's CategoryID through Val, so a null category or a missing item gives 0.
    ''' </summary>
    Public Function GetCategoryIDFromServiceID(ByVal ServiceID As Integer)
        Dim RetVal = 0
        strSQL = "Select ID, CategoryID from ItemsMain where ID=" & ServiceID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = Val("" & dr("CategoryID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' Returns 'Unknown' rather than empty text when the category is missing or the read fails.
    ''' </summary>
    Public Function GetCategoryName(ByVal CategoryID As Integer)
        Dim RetVal = "Unknown"
        strSQL = "Select ID, CategoryName from ServiceCategoriesMain where ID=" & CategoryID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = dr("CategoryName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' Returns the Color column's raw value as stored, or 0 when no row matches.
    ''' </summary>
    Public Function GetCategoryColor(ByVal CategoryID As Integer)
        Dim RetVal = 0
        strSQL = "Select ID, Color from ServiceCategoriesMain where ID=" & CategoryID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = dr("Color")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    Public Function GetServiceName(ByVal ID As Integer)
        Dim RetVal = ""
        strSQL = "Select ItemName from ItemsMain where ID=" & ID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = "" & dr("ItemName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' Returns only the ImageName text stored on the equipment row, or empty text; no image is
    ''' loaded here.
    ''' </summary>
    Public Function GetVehiclePicture(ByVal EquipmentID As Integer)
        Dim RetVal = ""
        strSQL = "Select ID, ImageName from CustomersEquipment where ID=" & EquipmentID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = "" & dr("ImageName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Renumbers NotebookSortOrder from 1 for employees with IncludeInApptNotebook=1, in LastName
    ''' order: three such employees whose last names start C, A and B get 3, 1 and 2. Employees
    ''' outside the filter keep their old value.
    ''' </summary>
    Public Sub UpdateEmployeeSortOrder()
        strSQL = "select ID, LastName from EmployeesMain where IncludeInApptNotebook=1 order by LastName"
        Dim RecCount As Integer = 1
        Dim strInsert As String

        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                strInsert = "Update EmployeesMain SET "
                strInsert = strInsert & "NotebookSortOrder =" & RecCount & " "
                strInsert += "where ID=" & dr("ID")
                ' One UPDATE per row; if an exception escapes, the outer Catch ends the loop, so
                ' rows already numbered keep their new values and the rest keep their old ones.
                RunSQL(strInsert, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
                RecCount += 1
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Same renumbering for every bay, ordered by BayName, with no filter.
    ''' </summary>
    Public Sub UpdateBaySortOrder()
        strSQL = "select ID, BayName from BaysMain  order by BayName"
        Dim RecCount As Integer = 1
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                strSQL2 = "Update BaysMain SET "
                strSQL2 = strSQL2 & "NotebookSortOrder=" & RecCount & " "
                strSQL2 += "where ID=" & dr("ID")
                RunSQL(strSQL2, "modUtils:" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
                RecCount += 1

            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try

    End Sub

    ''' <summary>
    ''' Finds a customer by exact FullName; gives 0 when none matches and the last match when
    ''' several share the name.
    ''' </summary>
    Public Function GetCustomerID(ByVal CustomerName As String)
        Dim RetVal = 0
        strSQL = "select ID from CustomersMain where FullName='" & SqlText(CustomerName) & "'"
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = Val("" & dr("ID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Matches both the customer and the exact YearMakeModel text, so the same vehicle description
    ''' under another customer is not returned.
    ''' </summary>
    Public Function GetEquipmentID(ByVal CustomerID As Integer, ByVal YearMakeModel As String)
        Dim RetVal = 0
        strSQL = "select ID from CustomersEquipment where CustomerID=" & CustomerID & " and YearMakeModel='" & SqlText(YearMakeModel) & "'"
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = Val("" & dr("ID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Reads the same column as GetYearMakeModel, but the "" prefix turns a null into empty text
    ''' instead of an exception.
    ''' </summary>
    Public Function GetVehicleName(ByVal EquipmentID As Integer)
        Dim RetVal = ""
        strSQL = "select ID, YearMakeModel from CustomersEquipment where ID=" & EquipmentID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = "" & dr("YearMakeModel")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Runs the same query as GetJobPackItemCode and returns the code as text, or empty text.
    ''' </summary>
    Public Function GetItemCodeByID(ByVal ID As Integer)
        Dim RetVal = ""
        strSQL = "select ID, ItemCode from ItemsMain where ID=" & ID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = "" & dr("ItemCode")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Returns the customer's LastName as text; a null or a missing row gives empty text.
    ''' </summary>
    Public Function GetCustomerLastName(ByVal CustomerID As Integer) As String
        Dim RetVal As String = ""
        strSQL = "select ID, LastName from CustomersMain where ID=" & CustomerID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = "" & dr("LastName")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Mileage is parsed with Val, so a null gives 0 and text is read only up to the first
    ''' character that cannot be part of a number.
    ''' </summary>
    Public Function GetVehicleCurrentMileage(ByVal EquipmentID As Integer) As Double
        Dim RetVal As Double = 0
        strSQL = "select ID, Mileage from CustomersEquipment where ID=" & EquipmentID
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = Val("" & dr("Mileage"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Tax1 chooses which of the two tax flags to read. A value counts as taxed when Val gives
    ''' exactly 1 or its text equals True in any case, so 1, True and true pass while 0, False, null
    ''' and -1 do not.
    ''' </summary>
    Public Function IsItemTaxed(ByVal ItemID As Integer, ByVal Tax1 As Boolean) As Boolean
        Dim RetVal As Boolean = False
        If Tax1 Then
            strSQL = "select ID, Tax1 from ItemsMain where ID=" & ItemID
        Else
            strSQL = "select ID, Tax2 from ItemsMain where ID=" & ItemID
        End If
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = Getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                If Tax1 Then
                    If Val("" & dr("Tax1")) = 1 OrElse String.Equals("" & dr("Tax1"), "True", StringComparison.OrdinalIgnoreCase) Then RetVal = True
                Else
                    If Val("" & dr("Tax2")) = 1 OrElse String.Equals("" & dr("Tax2"), "True", StringComparison.OrdinalIgnoreCase) Then RetVal = True
                End If
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function


    ''' <summary>
    ''' Tries DROP TABLE through RunSQLNoError; only if that call throws does the fallback delete
    ''' every row instead, leaving the table in place.
    ''' </summary>
    Public Sub PublicDropTable(ByVal TableName As String)
        Try
            strSQL = "DROP TABLE " & TableName
            RunSQLNoError(strSQL, "DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Catch ex As Exception
            TruncateTable(TableName)
        End Try

    End Sub

    ''' <summary>
    ''' A DELETE without WHERE removes every row but keeps the table itself.
    ''' </summary>
    Public Sub TruncateTable(ByVal TableName As String)
        strSQL = "DELETE from " & TableName
        RunSQL(strSQL, "DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Maps an exact JobPackCode to its ID, or 0 when no job pack matches.
    ''' </summary>
    Public Function GetJobPackID(ByVal JobPackCode As String) As Integer
        Dim RetVal As Integer = 0
        strSQL = "select ID from JobPacksMain where JobPackCode='" & SqlText(JobPackCode) & "'"
        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = Val("" & dr("ID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function
    Public Function GetJobPackItemCode(ByVal ID As Integer) As String
        Dim RetVal As String = ""
        strSQL = "select ID, ItemCode from ItemsMain where ID=" & ID
        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = "" & dr("ItemCode")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' True when any row has ItemCode or ItemCode2 equal to the code, so a code used as another
    ''' item's alternate code also counts. A failed query is logged and reported as not a duplicate.
    ''' </summary>
    Public Function IsDuplicateItemCode(ByVal ItemCode As String) As Boolean
        Dim RetVal As Boolean = False
        strSQL = "SELECT ID FROM ItemsMain where ItemCode='" & SqlText(ItemCode) & "' or ItemCode2='" & SqlText(ItemCode) & "'"
        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = True
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' Returns the ItemCode for an exact ItemName, or empty text; with duplicate names, the last
    ''' row's code wins.
    ''' </summary>
    Public Function GetItemCodeByName(ByVal ItemName As String) As String
        Dim RetVal As String = ""
        strSQL = "SELECT ID,ItemCode FROM ItemsMain where ItemName='" & SqlText(ItemName) & "'"
        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = "" & dr("ItemCode")
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Checks only that the SettingsMain query through GetData returns at least one row; an empty
    ''' table and any exception both give False, and exceptions here are not logged.
    ''' </summary>
    Public Function ValidDBConnection(ByVal ConnectionString As String)
        Dim RetVal = False
        strSQL = "Select ID from SettingsMain"
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            ds = Getdata.ReadData(strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                RetVal = True
            Else
                RetVal = False
            End If
        Catch ex As Exception
            RetVal = False
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' RetVal starts True, but every path overwrites it: True only when at least one employee has
    ''' this exact FullName, and False on no match or on any exception, which is not logged.
    ''' </summary>
    Public Function IsValidEmployee(ByVal FullName As String)
        Dim RetVal = True
        strSQL = "Select ID from EmployeesMain where FullName='" & SqlText(FullName) & "'"
        Try
            Dim Getdata As New GetData
            Dim ds As New DataSet
            ds = Getdata.ReadData(strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                RetVal = True
            Else
                RetVal = False
            End If
        Catch ex As Exception
            RetVal = False
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' Returns the owning CustomerID of the equipment row through Val, so a null or a missing row
    ''' gives 0.
    ''' </summary>
    Public Function GetCustomerIDByEquipmentID(ByVal EquipmentID As Integer) As Integer
        Dim RetVal As Integer = 0
        strSQL = "Select CustomerID from CustomersEquipment where ID=" & EquipmentID
        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = Val("" & dr("CustomerID"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' Adds the on-hand quantities in the ten columns Loc1QtyOnHand to Loc10QtyOnHand, with Val
    ''' turning each null into 0; quantities of 3 and 2 with the rest null give 5. If any of these
    ''' columns is missing, the read throws, which is logged and returns 0.
    ''' </summary>
    Public Function GetTotalQty(ByVal ItemID As Integer)
        Dim RetVal = 0
        strSQL = "Select * from ItemsMain where ID=" & ItemID
        Try
            Dim getdata As New GetData
            Dim ds As New DataSet
            Dim dr As DataRow
            ds = getdata.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                RetVal = Val("" & dr("Loc1QtyOnHand")) + Val("" & dr("Loc2QtyOnHand")) + Val("" & dr("Loc3QtyOnHand")) + Val("" & dr("Loc4QtyOnHand")) + _
                        Val("" & dr("Loc5QtyOnHand")) + Val("" & dr("Loc6QtyOnHand")) + Val("" & dr("Loc7QtyOnHand")) + Val("" & dr("Loc8QtyOnHand")) + _
                        Val("" & dr("Loc9QtyOnHand")) + Val("" & dr("Loc10QtyOnHand"))
            Next
        Catch ex As Exception
            LogError("DBGetSet: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
        Return RetVal
    End Function


End Class
