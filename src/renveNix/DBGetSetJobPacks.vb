''' <summary>
''' Loads job pack data from the JobPacksMain table into public fields, and looks up IDs and item
''' codes. Each method builds a SQL string and reads it through GetData, using the connection string
''' given to the constructor. It then copies values from the returned rows. Failures are logged
''' through ErrorLogging rather than raised, so callers see default or unchanged values instead of
''' exceptions.
''' </summary>
Public Class DBGetSetJobPacks
    Private ConnectionString As String
    Public CategoryID As Integer
    Public JobPackCode As String
    Public JobPackName As String
    Public Notes As String
    ''' <summary>
    ''' Money and hour values are Doubles filled by Val, which reads a leading number and returns 0
    ''' for empty or null text.
    ''' </summary>
    Public Tax1TaxableAmount, Tax2TaxableAmount, Price, LaborHours, CostOfLabor As Double
    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    Public Sub GetInfoByID(jobPackID As Integer)
        Dim sql As String = "Select * from JobPacksMain where ID=" & jobPackID
        Dim ds As DataSet
        Try
            Dim t As New GetData(ConnectionString)
            Dim dr As DataRow
            ds = New DataSet
            ds = t.ReadData(sql)
            ' Every returned row overwrites the fields, so the last row wins; with no match the
            ' fields keep their previous values.
            For Each dr In ds.Tables(0).Rows
                ' Prefixing "" turns a DBNull into empty text, so Val gets a string and returns 0;
                ' for Integer fields the Double result is rounded on assignment.
                CategoryID = Val("" & dr("CategoryID"))
                JobPackCode = "" & dr("JobPackCode")
                JobPackName = "" & dr("JobPackName")
                Notes = "" & dr("Notes")
                Tax1TaxableAmount = Val("" & dr("Tax1TaxableAmount"))
                Tax2TaxableAmount = Val("" & dr("Tax2TaxableAmount"))
                Price = Val("" & dr("Price"))
                LaborHours = Val("" & dr("LaborHours"))
                CostOfLabor = Val("" & dr("CostOfLabor"))
            Next
        Catch ex As Exception
            Dim loger As New ErrorLogging
            Dim appName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            loger.LogError(appName, methodName, ex.Message)
        End Try
    End Sub
    Public Function GetJobPackID(jobPackCode__1 As String) As Integer
        ' Stays 0 when no row matches or the read fails, so 0 also means not found.
        Dim result As Integer = 0
        ' Single quotes are doubled so the value stays inside the literal, e.g. it's becomes
        ' 'it''s'.
        Dim sql As String = "select ID from JobPacksMain where JobPackCode='" & Replace(jobPackCode__1, "'", "''") & "'"
        Try
            Dim t As New GetData(ConnectionString)
            Dim dr As DataRow
            Dim ds As DataSet
            ds = New DataSet
            ds = t.ReadData(sql)
            For Each dr In ds.Tables(0).Rows
                result = Val("" & dr("ID"))
            Next
        Catch ex As Exception
            Dim loger As New ErrorLogging
            Dim appName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            loger.LogError(appName, methodName, ex.Message)
        End Try
        Return result
    End Function
    Public Function GetJobPackItemCode(ID As Integer) As String
        ' Stays empty when no ItemsMain row has this ID or the read fails.
        Dim result As String = ""
        Dim sql As String = "select ID, ItemCode from ItemsMain where ID=" & ID
        Try
            Dim t As New GetData(ConnectionString)
            Dim dr As DataRow
            Dim ds As DataSet
            ds = New DataSet
            ds = t.ReadData(sql)
            For Each dr In ds.Tables(0).Rows
                result = "" & dr("ItemCode")
            Next
        Catch ex As Exception
            Dim loger As New ErrorLogging
            Dim appName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            loger.LogError(appName, methodName, ex.Message)
        End Try
        Return result
    End Function

End Class
