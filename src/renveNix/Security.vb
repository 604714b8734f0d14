' Decides which modules a login may view or change by reading that login's rows in
' SecuritySettings through GetData. It also reads the live-login count and a login-validation
' setting, and rewrites a technician's login ID through RunSql. Each read builds its own GetData
' from the stored connection string and loops over every returned row. On any exception a read
' logs through ErrorLogging and returns the value built so far instead of throwing. In both
' permission checks, two fixed login IDs skip the table entirely.
#Region " Imports "

Imports System.Data.SqlClient

#End Region 'End Imports

Public Class Security

#Region " Local Fields "

    ''' <summary>
    ''' Every GetData and RunSql created here receives this string; the class keeps no other state,
    ''' so its methods may be called in any order.
    ''' </summary>
    Private ConnectionString As String

#End Region 'End Local Fields

#Region " Constructors "

    Sub New(ByVal classConnectionString As String)

        ConnectionString = classConnectionString

    End Sub

#End Region 'End Constructors

#Region " Methods "

    ''' <summary>
    ''' Returns True when the login is one of the two fixed IDs, or when a SecuritySettings row for
    ''' it has the module's View column set. A module name without a Case, a login with no rows, or
    ''' a failed query gives False. PurchaseOrders, Reports and RunReports have no Case here.
    ''' </summary>
    Public Function AllowAccessToModule(ByVal moduleName As String, ByVal loginID As String) As Boolean

        Dim allowAccess As Boolean = False

        ' These two IDs are granted access without querying the table.
        If loginID = "melraVio" Or loginID = "admin" Then
            allowAccess = True
        Else

            Dim sql As String = ""

            sql = "select * from SecuritySettings "
            ' Single quotes in the ID are doubled so the value stays inside the SQL literal; for
            ' example, ab'c becomes 'ab''c'.
            sql = sql & "where LoginID='" & Replace(loginID, "'", "''") & "'"

            Try

                Dim getData As New GetData(ConnectionString)
                Dim resultsDataSet As New DataSet

                resultsDataSet = getData.ReadData(sql)

                ' allowAccess only ever changes from False to True, so when several rows share the
                ' login ID, one granting row is enough.
                For Each oneRow As DataRow In resultsDataSet.Tables(0).Rows

                    Select Case moduleName
                        Case "Estimates"
                            If oneRow("EstimatesView") = True Then
                                allowAccess = True
                            End If
                        Case "RepairOrders"
                            If oneRow("RepairOrdersView") = True Then
                                allowAccess = True
                            End If
                        Case "Invoices"
                            If oneRow("InvoicesView") = True Then
                                allowAccess = True
                            End If
                        Case "Customers"
                            If oneRow("CustomersView") = True Then
                                allowAccess = True
                            End If
                        Case "Employees"
                            If oneRow("EmployeesView") = True Then
                                allowAccess = True
                            End If
                        Case "Labor"
                            If oneRow("LaborView") = True Then
                                allowAccess = True
                            End If
                        Case "Parts"
                            If oneRow("PartsView") = True Then
                                allowAccess = True
                            End If
                        Case "Sublets"
                            If oneRow("SubletsView") = True Then
                                allowAccess = True
                            End If
                        Case "MiscItems"
                            If oneRow("MiscItemsView") = True Then
                                allowAccess = True
                            End If
                        Case "JobPacks"
                            If oneRow("JobPacks") = True Then
                                allowAccess = True
                            End If
                        Case "FuelOil"
                            If oneRow("FuelOilView") = True Then
                                allowAccess = True
                            End If
                        Case "Suppliers"
                            If oneRow("SuppliersView") = True Then
                                allowAccess = True
                            End If
                        Case "Bays"
                            If oneRow("BaysView") = True Then
                                allowAccess = True
                            End If
                        Case "SalesTickets"
                            If oneRow("SalesTicketsView") = True Then
                                allowAccess = True
                            End If
                        Case "Scheduling"
                            If oneRow("SchedulingView") = True Then
                                allowAccess = True
                            End If
                        Case "Expenses"
                            If oneRow("ExpensesView") = True Then
                                allowAccess = True
                            End If
                        Case "Suppliers"
                            If oneRow("SuppliersView") = True Then
                                allowAccess = True
                            End If
                    End Select

                Next

            Catch ex As Exception
                'send the error message to the error log
                Dim errorLog As New ErrorLogging
                ' The method name is read inside this method, so the log names
                ' AllowAccessToModule; whatever earlier rows already granted is still returned
                ' below.
                Dim iAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
                Dim iName As System.Reflection.AssemblyName = iAssembly.GetName()
                Dim assemblyName As String = iName.Name
                Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                errorLog.LogError(assemblyName, methodName, ex.Message.ToString)
            End Try

        End If

        Return allowAccess

    End Function

    ''' <summary>
    ''' Runs the same check against the Modify columns and accepts more names. Reports reads
    ''' ReportsRun, and RunReports is granted when either FinancialReportsView or OtherReportsView
    ''' is true.
    ''' </summary>
    Public Function AllowModify(ByVal moduleName As String, ByVal loginID As String) As Boolean

        Dim allowAccess As Boolean = False

        If loginID = "melraVio" Or loginID = "admin" Then
            ' For the fixed IDs the result is set by assigning to the function name, which End
            ' Function returns; the local allowAccess is not used on this path.
            AllowModify = True
        Else

            Dim sql As String = ""

            sql = "select * from SecuritySettings "
            sql = sql & "where LoginID='" & Replace(loginID, "'", "''") & "'"

            Try

                Dim getData As New GetData(ConnectionString)
                Dim resultsDataSet As New DataSet

                resultsDataSet = getData.ReadData(sql)

                For Each oneRow As DataRow In resultsDataSet.Tables(0).Rows

                    If moduleName = "Estimates" Then
                        ' Convert.ToBoolean throws on a DBNull column, which jumps to the Catch
                        ' and skips any rows not yet checked.
                        If Convert.ToBoolean(oneRow("EstimatesModify")) = True Then allowAccess = True
                    ElseIf moduleName = "RepairOrders" Then
                        If Convert.ToBoolean(oneRow("RepairOrdersModify")) = True Then allowAccess = True
                    ElseIf moduleName = "Invoices" Then
                        If Convert.ToBoolean(oneRow("InvoicesModify")) = True Then allowAccess = True
                    ElseIf moduleName = "Customers" Then
                        If Convert.ToBoolean(oneRow("CustomersModify")) = True Then allowAccess = True
                    ElseIf moduleName = "Employees" Then
                        If Convert.ToBoolean(oneRow("EmployeesModify")) = True Then allowAccess = True
                    ElseIf moduleName = "Labor" Then
                        If Convert.ToBoolean(oneRow("LaborModify")) = True Then allowAccess = True
                    ElseIf moduleName = "Parts" Then
                        If Convert.ToBoolean(oneRow("PartsModify")) = True Then allowAccess = True
                    ElseIf moduleName = "Sublets" Then
                        If Convert.ToBoolean(oneRow("SubletsModify")) = True Then allowAccess = True
                    ElseIf moduleName = "MiscItems" Then
                        If Convert.ToBoolean(oneRow("MiscItemsModify")) = True Then allowAccess = True
                    ElseIf moduleName = "JobPacks" Then
                        If Convert.ToBoolean(oneRow("JobPacksModify")) = True Then allowAccess = True
                    ElseIf moduleName = "FuelOil" Then
                        If Convert.ToBoolean(oneRow("FuelOilModify")) = True Then allowAccess = True
                    ElseIf moduleName = "Suppliers" Then
                        If Convert.ToBoolean(oneRow("SuppliersModify")) = True Then allowAccess = True
                    ElseIf moduleName = "Bays" Then
                        If Convert.ToBoolean(oneRow("BaysModify")) = True Then allowAccess = True
                    ElseIf moduleName = "PurchaseOrders" Then
                        If Convert.ToBoolean(oneRow("PurchaseOrdersModify")) = True Then allowAccess = True
                    ElseIf moduleName = "Expenses" Then
                        If Convert.ToBoolean(oneRow("ExpensesModify")) = True Then allowAccess = True
                    ElseIf moduleName = "SalesTickets" Then
                        If Convert.ToBoolean(oneRow("SalesTicketsModify")) = True Then allowAccess = True
                    ElseIf moduleName = "Scheduling" Then
                        If Convert.ToBoolean(oneRow("SchedulingModify")) = True Then allowAccess = True
                    ElseIf moduleName = "Reports" Then
                        If Convert.ToBoolean(oneRow("ReportsRun")) = True Then allowAccess = True
                    ElseIf moduleName = "RunReports" Then
                        If Convert.ToBoolean(oneRow("FinancialReportsView")) = True Or Convert.ToBoolean(oneRow("OtherReportsView")) = True Then allowAccess = True
                    End If


                Next

            Catch ex As Exception
                'send the error message to the error log
                Dim errorLog As New ErrorLogging
                Dim iAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
                Dim iName As System.Reflection.AssemblyName = iAssembly.GetName()
                Dim assemblyName As String = iName.Name
                Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                errorLog.LogError(assemblyName, methodName, ex.Message.ToString)
            End Try

            ' Execution reaches this line after the loop or after a logged error, so a failure
            ' returns False unless an earlier row already granted access.
            Return allowAccess

        End If

    End Function

    ''' <summary>
    ''' Reads UsersLoggedIn from LiveLogins and returns it plus one, without writing anything back;
    ''' a stored 4 returns 5. With several rows the last row's value wins, and no rows or an error
    ''' gives 0.
    ''' </summary>
    Public Function IncrementLogins() As Integer

        Dim newValue As Integer = 0

        Dim sql As String = ""

        sql = "select * from LiveLogins"

        Try

            Dim getData As New GetData(ConnectionString)
            Dim resultsDataSet As New DataSet

            resultsDataSet = getData.ReadData(sql)

            For Each oneRow As DataRow In resultsDataSet.Tables(0).Rows

                newValue = Convert.ToInt32(oneRow("UsersLoggedIn")) + 1

            Next

        Catch ex As Exception
            'send the error message to the error log
            Dim errorLog As New ErrorLogging
            Dim iAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            Dim iName As System.Reflection.AssemblyName = iAssembly.GetName()
            Dim assemblyName As String = iName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString
            errorLog.LogError(assemblyName, methodName, ex.Message.ToString)
        End Try

        Return newValue

    End Function

    ''' <summary>
    ''' Sets LoginID on the SecuritySettings rows whose TechnicianID equals EmployeeID, using
    ''' RunSql.RunQuery, which logs a failure rather than throwing it.
    ''' </summary>
    Public Sub UpdateSecuritySettingsLogin(ByVal LoginID As String, ByVal EmployeeID As Int32)

        Dim rs As New RunSql(ConnectionString)
        Dim sql As String = "Update SecuritySettings SET "
        sql = sql & "LoginID='" & Replace(LoginID, "'", "''") & "' "
        ' EmployeeID is an Int32, so it is appended as a bare number without quotes.
        sql = sql & "where TechnicianID=" & EmployeeID

        ' The label passed as ProcedureName joins the type and method names with a colon, giving
        ' "Security:UpdateSecuritySettingsLogin".
        rs.RunQuery(sql, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name.ToString & ":" & Reflection.MethodInfo.GetCurrentMethod.Name.ToString)

    End Sub

    ''' <summary>
    ''' Returns True only if some SettingsMain row's ValidateLogin value equals the Ncrypt output
    ''' for a fixed word; no rows, no match, or an error gives False.
    ''' </summary>
    Public Function GetValidateLogin() As Boolean

        Dim myNcrypt As New NcryptDcrypt
        Dim validateLogin As Boolean = False


        Dim sql As String = "select ID, ValidateLogin from SettingsMain"

        Try

            Dim getData As New GetData(ConnectionString)
            Dim resultsDataSet As New DataSet

            resultsDataSet = getData.ReadData(sql)

            For Each oneRow As DataRow In resultsDataSet.Tables(0).Rows

                ' Prefixing "" makes a DBNull column compare as an empty string. The stored value
                ' is compared against the Ncrypt output and is never decrypted here.
                If "" & oneRow("ValidateLogin") = myNcrypt.Ncrypt("validateloginyes") Then validateLogin = True

            Next


        Catch ex As Exception
            'send the error message to the error log
            Dim errorLog As New ErrorLogging
            Dim iAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            Dim iName As System.Reflection.AssemblyName = iAssembly.GetName()
            Dim assemblyName As String = iName.Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString
            errorLog.LogError(assemblyName, methodName, ex.Message.ToString)
        End Try

        Return validateLogin

    End Function

#End Region 'End Methods

End Class
