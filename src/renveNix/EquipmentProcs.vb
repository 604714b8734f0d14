' Adds make and model pairs to EquipmentMakesModels. CheckAddToEquipmentDB looks the pair up
' through GetData and calls AddToEquipmentDB only when nothing matches. Both take the connection
' string per call instead of storing it.
Imports System.Reflection

Public Class EquipmentProcs


  Public Sub CheckAddToEquipmentDB(ByVal Make As String, ByVal Model As String, ByVal equipType As Integer, ByVal connectionString As String)
    ' The lookup ignores equipType, so an existing pair stored under another type counts as a
    ' match and nothing is added.
    Dim strSql As String = "select * from EquipmentMakesModels where Make='" & Replace(Make, "'", "''") & "' and Model='" & Replace(Model, "'", "''") & "'"
    Try
      Dim getData As GetData = New GetData(connectionString)
      Dim ds As DataSet = New DataSet
      ds = getData.ReadData(strSql)
      If ds.Tables(0).Rows.Count = 0 Then
        ' Called inside the Try, so an insert failure is logged here too.
        AddToEquipmentDB(Make, Model, equipType, connectionString)
      End If
    Catch ex As Exception
      Dim errorLog As ErrorLogging = New ErrorLogging()

      Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
      Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      errorLog.LogError(appName, methodName, ex.Message)
    End Try

  End Sub

  ''' <summary>
  ''' Inserts without looking for an existing row; callers that want no repeats go through
  ''' CheckAddToEquipmentDB.
  ''' </summary>
  Public Sub AddToEquipmentDB(ByVal Make As String, ByVal Model As String, ByVal equipType As Integer, ByVal connectionString As String)
    Dim strSql As String = ""
    strSql = "Insert into EquipmentMakesModels ("
    strSql = strSql & "Make, "
    strSql = strSql & "Model, "
    strSql = strSql & "EquipType "
    strSql = strSql & ") Values ( "
    strSql = strSql & "'" & Replace(Make, "'", "''") & "',"
    strSql = strSql & "'" & Replace(Model, "'", "''") & "',"
    ' The type goes in as a quoted literal, e.g. 10 becomes '10'.
    strSql = strSql & "'" & equipType & "'"
    strSql = strSql & ")"

    Dim runQuery As RunSql = New RunSql(connectionString)
    runQuery.RunQuery(strSql, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
  End Sub

End Class
