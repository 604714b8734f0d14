''' <summary>
''' Answers two questions against the database through the shared connection string: whether the
''' current login may modify a given module, and what the logged-in user count would be after one
''' more login. SecurityModifyCheck reports its answer by setting a public flag rather than
''' returning it, so callers read modPublicVars.booPublicSecurityAllowModify right after the call.
''' Both methods share the strSQL field for their query text, and both log any exception with the
''' assembly and method name instead of rethrowing it.
''' </summary>
Public Class SecurityProcs
    Dim strSQL As String
    Sub SecurityModifyCheck(ByVal SecurityModifyCheckModuleName As String)
        ' Reset first, so that no matching row, an unknown module name or a failed query all leave
        ' modification denied.
        modPublicVars.booPublicSecurityAllowModify = False

        ' Single quotes in the login ID are doubled so the value stays inside the quoted SQL
        ' literal.
        strSQL = "Select * from SecuritySettings where LoginID='" & Replace(PublicLoginID, "'", "''") & "'"
        Try
            Dim gd As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = gd.ReadData(strSQL)

            ' Every settings row for the login is checked; any one row with the module's flag set
            ' grants access, and no row ever turns it back off.
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Each module name maps to the column named after it plus Modify, except Reports,
                ' which reads ReportsRun; a name not listed here matches no case.
                Select Case SecurityModifyCheckModuleName
                    Case Is = "Estimates"
                        If dr("EstimatesModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "RepairOrders"
                        If dr("RepairOrdersModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "Invoices"
                        If dr("InvoicesModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "Customers"
                        If dr("CustomersModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "Employees"
                        If dr("EmployeesModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "Labor"
                        If dr("LaborModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "Parts"
                        If dr("PartsModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "Sublets"
                        If dr("SubletsModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "MiscItems"
                        If dr("MiscItemsModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "FuelOil"
                        If dr("FuelOilModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "Suppliers"
                        If dr("SuppliersModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "Bays"
                        If dr("BaysModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "PurchaseOrders"
                        If dr("PurchaseOrdersModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "Expenses"
                        If dr("ExpensesModify") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                    Case Is = "Reports"
                        If dr("ReportsRun") = True Then
                            modPublicVars.booPublicSecurityAllowModify = True
                        End If
                End Select
            Next
        Catch ex As Exception
            Dim el As New renveNix.ErrorLogging
            ' On failure the flag keeps the False value from the reset, and the error is recorded
            ' under the assembly and method names.
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(strAppName, strMethodName, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns one more than the UsersLoggedIn value read from LiveLogins, as an Object; it only
    ''' computes the number and writes nothing back.
    ''' </summary>
    Function IncrementLogins()
        ' Stays 0 when the table is empty or the query fails, so callers get 0 rather than an
        ' error.
        Dim intLogins As Object = 0
        strSQL = "Select * from LiveLogins"

        Try
            Dim gd As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = gd.ReadData(strSQL)
            ' With several rows the last one wins; for example, rows holding 2 then 4 give 5.
            For Each dr As DataRow In ds.Tables(0).Rows
                intLogins = dr("UsersLoggedIn") + 1
            Next
        Catch ex As Exception
            Dim el As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()
            el.LogError(strAppName, strMethodName, ex.Message.ToString)
        End Try
        Return intLogins
    End Function
End Class
