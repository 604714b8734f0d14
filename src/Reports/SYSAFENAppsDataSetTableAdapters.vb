Namespace SYSAFENAppsDataSetTableAdapters

    ''' <summary>
    ''' The table adapters of the report forms. Each fills its dataset table from the scratch table of
    ''' the same name in the database, which the form has just written.
    ''' </summary>
    Public MustInherit Class ReportTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' Each adapter creates its own connection with no connection string, and code in the same
        ''' assembly must set one before Fill. When the connection is closed, the data adapter opens
        ''' it for the query and closes it afterwards.
        ''' </summary>
        Friend Property Connection As New OleDb.OleDbConnection
        ''' <summary>
        ''' This defaults to False, so a second Fill adds the rows again, or refreshes existing rows
        ''' by key if the table has a primary key.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean

        ''' <summary>
        ''' Returns the count of rows the data adapter added or refreshed, which is zero when the
        ''' database table is empty.
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' Clearing has to happen before the query runs, so the table ends up holding only the
            ' database table's current rows.
            If ClearBeforeFill Then dataTable.Clear()
            ' The query is built from the dataset table's TableName, so that name must match a
            ' database table exactly. If it does not, Fill throws and the table is left as it was
            ' after the optional clear.
            Using adapter As New OleDb.OleDbDataAdapter("SELECT * FROM " & dataTable.TableName, Connection)
                ' Using disposes only the data adapter; the connection belongs to the property and
                ' stays available for later Fill calls.
                Return adapter.Fill(dataTable)
            End Using
        End Function
    End Class

    ''' <summary>
    ''' This and every adapter class below it add no members, so each behaves exactly like the base
    ''' class and differs only in its type name.
    ''' </summary>
    Public Class rptApptSingleEmployeeScheduleTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptCostTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptCustomerLastVisitTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptCustomerListTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptCustomerStatementTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptCustomerVisitsTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptDeletedAppointmentsTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptEmployeeCommissionsTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptEmployeeOpenAppointmentsTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptInvoiceAllMainTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptItemsListTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptNoShowsTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptPartialPaymentReceiptTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptPartsReorderTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptPaymentReceiptTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptSalesByCategoryTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptSalesTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptSalesTicketsContainingTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptTechnicianListTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptTotalSalesTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptTotalTaxTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptTotalTipsTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptTotalsEndOfDayTableAdapter
        Inherits ReportTableAdapter
    End Class

    Public Class rptVehicleHistoryTableAdapter
        Inherits ReportTableAdapter
    End Class

End Namespace
