' Gives shared database helpers that build SQL text from table and field names, read through
' GetData into a DataSet and write through RunSql, all on the connection string held since
' construction. Each reader walks every returned row and keeps the last value, so a multi-row
' table yields its final row. On a failed read, most readers log through ErrorLogging and return
' their starting default. GetMainID and DeleteBlankRecords share one convention: a placeholder row
' marked with "*" plus the login ID.
Imports System
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Reflection

Public Class DBGetSetCommon
    Private ConnectionString As String

    Public Sub New(ByVal classConnectionString As String)

        Me.ConnectionString = classConnectionString

    End Sub

    ''' <summary>
    ''' Creates a placeholder row and returns its new ID by finding it again through its marker
    ''' value. This avoids relying on the database to report the generated key.
    ''' </summary>
    Public Function GetMainID(TableName As String, FieldName As String, strLoginID As String)
        Dim strSQL As String
        Dim mainID As Object = 0

        strSQL = "Insert into " & TableName & " ("
        strSQL = strSQL & FieldName & ""
        strSQL = strSQL & ") Values ( "
        ' The marker is "*" followed by the login ID with its apostrophes doubled, so login jo'e
        ' is stored as '*jo''e'. DeleteBlankRecords matches the same text.
        strSQL = strSQL & "'" & "*" & Replace(strLoginID, "'", "''") & "'"
        strSQL = strSQL & ")"
        Dim RunClass As New RunSql(ConnectionString)
        RunClass.RunQuery(strSQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

        Dim pauseUtils As New Utils
        pauseUtils.PauseTime(0)

        strSQL = "select ID from " & TableName & " where " & FieldName & "='*" & Replace(strLoginID, "'", "''") & "'"
        Try

            Dim objGetData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)
            Dim dr As DataRow
            ' If the same login left earlier placeholders, several rows match and the last one
            ' returned wins. If none match or the read fails, the result stays 0.
            For Each dr In ds.Tables(0).Rows
                mainID = dr.Item("ID")
            Next
        Catch ex As Exception
            Dim sysafenError As New ErrorLogging
            Dim ApplicationName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            sysafenError.LogError(ApplicationName, MethodName, ex.Message)
        End Try
        Return mainID

    End Function

    ''' <summary>
    ''' Counts rows by walking them rather than using COUNT. Any error is silently swallowed, so a
    ''' failed query reads as 0 rows.
    ''' </summary>
    Public Function GetRecordCount(SQLStatement As String)
        Dim RecordCount As Object = 0
        Try
            Dim objGetData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(SQLStatement)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                RecordCount = RecordCount + 1
            Next
        Catch ex As Exception
        End Try
        Return RecordCount
    End Function


    Public Sub WriteSettings2(FieldName As String, Value As String)
        Dim strSql As String
        ' With no WHERE clause, every row in Settings2 gets this value. FieldName goes in
        ' unquoted, so it must be a real column name.
        strSql = "Update Settings2 SET " & FieldName & " = '" & Replace(Value, "'", "''") & "'"
        Dim RunSql As New RunSql(ConnectionString)
        RunSql.RunQuery(strSql, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    Public Function GetSettings2(FieldName As String)
        Dim returnValue As Object = ""
        ' ID is selected alongside the field, but only the field's value is returned. A null
        ' becomes "", and a table with no rows also gives "".
        Dim strSQL As String = "Select ID, " & FieldName & " from Settings2"
        Try
            Dim objGetData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                returnValue = "" & dr.Item(FieldName)

            Next
        Catch ex As Exception
            Dim sysafenError As New ErrorLogging
            Dim ApplicationName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            sysafenError.LogError(ApplicationName, MethodName, ex.Message)
        End Try
        Return returnValue
    End Function


    Public Function GetBooleanSetting(Table As String, FieldName As String)
        Dim returnValue As Object = False
        Dim strSQL As String = "Select " & FieldName & " from " & Table
        Try
            Dim objGetData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                ' Null cells are skipped, so the result is the last non-null value or False when
                ' there is none.
                If Not IsDBNull(dr.Item(FieldName)) Then
                    returnValue = dr.Item(FieldName)
                End If
            Next
        Catch ex As Exception
            Dim sysafenError As New ErrorLogging
            Dim ApplicationName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            sysafenError.LogError(ApplicationName, MethodName, ex.Message)
        End Try
        Return returnValue
    End Function

    Public Function GetNumberSetting(Table As String, FieldName As String)
        Dim returnValue As Object = 0
        Dim strSQL As String = "Select " & FieldName & " from " & Table
        Try
            Dim objGetData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                ' Val reads the leading numeric part of the text, so "12abc" gives 12, while "" or
                ' a null gives 0. The result is a Double.
                returnValue = Val("" & dr.Item(FieldName))

            Next
        Catch ex As Exception
            Dim sysafenError As New ErrorLogging
            Dim ApplicationName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            sysafenError.LogError(ApplicationName, MethodName, ex.Message)
        End Try
        Return returnValue
    End Function

    Public Function GetStringSetting(Table As String, FieldName As String)
        Dim returnValue As Object = ""
        Dim strSQL As String = "Select " & FieldName & " from " & Table
        Try
            Dim objGetData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                ' Concatenating with "" turns a null cell into an empty string.
                returnValue = "" & dr.Item(FieldName)
            Next
        Catch ex As Exception
            Dim sysafenError As New ErrorLogging
            Dim ApplicationName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            sysafenError.LogError(ApplicationName, MethodName, ex.Message)
        End Try
        Return returnValue
    End Function

    Public Sub WriteTextSetting(Tablename As String, Fieldname As String, Value As String)
        Dim strSql As String
        ' Updates the field on every row of the table, which suits single-row settings tables.
        strSql = "Update " & Tablename & " SET " & Fieldname & " = '" & Replace(Value, "'", "''") & "'"
        Dim RunSql As New RunSql(ConnectionString)
        RunSql.RunQuery(strSql, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' The parameter hides the class field, so this tests any candidate connection string without
    ''' changing the instance. The result is True only when SettingsMain can be read and holds at
    ''' least one row; any error gives False.
    ''' </summary>
    Public Function ValidDBConnection(ConnectionString As String)
        Dim Flag As Object = False
        Dim strSQL As String
        strSQL = "Select ID from SettingsMain"
        Try
            Dim objGetData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                Flag = True
            Else
                Flag = False
            End If
        Catch ex As Exception
            Flag = False
        End Try
        Return Flag
    End Function

    Public Sub PublicDropTable(TableName As String)
        'DROP (complete delete) specified table.
        'if fails, truncate
        Try
            Dim strsql As String = "DROP TABLE " & TableName
            Dim objRunSql As New RunSql(ConnectionString)
            objRunSql.RunQueryNoError(strsql, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
        Catch ex As Exception
            ' The fallback runs only if an exception escapes RunQueryNoError.
            TruncateTable(TableName)
        End Try
    End Sub

    Public Sub TruncateTable(TableName As String)
        'empty table
        Dim strsql As String = "DELETE from " & TableName
        Dim objRunSql As New RunSql(ConnectionString)
        objRunSql.RunQueryNoError(strsql, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    Public Sub DeleteBlankRecords(tableName As String, fieldName As String, loginID As String)
        ' Removes the placeholder rows GetMainID inserted for this login, matching the same "*"
        ' prefix and apostrophe doubling.
        Dim strsql As String = "DELETE from " & tableName & " where " & fieldName & "='*" & Replace(loginID, "'", "''") & "'"
        Dim objRunSql As New RunSql(ConnectionString)
        objRunSql.RunQueryNoError(strsql, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

End Class
