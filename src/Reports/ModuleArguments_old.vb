''' <summary>
''' Stores report arguments in the ModuleArguments table, keyed by the shared strPublicLoginID, and
''' reads them back into public fields. Creating an instance first runs a delete on that table.
''' WriteArguments finds the row ID, or gets one from GetMainID, and then WriteData updates that
''' row. GetModuleArguments loads the report fields. Each SQL string is built by concatenation, with
''' single quotes doubled.
''' </summary>
Public Class ModuleArguments_old
    ''' <summary>
    ''' Row ID that WriteData's update targets. It stays 0 until RecordExistsForThisUser or
    ''' WriteArguments sets it.
    ''' </summary>
    Private ModuleArgumentsID As Integer
    Public Culture As String
    Public ServerPath As String
    Public ReportName As String
    Public ReportType As String
    Public OrderID As Integer
    Public OpenInvoice As Boolean

    Public Sub New()
        'Delete all records in table called 'ModuleArguments' for this user
        Dim strsql As String = "delete from ModuleArguments where LoginID='*" & Replace(strPublicLoginID, "'", "''") & "'"
        Try
            ' The second argument labels the call as "ClassName:MethodName", built by reflection.
            RunSQL(strsql, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name.ToString & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString)
        Catch ex As Exception
            ' Failures are only logged, so construction never throws.
            LogError(System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name.ToString & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString & ": " & ex.Message & " ")
        End Try
    End Sub
    Public Sub WriteArguments(ByVal appInitials As String, ByVal culture As String)
        ' Both branches end in WriteData. They differ only in where ModuleArgumentsID comes from.
        If RecordExistsForThisUser(strPublicLoginID) Then
            WriteData(strPublicLoginID, appInitials, culture)
        Else
            'If record does not exist then it needs to be created first
            'and then read
            Dim ds As New Sysafen.DBGetSet
            ' The value from GetMainID becomes the ID that the following update uses.
            ModuleArgumentsID = ds.GetMainID("ModuleArguments", "LoginID")
            WriteData(strPublicLoginID, appInitials, culture)
        End If
    End Sub
    ''' <summary>
    ''' The parameter shadows the shared login ID. The function returns False on no rows and also on
    ''' any exception, which sends WriteArguments down the GetMainID branch.
    ''' </summary>
    Private Function RecordExistsForThisUser(ByVal strPublicLoginID As String) As Boolean
        RecordExistsForThisUser = False
        Dim strSql As String = "select ID from ModuleArguments where LoginID='" & Replace(strPublicLoginID, "'", "''") & "'"
        Try
            Dim getdata As New Sysafen.GetData
            Dim ds As New DataSet
            ds = getdata.ReadData(strSql)
            If ds.Tables(0).Rows.Count > 0 Then
                ' If there are several rows, only the first row's ID is kept.
                ModuleArgumentsID = ds.Tables(0).Rows(0)("ID")
                RecordExistsForThisUser = True
            End If
        Catch ex As Exception
            LogError("GetModuleArguments: " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ": " & ex.Message & " ")
        End Try
    End Function
    ''' <summary>
    ''' Matches by ModuleArgumentsID, not by login, so the ID must be set first. With an unknown ID,
    ''' no row changes.
    ''' </summary>
    Public Sub WriteData(ByVal strPublicLoginID As String, ByVal appInitials As String, ByVal culture As String)
        Dim strsql As String
        strsql = "Update ModuleArguments SET "
        strsql &= "LoginID='" & Replace(strPublicLoginID, "'", "''") & "', "
        strsql &= "AppInitials='" & Replace(appInitials, "'", "''") & "', "
        strsql &= "Culture='" & Replace(culture, "'", "''") & "' "
        strsql &= " where ID=" & ModuleArgumentsID
        RunSQL(strsql, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name.ToString & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString)
    End Sub
    ''' <summary>
    ''' fieldName is inserted as the column name without quoting, so it must be an existing column.
    ''' Every row for the login is updated, and errors propagate to the caller.
    ''' </summary>
    Public Sub WriteSingleItem(ByVal strPublicLoginID As String, ByVal fieldName As String, ByVal value As String)
        Dim strsql As String
        strsql = "Update ModuleArguments SET "
        strsql &= fieldName & "='" & Replace(value, "'", "''") & "' "
        strsql &= " where LoginID='" & Replace(strPublicLoginID, "'", "''") & "'"
        RunSQL(strsql, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name.ToString & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString)
    End Sub
    ''' <summary>
    ''' Sets only LoginID on the new row.
    ''' </summary>
    Private Sub CreateRecord(ByVal strPublicLoginID As String)
        Dim strsql As String
        strsql = "Insert into ModuleArguments ("
        strsql &= "LoginID"
        strsql &= ") Values ( "
        strsql &= "'" & Replace(strPublicLoginID, "'", "''") & "'"
        strsql &= ")"
        RunSQL(strsql, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name.ToString & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString)
    End Sub
    Public Sub GetModuleArguments()
        Dim sql As String = "select * from ModuleArguments where LoginID='" & Replace(strPublicLoginID, "'", "''") & "'"
        Try
            Dim getdata As New Sysafen.GetData
            Dim ds As New DataSet
            ds = getdata.ReadData(sql)
            Dim dr As DataRow
            ' With no rows the fields keep their values. With several rows the last one wins.
            For Each dr In ds.Tables(0).Rows
                ReportType = "" & dr("ReportType")
                ' Concatenating with "" turns a null into "". Val then gives 0, and "42" gives 42.
                OrderID = Val("" & dr("OrderID"))
                ReportName = "" & dr("ReportName")
                ' A null OpenInvoice leaves the previous value.
                If Not IsDBNull(dr("OpenInvoice")) Then OpenInvoice = dr("OpenInvoice")
            Next
        Catch ex As Exception
            LogError(System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name.ToString & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString & ": " & ex.Message & " ")
        End Try
    End Sub
End Class
