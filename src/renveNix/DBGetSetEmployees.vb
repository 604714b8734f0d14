Imports Tools
Imports System.Windows.Forms

''' <summary>
''' Holds one employee's fields as properties, filled by GetInfoByID, and runs the reads and writes
''' on EmployeesMain, DepartmentsMain and the linked AppointmentProviders, SecuritySettings and
''' schedule rows. Each method opens its own GetData or RunSql with the stored connection string.
''' Text values go into the SQL through SqlText, while IDs, numbers and Booleans are concatenated as
''' they are.
''' </summary>
Public Class DBGetSetEmployees
    Private _ConnectionString As String
    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As String)
            _ConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Private, and filled only from the FullName column in GetInfoByID; no member of this class
    ''' reads it back.
    ''' </summary>
    Private _CompanyName As String
    Private Property CompanyName() As String
        Get
            Return _CompanyName
        End Get
        Set(ByVal Value As String)
            _CompanyName = Value
        End Set
    End Property

    Private _FirstName As String
    Public Property FirstName() As String
        Get
            Return _FirstName
        End Get
        Set(ByVal Value As String)
            _FirstName = Value
        End Set
    End Property

    Private _LastName As String
    Public Property LastName() As String
        Get
            Return _LastName
        End Get
        Set(ByVal Value As String)
            _LastName = Value
        End Set
    End Property

    Private _FullName As String
    Public Property FullName() As String
        Get
            Return _FullName
        End Get
        Set(ByVal Value As String)
            _FullName = Value
        End Set
    End Property

    Private _Street As String
    Public Property Street() As String
        Get
            Return _Street
        End Get
        Set(ByVal Value As String)
            _Street = Value
        End Set
    End Property
    Private _City As String
    Public Property City() As String
        Get
            Return _City
        End Get
        Set(ByVal Value As String)
            _City = Value
        End Set
    End Property

    Private _State As String
    Public Property State() As String
        Get
            Return _State
        End Get
        Set(ByVal Value As String)
            _State = Value
        End Set
    End Property

    Private _PostalCode As String
    Public Property PostalCode() As String
        Get
            Return _PostalCode
        End Get
        Set(ByVal Value As String)
            _PostalCode = Value
        End Set
    End Property

    Private _HomePhone As String
    Public Property HomePhone() As String
        Get
            Return _HomePhone
        End Get
        Set(ByVal Value As String)
            _HomePhone = Value
        End Set
    End Property

    Private _CellPhone As String
    Public Property CellPhone() As String
        Get
            Return _CellPhone
        End Get
        Set(ByVal Value As String)
            _CellPhone = Value
        End Set
    End Property

    Private _Email As String
    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal Value As String)
            _Email = Value
        End Set
    End Property

    Private _LoginID As String
    Public Property LoginID() As String
        Get
            Return _LoginID
        End Get
        Set(ByVal Value As String)
            _LoginID = Value
        End Set
    End Property

    Private _Password As String
    Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(ByVal Value As String)
            _Password = Value
        End Set
    End Property

    Private _ImageName As String
    Public Property ImageName() As String
        Get
            Return _ImageName
        End Get
        Set(ByVal Value As String)
            _ImageName = Value
        End Set
    End Property

    Private _IncludeInApptNotebook As Boolean
    Public Property IncludeInApptNotebook() As Boolean
        Get
            Return _IncludeInApptNotebook
        End Get
        Set(ByVal Value As Boolean)
            _IncludeInApptNotebook = Value
        End Set
    End Property

    Private _DepartmentName As String
    Public Property DepartmentName() As String
        Get
            Return _DepartmentName
        End Get
        Set(ByVal Value As String)
            _DepartmentName = Value
        End Set
    End Property

    Private _OvertimePay As Double
    Public Property OvertimePay() As Double
        Get
            Return _OvertimePay
        End Get
        Set(ByVal Value As Double)
            _OvertimePay = Value
        End Set
    End Property

    Private _ServiceCommission As Double
    Public Property ServiceCommission() As Double
        Get
            Return _ServiceCommission
        End Get
        Set(ByVal Value As Double)
            _ServiceCommission = Value
        End Set
    End Property

    Private _ProductCommission As Double
    Public Property ProductCommission() As Double
        Get
            Return _ProductCommission
        End Get
        Set(ByVal Value As Double)
            _ProductCommission = Value
        End Set
    End Property

    Private _SocialSecurityNumber As String
    Public Property SocialSecurityNumber() As String
        Get
            Return _SocialSecurityNumber
        End Get
        Set(ByVal Value As String)
            _SocialSecurityNumber = Value
        End Set
    End Property

    Private _BirthDate As Date
    Public Property BirthDate() As Date
        Get
            Return _BirthDate
        End Get
        Set(ByVal Value As Date)
            _BirthDate = Value
        End Set
    End Property

    Private _HireDate As Date
    Public Property HireDate() As Date
        Get
            Return _HireDate
        End Get
        Set(ByVal Value As Date)
            _HireDate = Value
        End Set
    End Property

    Private _PIN As String
    Public Property PIN() As String
        Get
            Return _PIN
        End Get
        Set(ByVal Value As String)
            _PIN = Value
        End Set
    End Property

    Private _Salary As Double
    Public Property Salary() As Double
        Get
            Return _Salary
        End Get
        Set(ByVal Value As Double)
            _Salary = Value
        End Set
    End Property

    Private _Status As String
    Public Property Status() As String
        Get
            Return _Status
        End Get
        Set(ByVal Value As String)
            _Status = Value
        End Set
    End Property

    Private _Department As String
    Public Property Department() As String
        Get
            Return _Department
        End Get
        Set(ByVal Value As String)
            _Department = Value
        End Set
    End Property

    Private _RegularPay As Double
    Public Property RegularPay() As Double
        Get
            Return _RegularPay
        End Get
        Set(ByVal Value As Double)
            _RegularPay = Value
        End Set
    End Property

    ''' <summary>
    ''' Only stores the connection string; nothing is read until a Get method is called.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value stays inside its SQL string literal: O'Neil becomes
    ''' O''Neil. Values placed outside quotes in the queries below do not pass through it.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Loads every property from the EmployeesMain row with this ID. If no row matches, the
    ''' properties keep what they held before, so a reused instance can still show an earlier
    ''' employee. A failure is logged and not rethrown.
    ''' </summary>
    Public Sub GetInfoByID(ByVal employeeID As Integer)
        Dim MySQL As String = "Select * from EmployeesMain where ID=" & employeeID
        Try
            Dim oRunSQL As New GetData(ConnectionString)
            Dim dsSQL As New DataSet
            dsSQL = oRunSQL.ReadData(MySQL)
            For Each row As DataRow In dsSQL.Tables(0).Rows
                ' Prefixing "" turns a DBNull column into an empty string instead of failing on
                ' the conversion.
                CompanyName = "" & row("FullName")
                FullName = "" & row("FullName")
                FirstName = "" & row("FirstName")
                LastName = "" & row("LastName")
                Street = "" & row("Address")
                City = "" & row("City")
                State = "" & row("State")
                PostalCode = "" & row("PostalCode")
                HomePhone = "" & row("HomePhone")
                CellPhone = "" & row("CellPhone")
                Email = "" & row("Email")
                LoginID = "" & row("LoginID")
                Password = "" & row("TechPassword")
                ImageName = "" & row("ImageName")
                ' Val reads the leading number of the text and gives 0 for empty text, so "12.5"
                ' gives 12.5 and a null column gives 0.
                OvertimePay = Val("" & row("OvertimePay"))
                ServiceCommission = Val("" & row("ServiceCommission"))
                ProductCommission = Val("" & row("ProductCommission"))
                ' A null column leaves IncludeInApptNotebook unchanged, which is False on a new
                ' instance.
                If Not IsDBNull(row("IncludeInApptNotebook")) Then
                    If row("IncludeInApptNotebook") = True Then
                        IncludeInApptNotebook = True
                    Else
                        IncludeInApptNotebook = False
                    End If
                End If

                SocialSecurityNumber = "" & row("SocialSecurityNumber")
                ' Null dates are skipped, so BirthDate and HireDate keep their earlier value,
                ' Date.MinValue on a new instance.
                If Not IsDBNull(row("BirthDate")) Then
                    BirthDate = row("BirthDate")
                End If
                If Not IsDBNull(row("HireDate")) Then
                    HireDate = row("HireDate")
                End If
                PIN = "" & row("PIN")
                Salary = Val("" & row("Salary"))
                Status = "" & row("Status")
                Department = "" & row("Department")
                RegularPay = Val("" & row("RegularPay"))
                ImageName = "" & row("ImageName")
            Next
        Catch ex As Exception
            ' Each Catch in this class follows the same pattern: the assembly name and the current
            ' method's name, here GetInfoByID, label the message in the error log.
            Dim oErrorLog As New ErrorLogging
            Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Dim ErrString As String = ex.Message
            oErrorLog.LogError(AssemblyName, MethodName, ErrString)
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers NotebookSortOrder as 1, 2, 3 and so on for the employees shown in the appointment
    ''' notebook, in LastName order. Three such employees get 1, 2 and 3, and employees outside the
    ''' notebook keep their old value.
    ''' </summary>
    Public Sub UpdateSortOrder()
        Dim oRunSql As New RunSql(ConnectionString)
        Dim Index As Integer = 1
        Dim MySQL As String = "select ID, LastName from EmployeesMain where IncludeInApptNotebook=True order by LastName"
        Dim UpdateQuery As String = ""
        Try
            Dim oGetData As New GetData(ConnectionString)
            Dim dsEmployeeInfo As New DataSet
            dsEmployeeInfo = oGetData.ReadData(MySQL)
            For Each row As DataRow In dsEmployeeInfo.Tables(0).Rows
                ' One UPDATE runs per row. An exception inside the loop ends it in the Catch,
                ' leaving earlier rows renumbered and later rows as they were.
                UpdateQuery = "Update EmployeesMain SET NotebookSortOrder=" & Index & " where ID=" & Val("" & row("ID"))
                oRunSql.RunQuery(UpdateQuery,
                                 Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & _
                                 Reflection.MethodBase.GetCurrentMethod.Name)
                Index = Index + 1
            Next
        Catch ex As Exception
            Dim oErrorLog As New ErrorLogging
            Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Dim ErrString As String = ex.Message
            oErrorLog.LogError(AssemblyName, MethodName, ErrString)
        End Try
    End Sub
    ''' <summary>
    ''' True when at least one EmployeesMain row has exactly this FullName. False when none does or
    ''' the read fails, because the error is logged and blnResult stays False.
    ''' </summary>
    Public Function IsValidEmployee(ByVal fullName As String) As Boolean
        Dim blnResult As Boolean = False
        Dim MySQL As String = "Select ID from EmployeesMain where FullName='" & SqlText(fullName) & "'"
        Try
            Dim oGetData As New GetData(ConnectionString)
            Dim dsCheck As New DataSet
            dsCheck = oGetData.ReadData(MySQL)
            If dsCheck.Tables(0).Rows.Count > 0 Then
                blnResult = True
            End If
        Catch ex As Exception
            Dim oErrorLog As New ErrorLogging
            Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Dim ErrString As String = ex.Message
            oErrorLog.LogError(AssemblyName, MethodName, ErrString)
        End Try
        Return blnResult
    End Function

    ''' <summary>
    ''' Saves the fields edited on the employee screen, then keeps the linked records in step: the
    ''' AppointmentProviders entry gets the new full name, and SecuritySettings gets the new login.
    ''' fullName is "First Last" with one space, the same form GetEmployeeID and IsValidEmployee
    ''' search for.
    ''' </summary>
    Public Sub WriteData(ByVal iD As Integer, ByVal FirstName_1 As String, ByVal LastName_1 As String, ByVal Address_1 As String, ByVal City_1 As String, ByVal State_1 As String, ByVal PostalCode_1 As String, ByVal HomePhone_1 As String, ByVal CellPhone_1 As String, ByVal Email_1 As String, ByVal includeInAppointmentNotebook_1 As Boolean, ByVal techPassword_1 As String, ByVal techLoginID_1 As String, ByVal serviceCommission_1 As Double, ByVal productCommission_1 As Double)
        Dim oDBGetSetCommon As DBGetSetCommon
        Dim oDBGetSetAppointmentProviders As DBGetSetAppointmentProviders
        Dim fullName As String = FirstName_1 & " " & LastName_1
        Dim MY_QUERY As String = "Update EmployeesMain SET "
        MY_QUERY = MY_QUERY & "FirstName='" & SqlText(FirstName_1) & "', "
        MY_QUERY = MY_QUERY & "LastName='" & SqlText(LastName_1) & "', "
        MY_QUERY = MY_QUERY & "FullName='" & SqlText(fullName) & "', "

        MY_QUERY = MY_QUERY & "Address='" & SqlText(Address_1) & "', "
        MY_QUERY = MY_QUERY & "City='" & SqlText(City_1) & "', "
        MY_QUERY = MY_QUERY & "State='" & SqlText(State_1) & "', "
        MY_QUERY = MY_QUERY & "PostalCode='" & SqlText(PostalCode_1) & "', "
        MY_QUERY = MY_QUERY & "HomePhone='" & SqlText(HomePhone_1) & "', "
        MY_QUERY = MY_QUERY & "CellPhone='" & SqlText(CellPhone_1) & "', "
        MY_QUERY = MY_QUERY & "Email='" & SqlText(Email_1) & "', "
        MY_QUERY = MY_QUERY & "LoginID='" & SqlText(techLoginID_1) & "', "
        ' A Boolean concatenated into the string becomes True or False, used in the query as a
        ' bare literal.
        MY_QUERY = MY_QUERY & "IncludeInApptNotebook=" & includeInAppointmentNotebook_1 & ", "
        MY_QUERY = MY_QUERY & "TechPassword='" & SqlText(techPassword_1) & "', "
        MY_QUERY = MY_QUERY & "ServiceCommission=" & serviceCommission_1 & ", "
        MY_QUERY = MY_QUERY & "ProductCommission=" & productCommission_1 & " "
        MY_QUERY = MY_QUERY & " where ID=" & iD

        Dim oRunSql As New RunSql(ConnectionString)
        oRunSql.RunQuery(MY_QUERY,
                         Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & _
                         Reflection.MethodBase.GetCurrentMethod.Name)

        oDBGetSetAppointmentProviders = New DBGetSetAppointmentProviders(ConnectionString)
        oDBGetSetCommon = New DBGetSetCommon(ConnectionString)
        ' The provider row is found by ProviderName equal to this object's LoginID property, the
        ' value GetInfoByID loaded, not the techLoginID_1 argument. Without an earlier GetInfoByID
        ' or assignment, that property is Nothing.
        Dim appointmentProviderID As Object = oDBGetSetCommon.GetMainID("AppointmentProviders", "ProviderName", LoginID)
        ' The 5 here is the same value DeleteEmployee passes to DeleteProviderByReferenceID, and
        ' iD ties the provider entry to this employee.
        oDBGetSetAppointmentProviders.WriteData(appointmentProviderID, fullName, 5, iD)
        ' Runs last, so SecuritySettings picks up the login just written to EmployeesMain for the
        ' same TechnicianID.
        UpdateSecuritySettingsLogin(iD, techLoginID_1)
    End Sub
    ''' <summary>
    ''' Saves the punch-clock fields. Unlike WriteData, it leaves AppointmentProviders and
    ''' SecuritySettings untouched, so a name changed here is not copied to the provider entry.
    ''' </summary>
    Public Sub WriteDataPunchClock(ByVal iD As Integer, ByVal FirstName_1 As String, ByVal LastName_1 As String, _
                                   ByVal department_1 As String, ByVal HomePhone_1 As String, ByVal CellPhone_1 As String, _
                                   ByVal status_1 As String, ByVal socialSecurityNumber_1 As String, _
                                   ByVal email_1 As String, ByVal regularPay_1 As Double, _
                                   ByVal overtimePay_1 As Double, ByVal birthDate_1 As Date, _
                                   ByVal hireDate_1 As Date, ByVal pin_1 As String)

        Dim MY_QUERY As String = "Update EmployeesMain SET "
        MY_QUERY = MY_QUERY & "FirstName='" & SqlText(FirstName_1) & "', "
        MY_QUERY = MY_QUERY & "LastName='" & SqlText(LastName_1) & "', "
        ' FullName is rebuilt from the escaped parts with one space, the same form WriteData
        ' writes and GetEmployeeID searches.
        MY_QUERY = MY_QUERY & "FullName='" & SqlText(FirstName_1) & " " & SqlText(LastName_1) & "', "
        MY_QUERY = MY_QUERY & "Department='" & SqlText(department_1) & "', "
        MY_QUERY = MY_QUERY & "HomePhone='" & SqlText(HomePhone_1) & "', "
        MY_QUERY = MY_QUERY & "CellPhone='" & SqlText(CellPhone_1) & "', "
        MY_QUERY = MY_QUERY & "Status='" & SqlText(status_1) & "', "
        MY_QUERY = MY_QUERY & "SocialSecurityNumber='" & SqlText(socialSecurityNumber_1) & "', "
        MY_QUERY = MY_QUERY & "Email='" & SqlText(email_1) & "', "
        ' Pay and dates are written inside quotes, as their text form, while WriteData writes its
        ' commissions without quotes.
        MY_QUERY = MY_QUERY & "RegularPay='" & regularPay_1 & "', "
        MY_QUERY = MY_QUERY & "OvertimePay='" & overtimePay_1 & "', "
        MY_QUERY = MY_QUERY & "BirthDate='" & birthDate_1 & "', "
        MY_QUERY = MY_QUERY & "HireDate='" & hireDate_1 & "', "
        MY_QUERY = MY_QUERY & "PIN='" & SqlText(pin_1) & "' "
        MY_QUERY = MY_QUERY & " where ID=" & iD

        Dim oRunSql As New RunSql(ConnectionString)
        oRunSql.RunQuery(MY_QUERY,
                         Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" &
                         Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Updates every SecuritySettings row tied to this employee through TechnicianID. If there is
    ''' none, nothing changes and no row is added.
    ''' </summary>
    Private Sub UpdateSecuritySettingsLogin(ByVal EmployeeID As Integer, ByVal LoginID As String)
        Dim MY_QUERY As String = "Update SecuritySettings SET "
        MY_QUERY = MY_QUERY & "LoginID='" & SqlText(LoginID) & "' "
        MY_QUERY = MY_QUERY & "where TechnicianID=" & EmployeeID
        Dim oRunSql As New RunSql(ConnectionString)
        oRunSql.RunQuery(MY_QUERY,
                         Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & _
                         Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Fills only DepartmentName; if no row matches, it keeps its earlier value.
    ''' </summary>
    Public Sub GetDepartmentInfoByID(ByVal departmentID As Integer)
        Dim MySQL As String = "Select * from DepartmentsMain where ID=" & departmentID
        Try
            Dim oRunSQL As New GetData(ConnectionString)
            Dim dsSQL As New DataSet
            dsSQL = oRunSQL.ReadData(MySQL)
            For Each row As DataRow In dsSQL.Tables(0).Rows
                DepartmentName = "" & row("DepartmentName")

            Next
        Catch ex As Exception
            Dim oErrorLog As New ErrorLogging
            Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Dim ErrString As String = ex.Message
            oErrorLog.LogError(AssemblyName, MethodName, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the department with this ID in DepartmentsMain only; the Department text that
    ''' WriteDataPunchClock stores on EmployeesMain rows is not updated.
    ''' </summary>
    Public Sub WriteDepartmentData(ByVal DepartmentName As String, ByVal ID As Integer)
        Dim MY_QUERY As String = "Update DepartmentsMain SET "
        MY_QUERY = MY_QUERY & "DepartmentName='" & SqlText(DepartmentName) & "' "
        MY_QUERY = MY_QUERY & " where ID=" & ID
        Dim oRunSql As New RunSql(ConnectionString)
        oRunSql.RunQuery(MY_QUERY,
                         Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & _
                         Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Returns the FullName for this ID, or an empty string when the ID is not found or the read
    ''' fails.
    ''' </summary>
    Public Function GetEmployeeName(ByVal employeeID As Integer) As String
        Dim employeeName As String = ""
        Dim MySQL As String = "Select ID, FullName from EmployeesMain where ID=" & employeeID
        Try
            Dim oRunSQL As New GetData(ConnectionString)
            Dim dsSQL As New DataSet
            dsSQL = oRunSQL.ReadData(MySQL)
            For Each row As DataRow In dsSQL.Tables(0).Rows
                employeeName = "" & row("FullName")
            Next
        Catch ex As Exception
            Dim oErrorLog As New ErrorLogging
            Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Dim ErrString As String = ex.Message
            oErrorLog.LogError(AssemblyName, MethodName, ErrString)
        End Try
        Return employeeName
    End Function

    ''' <summary>
    ''' Returns the ID for an exact FullName match, or 0 when there is none or the read fails. When
    ''' two employees share a name, the last row read wins.
    ''' </summary>
    Public Function GetEmployeeID(ByVal fullName As String) As Integer
        Dim employeeID As Integer = 0
        Dim MySQL As String = "Select ID from EmployeesMain where FullName='" & SqlText(fullName) & "'"
        Try
            Dim oRunSQL As New GetData(ConnectionString)
            Dim dsSQL As New DataSet
            dsSQL = oRunSQL.ReadData(MySQL)
            For Each row As DataRow In dsSQL.Tables(0).Rows
                employeeID = row("ID")
            Next
        Catch ex As Exception
            Dim oErrorLog As New ErrorLogging
            Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Dim ErrString As String = ex.Message
            oErrorLog.LogError(AssemblyName, MethodName, ErrString)
        End Try
        Return employeeID
    End Function
    ''' <summary>
    ''' Returns an Object holding True when at least one notebook employee has any of the seven
    ''' day-of-week Work flags set, and False otherwise. The ORDER BY does not change the count.
    ''' </summary>
    Public Function IsAnyEmployeesWorkingToday()
        Dim result As Object = False
        Dim querySql As String = String.Empty
        querySql = "select * from EmployeesMain where "
        querySql = querySql & "(SundayWork=True or MondayWork=True or TuesdayWork=True or WednesdayWork=True or ThursdayWork=True or FridayWork=True or SaturdayWork=True) "
        querySql = querySql & "AND IncludeInApptNotebook=True order by LastName"
        Dim oDBGetSetCommon As New DBGetSetCommon(ConnectionString)
        If oDBGetSetCommon.GetRecordCount(querySql) > 0 Then
            result = True
        End If
        Return result
    End Function

    ''' <summary>
    ''' Converts the 1-based NotebookSortOrder written by UpdateSortOrder into a 0-based index, so a
    ''' stored 3 returns 2. An unknown name, a null order or a failed read returns 0, the same as
    ''' the first position.
    ''' </summary>
    Public Function GetEmployeeSortIndex(ByVal EmployeeFullName As String) As Integer
        Dim sortIndex As Integer = 0
        Dim MySQL As String = "select ID, NotebookSortOrder from EmployeesMain where Fullname='" & SqlText(EmployeeFullName) & "'"
        Try
            Dim oRunSQL As New GetData(ConnectionString)
            Dim dsSQL As New DataSet
            dsSQL = oRunSQL.ReadData(MySQL)
            For Each row As DataRow In dsSQL.Tables(0).Rows
                If Not IsDBNull(row("NotebookSortOrder")) Then
                    sortIndex = Val("" & row("NotebookSortOrder")) - 1
                End If
            Next
        Catch ex As Exception
            Dim oErrorLog As New ErrorLogging
            Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Dim ErrString As String = ex.Message
            oErrorLog.LogError(AssemblyName, MethodName, ErrString)
        End Try
        Return sortIndex
    End Function

    ''' <summary>
    ''' Deletes the employee row, then its schedule, then its AppointmentProviders entry, found by
    ''' this ID and the same 5 that WriteData uses. SecuritySettings rows for the employee are not
    ''' changed here.
    ''' </summary>
    Public Sub DeleteEmployee(ByVal employeeID_1 As Integer)
        Dim DeleteQuery As String
        DeleteQuery = "delete from EmployeesMain where ID=" & employeeID_1
        Dim oRunSql As New RunSql(ConnectionString)
        oRunSql.RunQuery(DeleteQuery,
                         Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & _
                         Reflection.MethodBase.GetCurrentMethod.Name)
        Dim oGetSetEmployeeSchedules As DBGetSetEmployeesSchedules
        oGetSetEmployeeSchedules = New DBGetSetEmployeesSchedules(ConnectionString)
        oGetSetEmployeeSchedules.DeleteSchedule(employeeID_1)
        Dim oDBGetSetAppointmentProviders As DBGetSetAppointmentProviders
        oDBGetSetAppointmentProviders = New DBGetSetAppointmentProviders(ConnectionString)
        oDBGetSetAppointmentProviders.DeleteProviderByReferenceID(employeeID_1, 5)
    End Sub

End Class
