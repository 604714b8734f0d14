''' <summary>
''' Builds SQL text for the ReceivablesMain and ReceivablesPayments tables and runs it against the
''' database named by the connection string given to the constructor, which is the only state the
''' methods share. WriteReceivablesMain inserts a row for an order. UpdateReceivablesMain then reads
''' that order's totals and writes them back shifted by a payment. GetReceivablesMainID looks up the
''' row's ID, which WriteReceivablesPayment stores on a payment row. IDs and amounts are
''' concatenated into the SQL as bare numbers, and dates are quoted after passing through
''' MakeUSDateLongDate. Reads that throw are logged through ErrorLogging, and the method then falls
''' back to its default result.
''' </summary>
Public Class ReceivablesProcs

    Private ConnectionString As String

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Inserts one row per call with no check for an existing row for the same OrderID.
    ''' QuickBooksSynchronized always starts at 0 here.
    ''' </summary>
    Public Sub WriteReceivablesMain(ByVal DateTimeEntered As Date, ByVal CustomerID As Integer, ByVal OrderID As Integer, ByVal TotalInvoiceAmount As Double, ByVal AmountOwed As Double, ByVal AmountPaid As Double)
        Dim dt As New TranslateDates

        Dim sql As String = "Insert into ReceivablesMain ("

        sql = sql & "DateTimeEntered, "
        sql = sql & "CustomerID, "
        sql = sql & "OrderID, "
        sql = sql & "TotalInvoiceAmount, "
        sql = sql & "AmountOwed, "
        sql = sql & "AmountPaid, "
        sql = sql & "QuickBooksSynchronized "

        sql = sql & ") Values ( "

        ' Only the date is wrapped in single quotes. Every other value in the VALUES list is
        ' numeric and goes in unquoted.
        sql = sql & "'" & dt.MakeUSDateLongDate(DateTimeEntered.ToString) & "',"
        sql = sql & "" & CustomerID & ","
        sql = sql & "" & OrderID & ","
        sql = sql & "" & TotalInvoiceAmount & ","
        sql = sql & "" & AmountOwed & ","
        sql = sql & "" & AmountPaid & ","
        sql = sql & 0

        sql = sql & ")"

        Dim rs As New RunSql(ConnectionString)
        ' The second argument is a caller tag built by reflection; here it evaluates to
        ' "ReceivablesProcs:WriteReceivablesMain".
        rs.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

    ''' <summary>
    ''' Reads the current totals, then writes them back adjusted by the payment. If several rows
    ''' share the OrderID, the last one read is used, and the update changes all of them. If no row
    ''' is found, both totals start at 0, so the update stores AmountOwed =
    ''' -PaymentAmount. If the read fails, nothing is updated.
    ''' </summary>
    Public Sub UpdateReceivablesMain(ByVal OrderID As Integer, ByVal PaymentAmount As Double)
        Dim dblAmountOwed As Double = 0.0
        Dim dblAmountPaid As Double = 0.0
        ' OrderID is an Integer, so it can be appended without quoting.
        Dim sql As String = "select * from ReceivablesMain where OrderID=" & OrderID
        Try
            Dim gd As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gd.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                dblAmountOwed = CDbl(dr("AmountOwed"))
                dblAmountPaid = CDbl(dr("AmountPaid"))
            Next
        Catch ex As Exception
            Dim el As New ErrorLogging
            Dim at As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim mb As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            el.LogError(at, mb, ex.Message)
            Exit Sub
        End Try

        sql = "Update ReceivablesMain SET "
        ' With stored AmountOwed 100, AmountPaid 20 and a payment of 30, this writes
        ' AmountOwed=70.
        sql = sql & "AmountOwed=" & (dblAmountOwed - PaymentAmount) & ", "
        ' Because + binds tighter than &, the sum is computed first, giving AmountPaid=50 in the
        ' same example, and the space is then appended.
        sql = sql & "AmountPaid=" & (PaymentAmount + dblAmountPaid & " ")
        sql = sql & "where OrderID=" & OrderID

        Dim rs As New RunSql(ConnectionString)
        rs.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

    ''' <summary>
    ''' Returns the ID of the order's ReceivablesMain row. If several rows match, the last one read
    ''' wins, and if none match or the read throws, the result is 0.
    ''' </summary>
    Public Function GetReceivablesMainID(ByVal OrderID As Integer) As Integer
        Dim receivablesMainID As Integer = 0
        Dim u As New Utils
        u.PauseTime(0)
        Dim sql As String
        sql = "select ID from ReceivablesMain where OrderID=" & OrderID
        Try
            Dim gd As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gd.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Concatenating with "" turns a DBNull ID into an empty string, and Val then gives
                ' 0 instead of throwing.
                receivablesMainID = CInt(Val("" & dr("ID")))
            Next
        Catch ex As Exception
            Dim el As New ErrorLogging
            Dim at As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim mb As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            el.LogError(at, mb, ex.Message)
        End Try
        Return receivablesMainID

    End Function

#Region "Receivables Payment"

    ''' <summary>
    ''' Changes the existing payment row with this ID rather than adding one. If no row has that ID,
    ''' nothing is changed. PaymentMethod is cleared, and the row is marked unsynchronized again.
    ''' </summary>
    Public Sub WriteReceivablesPayment(ByVal ID As Integer, ByVal PaymentDate As Date, ByVal OrderID As Integer, ByVal CustomerID As Integer,
                                       ByVal TotalInvoiceAmount As Double, ByVal AmountPaid As Double, ByVal AmountOwed As Double, ByVal PartialPaymentNumber As Integer, ByVal ReceivablesMainID As Integer)

        Dim dt As New TranslateDates

        Dim sql As String = "Update ReceivablesPayments SET "
        ' The date is quoted exactly as in WriteReceivablesMain, so both tables receive the same
        ' text format.
        sql = sql & "PaymentDate='" & dt.MakeUSDateLongDate(PaymentDate.ToString) & "', "
        sql = sql & "OrderID=" & OrderID & ", "
        sql = sql & "CustomerID=" & CustomerID & ", "
        sql = sql & "TotalInvoiceAmount=" & TotalInvoiceAmount & ", "
        sql = sql & "AmountPaid=" & AmountPaid & ", "
        sql = sql & "AmountOwed=" & AmountOwed & ", "
        sql = sql & "PaymentMethod='',"
        sql = sql & "PartialPaymentNumber=" & PartialPaymentNumber & ", "
        sql = sql & "ReceivablesMainID=" & ReceivablesMainID & ", "
        ' Here the flag is written as the literal false, whereas the insert in
        ' WriteReceivablesMain writes 0.
        sql = sql & "QuickbooksSynchronized=false "

        sql = sql & " where ID=" & ID

        Dim rs As New RunSql(ConnectionString)
        ' The tag evaluates to "ReceivablesProcs:WriteReceivablesPayment".
        rs.RunQuery(sql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

#End Region

End Class
