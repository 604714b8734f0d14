' Looks up single values for the scheduling screens and writes back edited appointments. Each read
' method opens its own OleDb connection from PublicVars.PublicConnectionString, reads at most the
' first matching row, and closes the connection before returning. On any error it logs the
' assembly and method name through ErrorLogging and returns the default it was given at the start,
' such as 0, "" or False. ModifyApptRecord instead builds one UPDATE statement and passes it to
' RunSql.
Imports System.Data.OleDb
Imports renvenix
Imports System.Reflection
Public Class DBGetSet
    ''' <summary>
    ''' Returns the ID of the first EmployeesMain row whose FullName matches, or 0 when nothing
    ''' matches or the query fails. The result is typed Object, so a caller gets whatever type the
    ''' ID column holds.
    ''' </summary>
    Public Function GetEmployeeID(ByVal EmployeeName) As Object
        GetEmployeeID = 0

        Dim scmd As OleDbCommand
        Dim sCon As OleDbConnection
        Dim sdr As OleDbDataReader
        Dim ssql As String
        Try
            'Build command
            ssql = "Select ID from EmployeesMain where FullName=?"
            sCon = New OleDbConnection(PublicVars.PublicConnectionString)
            sCon.Open()
            scmd = New OleDbCommand(ssql, sCon)
            ' OleDb binds "?" markers by position, not by name. Prefixing "" turns a Nothing name
            ' into an empty string, so the parameter always has a value.
            scmd.Parameters.AddWithValue("?", "" & EmployeeName)

            sdr = scmd.ExecuteReader
            If sdr.Read Then
                GetEmployeeID = sdr!ID
            End If
            sdr.Close()
            sCon.Close()

        Catch ex As Exception
            'Log the error
            Dim el As New ErrorLogging
            el.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        Finally
            ' Close may already have run in the Try block; the Finally closes again so an
            ' exception after Open still releases the connection.
            If sdr IsNot Nothing Then sdr.Close()
            If sCon IsNot Nothing Then sCon.Close()
        End Try

    End Function

    Public Function GetServiceName(ByVal ID As Integer) As Object
        GetServiceName = ""
        ' Zero is treated as "no service", so the method returns "" without opening a connection.
        If ID = 0 Then Exit Function

        Dim scmd As OleDbCommand
        Dim sCon As OleDbConnection
        Dim sdr As OleDbDataReader
        Dim ssql As String
        Try
            'Build command
            ssql = "Select ItemName from ItemsMain where ID=" & ID

            sCon = New OleDbConnection(PublicVars.PublicConnectionString)
            sCon.Open()
            scmd = New OleDbCommand(ssql, sCon)

            sdr = scmd.ExecuteReader
            If sdr.Read Then
                GetServiceName = sdr!ItemName
            End If
            sdr.Close()
            sCon.Close()
        Catch ex As Exception
            'Log the error
            Dim el As New ErrorLogging
            el.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        Finally
            If sdr IsNot Nothing Then sdr.Close()
            If sCon IsNot Nothing Then sCon.Close()
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every editable column of the AppointmentsMain row with the given ID. Unused
    ''' service slots still need values, because all five ID/name pairs are always written.
    ''' </summary>
    Public Sub ModifyApptRecord(ByVal ApptID As Integer, ByVal CustomerID As Integer, ByVal CustomerName As String, ByVal Phone As String, ByVal CellColor As String, ByVal Duration As Integer, ByVal ServiceCategoryID As Integer, ByVal Service1ID As Integer, ByVal Service1Name As String, ByVal Service2ID As Integer, ByVal Service2Name As String, ByVal Service3ID As Integer, ByVal Service3Name As String, ByVal Service4ID As Integer, ByVal Service4Name As String, ByVal Service5ID As Integer, ByVal Service5Name As String, ByVal ServiceDescription As String)
        Dim rs As RunSql
        Dim SqlString As String = String.Empty

        SqlString = "Update AppointmentsMain SET "
        SqlString = SqlString & "CustomerID=" & CustomerID & ", "
        ' Doubling each apostrophe keeps it inside the quoted literal, e.g. O'Neil becomes
        ' 'O''Neil'. Integer values are added as plain digits without quotes.
        SqlString = SqlString & "CustomerName='" & Replace(CustomerName, "'", "''") & "', "
        SqlString = SqlString & "Phone='" & Replace(Phone, "'", "''") & "', "
        SqlString = SqlString & "CellColor='" & Replace(CellColor, "'", "''") & "', "
        ' The Duration argument is stored in the column named Length.
        SqlString = SqlString & "Length=" & Duration & ", "

        SqlString = SqlString & "ServiceCategoryID =" & ServiceCategoryID & ", "
        SqlString = SqlString & "Service1ID =" & Service1ID & ", "
        SqlString = SqlString & "Service1Name ='" & Replace(Service1Name, "'", "''") & "', "
        SqlString = SqlString & "Service2ID =" & Service2ID & ", "
        SqlString = SqlString & "Service2Name ='" & Replace(Service2Name, "'", "''") & "', "
        SqlString = SqlString & "Service3ID =" & Service3ID & ", "
        SqlString = SqlString & "Service3Name ='" & Replace(Service3Name, "'", "''") & "', "
        SqlString = SqlString & "Service4ID =" & Service4ID & ", "
        SqlString = SqlString & "Service4Name ='" & Replace(Service4Name, "'", "''") & "', "
        SqlString = SqlString & "Service5ID =" & Service5ID & ", "
        SqlString = SqlString & "Service5Name ='" & Replace(Service5Name, "'", "''") & "', "
        SqlString = SqlString & "ServiceDescription ='" & Replace(ServiceDescription, "'", "''") & "' "
        SqlString = SqlString & "where ID=" & ApptID

        rs = New RunSql(PublicVars.PublicConnectionString)
        ' The second argument labels the call as "DBGetSet:ModifyApptRecord", taken from
        ' reflection so it follows any rename.
        rs.RunQuery(SqlString, MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' True when at least one CustomersMain row has exactly this FullName; an error also yields
    ''' False.
    ''' </summary>
    Public Function IsAClient(ByVal ClientName As String) As Boolean
        IsAClient = False
        Dim scmd As OleDbCommand
        Dim sCon As OleDbConnection
        Dim sdr As OleDbDataReader
        Dim ssql As String
        Try
            'Build command
            ssql = "Select ID from CustomersMain where FullName=?"
            sCon = New OleDbConnection(PublicVars.PublicConnectionString)
            sCon.Open()
            scmd = New OleDbCommand(ssql, sCon)
            ' A Nothing name is sent as an empty string rather than a null parameter.
            scmd.Parameters.AddWithValue("?", If(ClientName, String.Empty))

            sdr = scmd.ExecuteReader
            If sdr.Read Then
                IsAClient = True
            End If
            sdr.Close()
            sCon.Close()

        Catch ex As Exception
            'Log the error
            Dim el As New ErrorLogging
            el.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        Finally
            If sdr IsNot Nothing Then sdr.Close()
            If sCon IsNot Nothing Then sCon.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns the ID of the first ItemsMain row with this ItemName, converted to Integer, or 0
    ''' when nothing matches or an error is logged.
    ''' </summary>
    Public Function GetServiceID(ByVal ServiceName As String) As Integer
        GetServiceID = 0

        Dim scmd As OleDbCommand
        Dim sCon As OleDbConnection
        Dim sdr As OleDbDataReader
        Dim ssql As String
        Try
            'Build command
            ssql = "Select ID, ItemName from ItemsMain where ItemName=?"
            sCon = New OleDbConnection(PublicVars.PublicConnectionString)
            sCon.Open()
            scmd = New OleDbCommand(ssql, sCon)
            scmd.Parameters.AddWithValue("?", If(ServiceName, String.Empty))

            sdr = scmd.ExecuteReader
            If sdr.Read Then
                GetServiceID = sdr!ID
            End If
            sdr.Close()
            sCon.Close()

        Catch ex As Exception
            'Log the error
            Dim el As New ErrorLogging
            el.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Returns the category's Color as a number. When a row is found the value is the Double from
    ''' Val; otherwise it stays the Integer 0.
    ''' </summary>
    Public Function GetCategoryColor(ByVal CategoryID As Integer) As Object
        GetCategoryColor = 0

        Dim scmd As OleDbCommand
        Dim sCon As OleDbConnection
        Dim sdr As OleDbDataReader
        Dim ssql As String
        Try
            'Build command
            ssql = "Select ID, Color from ServiceCategoriesMain where ID=" & CategoryID

            sCon = New OleDbConnection(PublicVars.PublicConnectionString)
            sCon.Open()
            scmd = New OleDbCommand(ssql, sCon)

            sdr = scmd.ExecuteReader
            If sdr.Read Then
                ' The "" prefix turns a DBNull into an empty string, and Val reads leading digits
                ' only: "255" gives 255, "12px" gives 12, and "" gives 0.
                GetCategoryColor = Val("" & sdr!Color)
            End If
            sdr.Close()
            sCon.Close()
        Catch ex As Exception
            'Log the error
            Dim el As New ErrorLogging
            el.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Returns the customer's ContactPhone as a string, or "" when the customer is missing, the
    ''' column is null, or the query fails.
    ''' </summary>
    Public Function GetCustomerContactPhone(ByVal CustomerID As Integer) As Object
        GetCustomerContactPhone = ""

        Dim scmd As OleDbCommand
        Dim sCon As OleDbConnection
        Dim sdr As OleDbDataReader
        Dim ssql As String
        Try
            'Build command
            ssql = "select ID, ContactPhone from CustomersMain where ID=" & CustomerID
            sCon = New OleDbConnection(PublicVars.PublicConnectionString)
            sCon.Open()
            scmd = New OleDbCommand(ssql, sCon)

            sdr = scmd.ExecuteReader
            If sdr.Read Then
                GetCustomerContactPhone = "" & sdr!ContactPhone
            End If
            sdr.Close()
            sCon.Close()
        Catch ex As Exception
            'Log the error
            Dim el As New ErrorLogging
            el.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Returns the service's CategoryID as a Double via Val, or 0 when the item is missing, its
    ''' CategoryID is null, or an error is logged.
    ''' </summary>
    Public Function GetCategoryIDFromServiceID(ByVal ServiceID As Integer) As Object
        GetCategoryIDFromServiceID = 0

        Dim scmd As OleDbCommand
        Dim sCon As OleDbConnection
        Dim sdr As OleDbDataReader
        Dim ssql As String
        Try
            'Build command
            ssql = "Select ID, CategoryID from ItemsMain where ID=" & ServiceID
            sCon = New OleDbConnection(PublicVars.PublicConnectionString)
            sCon.Open()
            scmd = New OleDbCommand(ssql, sCon)
            sdr = scmd.ExecuteReader
            If sdr.Read Then
                GetCategoryIDFromServiceID = Val("" & sdr!CategoryID)
            End If
            sdr.Close()
            sCon.Close()
        Catch ex As Exception
            'Log the error
            Dim el As New ErrorLogging
            el.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tax1 True checks the Tax1 column, False checks Tax2. Only a value that Val reads as exactly
    ''' 1, or the word True, counts as taxed; null, 0 or any other number leaves the result False.
    ''' </summary>
    Public Function IsItemTaxed(ByVal ItemID As Integer, ByVal Tax1 As Boolean) As Boolean
        Dim sqlString As String = String.Empty
        Dim myDr As DataRow

        IsItemTaxed = False
        ' Only the column being checked is selected, so the row lookup below has to read that same
        ' column name.
        If Tax1 Then
            sqlString = "select ID, Tax1 from ItemsMain where ID=" & ItemID
        Else
            sqlString = "select ID, Tax2 from ItemsMain where ID=" & ItemID
        End If

        Try
            Dim gd As New GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ' GetData returns a DataSet, and the rows of its first table are scanned.
            ds = gd.ReadData(sqlString)
            ' The flag is only ever set and never cleared, so a single qualifying row is enough.
            ' An empty result leaves False.
            For Each myDr In ds.Tables(0).Rows
                If Tax1 = True Then
                    If Val("" & myDr("Tax1")) = 1 OrElse String.Equals("" & myDr("Tax1"), "True", StringComparison.OrdinalIgnoreCase) Then
                        IsItemTaxed = True
                    End If
                Else
                    If Val("" & myDr("Tax2")) = 1 OrElse String.Equals("" & myDr("Tax2"), "True", StringComparison.OrdinalIgnoreCase) Then
                        IsItemTaxed = True
                    End If
                End If

            Next
        Catch ex As Exception
            'Log the error
            Dim el As New ErrorLogging
            el.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

    End Function

End Class
