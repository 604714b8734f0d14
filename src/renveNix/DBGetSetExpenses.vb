' Loads one ExpensesMain row into this class's properties, and writes a full row back. GetInfo
' builds a select on ID and runs it through GetData.ReadData. It copies the columns into the
' properties, and it logs any exception through ErrorLogging instead of throwing. WriteData does
' not read the properties: it takes every column as a parameter, builds an UPDATE with its text
' values quoted, and passes it to RunSql.RunQuery. The connection string given to the constructor
' is the only state the two methods share.
Imports System.Reflection

Public Class DBGetSetExpenses
    Private _ConnectionString As String
    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
    Private _ExpenseName As String
    Public Property ExpenseName() As String
        Get
            Return _ExpenseName
        End Get
        Set(ByVal value As String)
            _ExpenseName = value
        End Set
    End Property
    Private _Category As String
    Public Property Category() As String
        Get
            Return _Category
        End Get
        Set(ByVal value As String)
            _Category = value
        End Set
    End Property
    Private _Notes As String
    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property
    Private _DatePaid As Date
    Public Property DatePaid() As Date
        Get
            Return _DatePaid
        End Get
        Set(ByVal value As Date)
            _DatePaid = value
        End Set
    End Property
    Private _AmountPaid As Double
    Public Property AmountPaid() As Double
        Get
            Return _AmountPaid
        End Get
        Set(ByVal value As Double)
            _AmountPaid = value
        End Set
    End Property
    Private _JobID As Integer
    Public Property JobID() As Integer
        Get
            Return _JobID
        End Get
        Set(ByVal value As Integer)
            _JobID = value
        End Set
    End Property
    Private _ReferenceID As Integer
    Public Property ReferenceID() As Integer
        Get
            Return _ReferenceID
        End Get
        Set(ByVal value As Integer)
            _ReferenceID = value
        End Set
    End Property
    Private _ReferenceType As Integer
    Public Property ReferenceType() As Integer
        Get
            Return _ReferenceType
        End Get
        Set(ByVal value As Integer)
            _ReferenceType = value
        End Set
    End Property
    Public Sub New(ByVal classConnectionString As String)
        'Sets the private variable of the connection string to the public connection string
        ConnectionString = classConnectionString
    End Sub
    ''' <summary>
    ''' The id goes straight into the WHERE clause. With no matching row the loop never runs, and
    ''' every property keeps its earlier value.
    ''' </summary>
    Public Sub GetInfo(ByVal id As Integer)
        Dim sqlStr As String = "Select * from ExpensesMain where ID=" & id
        Try
            Dim sysafenData As GetData = New GetData(ConnectionString)
            Dim myDS As DataSet = New DataSet
            myDS = sysafenData.ReadData(sqlStr)
            'Always assumes only one row - will just load the final one.
            For Each thisRow As DataRow In myDS.Tables(0).Rows
                ExpenseName = "" & thisRow("ExpenseName")
                Category = "" & thisRow("Category")
                Notes = "" & thisRow("Notes")
                ' A null DatePaid cannot convert to Date. The exception jumps to the Catch with
                ' the three text properties already updated and the remaining properties
                ' unchanged.
                DatePaid = thisRow("DatePaid")
                ' Val reads only the leading number, and a null becomes 0.
                AmountPaid = Val("" & thisRow("AmountPaid"))
                ' Val returns a Double, which is rounded into the Integer property with banker's
                ' rounding, so stored text of 3.5 becomes 4 and 2.5 becomes 2.
                JobID = Val("" & thisRow("JobID"))
                ReferenceID = Val("" & thisRow("ReferenceID"))
                ReferenceType = Val("" & thisRow("ReferenceType"))
            Next
        Catch ex As Exception
            ' The error is logged with the assembly name and this method's name, GetInfo. The
            ' caller gets no signal, and the properties may be partly filled.
            Dim myError As New ErrorLogging
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = MethodBase.GetCurrentMethod.Name
            myError.LogError(appName, methodName, ex.Message)
        End Try
    End Sub
    Public Sub WriteData(ByVal iD_1 As Integer, _
             ByVal expenseName_1 As String, _
             ByVal category_1 As String, _
             ByVal notes_1 As String, _
             ByVal datePaid_1 As Date, _
             ByVal amountPaid_1 As Double, _
             ByVal jobID_1 As Integer, _
             ByVal referenceID_1 As Integer, _
             ByVal referenceType_1 As Integer)
        Dim dateXlate As TranslateDates = New TranslateDates

        Dim sqlstr As String = "Update ExpensesMain SET "
        ' Doubling each single quote keeps the text inside its quoted literal, so Joe's is written
        ' as 'Joe''s'.
        sqlstr = sqlstr & "ExpenseName='" & Replace(expenseName_1, "'", "''") & "', "
        sqlstr = sqlstr & "Category='" & Replace(category_1, "'", "''") & "', "
        sqlstr = sqlstr & "Notes='" & Replace(notes_1, "'", "''") & "', "
        ' The date is formatted by TranslateDates.MakeUSDate and quoted like the text columns.
        sqlstr = sqlstr & "DatePaid='" & dateXlate.MakeUSDate(datePaid_1) & "', "
        ' Invariant culture always writes a point as the decimal separator. So 12.5 stays 12.5
        ' even where the current culture would give 12,5, which would break the comma-separated
        ' SET list.
        sqlstr = sqlstr & "AmountPaid=" & amountPaid_1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstr = sqlstr & "JobID=" & jobID_1 & ", "
        sqlstr = sqlstr & "ReferenceID=" & referenceID_1 & ", "
        sqlstr = sqlstr & "ReferenceType=" & referenceType_1 & " "

        ' Every column is overwritten, so callers must pass the current values for any fields they
        ' do not mean to change.
        sqlstr = sqlstr & " where ID=" & iD_1

        Dim sysafenSql As New RunSql(ConnectionString)
        ' The label sent with the query is built by reflection, giving DBGetSetExpenses:WriteData
        ' here.
        sysafenSql.RunQuery(sqlstr, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
End Class
