' Reads and writes the Settings2 table, treated as a single row of string columns. The constructor
' calls GetInfo at once, so the public fields hold that row as soon as an instance exists; they
' are refreshed only by calling GetInfo again. GetInfoByKeyName reads one column on demand.
' WriteItem checks the column name against the table schema through GetSettingsColumnName before
' it updates anything. CreateInitialRecord supplies the row the readers expect.
Imports System.Reflection
Public Class DBGetSetSettings2
    Private ConnectionString As String
    Public D1, E2, GD1, LD, LD1, LD2, LD3, LD4, UC, XT, XT2, XT3, XT4, XT5, G5817, LD5, XT6 As String


    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
        GetInfo()
    End Sub

    Public Sub GetInfo()
        Dim SQL As String = "Select * from Settings2"
        Try
            Dim myData As New GetData(ConnectionString)
            Dim MyDataset As New DataSet()

            MyDataset = myData.ReadData(SQL)

            'should only be one record consider a count>1 as bad. allow for blank record
            For Each ThisRecord As DataRow In MyDataset.Tables(0).Rows

                ' Each row overwrites every field, so with several rows the last one wins, and an
                ' empty table leaves the fields unchanged. Concatenating with "" turns a DBNull
                ' column into an empty string. A missing column throws, is logged below, and
                ' leaves the later fields unset.
                D1 = "" & ThisRecord.Item("D1")
                E2 = "" & ThisRecord.Item("E2")
                GD1 = "" & ThisRecord.Item("GD1")
                LD = "" & ThisRecord.Item("LD")
                LD1 = "" & ThisRecord.Item("LD1")
                LD2 = "" & ThisRecord.Item("LD2")
                LD3 = "" & ThisRecord.Item("LD3")
                LD4 = "" & ThisRecord.Item("LD4")
                UC = "" & ThisRecord.Item("UC")
                XT = "" & ThisRecord.Item("XT")
                XT2 = "" & ThisRecord.Item("XT2")
                XT3 = "" & ThisRecord.Item("XT3")
                XT4 = "" & ThisRecord.Item("XT4")
                XT5 = "" & ThisRecord.Item("XT5")
                G5817 = "" & ThisRecord.Item("G5817")
                LD5 = "" & ThisRecord.Item("LD5")
                XT6 = "" & ThisRecord.Item("XT6")
            Next

        Catch ex As Exception
            ' Failures are logged with the assembly name and "GetInfo" and are not rethrown, so
            ' the constructor still completes.
            Dim MyLogging As New ErrorLogging
            Dim AppInitials As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim CallingMethod As String = MethodInfo.GetCurrentMethod.Name.ToString
            MyLogging.LogError(AppInitials, CallingMethod, ex.Message.ToString)
        End Try
    End Sub

    Public Function GetInfoByKeyName(ByVal keyName As String) As String
        Dim keyValue As String = String.Empty
        Dim SQL As String = "Select * from Settings2"
        Try
            Dim myData As New GetData(ConnectionString)
            Dim MyDataset As New DataSet()

            MyDataset = myData.ReadData(SQL)

            'should only be one record consider a count>1 as bad. allow for blank record
            For Each ThisRecord As DataRow In MyDataset.Tables(0).Rows
                ' An unknown keyName throws on the first row, so String.Empty is returned, the
                ' same result as a DBNull value, an empty table or a failed read.
                keyValue = "" & ThisRecord.Item(keyName)
            Next
        Catch ex As Exception
            Dim MyLogging As New ErrorLogging
            Dim AppInitials As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim CallingMethod As String = MethodInfo.GetCurrentMethod.Name.ToString
            MyLogging.LogError(AppInitials, CallingMethod, ex.Message.ToString)
        End Try
        Return keyValue
    End Function

    Public Sub WriteItem(ByVal fieldName As String, ByVal value As String)
        Dim columnName As String = GetSettingsColumnName(fieldName)
        ' An empty name means the column was not found or the lookup failed, so nothing is
        ' written.
        If columnName.Length = 0 Then Exit Sub
        ' Only a column name taken from the schema reaches the SQL, and single quotes in the value
        ' are doubled, so it's becomes 'it''s'. With no WHERE clause, every row of Settings2 gets
        ' the value.
        Dim mySQL As String = "Update Settings2 SET " & columnName & "='" & Replace(value, "'", "''") & "' "
        Dim myRunSQL = New RunSql(ConnectionString)
        myRunSQL.RunQuery(mySQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name.ToString() & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name.ToString())
    End Sub

    Private Function GetSettingsColumnName(ByVal fieldName As String) As String
        Try
            If Not String.IsNullOrEmpty(fieldName) Then
                Dim myData As New GetData(ConnectionString)
                Dim MyDataset As DataSet = myData.ReadData("Select * from Settings2")
                If MyDataset.Tables(0).Columns.Contains(fieldName) Then
                    Return MyDataset.Tables(0).Columns(fieldName).ColumnName
                End If
            End If
            ' Reached for a null or empty name or an unknown column. The handler below catches
            ' this, so callers get String.Empty instead of an exception.
            Throw New ArgumentException("Column not found in Settings2: " & fieldName)
        Catch ex As Exception
            Dim MyLogging As New ErrorLogging
            Dim AppInitials As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim CallingMethod As String = MethodInfo.GetCurrentMethod.Name.ToString
            MyLogging.LogError(AppInitials, CallingMethod, ex.Message.ToString)
        End Try
        Return String.Empty
    End Function

    Public Sub CreateInitialRecord()
        Dim SQL As String = String.Empty
        ' Produces Insert into Settings2 (D1) Values ( '') with no check for an existing row. A
        ' second call therefore adds another row, and GetInfo would then read the last one.
        SQL = "Insert into Settings2 (D1"
        SQL &= ") Values ( "
        SQL &= "'')"

        Dim myRunSQL = New RunSql(ConnectionString)
        myRunSQL.RunQuery(SQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name.ToString() & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name.ToString())
    End Sub

End Class
