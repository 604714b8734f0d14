' Loads one TimeTransactions row into properties: a time entry with its hours, notes, and order
' and reference links. The constructor only stores the connection string, and GetInfoByID fills
' the properties from the row whose ID matches. The class has no write path, so property changes
' stay in memory. A row that is not found leaves every property at its previous value, which for a
' new instance is the type's default.
Imports System.Reflection

Public Class DBGetSetTimeTransactions
    Private _ConnectionString As String
    ''' <summary>
    ''' Set only by the constructor; each GetData created here uses it.
    ''' </summary>
    Private Property ConnectionString() As String
        Get
            Return Me._ConnectionString
        End Get
        Set(ByVal value As String)
            Me._ConnectionString = value
        End Set
    End Property
    Private _EmployeeID As Integer
    Public Property EmployeeID() As Integer
        Get
            Return Me._EmployeeID
        End Get
        Set(ByVal value As Integer)
            Me._EmployeeID = value
        End Set
    End Property
    Private _TimeIn As Date
    Public Property TimeIn() As Date
        Get
            Return Me._TimeIn
        End Get
        Set(ByVal value As Date)
            Me._TimeIn = value
        End Set
    End Property
    Private _TimeOut As Date
    Public Property TimeOut() As Date
        Get
            Return Me._TimeOut
        End Get
        Set(ByVal value As Date)
            Me._TimeOut = value
        End Set
    End Property
    Private _Hours As Integer
    Public Property Hours() As Integer
        Get
            Return Me._Hours
        End Get
        Set(ByVal value As Integer)
            Me._Hours = value
        End Set
    End Property
    Private _Minutes As Integer
    Public Property Minutes() As Integer
        Get
            Return Me._Minutes
        End Get
        Set(ByVal value As Integer)
            Me._Minutes = value
        End Set
    End Property
    Private _AdminModified As Boolean
    Public Property AdminModified() As Boolean
        Get
            Return Me._AdminModified
        End Get
        Set(ByVal value As Boolean)
            Me._AdminModified = value
        End Set
    End Property
    Private _Notes As String
    Public Property Notes() As String
        Get
            Return Me._Notes
        End Get
        Set(ByVal value As String)
            Me._Notes = value
        End Set
    End Property
    Private _EmployeeNotes As String
    Public Property EmployeeNotes() As String
        Get
            Return Me._EmployeeNotes
        End Get
        Set(ByVal value As String)
            Me._EmployeeNotes = value
        End Set
    End Property
    Private _OrdersMainID As Integer
    Public Property OrdersMainID() As Integer
        Get
            Return Me._OrdersMainID
        End Get
        Set(ByVal value As Integer)
            Me._OrdersMainID = value
        End Set
    End Property
    Private _OrdersItemsID As Integer
    Public Property OrdersItemsID() As Integer
        Get
            Return Me._OrdersItemsID
        End Get
        Set(ByVal value As Integer)
            Me._OrdersItemsID = value
        End Set
    End Property
    Private _ReferenceID As Integer
    Public Property ReferenceID() As Integer
        Get
            Return Me._ReferenceID
        End Get
        Set(ByVal value As Integer)
            Me._ReferenceID = value
        End Set
    End Property
    Private _ReferenceType As Integer
    Public Property ReferenceType() As Integer
        Get
            Return Me._ReferenceType
        End Get
        Set(ByVal value As Integer)
            Me._ReferenceType = value
        End Set
    End Property

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    Public Sub GetInfoByID(ByVal id_1 As Integer)
        Dim SQL As String = "Select * from TimeTransactions where ID=" & id_1

        Try
            Dim myData As New GetData(ConnectionString)
            Dim MyDataset As New DataSet()

            MyDataset = myData.ReadData(SQL)

            'in theory, should be only one record. Lets get it
            For Each ThisRecord As DataRow In MyDataset.Tables(0).Rows
                ' Integer columns pass through Val after concatenation with "", so DBNull becomes
                ' 0 and text such as 12abc reads as 12.
                EmployeeID = Val("" & ThisRecord.Item("EmployeeID"))
                ' TimeIn, TimeOut and AdminModified are assigned only when not DBNull. A null
                ' column keeps the previous value (Date.MinValue or False on a new instance)
                ' instead of throwing as a direct cast would.
                If Not IsDBNull(ThisRecord.Item("TimeIn")) Then TimeIn = ThisRecord.Item("TimeIn")
                If Not IsDBNull(ThisRecord.Item("TimeOut")) Then TimeOut = ThisRecord.Item("TimeOut")
                ' Hours and Minutes are read as stored. They are not derived from TimeIn and
                ' TimeOut, and nothing here checks them against that span.
                Hours = Val("" & ThisRecord.Item("Hours"))
                Minutes = Val("" & ThisRecord.Item("Minutes"))
                If Not IsDBNull(ThisRecord.Item("AdminModified")) Then AdminModified = ThisRecord.Item("AdminModified")
                ' Text columns become empty strings when DBNull, unlike the guarded fields above,
                ' which keep their old value.
                Notes = "" & ThisRecord.Item("Notes")
                EmployeeNotes = "" & ThisRecord.Item("EmployeeNotes")
                OrdersMainID = Val("" & ThisRecord.Item("OrdersMainID"))
                OrdersItemsID = Val("" & ThisRecord.Item("OrdersItemsID"))
                OrdersItemsID = Val("" & ThisRecord.Item("OrdersItemsID"))
                ReferenceID = Val("" & ThisRecord.Item("ReferenceID"))
                ReferenceType = Val("" & ThisRecord.Item("ReferenceType"))
            Next
        Catch ex As Exception
            ' Errors are logged with the assembly name and "GetInfoByID". Properties set before
            ' the failing column keep their new values, and later ones keep their old ones.
            Dim MyLogging As New ErrorLogging
            Dim AppInitials As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim CallingMethod As String = MethodInfo.GetCurrentMethod.Name
            MyLogging.LogError(AppInitials, CallingMethod, ex.Message)
        End Try
    End Sub


End Class
