Imports System.IO
Imports System.Security.Cryptography
Imports System.Security
Imports System.Threading
Imports System.Data.OleDb
Imports renveNix.CommonMethods
Imports renveNix.Enums
''' <summary>
''' Database lookup and write helpers used across the program, plus small text, date and licence
''' routines. Most lookups open their own OleDb connection from strPublicConnectionString and read
''' at most the first row. They return a preset default ("Unknown", "", 0 or False) when no row
''' matches, or when an exception is caught and logged through LogError with a "modUtils:" prefix.
''' </summary>
Module modUtils
    ''' <summary>
    ''' Row counter used by the licence checks, which pass it complete select statements and compare
    ''' the count with the edition's limit.
    ''' </summary>
    Private DBGetSet As New DBGetSet
    ''' <summary>
    ''' Converts today's short date for the expiry comparison in the loyalty-point query.
    ''' </summary>
    Private TranslateDates As New renveNix.TranslateDates
    Private strExistingAppID As String
    Private booExitFirstRun As Boolean
    Private booAllowAccess As Boolean
    ''' <summary>
    ''' Shared statement buffer for the helpers that don't declare their own local strSQL. Methods
    ''' that do declare one shadow this field inside their Try block.
    ''' </summary>
    Private strSQL As String
    ''' <summary>
    ''' Holds the Dcrypt result of the Settings2 LD2 value and is written by CheckIfTrial. The
    ''' licence checks read strPublicAppType, not this field.
    ''' </summary>
    Private strAppType As String
    Private strModuleToAccess As String
    Private strSoftwareExpiredMessage As String
    Private strMultiUser As String
    Private intMultiUser As Int32
    Private int1OMinuteCounter As Integer
    Public strOrderType As String

    ''' <summary>
    ''' Creates a placeholder row and returns its ID. The named field is set to "*" plus the login
    ''' ID, then the row is found again by that marker. The insert goes through RunSQL, so an insert
    ''' failure is logged there and the lookup still runs, returning 0 if no marker row exists.
    ''' </summary>
    Function GetMainIDNoAppID(ByVal TableName As String, ByVal FieldName As String)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetMainIDNoAppID = 0
        ' The insert text is built in the module-level strSQL; the select below uses a local
        ' variable of the same name.
        strSQL = "Insert into " & TableName & " ("
        strSQL = strSQL & FieldName & ""
        strSQL = strSQL & ") Values ( "
        ' For login ID "JS" the inserted value is '*JS'. TableName and FieldName are placed into
        ' the SQL text exactly as passed.
        strSQL = strSQL & "'" & "*" & strPublicLoginID & "')"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' Thread.Sleep(0) only gives up the rest of the current time slice, so there is no real
        ' wait between the insert and the lookup.
        PauseTime(0)
        Try
            Dim strSQL As String
            ' Matches on the same marker text. If several rows carry it, the first row the reader
            ' returns supplies the ID.
            strSQL = "select ID from " & TableName & " where " & FieldName & "='" & "*" & strPublicLoginID & "'"
            Dim cnVar As New OleDb.OleDbConnection(strPublicConnectionString)
            cnVar.Open()
            Dim myCommand As New OleDbCommand(strSQL, cnVar)
            Dim dtrVar As OleDbDataReader
            dtrVar = myCommand.ExecuteReader()
            If dtrVar.Read Then
                ' Left at 0 when no row holds the marker.
                GetMainIDNoAppID = dtrVar("ID")
            End If
            dtrVar.Close()
            cnVar.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Reports whether a connection string can open the database and query SettingsMain.ID. An
    ''' empty SettingsMain still counts as valid. Only an exception, such as a bad path or a missing
    ''' table or column, gives False, and nothing is logged.
    ''' </summary>
    Function ValidDBConnection(ByVal ConnectionString As String)
        ValidDBConnection = True
        Try
            Dim strSQL As String
            strSQL = "Select ID from SettingsMain"
            Dim cnSettings As New OleDb.OleDbConnection(ConnectionString)
            cnSettings.Open()
            Dim myCommand As New OleDbCommand(strSQL, cnSettings)
            Dim dtrSettings As OleDbDataReader
            dtrSettings = myCommand.ExecuteReader()
            ' The row itself is not used; reading it only confirms that the query executed.
            If dtrSettings.Read Then

            End If
            dtrSettings.Close()
            cnSettings.Close()
        Catch ex As Exception
            ValidDBConnection = False
        End Try
    End Function
    ''' <summary>
    ''' Returns "FirstName LastName" for the customer ID, or "Unknown" when no row matches or the
    ''' query fails.
    ''' </summary>
    Function GetCustomerName(ByVal CustomerID As Integer)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetCustomerName = "Unknown"
        Try
            Dim strSQL As String
            strSQL = "Select ID, FirstName, LastName from CustomersMain where ID=" & CustomerID
            Dim cnCustomers As New OleDb.OleDbConnection(strPublicConnectionString)
            cnCustomers.Open()
            Dim myCommand As New OleDbCommand(strSQL, cnCustomers)
            Dim dtrCustomers As OleDbDataReader
            dtrCustomers = myCommand.ExecuteReader()
            If dtrCustomers.Read Then
                GetCustomerName = dtrCustomers("FirstName") & " " & dtrCustomers("LastName")
            End If
            dtrCustomers.Close()
            cnCustomers.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Computes commission as the employee's stored rate times Amount, rounded to 2 places.
    ''' CommissionType must be exactly "Service" or "Product". Any other text, an unknown employee
    ''' or an error returns 0.
    ''' </summary>
    Function GetEmployeeCommission(ByVal EmployeeID As Integer, CommissionType As String, ByVal Amount As Double)
        GetEmployeeCommission = 0
        Try
            Dim strSQL As String
            strSQL = "Select ID, ServiceCommission, ProductCommission from EmployeesMain where ID=" & EmployeeID
            Dim cnEmployees As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnEmployees.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnEmployees)
            Dim dtrEmployees As System.Data.OleDb.OleDbDataReader
            dtrEmployees = myCommand.ExecuteReader()
            If dtrEmployees.Read Then
                Select Case CommissionType
                    Case Is = "Service"
                        ' Val turns an empty or null rate into 0. Example: rate 0.15 and Amount 80
                        ' give 12, and rate 0.1 with Amount 12.345 gives 1.2345, rounded to 1.23.
                        ' Math.Round uses banker's rounding at exact midpoints.
                        GetEmployeeCommission = Math.Round(Val("" & dtrEmployees("ServiceCommission")) * Amount, 2)
                    Case Is = "Product"
                        GetEmployeeCommission = Math.Round(Val("" & dtrEmployees("ProductCommission")) * Amount, 2)
                End Select
            End If
            dtrEmployees.Close()
            cnEmployees.Close()
        Catch ex As Exception
            ' The procedure name is set only on failure, just before logging.
            strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function

    ''' <summary>
    ''' Returns the CategoryID stored on the ItemsMain row for ServiceID. The result is 0 when no
    ''' row matches, the field is null, or the query fails.
    ''' </summary>
    Function GetCategoryIDFromServiceID(ByVal ServiceID As Integer)
        GetCategoryIDFromServiceID = 0
        Try
            Dim strSQL As String
            strSQL = "Select ID, CategoryID from ItemsMain where ID=" & ServiceID
            Dim cnItems As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnItems.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnItems)
            Dim dtrItems As System.Data.OleDb.OleDbDataReader
            dtrItems = myCommand.ExecuteReader()
            If dtrItems.Read Then
                GetCategoryIDFromServiceID = Val("" & dtrItems("CategoryID"))
            End If
            dtrItems.Close()
            cnItems.Close()
        Catch ex As Exception
            strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function

    ''' <summary>
    ''' Looks up the category's name in ServiceCategoriesMain and defaults to "Unknown".
    ''' </summary>
    Function GetCategoryName(ByVal CategoryID As Integer)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetCategoryName = "Unknown"
        Try
            Dim strSQL As String
            strSQL = "Select ID, CategoryName from ServiceCategoriesMain where ID=" & CategoryID
            Dim cnCategories As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnCategories.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnCategories)
            Dim dtrCategories As System.Data.OleDb.OleDbDataReader
            dtrCategories = myCommand.ExecuteReader()
            If dtrCategories.Read Then
                GetCategoryName = dtrCategories("CategoryName")
            End If
            dtrCategories.Close()
            cnCategories.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Returns the stored Color value through Val, so a null or empty field and a missing row both
    ''' give 0.
    ''' </summary>
    Function GetCategoryColor(ByVal CategoryID As Integer)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetCategoryColor = 0
        Try
            Dim strSQL As String
            strSQL = "Select ID, Color from ServiceCategoriesMain where ID=" & CategoryID
            Dim cnCategories As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnCategories.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnCategories)
            Dim dtrCategories As System.Data.OleDb.OleDbDataReader
            dtrCategories = myCommand.ExecuteReader()
            If dtrCategories.Read Then
                GetCategoryColor = Val("" & dtrCategories("Color"))
            End If
            dtrCategories.Close()
            cnCategories.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Integer overload that returns "FirstName LastName", or "Unknown". The untyped overload
    ''' further down reads FullName instead and defaults to "".
    ''' </summary>
    Function GetEmployeeName(ByVal EmployeeID As Integer)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetEmployeeName = "Unknown"
        Try
            Dim strSQL As String
            strSQL = "Select ID, FirstName, LastName from EmployeesMain where ID=" & EmployeeID
            Dim cnEmployees As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnEmployees.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnEmployees)
            Dim dtrEmployees As System.Data.OleDb.OleDbDataReader
            dtrEmployees = myCommand.ExecuteReader()
            If dtrEmployees.Read Then
                GetEmployeeName = dtrEmployees("FirstName") & " " & dtrEmployees("LastName")
            End If
            dtrEmployees.Close()
            cnEmployees.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as GetServiceName below, except that an unmatched ID gives "Unknown" rather than
    ''' "", and an ID of 0 is still queried.
    ''' </summary>
    Function GetServiceNameName(ByVal ServiceID As Integer)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetServiceNameName = "Unknown"
        Try
            Dim strSQL As String
            strSQL = "Select ID, ItemName from ItemsMain where ID=" & ServiceID
            Dim cnItems As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnItems.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnItems)
            Dim dtrItems As System.Data.OleDb.OleDbDataReader
            dtrItems = myCommand.ExecuteReader()
            If dtrItems.Read Then
                GetServiceNameName = dtrItems("ItemName")
            End If
            dtrItems.Close()
            cnItems.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' One-argument overload that finds ItemsMain.ItemName by ItemCode. The code is sent as a text
    ''' parameter, so Nothing becomes "".
    ''' </summary>
    Function GetItemName(ByVal ItemCode)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetItemName = "Unknown"
        Try
            Dim strSQL As String
            strSQL = "Select ID, ItemName from ItemsMain where ItemCode=?"
            Dim cnItems As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnItems.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnItems)
            myCommand.Parameters.AddWithValue("?", "" & ItemCode)
            Dim dtrItems As System.Data.OleDb.OleDbDataReader
            dtrItems = myCommand.ExecuteReader()
            If dtrItems.Read Then
                GetItemName = dtrItems("ItemName")
            End If
            dtrItems.Close()
            cnItems.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Reads one numeric field from any table by ID. TableName and FieldName go into the SQL text,
    ''' so they must be real table and column names. Values pass through Val, so "12.5" gives 12.5
    ''' and null gives 0.
    ''' </summary>
    Function GetNumberValue(ByVal TableName As String, ByVal FieldName As String, ByVal ID As Integer)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetNumberValue = 0
        Try
            Dim strSQL As String
            strSQL = "Select ID, " & FieldName & " from " & TableName & " where ID=" & ID
            Dim cnVar As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnVar.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnVar)
            Dim dtrVar As System.Data.OleDb.OleDbDataReader
            dtrVar = myCommand.ExecuteReader()
            If dtrVar.Read Then
                GetNumberValue = Val("" & dtrVar(FieldName))
            End If
            dtrVar.Close()
            cnVar.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Text counterpart of GetNumberValue: a null field or a missing row gives "".
    ''' </summary>
    Function GetStringValue(ByVal TableName As String, ByVal FieldName As String, ByVal ID As Integer)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetStringValue = ""
        Try
            Dim strSQL As String
            strSQL = "Select ID, " & FieldName & " from " & TableName & " where ID=" & ID
            Dim cnVar As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnVar.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnVar)
            Dim dtrVar As System.Data.OleDb.OleDbDataReader
            dtrVar = myCommand.ExecuteReader()
            If dtrVar.Read Then
                GetStringValue = "" & dtrVar(FieldName)
            End If
            dtrVar.Close()
            cnVar.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Gets CompanyName from CustomersMain, passing the ID as a text parameter, and defaults to
    ''' "Unknown".
    ''' </summary>
    Function GetCompanyName(ByVal CustomerID)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetCompanyName = "Unknown"
        Try
            Dim strSQL As String
            strSQL = "Select ID, CompanyName from CustomersMain where ID=?"
            Dim cnCustomers As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnCustomers.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnCustomers)
            myCommand.Parameters.AddWithValue("?", "" & CustomerID)
            Dim dtrCustomers As System.Data.OleDb.OleDbDataReader
            dtrCustomers = myCommand.ExecuteReader()
            If dtrCustomers.Read Then
                GetCompanyName = dtrCustomers("CompanyName")
            End If
            dtrCustomers.Close()
            cnCustomers.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID of the first supplier whose CompanyName equals the given name, or 0.
    ''' </summary>
    Function GetSupplierID(ByVal SupplierName)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetSupplierID = 0
        Try
            Dim strSQL As String
            strSQL = "Select ID from SuppliersMain where CompanyName=?"
            Dim cnSuppliers As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnSuppliers.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnSuppliers)
            myCommand.Parameters.AddWithValue("?", "" & SupplierName)
            Dim dtrSuppliers As System.Data.OleDb.OleDbDataReader
            dtrSuppliers = myCommand.ExecuteReader()
            If dtrSuppliers.Read Then
                GetSupplierID = dtrSuppliers("ID")
            End If
            dtrSuppliers.Close()
            cnSuppliers.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' A SupplierID of 0 returns "" at once without opening a connection.
    ''' </summary>
    Function GetSupplierName(ByVal SupplierID As Integer)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetSupplierName = ""
        If Not SupplierID = 0 Then
            Try
                Dim strSQL As String
                strSQL = "Select CompanyName from SuppliersMain where ID=" & SupplierID
                Dim cnSuppliers As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
                cnSuppliers.Open()
                Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnSuppliers)
                Dim dtrSuppliers As System.Data.OleDb.OleDbDataReader
                dtrSuppliers = myCommand.ExecuteReader()
                If dtrSuppliers.Read Then
                    GetSupplierName = dtrSuppliers("CompanyName")
                End If
                dtrSuppliers.Close()
                cnSuppliers.Close()
            Catch ex As Exception
                LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
            End Try
        End If
    End Function
    ''' <summary>
    ''' Copies only when NewCopy does not exist yet, so an existing file is never overwritten.
    ''' Errors from File.Copy, such as a missing source, are not caught and reach the caller. The
    ''' return value is always "".
    ''' </summary>
    Function CopyFile(ByVal FileToCopy As String, ByVal NewCopy As String)
        CopyFile = ""
        If Not File.Exists(NewCopy) Then
            File.Copy(FileToCopy, NewCopy)
        End If
    End Function
    ''' <summary>
    ''' Blocks the calling thread for whole seconds: 2 gives Thread.Sleep(2000), and 0 just yields
    ''' the current time slice.
    ''' </summary>
    Function PauseTime(ByVal Seconds As Long)
        PauseTime = 0
        Thread.Sleep(Seconds * 1000)
    End Function
    ''' <summary>
    ''' Drops the table. If DROP TABLE fails for any reason, it falls back to deleting all rows
    ''' through TruncateTable, which logs its own failure.
    ''' </summary>
    Public Sub PublicDropTable(ByVal TableName As String)
        Try
            strSQL = "DROP TABLE " & TableName
            Dim cnVar As New OleDb.OleDbConnection
            Dim myCommand As New OleDbCommand
            cnVar = New OleDb.OleDbConnection(strPublicConnectionString)
            cnVar.Open()
            myCommand = New OleDbCommand(strSQL, cnVar)
            myCommand.ExecuteNonQuery()
            cnVar.Close()
        Catch ex As Exception
            TruncateTable(TableName)
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row with DELETE and keeps the table itself.
    ''' </summary>
    Public Sub TruncateTable(ByVal TableName As String)
        Try
            strSQL = "DELETE from " & TableName
            Dim cnVar As New OleDb.OleDbConnection
            Dim myCommand As New OleDbCommand
            cnVar = New OleDb.OleDbConnection(strPublicConnectionString)
            cnVar.Open()
            myCommand = New OleDbCommand(strSQL, cnVar)
            myCommand.ExecuteNonQuery()
            cnVar.Close()
        Catch ex As Exception
            LogError("modUtils: " & System.Reflection.MethodBase.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Untyped overload. An Integer argument binds to the earlier version, so this one receives
    ''' other argument types, such as Object or Long. It returns FullName, or "" for ID 0 or no
    ''' match.
    ''' </summary>
    Function GetEmployeeName(ByVal EmployeeID)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetEmployeeName = ""
        If EmployeeID <> 0 Then
            Try
                Dim strSQL As String
                strSQL = "Select FullName from EmployeesMain where ID=?"
                Dim cnEmployees As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
                cnEmployees.Open()
                Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnEmployees)
                ' OleDb parameters are positional, so the "?" name is only a label. CInt sends the
                ' ID as an integer.
                myCommand.Parameters.AddWithValue("?", CInt(EmployeeID))
                Dim dtrEmployees As System.Data.OleDb.OleDbDataReader
                dtrEmployees = myCommand.ExecuteReader()
                If dtrEmployees.Read Then
                    GetEmployeeName = dtrEmployees("FullName")
                End If
                dtrEmployees.Close()
                cnEmployees.Close()
            Catch ex As Exception
                LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
            End Try
        End If
    End Function
    ''' <summary>
    ''' Reverse of the FullName lookup: returns the first employee ID whose FullName matches, or 0.
    ''' </summary>
    Function GetEmployeeID(ByVal EmployeeName)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetEmployeeID = 0
        Try
            Dim strSQL As String
            strSQL = "Select ID from EmployeesMain where FullName=?"
            Dim cnEmployees As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnEmployees.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnEmployees)
            myCommand.Parameters.AddWithValue("?", "" & EmployeeName)
            Dim dtrEmployees As System.Data.OleDb.OleDbDataReader
            dtrEmployees = myCommand.ExecuteReader()
            If dtrEmployees.Read Then
                GetEmployeeID = dtrEmployees("ID")
            End If
            dtrEmployees.Close()
            cnEmployees.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Finds an item's ID by exact ItemName and returns 0 when no item has that name.
    ''' </summary>
    Function GetServiceID(ByVal ServiceName As String) As Integer
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetServiceID = 0
        Try
            Dim strSQL As String
            strSQL = "Select ID, ItemName from ItemsMain where ItemName=?"
            Dim cnServices As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnServices.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnServices)
            myCommand.Parameters.AddWithValue("?", "" & ServiceName)
            Dim dtrServices As System.Data.OleDb.OleDbDataReader
            dtrServices = myCommand.ExecuteReader()
            If dtrServices.Read Then
                GetServiceID = dtrServices("ID")
            End If
            dtrServices.Close()
            cnServices.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' An ID of 0 returns "" before any query runs.
    ''' </summary>
    Function GetServiceName(ByVal ID As Integer)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetServiceName = ""
        If ID = 0 Then
            Exit Function
        End If
        Try
            Dim strSQL As String
            strSQL = "Select ItemName from ItemsMain where ID=" & ID
            Dim cnServices As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnServices.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnServices)
            Dim dtrServices As System.Data.OleDb.OleDbDataReader
            dtrServices = myCommand.ExecuteReader()
            If dtrServices.Read Then
                GetServiceName = dtrServices("ItemName")
            End If
            dtrServices.Close()
            cnServices.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Reads the field from the first row of Table with no filter, so it suits single-row settings
    ''' tables. A null field, an empty table or an error returns False.
    ''' </summary>
    Function GetBooleanSetting(ByVal Table As String, ByVal FieldName As String)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetBooleanSetting = False
        Try
            Dim strSQL As String
            strSQL = "Select " & FieldName & " from " & Table
            Dim cnVar As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnVar.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnVar)
            Dim dtrVar As System.Data.OleDb.OleDbDataReader
            dtrVar = myCommand.ExecuteReader()
            If dtrVar.Read Then
                If IsDBNull(dtrVar(FieldName)) Then
                    ' The reader and connection are closed here because Exit Function skips the
                    ' close calls below.
                    dtrVar.Close()
                    cnVar.Close()
                    Exit Function
                End If
                ' The function has no declared return type, so the field value is returned as
                ' read, without conversion to Boolean.
                GetBooleanSetting = dtrVar(FieldName)
            End If
            dtrVar.Close()
            cnVar.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Numeric counterpart of GetBooleanSetting that goes through Val. It returns the first row's
    ''' field, with 0 for null, an empty table or an error.
    ''' </summary>
    Function GetNumberSetting(ByVal Table As String, ByVal FieldName As String)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetNumberSetting = 0
        Try
            Dim strSQL As String
            strSQL = "Select " & FieldName & " from " & Table
            Dim cnVar As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnVar.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnVar)
            Dim dtrVar As System.Data.OleDb.OleDbDataReader
            dtrVar = myCommand.ExecuteReader()
            If dtrVar.Read Then
                GetNumberSetting = Val("" & dtrVar(FieldName))
            End If
            dtrVar.Close()
            cnVar.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Writes Value as a text parameter into FieldName on every Settings2 row, since the update has
    ''' no WHERE clause.
    ''' </summary>
    Sub WriteSettings2(ByVal FieldName As String, ByVal Value As String)
        Try
            Dim cnCustomers As New OleDb.OleDbConnection(strPublicConnectionString)
            Dim myCommand As OleDbCommand
            Dim strSQL As String
            strSQL = "Update Settings2 SET " & FieldName & " = ?"
            myCommand = New OleDbCommand(strSQL, cnCustomers)
            myCommand.Parameters.AddWithValue("?", "" & Value)
            cnCustomers.Open()
            myCommand.ExecuteNonQuery()
            cnCustomers.Close()
        Catch ex As Exception
            strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
            LogError("modUtils:" & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Reads FieldName from the first Settings2 row as text, giving "" when the field is empty or
    ''' null or the read fails.
    ''' </summary>
    Function GetSettings2(ByVal FieldName As String)
        GetSettings2 = ""
        Try
            Dim strSQL As String
            strSQL = "Select ID, " & FieldName & " from Settings2"
            Dim cnVar As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnVar.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnVar)
            Dim dtrVar As System.Data.OleDb.OleDbDataReader
            dtrVar = myCommand.ExecuteReader()
            If dtrVar.Read Then
                GetSettings2 = "" & dtrVar(FieldName)
            End If
            dtrVar.Close()
            cnVar.Close()
        Catch ex As Exception
            strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
            LogError("modUtils:" & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Text version of GetNumberSetting that returns "" for null, no row or an error.
    ''' CheckEmailSettings relies on that empty result.
    ''' </summary>
    Function GetStringSetting(ByVal Table As String, ByVal FieldName As String)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetStringSetting = ""
        Try
            Dim strSQL As String
            strSQL = "Select " & FieldName & " from " & Table
            Dim cnVar As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnVar.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnVar)
            Dim dtrVar As System.Data.OleDb.OleDbDataReader
            dtrVar = myCommand.ExecuteReader()
            If dtrVar.Read Then
                GetStringSetting = "" & dtrVar(FieldName)
            End If
            dtrVar.Close()
            cnVar.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Writes the new number straight into the SQL text for every SettingsMain row. For
    ''' "CurrentPaymoverOrderID" and 42 the statement is "Update SettingsMain SET
    ''' CurrentPaymoverOrderID = 42". RunSQL logs failures.
    ''' </summary>
    Sub IncrementOrderNumber(ByVal FieldName As Object, ByVal NewOrderNumber As Object)
        Dim strSQL As String
        strSQL = "Update SettingsMain SET " & FieldName & " = " & NewOrderNumber
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Builds two-letter initials from the first characters of FirstName and LastName, so "Ann" and
    ''' "Lee" give "AL". ID 0 returns "" without a query.
    ''' </summary>
    Function GetEmployeeInitials(ByVal EmployeeID As Integer)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetEmployeeInitials = ""
        If EmployeeID = 0 Then
            Exit Function
        End If
        Try
            Dim strSQL As String
            strSQL = "Select FirstName, LastName from EmployeesMain where ID=" & EmployeeID
            Dim cnEmployees As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnEmployees.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnEmployees)
            Dim dtrEmployees As System.Data.OleDb.OleDbDataReader
            dtrEmployees = myCommand.ExecuteReader()
            If dtrEmployees.Read Then
                ' Left on an empty name returns "", so an empty first name leaves only the last
                ' initial.
                GetEmployeeInitials = Left(dtrEmployees("FirstName"), 1)
                GetEmployeeInitials = GetEmployeeInitials + Left(dtrEmployees("LastName"), 1)
            End If
            dtrEmployees.Close()
            cnEmployees.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Two-argument overload whose table and column come from ItemType. "Labor" reads LaborName
    ''' from LaborMain, and any other type gets an "s" on the table, so "Part" reads PartName from
    ''' PartsMain.
    ''' </summary>
    Function GetItemName(ByVal ItemType As String, ByVal ItemCode As String)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetItemName = ""

        Dim LookInTable As String
        If ItemType = "Labor" Then
            LookInTable = "Labor"
        Else
            LookInTable = ItemType & "s"
        End If
        Try
            Dim strSQL As String
            ' ItemType becomes part of both the column name and the table name, so it must match
            ' them exactly.
            strSQL = "Select " & ItemType & "Name from " & LookInTable & "Main where ItemCode=?"
            Dim cnItems As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnItems.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnItems)
            myCommand.Parameters.AddWithValue("?", "" & ItemCode)
            Dim dtrItems As System.Data.OleDb.OleDbDataReader
            dtrItems = myCommand.ExecuteReader()
            If dtrItems.Read Then
                GetItemName = dtrItems(ItemType & "Name")
            End If
            dtrItems.Close()
            cnItems.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Reads a SettingsMain column by name from the first row. A name the query doesn't return
    ''' raises an error that is logged, leaving "".
    ''' </summary>
    Function GetTextSetting(ByVal FieldName)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetTextSetting = ""
        Try
            Dim strSQL As String
            strSQL = "Select * from SettingsMain"
            Dim cnSettings As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnSettings.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnSettings)
            Dim dtrSettings As System.Data.OleDb.OleDbDataReader
            dtrSettings = myCommand.ExecuteReader()
            If dtrSettings.Read Then
                GetTextSetting = "" & dtrSettings.Item(FieldName)
            End If
            dtrSettings.Close()
            cnSettings.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Updates the field on every row of Tablename, with Value as a text parameter. Only the value
    ''' is parameterised; the names are placed in the SQL.
    ''' </summary>
    Sub WriteTextSetting(ByVal Tablename As String, ByVal Fieldname As String, ByVal Value As String)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        Try
            Dim strSQL As String
            Dim cnSettings As New OleDb.OleDbConnection
            Dim myCommand As New OleDbCommand
            cnSettings = New OleDb.OleDbConnection(strPublicConnectionString)
            cnSettings.Open()

            strSQL = "Update " & Tablename & " SET " & Fieldname & " = ?"
            myCommand = New OleDbCommand(strSQL, cnSettings)
            myCommand.Parameters.AddWithValue("?", "" & Value)

            myCommand.ExecuteNonQuery()
            cnSettings.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Writes the number as a quoted literal in invariant culture, so 1234.5 is sent as '1234.5'
    ''' even where the local decimal separator is a comma. Every row of Tablename is updated, and
    ''' RunSQL logs failures.
    ''' </summary>
    Sub WriteNumberValue(ByVal Tablename As String, ByVal Fieldname As String, ByVal Value As Double)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        Dim strSQL As String

        strSQL = "Update " & Tablename & " SET " & Fieldname & " = '" & Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    Sub WriteBooleanValue(ByVal Tablename As String, ByVal Fieldname As String, ByVal Value As Boolean)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        Dim strSQL As String

        ' The Boolean becomes text in quotes, so True gives SET Field = 'True'. Every row is
        ' updated.
        strSQL = "Update " & Tablename & " SET " & Fieldname & " = '" & Value & "'"
        RunSQL(strSQL, "modUtils:" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Returns the whole file as text. On any error it returns "" and puts the exception message in
    ''' ErrInfo, which is left unchanged on success.
    ''' </summary>
    Function GetFileContents(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String
        Dim strContents As String
        Dim objReader As StreamReader
        strContents = ""
        Try
            objReader = New StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
            Return strContents
        Catch Ex As Exception
            ' Handle errors here
            ErrInfo = Ex.Message
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Writes strData to FullPath, replacing any existing content because StreamWriter opens the
    ''' file for overwrite. It returns True on success; on failure it returns False and sets
    ''' ErrInfo.
    ''' </summary>
    Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False
        Dim objWriter As StreamWriter
        Try
            objWriter = New StreamWriter(FullPath)
            objWriter.Write(strData)
            objWriter.Close()
            bAns = True
        Catch Ex As Exception
            ' Handle errors here
            ErrInfo = Ex.Message
        End Try
        Return bAns
    End Function
    ''' <summary>
    ''' Returns the on-hand quantity at one of five locations for a part found by ItemCode. The
    ''' filter appends the numeric value of ItemTypes.Parts. A PartLocation outside 1 to 5, no match
    ''' or an error gives 0.
    ''' </summary>
    Function GetLocationPartQty(ByVal ItemCode, ByVal PartLocation)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetLocationPartQty = 0
        Try
            Dim strSQL As String
            strSQL = "Select ID, Loc1QtyOnHand, Loc2QtyOnHand, Loc3QtyOnHand, Loc4QtyOnHand, Loc5QtyOnHand from ItemsMain where ItemCode=? and ItemType=" & ItemTypes.Parts
            Dim cnItems As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnItems.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnItems)
            myCommand.Parameters.AddWithValue("?", "" & ItemCode)
            Dim dtrItems As System.Data.OleDb.OleDbDataReader
            dtrItems = myCommand.ExecuteReader()
            If dtrItems.Read Then
                If PartLocation = 1 Then
                    GetLocationPartQty = Val("" & dtrItems("Loc1QtyOnHand"))
                ElseIf PartLocation = 2 Then
                    GetLocationPartQty = Val("" & dtrItems("Loc2QtyOnHand"))
                ElseIf PartLocation = 3 Then
                    GetLocationPartQty = Val("" & dtrItems("Loc3QtyOnHand"))
                ElseIf PartLocation = 4 Then
                    GetLocationPartQty = Val("" & dtrItems("Loc4QtyOnHand"))
                ElseIf PartLocation = 5 Then
                    GetLocationPartQty = Val("" & dtrItems("Loc5QtyOnHand"))
                End If
            End If
            dtrItems.Close()
            cnItems.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Checks the email address first and then the SMTP host. It returns False and shows a single
    ''' message for the first one that is empty, and returns True when both are filled. Each
    ''' GetStringSetting call overwrites strPublicProcedureName.
    ''' </summary>
    Function CheckEmailSettings()
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        CheckEmailSettings = True
        Dim strCompanyEmailAddress As String = GetStringSetting("SettingsMain", "EmailAddress")
        Dim strOutgoingSMTPServer As String = GetStringSetting("SettingsMain", "SMTPHOST")
        Dim strEmailPassword As String = GetStringSetting("SettingsMain", "EmailPassword")

        If strCompanyEmailAddress = "" Then
            CheckEmailSettings = False
            MsgBox("Invalid Company Email Address." & vbNewLine & "Click Tools/Settings to change.")
        ElseIf strOutgoingSMTPServer = "" Then
            CheckEmailSettings = False
            MsgBox("Invalid Outgoing Mail Server." & vbNewLine & "Click Tools/Settings to change.")
        End If
    End Function
    Sub ContactTechSupport()
        ' Opens the support web page through DisplayURL, which shows a message instead of throwing
        ' if it cannot.
        DisplayURL("http://support.larkfieldsoft.example")
    End Sub
    ''' <summary>
    ''' Reads the Settings2 LD2 value and runs it through Dcrypt. When the result is exactly
    ''' "trial", frmUnregisteredSoftware is shown modally. The result stays in the module's
    ''' strAppType.
    ''' </summary>
    Sub CheckIfTrial()
        Dim NcryptDcrypt As New renveNix.NcryptDcrypt

        strAppType = GetSettings2("LD2")

        strAppType = NcryptDcrypt.Dcrypt(strAppType)
        If strAppType = "trial" Then
            frmUnregisteredSoftware.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Opens Manual.pdf through RunExternalProgram, which shows a message if the file cannot be
    ''' started.
    ''' </summary>
    Sub ShowManual()
        RunExternalProgram("Manual.pdf")
    End Sub
    ''' <summary>
    ''' Asks whether to give feedback, with a title that depends on Demo, and opens the feedback
    ''' page only when Yes is chosen.
    ''' </summary>
    Sub SendFeedbackRoutine(ByVal Demo As Boolean)
        Dim strMessage As String
        Dim strStatus As String
        If Demo Then
            strStatus = "Larkfield Demonstration Software Feedback"
        Else
            strStatus = "Larkfield Software Feedback"
        End If
        strMessage = MsgBox("Would you like to give Feedback on our Software?", MsgBoxStyle.YesNo, strStatus)
        If strMessage = vbYes Then
            DisplayURL("http://feedback.larkfieldsoft.example/Tickets/Submit")
        End If
    End Sub
    ''' <summary>
    ''' Passes the URL to Process.Start so the default handler opens it. Any failure shows a message
    ''' instead of throwing.
    ''' </summary>
    Sub DisplayURL(ByVal URL As String)
        Try
            System.Diagnostics.Process.Start(URL)
        Catch
            MsgBox("Cannot find website requested.", MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a file or program through Process.Start. A missing file shows a message rather than
    ''' throwing.
    ''' </summary>
    Sub RunExternalProgram(ByVal FileName As String)
        Try
            System.Diagnostics.Process.Start(FileName)
        Catch
            MsgBox("Cannot find file requested.", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Shows an information message that the feature is not available in this edition.
    ''' </summary>
    Sub ThisFeatureDisabledInExpressVersion()
        MsgBox("This feature is disabled in the Express version." & vbNewLine _
        & "Please go to www.larkfieldsoft.example to obtain an upgrade.", MsgBoxStyle.Information)
    End Sub
    Function CreateAccessDatabase(ByVal DatabaseFullPath As String) As Boolean
        CreateAccessDatabase = True
        Exit Function
    End Function
    Public Function CheckInternetConnection() As Boolean
        CheckInternetConnection = True
        Exit Function
    End Function
    ''' <summary>
    ''' Same placeholder-row method as GetMainIDNoAppID, but it runs the insert on its own
    ''' connection and logs an insert failure here. The lookup still runs afterwards and returns 0
    ''' when no row holds "*" plus the login ID.
    ''' </summary>
    Public Function GetMainID(ByVal TableName As String, ByVal FieldName As String) As Object
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GetMainID = 0
        Try
            Dim cnVar As New OleDb.OleDbConnection(strPublicConnectionString)
            Dim strSQL As String
            strSQL = "Insert into " & TableName & " ("
            strSQL = strSQL & FieldName & ""
            strSQL = strSQL & ") Values ( "
            ' The marker is "*" followed by the login ID, e.g. '*JS', and must match the text the
            ' select below looks for.
            strSQL = strSQL & "'" & "*" & strPublicLoginID & "'"
            strSQL = strSQL & ")"
            Dim myCommand As New OleDbCommand(strSQL, cnVar)
            cnVar.Open()
            myCommand.ExecuteNonQuery()
            cnVar.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
        ' A zero-second pause, so the lookup starts right after the insert.
        PauseTime(0)
        Try
            Dim strSQL As String
            strSQL = "select ID from " & TableName & " where " & FieldName & "='" & "*" & strPublicLoginID & "'"
            Dim cnVar As New OleDb.OleDbConnection(strPublicConnectionString)
            cnVar.Open()
            Dim myCommand As New OleDbCommand(strSQL, cnVar)
            Dim dtrVar As OleDbDataReader
            dtrVar = myCommand.ExecuteReader()
            If dtrVar.Read Then
                GetMainID = dtrVar("ID")
            End If
            dtrVar.Close()
            cnVar.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Returns UsersLoggedIn from the first LiveLogins row plus one, without writing it back. It
    ''' returns 0 when the table is empty or the query fails.
    ''' </summary>
    Function IncrementLogins()
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        IncrementLogins = 0
        Try
            Dim strSQL As String
            strSQL = "Select * from LiveLogins"
            Dim cnLiveLogins As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnLiveLogins.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnLiveLogins)
            Dim dtrLiveLogins As System.Data.OleDb.OleDbDataReader
            dtrLiveLogins = myCommand.ExecuteReader()
            If dtrLiveLogins.Read Then
                IncrementLogins = dtrLiveLogins("UsersLoggedIn") + 1
            End If
            dtrLiveLogins.Close()
            cnLiveLogins.Close()
        Catch ex As Exception
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Replaces blank or whitespace-only text with "." and returns anything else unchanged, so "  "
    ''' gives "." and "Cut" gives "Cut".
    ''' </summary>
    Function FormatForOrderReport(ByVal TextToFormat) As Object
        FormatForOrderReport = TextToFormat
        If Trim(TextToFormat) = "" Then
            FormatForOrderReport = "."
        End If
    End Function
    ''' <summary>
    ''' Empties the table with TRUNCATE TABLE. A failure closes the connection and shows the
    ''' exception text in a message box without logging.
    ''' </summary>
    Public Sub PublicTruncateTable(ByVal TableName As String)
        Dim cnData As New OleDb.OleDbConnection
        Try
            Dim myCommand As New OleDb.OleDbCommand
            Dim strSQL As String
            strSQL = "TRUNCATE TABLE " & TableName
            cnData = New OleDb.OleDbConnection(strPublicConnectionString)
            myCommand = New OleDb.OleDbCommand(strSQL, cnData)
            cnData.Open()
            myCommand = New OleDb.OleDbCommand(strSQL, cnData)
            myCommand.ExecuteNonQuery()
            cnData.Close()
        Catch ex As Exception
            cnData.Close()
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Weekday counts from Sunday by default, so 1 is Sunday and 7 is Saturday.
    ''' </summary>
    Private Function GetDayName(ByVal OnlineDate As Date)
        GetDayName = ""
        If Weekday(OnlineDate) = 1 Then
            GetDayName = "Sunday"
        ElseIf Weekday(OnlineDate) = 2 Then
            GetDayName = "Monday"
        ElseIf Weekday(OnlineDate) = 3 Then
            GetDayName = "Tuesday"
        ElseIf Weekday(OnlineDate) = 4 Then
            GetDayName = "Wednesday"
        ElseIf Weekday(OnlineDate) = 5 Then
            GetDayName = "Thursday"
        ElseIf Weekday(OnlineDate) = 6 Then
            GetDayName = "Friday"
        ElseIf Weekday(OnlineDate) = 7 Then
            GetDayName = "Saturday"
        End If
    End Function
    ''' <summary>
    ''' Drops the seconds from a 10- or 11-character time. For "10:30:00 AM" the first 5 characters
    ''' "10:30" join the last 3, " AM", to give "10:30 AM", and "9:30:00 AM" gives "9:30 AM". Other
    ''' lengths come back unchanged.
    ''' </summary>
    Function FormatTime(ByVal TimeToFormat As String)
        If Len(TimeToFormat) = 11 Or Len(TimeToFormat) = 10 Then
            Dim strLeft As String
            strLeft = ""
            If Len(TimeToFormat) = 11 Then
                strLeft = Left(TimeToFormat, 5)
            ElseIf Len(TimeToFormat) = 10 Then
                strLeft = Left(TimeToFormat, 4)
            End If

            Dim strRight As String
            strRight = Right(TimeToFormat, 3)
            FormatTime = strLeft & strRight
        Else
            FormatTime = TimeToFormat
        End If
    End Function
    ''' <summary>
    ''' Strips spaces and each listed punctuation mark, so "O'Brien, Ann" becomes "OBrienAnn".
    ''' Letters, digits and characters not listed, such as "-" and "_", are kept.
    ''' </summary>
    Function RemoveNonAlpha(ByVal strString As String)
        RemoveNonAlpha = strString
        RemoveNonAlpha = Replace(RemoveNonAlpha, " ", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, ",", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, ".", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "<", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, ">", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "?", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "/", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, ";", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, ":", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "'", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "{", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "[", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "]", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "}", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "|", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "\", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "=", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "+", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "`", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "~", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "!", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "@", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "#", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "$", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "%", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "^", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "&", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "*", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, "(", "")
        RemoveNonAlpha = Replace(RemoveNonAlpha, ")", "")
    End Function
    ''' <summary>
    ''' Public counterpart of GetDayName with the same Sunday-first mapping.
    ''' </summary>
    Function DayName(ByVal DateToTranslate As Date)
        DayName = ""
        If Weekday(DateToTranslate) = 1 Then
            DayName = "Sunday"
        ElseIf Weekday(DateToTranslate) = 2 Then
            DayName = "Monday"
        ElseIf Weekday(DateToTranslate) = 3 Then
            DayName = "Tuesday"
        ElseIf Weekday(DateToTranslate) = 4 Then
            DayName = "Wednesday"
        ElseIf Weekday(DateToTranslate) = 5 Then
            DayName = "Thursday"
        ElseIf Weekday(DateToTranslate) = 6 Then
            DayName = "Friday"
        ElseIf Weekday(DateToTranslate) = 7 Then
            DayName = "Saturday"
        End If
    End Function
    ''' <summary>
    ''' Builds an ID from the login ID joined to the current date-time text, with "/", ":" and
    ''' spaces removed. A three-digit random number and the program-wide counter are then appended.
    ''' Rnd is in [0, 1), so the random part is 1 to 100, and with random 7 and counter 12 the
    ''' suffix is "00712".
    ''' </summary>
    Function CreateUniqueID()
        ' The counter goes up on every call and is always the last part of the ID.
        intPublicUniqueIDCounter = intPublicUniqueIDCounter + 1
        Dim intValue As Integer
        CreateUniqueID = strPublicLoginID & Date.Now
        CreateUniqueID = Replace(CreateUniqueID, "/", "")
        CreateUniqueID = Replace(CreateUniqueID, ":", "")
        CreateUniqueID = Replace(CreateUniqueID, " ", "")
        ' Randomize reseeds from the system timer before each draw.
        Randomize()
        intValue = Int((100 * Rnd()) + 1)
        CreateUniqueID = CreateUniqueID & Format(intValue, "000") & CStr(intPublicUniqueIDCounter)
        Return CreateUniqueID
    End Function
    ''' <summary>
    ''' Updates one field of the row with the given ID. OleDb parameters are positional, so Value
    ''' must be added before ID to match the order of the two "?" marks.
    ''' </summary>
    Sub WriteTextValue(ByVal TableName As String, ByVal FieldName As String, ByVal Value As String, ByVal ID As Integer)
        Try
            strSQL = "Update " & TableName & " SET " & FieldName & " = ? where ID=?"
            Dim cnData As New OleDb.OleDbConnection(strPublicConnectionString)
            Dim myCommand As New OleDbCommand(strSQL, cnData)
            myCommand.Parameters.AddWithValue("?", "" & Value)
            myCommand.Parameters.AddWithValue("?", ID)
            cnData.Open()
            myCommand.ExecuteNonQuery()
            cnData.Close()
        Catch ex As Exception
            strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
            LogError("modUtils:" & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Sub
    ''' <summary>
    ''' Compares the EmployeesMain row count with the limit for strPublicAppType: 1 for Uno, 3 for
    ''' Lite and Express, and 100 for Pro. "trial" skips the check. Over the limit it warns and sets
    ''' the frmMain compliance timer to 30 seconds; otherwise it sets the timer to 10 minutes.
    ''' </summary>
    Sub LicenceComplianceCheckEmployeeCount()
        Dim intNumberOfLicensedEmployees As Integer
        If strPublicAppType = "trial" Then
            Exit Sub
        Else
            If strPublicAppType = "Lite" Then
                intNumberOfLicensedEmployees = 3
            ElseIf strPublicAppType = "Uno" Then
                intNumberOfLicensedEmployees = 1
            ElseIf strPublicAppType = "Express" Then
                intNumberOfLicensedEmployees = 3
            ElseIf strPublicAppType = "Pro" Then
                intNumberOfLicensedEmployees = 100
            End If
            Dim intNumberOfEmployeesInDatabase As Integer = DBGetSet.GetRecordCount("select ID from EmployeesMain")
            If intNumberOfEmployeesInDatabase > intNumberOfLicensedEmployees Then
                MsgBox("You have entered " & intNumberOfEmployeesInDatabase & " Employees." & vbNewLine _
                       & "Your license allows you up to " & intNumberOfLicensedEmployees & " Employee(s)." & vbNewLine _
                       & "Please contact larkfieldsoft.example to upgrade your license.")
                ' Only the interval changes here; the timer's Enabled state is left as it was.
                frmMain.timLicenseCompliance.Interval = 30000
            Else
                frmMain.timLicenseCompliance.Interval = 600000
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for products and services: Parts plus Labor rows in ItemsMain are counted
    ''' against 50 for Lite, 150 for Uno, 250 for Express and 10000 for Pro. Unlike the employee
    ''' check, this one also enables the timer when over the limit and disables it otherwise.
    ''' </summary>
    Sub LicenceComplianceCheckProductServiceCount()
        Dim intNumberOfLicensedProductsServices As Integer
        If strPublicAppType = "trial" Then
            Exit Sub
        Else
            If strPublicAppType = "Lite" Then
                intNumberOfLicensedProductsServices = 50
            ElseIf strPublicAppType = "Uno" Then
                intNumberOfLicensedProductsServices = 150
            ElseIf strPublicAppType = "Express" Then
                intNumberOfLicensedProductsServices = 250
            ElseIf strPublicAppType = "Pro" Then
                intNumberOfLicensedProductsServices = 10000
            End If
            Dim intProductsServicesInDatabase As Integer = 0
            intProductsServicesInDatabase = DBGetSet.GetRecordCount("select ID from ItemsMain where ItemType=" & ItemTypes.Parts)
            intProductsServicesInDatabase = intProductsServicesInDatabase + DBGetSet.GetRecordCount("select ID from ItemsMain where ItemType=" & ItemTypes.Labor)

            ' Example: Lite with 40 parts and 15 labor items has 55 rows, which is above 50, so
            ' the warning shows.
            If intProductsServicesInDatabase > intNumberOfLicensedProductsServices Then
                MsgBox("You have entered " & intProductsServicesInDatabase & " Products/Services." & vbNewLine _
                       & "Your license allows you up to " & intNumberOfLicensedProductsServices & " Products/Services." & vbNewLine _
                       & "Please contact larkfieldsoft.example to upgrade your license.")
                frmMain.timLicenseCompliance.Enabled = True
                frmMain.timLicenseCompliance.Interval = 30000
            Else
                frmMain.timLicenseCompliance.Enabled = False
                frmMain.timLicenseCompliance.Interval = 600000
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Converts points to money by dividing by the RedemptionPoint setting before FormatNumber2, so
    ''' 250 points at 100 per unit gives 2.5. A setting of 0 returns 0 without dividing.
    ''' </summary>
    Function GetDollarAmountOfLoyaltyPoints(ByVal NumberOfPoints As Integer) As Double
        GetDollarAmountOfLoyaltyPoints = 0
        Dim intRedemptionPoint As Integer = 0
        intRedemptionPoint = GetNumberSetting("SettingsMain", "RedemptionPoint")
        If intRedemptionPoint <> 0 Then GetDollarAmountOfLoyaltyPoints = FormatNumber2(NumberOfPoints / intRedemptionPoint)
    End Function
    ''' <summary>
    ''' Nets a customer's points: unexpired awarded points minus all redeemed points. With 500
    ''' awarded and 200 redeemed the result is 300. SUM over no rows is null, which Val turns into
    ''' 0.
    ''' </summary>
    Function GetNumberOfLoyaltyPointsForThisCustomer(ByVal CustomerID As Integer) As Integer
        GetNumberOfLoyaltyPointsForThisCustomer = 0
        Try
            Dim strSQL As String
            ' Only awarded rows whose ExpireDate is greater than the quoted MakeUSDate string for
            ' today are counted. The redeemed rows below are not filtered by date.
            strSQL = "select SUM(PointsAwarded) as Points from LoyaltyPointsMain where CustomerID=" & CustomerID & " and '" & TranslateDates.MakeUSDate(Date.Now.ToShortDateString) & "' < ExpireDate"
            Dim cnPoints As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnPoints.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnPoints)
            Dim dtrPoints As System.Data.OleDb.OleDbDataReader
            dtrPoints = myCommand.ExecuteReader()
            If dtrPoints.Read Then
                GetNumberOfLoyaltyPointsForThisCustomer = Val("" & dtrPoints("Points"))
            End If
            dtrPoints.Close()
            cnPoints.Close()
        Catch ex As Exception
            strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try

        'Deduct Points that have been Redeemed.
        Try
            Dim strSQL As String
            strSQL = "select SUM(PointsRedeemed) as Points from LoyaltyPointsRedeemed where CustomerID=" & CustomerID
            Dim cnPoints As New System.Data.OleDb.OleDbConnection(strPublicConnectionString)
            cnPoints.Open()
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strSQL, cnPoints)
            Dim dtrPoints As System.Data.OleDb.OleDbDataReader
            dtrPoints = myCommand.ExecuteReader()
            If dtrPoints.Read Then
                ' Runs even if the first query failed, subtracting from 0, so the result can be
                ' negative.
                GetNumberOfLoyaltyPointsForThisCustomer = GetNumberOfLoyaltyPointsForThisCustomer - Val("" & dtrPoints("Points"))
            End If
            dtrPoints.Close()
            cnPoints.Close()
        Catch ex As Exception
            strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
            LogError("modUtils: " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Maps 1 to 12 to English month names; any other number gives "".
    ''' </summary>
    Function GetMonthName(ByVal MonthNumber As Integer)
        GetMonthName = ""
        If MonthNumber = 1 Then
            GetMonthName = "January"
        ElseIf MonthNumber = 2 Then
            GetMonthName = "February"
        ElseIf MonthNumber = 3 Then
            GetMonthName = "March"
        ElseIf MonthNumber = 4 Then
            GetMonthName = "April"
        ElseIf MonthNumber = 5 Then
            GetMonthName = "May"
        ElseIf MonthNumber = 6 Then
            GetMonthName = "June"
        ElseIf MonthNumber = 7 Then
            GetMonthName = "July"
        ElseIf MonthNumber = 8 Then
            GetMonthName = "August"
        ElseIf MonthNumber = 9 Then
            GetMonthName = "September"
        ElseIf MonthNumber = 10 Then
            GetMonthName = "October"
        ElseIf MonthNumber = 11 Then
            GetMonthName = "November"
        ElseIf MonthNumber = 12 Then
            GetMonthName = "December"
        End If
    End Function
    ''' <summary>
    ''' Hands out the current order number and stores the next one. If CurrentPaymoverOrderID is 41,
    ''' the setting becomes 42 and 41 is returned.
    ''' </summary>
    Public Function GetPaymoverOrderNumber(ByVal OrderNumberField As String) As Integer
        GetPaymoverOrderNumber = 0
        ' GetNumberSetting returns 0 when the setting is missing or null, so in that case the
        ' number issued is 0 and 1 is stored.
        GetPaymoverOrderNumber = GetNumberSetting("SettingsMain", "CurrentPaymoverOrderID")
        IncrementOrderNumber("CurrentPaymoverOrderID", GetPaymoverOrderNumber + 1)
    End Function
End Module
