' Reads and changes rows of the AppointmentProviders table by building SQL text and passing it to
' GetData for reads and RunSql for writes, all through the connection string given to the
' constructor. GetInfo copies one row's values into the three public properties. WriteData updates
' one row and then calls UpdateSortOrder, which renumbers NotebookSortOrder for every row by
' provider name. DeleteProviderByReferenceID removes rows matching both a reference ID and a
' provider type.
Option Explicit On

Imports Tools
''''<summary>
''''Gets or Sets Info from AppointmentProviders table : Added version 1.0.31
''''</summary>
Public Class DBGetSetAppointmentProviders
    Private Property ConnectionString As String

    Public Property ProviderName As String
    Public Property ProviderType As Integer
    Public Property ReferenceID As Integer

    Public Sub New(classConnectionString As String)
        Me.ConnectionString = classConnectionString
    End Sub

    Public Sub GetInfo(providerID As Integer)
        Dim sql As String = "Select * from AppointmentProviders where ID=" & providerID
        Try
            Dim GetData As New GetData(ConnectionString)
            Dim objds As New DataSet
            objds = GetData.ReadData(sql)

            ' With no matching row the properties keep their earlier values; if several rows
            ' matched, the last one read would win.
            For Each Row As DataRow In objds.Tables(0).Rows
                ' Prefixing "" turns a database null into an empty string rather than raising an
                ' error.
                ProviderName = "" & Row("ProviderName")
                ' Val of an empty string gives 0, so a null number column reads as 0.
                ProviderType = Val("" & Row("ProviderType"))
                ReferenceID = Val("" & Row("ReferenceID"))
            Next
        Catch ex As Exception
            Dim ErrorLogging As New ErrorLogging
            Dim appName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim subName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ErrorLogging.LogError(appName, subName, ex.Message)
        End Try
    End Sub

    Public Sub WriteData(iD_1 As Integer, providerName_1 As String, providerType_1 As Integer, referenceID_1 As Integer)
        Dim sqlAppend As String = "Update AppointmentProviders SET "
        Dim sql As String = sqlAppend
        ' Doubling single quotes keeps a name such as O'Neil inside the SQL string literal.
        sql = sql & "ProviderName='" & Replace(providerName_1, "'", "''") & "', "
        sql = sql & "ProviderType=" & providerType_1 & ", "
        sql = sql & "ReferenceID=" & referenceID_1 & " "
        sql = sql & " where ID=" & iD_1
        Dim sqlRunner As New RunSql(ConnectionString)
        sqlRunner.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

        Dim utility As New Utils
        utility.PauseTime(0)
        UpdateSortOrder()

    End Sub
    Public Sub UpdateSortOrder()
        '
        '   This sub sets the SortOrder for the AppointmentProviders table
        '
        Dim sqlRunner As New RunSql(ConnectionString)
        ' Numbering starts at 1 and rises by one per row, so providers Adams, Baker and Cole get
        ' 1, 2 and 3.
        Dim intSortOrder As Integer = 1
        Dim sql2 As String = "select ID from AppointmentProviders order by ProviderName"
        Dim sql As String = String.Empty
        ' A failure partway is only logged, leaving rows already read renumbered and the rest
        ' unchanged.
        Try
            Dim GetData2 As New GetData(ConnectionString)
            Dim objds2 As New DataSet
            objds2 = GetData2.ReadData(sql2)
            For Each Row2 As DataRow In objds2.Tables(0).Rows
                sql = "Update AppointmentProviders SET NotebookSortOrder=" & intSortOrder & " where ID=" & Val("" & Row2("ID"))
                sqlRunner.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
                intSortOrder = intSortOrder + 1
            Next
        Catch ex As Exception
            Dim ErrorLogging As New ErrorLogging
            Dim appName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim subName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ErrorLogging.LogError(appName, subName, ex.Message)
        End Try
    End Sub
    Public Sub DeleteProviderByReferenceID(referenceID_1 As Integer, providerType_1 As Integer)
        Dim sqlAppend As String = "delete from AppointmentProviders where "
        Dim sql As String = sqlAppend
        ' Both conditions must match, so a reference ID shared across provider types deletes only
        ' the given type's row.
        sql = sql & "ReferenceID=" & referenceID_1 & " and ProviderType=" & providerType_1
        Dim sqlRunner As New RunSql(ConnectionString)
        sqlRunner.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
End Class
