' Keeps one row per login in the ModuleArguments table and uses it to pass arguments from this
' application to module executables started as separate processes. A constructor first runs a
' DELETE keyed on the login and then makes sure a row exists, inserting one when none is found.
' The three-argument constructor also stores the application enum in the ApplicationName column.
' Callers write single columns of that row, directly or through the Load...ReportModule methods,
' and then launch an executable with Shell, passing the altered connection string and the login ID
' on its command line. GetModuleArguments reads the row back into the Option, report and invoice
' members.
Imports System.Data.OleDb
Imports Tools
Imports System.Windows.Forms

Public Class ModuleArguments
    Inherits Enums

    ''' <summary>
    ''' Set in WriteArguments, and in the Else branch of GetArgumentsID from GetMainID. Otherwise
    ''' it stays 0.
    ''' </summary>
    Dim ModuleArgumentsID As Integer

    ''' <summary>
    ''' Connection string and login are private and set only by the constructors. Every query builds
    ''' its own RunSql or GetData from ConnectionString, and LoginID picks the row, so a constructor
    ''' must set both before any other method runs.
    ''' </summary>
    Dim _ConnectionString As String
    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As String)
            _ConnectionString = Value
        End Set
    End Property

    Dim _LoginID As String
    Private Property LoginID() As String
        Get
            Return _LoginID
        End Get
        Set(ByVal Value As String)
            _LoginID = Value
        End Set
    End Property

    Dim _AppEnumID As Integer
    Public Property AppEnumID() As Integer
        Get
            Return _AppEnumID
        End Get
        Set(ByVal Value As Integer)
            _AppEnumID = Value
        End Set
    End Property

    ''' <summary>
    ''' The Option properties are filled only by GetModuleArguments from the columns of the same
    ''' name. Setting them here does not touch the table; values reach the row only through the
    ''' WriteSingle...Item methods.
    ''' </summary>
    Dim _Option1 As String
    Public Property Option1() As String
        Get
            Return _Option1
        End Get
        Set(ByVal Value As String)
            _Option1 = Value
        End Set
    End Property

    Dim _Option2 As String 
    Public Property Option2() As String
        Get
            Return _Option2
        End Get
        Set(ByVal Value As String)
            _Option2 = Value
        End Set
    End Property

    Dim _Option3 As String
    Public Property Option3() As String
        Get
            Return _Option3
        End Get
        Set(ByVal Value As String)
            _Option3 = Value
        End Set
    End Property

    Dim _Option1Numeric As Integer
    Public Property Option1Numeric() As Integer
        Get
            Return _Option1Numeric
        End Get
        Set(ByVal Value As Integer)
            _Option1Numeric = Value
        End Set
    End Property

    Dim _Option2Numeric As Integer
    Public Property Option2Numeric() As Integer
        Get
            Return _Option2Numeric
        End Get
        Set(ByVal Value As Integer)
            _Option2Numeric = Value
        End Set
    End Property

    Dim _Option3Numeric As Integer
    Public Property Option3Numeric() As Integer
        Get
            Return _Option3Numeric
        End Get
        Set(ByVal Value As Integer)
            _Option3Numeric = Value
        End Set
    End Property

    ''' <summary>
    ''' GetModuleArguments leaves these unchanged when the column is DBNull, so they keep their
    ''' earlier value, or False on a new instance.
    ''' </summary>
    Dim _Option1Boolean As Boolean
    Public Property Option1Boolean() As Boolean
        Get
            Return _Option1Boolean
        End Get
        Set(ByVal Value As Boolean)
            _Option1Boolean = Value
        End Set
    End Property

    Dim _Option2Boolean As Boolean
    Public Property Option2Boolean() As Boolean
        Get
            Return _Option2Boolean
        End Get
        Set(ByVal Value As Boolean)
            _Option2Boolean = Value
        End Set
    End Property

    Dim _Option3Boolean As Boolean
    Public Property Option3Boolean() As Boolean
        Get
            Return _Option3Boolean
        End Get
        Set(ByVal Value As Boolean)
            _Option3Boolean = Value
        End Set
    End Property


    Dim _LoadForm As String
    Public Property LoadForm() As String
        Get
            Return _LoadForm
        End Get
        Set(ByVal Value As String)
            _LoadForm = Value
        End Set
    End Property


    Dim _OpenInvoice As Boolean
    Public Property OpenInvoice() As Boolean
        Get
            Return _OpenInvoice
        End Get
        Set(ByVal Value As Boolean)
            _OpenInvoice = Value
        End Set
    End Property


    ''' <summary>
    ''' Holds no column of its own. GetModuleArguments fills it by passing the numeric
    ''' ApplicationName column to ApplicationIdentity.
    ''' </summary>
    Dim _AppInitials As String
    Public Property AppInitials() As String
        Get
            Return _AppInitials
        End Get
        Set(ByVal Value As String)
            _AppInitials = Value
        End Set
    End Property

    ''' <summary>
    ''' These are plain public fields that GetModuleArguments fills. ReportName and OrderID are
    ''' parsed with Val, so a non-numeric stored value such as 'abc' becomes 0, and '12x' becomes
    ''' 12.
    ''' </summary>
    Public ReportName As Integer
    Public ReportType As String
    Public OrderID As Integer

    Public Sub New(ByVal classConnectionString As String, ByVal classLoginID As String, ByVal classApplicationEnumID As Integer)
        ConnectionString = classConnectionString
        LoginID = classLoginID

        'Delete any arguments out there for the user
        Dim sql As String = "DELETE from ModuleArguments where LoginID='*" & SqlText(LoginID) & "'"
        ' The WHERE clause compares for equality with the login prefixed by an asterisk. It
        ' therefore matches only rows stored with that exact prefixed value, and the plain row for
        ' the login is handled by the existence check below.
        Dim sqlRunner As New RunSql(ConnectionString)
        ' The label passed with the query is the declaring type and method name, which inside a
        ' constructor comes out as 'ModuleArguments:.ctor'.
        sqlRunner.RunQuery(sql, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)

        'If a record doesn't exist for this login ID, create one and set the application name
        If Not RecordExistsForThisUser(LoginID) Then
            ' Unlike the two-argument constructor, an empty login gets no row here. The
            ' ApplicationName update below then changes only rows whose LoginID is empty, if there
            ' are any.
            If Not LoginID = String.Empty Then
                CreateRecord(LoginID)
            End If
        End If

        ' Runs after the insert so that a newly created row also receives the application enum.
        ' The update is keyed on LoginID and not on ID, so every row with this login gets the
        ' value.
        WriteSingleIntegerItem("ApplicationName", classApplicationEnumID)

    End Sub
    ''' <summary>
    ''' Does the same delete and create steps as the three-argument form. It inserts a row even for
    ''' an empty login and leaves ApplicationName as it is.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classLoginID As String)
        ConnectionString = classConnectionString
        LoginID = classLoginID

        'Delete any arguments out there for the user
        Dim sql As String = "DELETE from ModuleArguments where LoginID='*" & SqlText(LoginID) & "'"
        Dim sqlRunner As New RunSql(ConnectionString)
        sqlRunner.RunQuery(sql, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)

        'If a record doesn't exist for this login ID, create one
        If Not RecordExistsForThisUser(LoginID) Then
            CreateRecord(LoginID)
        End If

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example,
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Maps a module label to its executable and starts it with Wait=False, so this call returns at
    ''' once. A label with no matching Case does nothing. Spaces in the connection string become
    ''' tildes so that it stays a single command-line argument; for example, 'Data Source=x' is
    ''' passed as 'Data~Source=x'.
    ''' </summary>
    Public Sub LoadModule(ByVal moduleName As Object)
        Dim cnString As String = ConnectionString.Replace(" ", "~")

        ' If Shell throws, for example because the executable file is not found, the error is
        ' logged with the assembly and method names and is not passed on to the caller.
        Try
            Select Case moduleName
                Case "Suppliers"
                    Shell("Suppliers.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Bays"
                    Shell("Bays.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Customers"
                    Shell("Customers.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Sales Tickets"
                    Shell("SalesTickets.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Items"
                    Shell("Items.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Tools"
                    Shell("Tools.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Expenses"
                    Shell("Expenses.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Employees"
                    Shell("Employees.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "JobPacks"
                    Shell("JobPacks.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Orders"
                    Shell("Orders.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "ServiceCategories"
                    Shell("ServiceCategories.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Marketing"
                    Shell("Marketing.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Scheduling"
                    Shell("Scheduling.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "GiftCerts"
                    Shell("GiftCerts.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Settings"
                    Shell("Settings.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False) 
                Case "Jobs"
                    Shell("Jobs.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Vehicles"
                    Shell("Vehicles.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Tools"
                    Shell("Tools.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Help"
                    Shell("ralleRo.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "ImageTracking"
                    Shell("ImageTracking.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Purchasing"
                    Shell("Purchasing.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Tasks"
                    Shell("Tasks.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
                Case "Equipment"
                    Shell("Equipment.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
            End Select

        Catch ex As Exception
            Dim cl As New ErrorLogging
            Dim projectName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Dim errorMessage As String = ex.Message

            cl.LogError(projectName, methodName, errorMessage)
        End Try

    End Sub

    ''' <summary>
    ''' The login's row ID is read first; when there is no row, the Else branch creates one. Both
    ''' branches end in WriteData.
    ''' </summary>
    Public Sub WriteArguments()
        'If records exist, write the data
        'Main record has already been created
        ModuleArgumentsID = ArgumentsRowID(LoginID)
        ' A positive ID means the row exists. A result of 0 covers both a missing row and a failed
        ' lookup, and either case goes to GetMainID.
        If ModuleArgumentsID > 0 Then
            WriteData(LoginID)
            'Else create a main record and write data
        Else
            Dim getSetClass As New DBGetSetCommon(ConnectionString)
            ' GetMainID receives the table, the key column and the login, and its result becomes
            ' the ID that WriteData uses in its WHERE clause.
            ModuleArgumentsID = getSetClass.GetMainID("ModuleArguments", "LoginID", LoginID)
            'Write the rest of the data
            WriteData(LoginID)
        End If

    End Sub
    ''' <summary>
    ''' Uses the same two branches as WriteArguments but checks existence with
    ''' RecordExistsForThisUser. The existing-row branch calls WriteData without reading the ID, so
    ''' it depends on ModuleArgumentsID having been set earlier.
    ''' </summary>
    Private Function GetArgumentsID() As Integer
        Dim newArgumentsID As Integer = 0

        'If records exist, write the data
        'Main record has already been created
        If RecordExistsForThisUser(LoginID) Then
            WriteData(LoginID)
            'Else create a main record and write data
        Else
            Dim getSetClass As New DBGetSetCommon(ConnectionString)
            ModuleArgumentsID = getSetClass.GetMainID("ModuleArguments", "LoginID", LoginID)
            'Write the rest of the data
            WriteData(LoginID)
        End If
        Return newArgumentsID
    End Function

    ''' <summary>
    ''' Delegates to ArgumentsRowID, so a failed query counts as no record, and the constructors
    ''' then insert a row.
    ''' </summary>
    Private Function RecordExistsForThisUser(ByVal userLoginID As String) As Boolean
        Return ArgumentsRowID(userLoginID) > 0
    End Function

    ''' <summary>
    ''' Rewrites LoginID on the row whose ID equals ModuleArgumentsID. The parameter supplies the
    ''' value written but does not choose the row. When the ID is still 0, the statement changes a
    ''' row only if one has ID 0.
    ''' </summary>
    Public Sub WriteData(ByVal userLoginID As String)
        Dim sql As String = "Update ModuleArguments SET "
        sql &= "LoginID='" & SqlText(userLoginID) & "' "
        sql &= " where ID=" & ModuleArgumentsID
        Dim sqlRunner As New RunSql(ConnectionString)
        sqlRunner.RunQuery(sql, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' The ID of the login's row, or 0 when there is none or the query fails; a failure is logged.
    ''' </summary>
    Private Function ArgumentsRowID(ByVal userLoginID As String) As Integer
        Dim rowID As Integer = 0
        Try
            Dim dataReader As New GetData(ConnectionString)
            Dim ds As DataSet = dataReader.ReadData("select ID from ModuleArguments where LoginID='" & SqlText(userLoginID) & "'")
            ' When several rows share a login, only the first one returned is used. Concatenating
            ' with '' turns a DBNull ID into an empty string, which Val reads as 0.
            If ds.Tables(0).Rows.Count > 0 Then rowID = Val("" & ds.Tables(0).Rows(0)("ID"))
        Catch ex As Exception
            Dim cl As New ErrorLogging
            cl.LogError(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
        End Try
        Return rowID
    End Function

    ''' <summary>
    ''' Looks up the row ID again instead of using ModuleArgumentsID, so it does not need
    ''' WriteArguments to run first. When no row exists, the statement ends with 'where ID=0'.
    ''' </summary>
    Public Sub WriteReportName(ByVal reportNameValue As String)
        Dim sql As String = "Update ModuleArguments SET "
        sql &= "ReportName='" & SqlText(reportNameValue) & "' "
        sql &= " where ID=" & ArgumentsRowID(LoginID)
        Dim sqlRunner As New RunSql(ConnectionString)
        sqlRunner.RunQuery(sql, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Keyed on LoginID, so every row with this login is updated. Only the value is escaped and
    ''' quoted; fieldName goes into the SQL as given, so callers must pass an actual column name.
    ''' </summary>
    Public Sub WriteSingleStringItem(ByVal fieldName As String, ByVal value As String)
        Dim sql As String = "Update ModuleArguments SET "
        sql &= fieldName & "='" & SqlText(value) & "' "
        sql &= " where LoginID='" & SqlText(LoginID) & "'"
        Dim sqlRunner As New RunSql(ConnectionString)
        sqlRunner.RunQuery(sql, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' The Boolean is joined into the text unquoted as True or False, giving for example
    ''' 'OpenInvoice=True'.
    ''' </summary>
    Public Sub WriteSingleBooleanItem(ByVal fieldName As String, ByVal value As Boolean)
        Dim sql As String = "Update ModuleArguments SET "
        sql &= fieldName & "=" & value & " "
        sql &= " where LoginID='" & SqlText(LoginID) & "'"
        Dim sqlRunner As New RunSql(ConnectionString)
        sqlRunner.RunQuery(sql, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Integers need no escaping or quotes; for example, ('ApplicationName', 3) produces
    ''' 'ApplicationName=3', and a negative value such as -1 appears as '=-1'.
    ''' </summary>
    Public Sub WriteSingleIntegerItem(ByVal fieldName As String, ByVal value As Integer)
        Dim sql As String = "Update ModuleArguments SET "
        sql &= fieldName & "=" & value & " "
        sql &= " where LoginID='" & SqlText(LoginID) & "'"
        Dim sqlRunner As New RunSql(ConnectionString)
        sqlRunner.RunQuery(sql, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Inserts a row that holds only LoginID, so the other columns take their table defaults. It
    ''' does not check for an existing row; the constructors call it only after
    ''' RecordExistsForThisUser has returned False.
    ''' </summary>
    Private Sub CreateRecord(ByVal userLoginID As String)
        Dim sql As String = "Insert into ModuleArguments ("
        sql &= "LoginID"
        sql &= ") Values ( "
        sql &= "'" & SqlText(userLoginID) & "'"
        sql &= ")"
        Dim sqlRunner As New RunSql(ConnectionString)
        sqlRunner.RunQuery(sql, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    Public Sub GetModuleArguments()
        Dim application As New ApplicationIdentity

        Dim sql As String = "select * from ModuleArguments where LoginID='" & SqlText(LoginID) & "'"
        Try
            Dim dataReader As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = dataReader.ReadData(sql)

            ' Copies the columns of each row for the login into the members. With several rows the
            ' last one wins. With none, nothing is assigned and earlier values remain.
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Prefixing '' turns a DBNull into an empty string, and for the numeric columns
                ' Val then reads that as 0.
                LoadForm = "" & dr("LoadForm")
                Option1 = "" & dr("Option1")
                Option2 = "" & dr("Option2")
                Option3 = "" & dr("Option3")
                Option1Numeric = Val("" & dr("Option1Numeric"))
                Option2Numeric = Val("" & dr("Option2Numeric"))
                Option3Numeric = Val("" & dr("Option3Numeric"))

                ' Boolean columns are assigned only when not null, because assigning DBNull to a
                ' Boolean would throw and jump to the Catch, skipping the remaining assignments.
                If Not IsDBNull(dr("Option1Boolean")) Then Option1Boolean = dr("Option1Boolean")
                If Not IsDBNull(dr("Option2Boolean")) Then Option2Boolean = dr("Option2Boolean")
                If Not IsDBNull(dr("Option3Boolean")) Then Option3Boolean = dr("Option3Boolean")

                ' ApplicationName holds the enum written by the three-argument constructor. It is
                ' read back as a number and turned into initials here.
                AppInitials = application.GetApplicationInitials(Val("" & dr("ApplicationName")))
                ReportType = "" & dr("ReportType")
                OrderID = Val("" & dr("OrderID"))
                ' Some Load methods write ReportName as a string and LoadReportModule writes it as
                ' an integer. Val reads either form back; for example, '7' gives 7.
                ReportName = Val("" & dr("ReportName"))
                If Not IsDBNull(dr("OpenInvoice")) Then OpenInvoice = dr("OpenInvoice")

            Next

        Catch ex As Exception
            Dim cl As New ErrorLogging
            Dim projectName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Dim errorMessage As String = ex.Message

            cl.LogError(projectName, methodName, errorMessage)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the report number before the launch, so the row already holds it when Reports.exe
    ''' starts. Shell does not wait for that program to finish.
    ''' </summary>
    Public Sub LoadReportModule(ByVal reportNumber As Integer)
        WriteSingleIntegerItem("ReportName", reportNumber)
        Dim cnString As String = ConnectionString.Replace(" ", "~")
        Shell("Reports.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
    End Sub

    Public Sub LoadReportModule(ByVal reportNumber As Integer, ByVal reportKind As String)
        ' The Integer report number is implicitly converted to its decimal text for this string
        ' writer, so 12 is stored as the quoted literal '12'.
        WriteSingleStringItem("ReportName", reportNumber)
        WriteSingleStringItem("ReportType", reportKind)
        Dim cnString As String = ConnectionString.Replace(" ", "~")
        Shell("Reports.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
    End Sub

    Public Sub LoadEstimateInvoiceReportModule(ByVal reportNameEnum As Integer, ByVal orderTypeEnum As Integer, ByVal invoiceOrderID As Integer, ByVal openInvoiceFlag As Boolean)
        ' Four separate UPDATE statements run before the launch. The order type goes into the
        ' Option1Numeric column, which GetModuleArguments reads back into the Option1Numeric
        ' property, and the invoice flag goes into OpenInvoice.
        WriteSingleStringItem("ReportName", reportNameEnum)
        WriteSingleIntegerItem("Option1Numeric", orderTypeEnum)
        WriteSingleIntegerItem("OrderID", invoiceOrderID)
        WriteSingleBooleanItem("OpenInvoice", openInvoiceFlag)
        Dim cnString As String = ConnectionString.Replace(" ", "~")
        Shell("Reports.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
    End Sub

    ''' <summary>
    ''' Same order as the other report launchers: the report number and the order ID are written to
    ''' the login's row first, then Reports.exe is started with the tilde-joined connection string
    ''' and the login.
    ''' </summary>
    Public Sub LoadPartialPaymentReportModule(ByVal reportNumber As Integer, ByVal paymentOrderID As Integer)
        WriteSingleStringItem("ReportName", reportNumber)
        WriteSingleIntegerItem("OrderID", paymentOrderID)
        Dim cnString As String = ConnectionString.Replace(" ", "~")
        Shell("Reports.exe" & " " & cnString & " " & LoginID, AppWinStyle.NormalFocus, False)
    End Sub

End Class
