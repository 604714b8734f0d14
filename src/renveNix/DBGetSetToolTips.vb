' Loads one tooltip record from ToolTipsMain into public properties and writes its Disable flag
' back. GetInfoByToolTipNumber runs a select through GetData, copies the row's columns into the
' properties, and logs any failure through ErrorLogging. WriteData builds an UPDATE and hands it
' to RunSql. Both use the connection string given to the constructor.
Imports System.Reflection

Public Class DBGetSetToolTips
  Private Property ConnectionString As String
  Public Property ToolTipNumber As Integer
  Public Property Details As String
  Public Property Disable As Boolean
  Public Property sa As Boolean
  Public Property ss As Boolean
  Public Property se As Boolean
  Public Property vr As Boolean
  Public Property ba As Boolean
  Public Sub New(ByVal classConnectionString As String)
    ConnectionString = classConnectionString
  End Sub
  Public Sub GetInfoByToolTipNumber(ByVal toolTipNumber_1 As Integer)
    ' The number is concatenated straight into the filter, e.g. 12 gives "...where
    ' ToolTipNumber=12".
    Dim strSql As String = "Select * from ToolTipsMain where ToolTipNumber=" & toolTipNumber_1
    Try
      Dim getData As GetData = New GetData(ConnectionString)
      Dim ds As DataSet = New DataSet
      ds = getData.ReadData(strSql)

      ' With several matching rows the last one wins; with none, every property keeps its earlier
      ' value.
      For Each row As DataRow In ds.Tables(0).Rows
        ' Concatenating with "" turns DBNull into an empty string, so a null number becomes
        ' Val("") = 0 and a null Details becomes "".
        ToolTipNumber = Val("" & row("ToolTipNumber"))
        Details = "" & row("Details")
        If Not IsDBNull(row("Disable")) Then
          ' The column passes through text and is converted back to Boolean on assignment; text
          ' the conversion rejects throws into the Catch, and flags not yet reached keep their
          ' earlier values.
          Disable = "" & row("Disable")
        Else
          Disable = False
        End If
        If Not IsDBNull(row("Disable")) Then
          Disable = "" & row("Disable")
        Else
          Disable = False
        End If
        If Not IsDBNull(row("sa")) Then
          sa = "" & row("sa")
        Else
          sa = False
        End If
        If Not IsDBNull(row("ss")) Then
          ss = "" & row("ss")
        Else
          ss = False
        End If
        If Not IsDBNull(row("se")) Then
          se = "" & row("se")
        Else
          se = False
        End If
        If Not IsDBNull(row("vr")) Then
          vr = "" & row("vr")
        Else
          vr = False
        End If
        If Not IsDBNull(row("ba")) Then
          ba = "" & row("ba")
        Else
          ba = False
        End If
      Next


    Catch ex As Exception
      Dim errorLog As ErrorLogging = New ErrorLogging()

      Dim appName1 As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
      Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      errorLog.LogError(appName1, methodName, ex.Message)
    End Try
  End Sub

  ' Write/Update record
  Public Sub WriteData(ByVal toolTipNumber_1 As Integer, ByVal disable_1 As Boolean)
    Dim strSql As String = ""
    Dim translateDates As TranslateDates = New TranslateDates

    strSql = "Update ToolTipsMain SET "
    ' A Boolean concatenates as its name, so disable_1 = True with number 7 gives "Update
    ' ToolTipsMain SET Disable=True where ToolTipNumber=7".
    strSql = strSql & "Disable=" & disable_1 & " "
    strSql = strSql & "where ToolTipNumber=" & toolTipNumber_1

    Dim runQuery As RunSql = New RunSql(ConnectionString)
    ' The second argument labels the statement with class and method, here
    ' "DBGetSetToolTips:WriteData"; there is no handler here, so anything RunQuery throws reaches
    ' the caller.
    runQuery.RunQuery(strSql, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)

  End Sub

End Class
