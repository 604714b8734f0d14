' Reads, updates and totals ReceivablesMain rows, using GetData to read and RunSql to write, with
' a fresh one built on each call from the stored connection string. GetInfoByID copies one row
' into the public properties. WriteData takes every column as an argument and never reads those
' properties. The total methods select rows by RefID, and GetTotalRemaining subtracts
' GetTotalPayments (credits on rows whose type is not 25) from GetInitialAmount (the debit on the
' type 25 row). The read methods log any exception and return whatever they had gathered, while
' WriteData has no handler of its own.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Tools
Imports Tools.DateAndTimeValues
Imports Tools.Entities
Imports Tools.Finance

Public Class DBGetSetReceivablesMain
    ''' <summary>
    ''' Set once by the constructor and handed to every GetData and RunSql this class creates.
    ''' </summary>
    Private ConnectionString As String

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    Public Property DateTimeStamp() As System.DateTime
        Get
            Return _DateTimeStamp
        End Get
        Set(value As DateTime)
            _DateTimeStamp = value
        End Set
    End Property
    Private _DateTimeStamp As DateTime

    Public Property TransactionType() As Integer
        Get
            Return _TransactionType
        End Get
        Set(value As Integer)
            _TransactionType = value
        End Set
    End Property
    Private _TransactionType As Integer

    Public Property RefID() As Integer
        Get
            Return _RefID
        End Get
        Set(value As Integer)
            _RefID = value
        End Set
    End Property
    Private _RefID As Integer

    Public Property JobID() As Integer
        Get
            Return _JobID
        End Get
        Set(value As Integer)
            _JobID = value
        End Set
    End Property
    Private _JobID As Integer

    Public Property DebitAmount() As Double
        Get
            Return _DebitAmount
        End Get
        Set(value As Double)
            _DebitAmount = value
        End Set
    End Property
    Private _DebitAmount As Double

    Public Property CreditAmount() As Double
        Get
            Return _CreditAmount
        End Get
        Set(value As Double)
            _CreditAmount = value
        End Set
    End Property
    Private _CreditAmount As Double

    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(value As String)
            _Description = value
        End Set
    End Property
    Private _Description As String

    Public Property QuickBooksSynchronized() As Boolean
        Get
            Return _QuickBooksSynchronized
        End Get
        Set(value As Boolean)
            _QuickBooksSynchronized = value
        End Set
    End Property
    Private _QuickBooksSynchronized As Boolean

    ''' <summary>
    ''' Loads the row with this ID into the properties. If no row matches, every property keeps its
    ''' previous value, and if several match, the last one read wins.
    ''' </summary>
    Public Sub GetInfoByID(ByVal receivablesMainID As Integer)
        Dim mySQL As String = "Select * from ReceivablesMain where ID=" & receivablesMainID

        Try
            Dim myData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet()
            ds = myData.ReadData(mySQL)
            Dim dr As DataRow

            For Each dr In ds.Tables(0).Rows
                ' DBNull cannot convert to DateTime, so a null stamp is skipped and the property
                ' keeps its old value.
                If Not IsDBNull(dr("DateTimeStamp")) Then DateTimeStamp = dr("DateTimeStamp")
                ' Concatenating with "" turns DBNull into an empty string, and Val of that is 0,
                ' so a null numeric column reads as 0 rather than throwing.
                TransactionType = Val("" & dr("TransactionType"))
                RefID = Val("" & dr("RefID"))
                JobID = Val("" & dr("JobID"))
                DebitAmount = Val("" & dr("DebitAmount"))
                CreditAmount = Val("" & dr("CreditAmount"))
                Description = "" & dr("Description")
                If Not IsDBNull(dr("QuickBooksSynchronized")) Then QuickBooksSynchronized = dr("QuickBooksSynchronized")
            Next
        Catch ex As Exception
            ' The exception is logged and swallowed, so a caller cannot tell a failed read from a
            ' missing row except by the unchanged properties.
            Dim ErrorReport As ErrorLogging = New ErrorLogging()
            Dim strApplicationName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strRoutineName As String = (System.Reflection.MethodInfo.GetCurrentMethod()).Name

            ErrorReport.LogError(strApplicationName, strRoutineName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites every column of the existing row dbID and inserts nothing, so callers must pass
    ''' the current values of the columns they do not mean to change.
    ''' </summary>
    Public Sub WriteData(ByVal dbID As Integer, ByVal dateTimeStamp_1 As System.DateTime, ByVal transactionType_1 As Integer, ByVal refID_1 As Integer, ByVal jobID_1 As Integer, ByVal debitAmount_1 As Double, ByVal creditAmount_1 As Double, ByVal description_1 As String, ByVal quickBooksSynchronized_1 As Boolean)

        Dim mySQL As String = String.Empty
        mySQL = "Update ReceivablesMain SET "
        ' The date is concatenated as text in the current culture's default format and wrapped in
        ' quotes.
        mySQL &= "DateTimeStamp='" & dateTimeStamp_1 & "', "
        mySQL &= "TransactionType=" & transactionType_1 & ", "
        mySQL &= "RefID=" & refID_1 & ", "
        mySQL &= "JobID=" & jobID_1 & ", "
        mySQL &= "DebitAmount=" & debitAmount_1 & ", "
        mySQL &= "CreditAmount=" & creditAmount_1 & ", "
        ' Single quotes are doubled so the text stays inside its SQL literal. For example, it's
        ' becomes it''s.
        mySQL &= "Description='" & Replace(description_1, "'", "''") & "', "
        ' A Boolean concatenates as the text True or False.
        mySQL &= "QuickBooksSynchronized=" & quickBooksSynchronized_1 & " "
        mySQL &= "where ID=" & dbID

        Dim myAction As RunSql = New RunSql(ConnectionString)
        myAction.RunQuery(mySQL, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.Name & ":" & (System.Reflection.MethodInfo.GetCurrentMethod()).Name)

    End Sub
    ''' <summary>
    ''' Returns the sum of DebitAmount, or of CreditAmount when getCredit is True, over all rows for
    ''' refID. With no matching rows, SUM yields NULL, which reads as 0.
    ''' </summary>
    Public Function GetTotalDebitsOrCreditsforRefID(ByVal getCredit As Boolean, ByVal refID As Integer) As Double
        Dim GetTotal As Double = 0.0R
        Dim mySQL As String = ""
        If Not getCredit Then
            mySQL = "Select sum(DebitAmount) as Total from ReceivablesMain where " & "RefID=" & refID
        Else
            mySQL = "Select sum(CreditAmount) as Total from ReceivablesMain where " & "RefID=" & refID
        End If

        Try
            Dim myData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet()
            ds = myData.ReadData(mySQL)
            Dim dr As DataRow

            For Each dr In ds.Tables(0).Rows
                GetTotal = Val("" & dr("Total"))
            Next
        Catch ex As Exception
            Dim ErrorReport As ErrorLogging = New ErrorLogging()
            Dim strApplicationName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strRoutineName As String = (System.Reflection.MethodInfo.GetCurrentMethod()).Name

            ErrorReport.LogError(strApplicationName, strRoutineName, ex.Message)
        End Try

        Return GetTotal
    End Function
    ''' <summary>
    ''' For example, a type 25 row with DebitAmount 1000 and two other rows crediting 200 and 300
    ''' give 1000 - 500 = 500. Each helper runs its own query and returns 0 on failure.
    ''' </summary>
    Public Function GetTotalRemaining(ByVal refID_1 As Integer) As Double
        Dim RemainingAmount As Double = 0.0R
        RemainingAmount = GetInitialAmount(refID_1) - GetTotalPayments(refID_1)

        Return RemainingAmount
    End Function
    ''' <summary>
    ''' Takes DebitAmount from the type 25 row for refID_1. It returns 0 when there is none, and the
    ''' last row read when there are several.
    ''' </summary>
    Public Function GetInitialAmount(ByVal refID_1 As Integer) As Double
        Dim InstallOrFull As Double = 0.0R
        'TransactionType 25=FullPayment,InitialInstallmentPayment
        Dim mySQL As String = "select * from ReceivablesMain where " & "RefID=" & refID_1 _
           & " and TransactionType=" & 25

        Try
            Dim myData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet()
            ds = myData.ReadData(mySQL)
            Dim dr As DataRow

            For Each dr In ds.Tables(0).Rows
                InstallOrFull = Val("" & dr("DebitAmount"))
            Next
        Catch ex As Exception
            Dim ErrorReport As ErrorLogging = New ErrorLogging()
            Dim strApplicationName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strRoutineName As String = (System.Reflection.MethodInfo.GetCurrentMethod()).Name

            ErrorReport.LogError(strApplicationName, strRoutineName, ex.Message)
        End Try

        Return InstallOrFull
    End Function
    ''' <summary>
    ''' Adds CreditAmount over every row for refID_1 except type 25. DebitAmount on those rows is
    ''' not counted, and a null credit adds 0.
    ''' </summary>
    Public Function GetTotalPayments(ByVal refID_1 As Integer) As Double
        Dim TotalPayments As Double = 0.0R

        Dim mySQL As String = "select * from ReceivablesMain where " & "RefID=" & refID_1 _
           & " and TransactionType <> " & 25

        Try
            Dim myData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet()
            ds = myData.ReadData(mySQL)
            Dim dr As DataRow

            For Each dr In ds.Tables(0).Rows
                TotalPayments += Val("" & dr("CreditAmount"))
            Next
        Catch ex As Exception
            Dim ErrorReport As ErrorLogging = New ErrorLogging()
            Dim strApplicationName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strRoutineName As String = (System.Reflection.MethodInfo.GetCurrentMethod()).Name

            ErrorReport.LogError(strApplicationName, strRoutineName, ex.Message)
        End Try

        Return TotalPayments
    End Function
End Class
