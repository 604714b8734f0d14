' Reads, fills and deletes rows of TransactionsMain. ProcessTransaction records a sale: for each
' nonzero amount it gets a row ID from DBGetSetCommon.GetMainID and has the private WriteData
' update that row. The base amount and the two tax amounts thus become separate rows sharing one
' reference ID. DeleteTransaction removes rows by type and reference, and GetInfoByID loads one
' row into the public properties.
Imports renveNix.Enums
Imports System.Reflection

Public Class DBGetSetTransactions
  Private Property ConnectionString As String
  Public Property DateTimeStamp As Date
  Public Property ReferenceID As Integer
  Public Property TransactionType As String
  Public Property Amount As Double
  Public Property Notes As String
  Public Sub New(classConnectionString As String)
    ConnectionString = classConnectionString
  End Sub
  Public Sub GetInfoByID(ByVal transactionID As Integer)
    Dim strSql As String = "Select * from TransactionsMain where ID=" & transactionID
    Try
      Dim getData As GetData = New GetData(ConnectionString)
      Dim ds As DataSet = New DataSet
      ds = getData.ReadData(strSql)

      For Each row As DataRow In ds.Tables(0).Rows
        ' Assigned without a null check, so a null DateTimeStamp fails conversion to Date and ends
        ' in the Catch, leaving the remaining properties unchanged.
        DateTimeStamp = row("DateTimeStamp")
        ' DBNull concatenated with "" gives "", so null ReferenceID and Amount become 0 and null
        ' TransactionType and Notes become "".
        ReferenceID = Val("" & row("ReferenceID"))
        TransactionType = "" & row("TransactionType")
        Amount = Val("" & row("Amount"))
        Notes = "" & row("Notes")

      Next


    Catch ex As Exception
      Dim errorLog As ErrorLogging = New ErrorLogging()

      Dim appName1 As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
      Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      errorLog.LogError(appName1, methodName, ex.Message)
    End Try
  End Sub

  Private Sub WriteData(ByVal dbID As Integer, ByVal dateTimeStamp_1 As Date, ByVal referenceID_1 As Integer, ByVal transactionType_1 As Integer,
                        ByVal amount_1 As Double, ByVal notes_1 As String)

    Dim strSql As String = ""
    Dim translateDates As TranslateDates = New TranslateDates

    strSql = "Update TransactionsMain SET "
    ' The fixed pattern and invariant culture keep the date literal independent of the machine's
    ' regional settings.
    strSql = strSql & "DateTimeStamp='" & dateTimeStamp_1.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', "
    strSql = strSql & "ReferenceID=" & referenceID_1 & ", "
    strSql = strSql & "TransactionType=" & transactionType_1 & ", "
    ' Invariant culture writes a period as decimal separator, e.g. 12.5 stays "12.5" even where
    ' the locale would give "12,5".
    strSql = strSql & "Amount=" & amount_1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
    ' Single quotes are doubled so the text stays inside the literal, e.g. it's becomes it''s.
    strSql = strSql & "Notes='" & Replace(notes_1, "'", "''") & "' "
    strSql = strSql & "where ID=" & dbID

    Dim runQuery As RunSql = New RunSql(ConnectionString)
    runQuery.RunQuery(strSql, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
  End Sub

  Public Sub ProcessTransaction(ByVal dateTimeStamp_1 As Date, ByVal referenceID_1 As Integer, ByVal transactionType_1 As Integer, ByVal totalAmountBeforeTax_1 As Double, ByVal amountTax1_1 As Double,
                                 ByVal amountTax2_1 As Double, ByVal loginID As String)
    Dim common As DBGetSetCommon = New DBGetSetCommon(ConnectionString)
    Dim enumList As Enums = New Enums

    ' A zero amount writes no row; amounts of 100, 0 and 7 produce two rows, the first with the
    ' caller's type and the second typed TaxCollected1 (20). Negative amounts are still written.
    If totalAmountBeforeTax_1 <> 0 Then
      WriteData(common.GetMainID("TransactionsMain", "Notes", loginID), dateTimeStamp_1, referenceID_1, transactionType_1, totalAmountBeforeTax_1, String.Empty)
    End If
    If amountTax1_1 <> 0 Then
      WriteData(common.GetMainID("TransactionsMain", "Notes", loginID), dateTimeStamp_1, referenceID_1, Enums.TransactionTypes.TaxCollected1, amountTax1_1, String.Empty)
    End If
    If amountTax2_1 <> 0 Then
      WriteData(common.GetMainID("TransactionsMain", "Notes", loginID), dateTimeStamp_1, referenceID_1, Enums.TransactionTypes.TaxCollected2, amountTax2_1, String.Empty)
    End If
  End Sub

  Public Sub DeleteTransaction(ByVal referenceID_1 As Integer, ByVal transactionType_1 As Integer)
    Dim enumList As Enums = New Enums
    Dim strNotes As String = String.Empty
    ' Matches every row with this type and reference, so tax rows written as TaxCollected1 or
    ' TaxCollected2 need their own calls.
    Dim strSql As String = "DELETE from TransactionsMain where TransactionType=" & transactionType_1 & " and ReferenceID=" & referenceID_1
    Dim runQuery As RunSql = New RunSql(ConnectionString)
    runQuery.RunQuery(strSql, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
  End Sub
End Class
