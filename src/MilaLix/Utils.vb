' Builds schema-change statements by joining table and field names into ALTER and CREATE TABLE
' text, using Access-style type names such as AUTOINCREMENT, long, double, longtext and
' longbinary, and passes each statement to RunSQL. RunSQL opens its own OleDb connection from
' PublicVars.strPublicConnectionString, so that string must be set before any method here is
' called. All builders share the module-level strSQL buffer. The module also tests the connection
' by reading SettingsMain, inserts that table's settings row, and fills in missing
' CustomersMain.SortName values one row at a time.
Imports System.IO

Module Utils

    ''' <summary>
    ''' Shared statement buffer; every builder overwrites it completely before calling RunSQL, so no
    ''' text carries over between calls.
    ''' </summary>
    Private strSQL As String


    '----------------------------------------------------------------------------------------------------
    'This code will create a database table
    '----------------------------------------------------------------------------------------------------
    Public Sub CreateTable(ByVal TableName As String)

        ' CreateTable("Orders") builds "CREATE TABLE Orders ( [ID] AUTOINCREMENT PRIMARY KEY)", so
        ' a new table holds only the key column and the field methods below add the rest one ALTER
        ' at a time.
        strSQL = "CREATE TABLE " & TableName & " ("
        strSQL = strSQL & " [ID] AUTOINCREMENT PRIMARY KEY"
        strSQL = strSQL & ")"


        ' RunSQL catches any failure itself and passes it to LogError prefixed with the procedure
        ' name; with "" the message starts with ": ".
        RunSQL(strSQL, "")
    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will add a numeric field to a database table
    '----------------------------------------------------------------------------------------------------
    Public Sub NumericField(ByVal TableName As String, ByVal FieldName As String)
        strSQL = "ALTER TABLE " & TableName & " ADD " & FieldName & " long"
        RunSQL(strSQL, "")
    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will add a numeric field to a database table
    '----------------------------------------------------------------------------------------------------
    Public Sub NumericDecimalField(ByVal TableName As String, ByVal FieldName As String)
        ' Stores the field as double, the same type that CurrencyField uses.
        strSQL = "ALTER TABLE " & TableName & " ADD " & FieldName & " double"
        RunSQL(strSQL, "")
    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will add a currency field to a database table
    '----------------------------------------------------------------------------------------------------
    Public Sub CurrencyField(ByVal TableName As String, ByVal Fieldname As String)
        ' Uses the same double type as NumericDecimalField.
        strSQL = "ALTER TABLE " & TableName & " ADD " & Fieldname & " double"
        RunSQL(strSQL, "")
    End Sub

    '----------------------------------------------------------------------------------------------------
    'This code will add a text field to a database table
    '----------------------------------------------------------------------------------------------------
    Public Sub TextField(ByVal TableName As String, ByVal FieldName As String, ByVal FieldLength As Integer)
        ' TextField("Customers", "City", 50) produces "ALTER TABLE Customers ADD City
        ' VarChar(50)".
        strSQL = "ALTER TABLE " & TableName & " ADD " & FieldName & " VarChar(" & FieldLength & ")"
        RunSQL(strSQL, "")
    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will add a boolean field to a database table
    '----------------------------------------------------------------------------------------------------
    Public Sub BooleanField(ByVal TableName As String, ByVal FieldName As String)
        strSQL = "ALTER TABLE " & TableName & " ADD " & FieldName & " bit"
        RunSQL(strSQL, "")
    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will add a date field to a database table
    '----------------------------------------------------------------------------------------------------
    Public Sub DateField(ByVal TableName As String, ByVal FieldName As String)
        strSQL = "ALTER TABLE " & TableName & " ADD " & FieldName & " DateTime"
        RunSQL(strSQL, "")
    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will add a memo field to a database table
    '----------------------------------------------------------------------------------------------------
    Public Sub MemoField(ByVal TableName As String, ByVal FieldName As String)
        strSQL = "ALTER TABLE " & TableName & " ADD " & FieldName & " longtext"
        RunSQL(strSQL, "")
    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will add a blob field to a database table
    '----------------------------------------------------------------------------------------------------
    Public Sub BLOBField(ByVal TableName As String, ByVal FieldName As String)
        strSQL = "ALTER TABLE " & TableName & " ADD " & FieldName & " longbinary"
        RunSQL(strSQL, "")
    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will change the scale of a numeric field
    '----------------------------------------------------------------------------------------------------
    Public Sub ChangeNumericScale(ByVal TableName As String, ByVal FieldName As String)
        ' Converts an existing column to double in place.
        strSQL = "ALTER TABLE " & TableName & " ALTER COLUMN " & FieldName & " double"
        RunSQL(strSQL, "")
    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will change a text field to a numeric field
    '----------------------------------------------------------------------------------------------------
    Public Sub ChangeTextToNumeric(ByVal TableName As String, ByVal FieldName As String)
        ' If stored text cannot become long the statement fails inside RunSQL, and the caller
        ' receives no exception.
        strSQL = "ALTER TABLE " & TableName & " ALTER COLUMN " & FieldName & " long"
        RunSQL(strSQL, "")
    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will see if the database connection is valid
    '----------------------------------------------------------------------------------------------------
    Public Function IsValidDBConnection() As Boolean
        ' Declared outside the Try so the Finally block can close the connection when Open or
        ' ExecuteReader throws.
        Dim objcnn As OleDb.OleDbConnection = Nothing
        Try

            Dim objcmd As OleDb.OleDbCommand
            Dim objdr As OleDb.OleDbDataReader
            ' This local shadows the module's strSQL, so the shared buffer is left untouched here.
            Dim strSQL As String

            ' The connection counts as valid only when SettingsMain exists and holds at least one
            ' row; a reachable database whose table is empty still returns False, which is the
            ' case CreateSettingsRecord covers.
            strSQL = "Select ID from SettingsMain"

            objcnn = New OleDb.OleDbConnection(PublicVars.strPublicConnectionString)
            objcmd = New OleDb.OleDbCommand(strSQL, objcnn)
            objcnn.Open()
            objdr = objcmd.ExecuteReader
            If objdr.Read = True Then
                IsValidDBConnection = True
            Else
                IsValidDBConnection = False
            End If
            objdr.Close()
            objcnn.Close()
        Catch ex As Exception
            ' A bad connection string, an unreachable server or a missing table all come back as
            ' False instead of an exception.
            IsValidDBConnection = False
        Finally
            ' On the normal path the connection is already closed; calling Close again on a closed
            ' OleDbConnection has no effect.
            If objcnn IsNot Nothing Then objcnn.Close()
        End Try
    End Function
    '----------------------------------------------------------------------------------------------------
    'This code will change the size of a nvarchar field
    '----------------------------------------------------------------------------------------------------
    Public Sub ChangeColumnSize(ByVal TableName As String, ByVal FieldName As String, ByVal Size As Integer)
        ' Example: Size 100 gives "NVarChar(100)".
        strSQL = "ALTER TABLE " & TableName & " ALTER COLUMN " & FieldName & " NVarChar(" & Size & ")"
        RunSQL(strSQL, "")
    End Sub
    Public Sub ChangeDataTypeToNumeric(ByVal TableName As String, ByVal FieldName As String)
        ' The type is given without precision or scale, so the database default applies.
        strSQL = "ALTER TABLE " & TableName & " ALTER COLUMN " & FieldName & " numeric"
        RunSQL(strSQL, "")
    End Sub
    Public Sub LogError(ByVal ErrorMessage As String)
    End Sub
    ''' <summary>
    ''' Returns True unless the text of zoe.frq in the startup folder converts to True: "True" or
    ''' "1" gives False, "False" or "0" gives True. A missing file, or text that CBool cannot read
    ''' such as "yes", throws an exception that reaches the caller.
    ''' </summary>
    Public Function ConnectToSQLCeDB()
        ConnectToSQLCeDB = True
        Dim test As String = File.ReadAllText(Application.StartupPath & "\zoe.frq")
        If CBool(test) = True Then
            ConnectToSQLCeDB = False
        End If
    End Function
    '----------------------------------------------------------------------------------------------------
    'This code will add the sort name
    '----------------------------------------------------------------------------------------------------
    Public Sub SetupSortName()
        Dim ds As DataSet
        Dim dr As DataRow
        Dim objGetData As GetData
        Dim strID As String

        ' SortName is read so that only rows where it is still null get updated.
        strSQL = "Select ID, FirstName, LastName, CompanyName, SortName from CustomersMain"
        Try
            strID = ""
            objGetData = New GetData
            ds = New DataSet
            ds = objGetData.ReadData(strSQL)
            ' Any exception from ReadData or from an update ends the loop silently, and rows
            ' updated before that keep their new SortName.
            For Each dr In ds.Tables(0).Rows
                If IsDBNull(dr.Item("SortName")) = True Then
                    ' Joining "" with each value turns DBNull into an empty string, and Val parses
                    ' the ID. CompanySort is always False here, so every row gets the "LastName
                    ' FirstName" form.
                    SetupSortName2(Val("" & dr.Item("ID")), "" & dr.Item("FirstName"), "" & dr.Item("LastName"), "" & dr.Item("CompanyName"), False)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will add the sort name
    '----------------------------------------------------------------------------------------------------
    Private Sub SetupSortName2(ByVal ID As Integer, ByVal FirstName As String, ByVal LastName As String, ByVal CompanyName As String, ByVal CompanySort As Boolean)

        ' True sorts by company name alone; False sorts by the last name followed by the first
        ' name.
        If CompanySort = True Then
            strSQL = "UPDATE CustomersMain SET "
            strSQL = strSQL & "SortName='" & Replace(CompanyName, "'", "''") & "'"
            strSQL = strSQL & "WHERE ID=" & ID
        Else
            strSQL = "UPDATE CustomersMain SET "
            ' Quotes are doubled so names stay inside the SQL literal: LastName "O'Brien" with
            ' FirstName "Ann" becomes 'O''Brien Ann'.
            strSQL = strSQL & "SortName='" & Replace(LastName, "'", "''") & " " & Replace(FirstName, "'", "''") & "'"
            strSQL = strSQL & "WHERE ID=" & ID
        End If

        ' The procedure name is passed so that a failed update reaches LogError prefixed with
        ' "SetupSortName2: ".
        RunSQL(strSQL, "SetupSortName2")

    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will create the settings record
    '----------------------------------------------------------------------------------------------------
    Public Sub CreateSettingsRecord()
        ' The BusinessName is a single space, which gives IsValidDBConnection a row to find; each
        ' call adds one more row.
        strSQL = "Insert into SettingsMain (BusinessName) Values (' ')"
        RunSQL(strSQL, "")

    End Sub
    '----------------------------------------------------------------------------------------------------
    'This code will drop a field from a table
    '----------------------------------------------------------------------------------------------------
    Public Sub DropField(ByVal tableName As String, ByVal fieldName As String)
        ' Only the column name is given, so the whole column and its data are dropped.
        strSQL = "ALTER TABLE     " & tableName & " drop column " & fieldName
        RunSQL(strSQL, "")
    End Sub
End Module
