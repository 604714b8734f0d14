Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds ModuleArguments from the PublicVars connection string and login ID and opens the
    ''' ItemsList report with "Labor" as the second argument. That is the key the Services toolbar
    ''' button checks, while the product list passes "Parts". The enum members are reached through
    ''' the eN instance rather than the type name.
    ''' </summary>
    Private Sub ServicesListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServicesListToolStripMenuItem.Click
        Dim eN As New renveNix.Enums
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, eN.ApplicationName.Salon)
        aModuleArguments.LoadReportModule(eN.ReportNames.ItemsList, "Labor")
    End Sub

    Private Sub SalesByCategoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesByCategoryToolStripMenuItem.Click

    End Sub

    Private Sub CommissionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommissionsToolStripMenuItem.Click

    End Sub

    Private Sub SalesTicketsContainingASpecificServiceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesTicketsContainingASpecificServiceToolStripMenuItem.Click

    End Sub

    Private Sub SalesTicketsContainingASpecificProductToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesTicketsContainingASpecificProductToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Product sales opens the PartsSales report, following the "Parts" naming used for products
    ''' throughout the menus.
    ''' </summary>
    Private Sub ProductSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductSalesToolStripMenuItem.Click
        Dim eN As New renveNix.Enums
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, eN.ApplicationName.Salon)
        aModuleArguments.LoadReportModule(eN.ReportNames.PartsSales)
    End Sub

    ''' <summary>
    ''' The sales-period handlers differ only in the TotalSales report value they pass. Each click
    ''' creates its own Enums instance and ModuleArguments, so nothing is carried from one click to
    ''' the next.
    ''' </summary>
    Private Sub DailySalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DailySalesToolStripMenuItem.Click
        Dim eN As New renveNix.Enums
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, eN.ApplicationName.Salon)
        aModuleArguments.LoadReportModule(eN.ReportNames.TotalSalesDailySales)
    End Sub

    Private Sub WeeklySalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeeklySalesToolStripMenuItem.Click
        Dim eN As New renveNix.Enums
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, eN.ApplicationName.Salon)
        aModuleArguments.LoadReportModule(eN.ReportNames.TotalSalesWeeklySales)
    End Sub

    ''' <summary>
    ''' Monthly sales is not in the set LiteDisables turns off, nor are the last-calendar-month and
    ''' last-calendar-year items. They stay in their current state when the daily, weekly, quarterly
    ''' and yearly items are disabled.
    ''' </summary>
    Private Sub MonthlySalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthlySalesToolStripMenuItem.Click
        Dim eN As New renveNix.Enums
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, eN.ApplicationName.Salon)
        aModuleArguments.LoadReportModule(eN.ReportNames.TotalSalesMonthlySales)
    End Sub

    Private Sub QuarterlySalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuarterlySalesToolStripMenuItem.Click
        Dim eN As New renveNix.Enums
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, eN.ApplicationName.Salon)
        aModuleArguments.LoadReportModule(eN.ReportNames.TotalSalesQuarterlySales)
    End Sub

    Private Sub YearlySalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YearlySalesToolStripMenuItem.Click
        Dim eN As New renveNix.Enums
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, eN.ApplicationName.Salon)
        aModuleArguments.LoadReportModule(eN.ReportNames.TotalSalesYearlySales)
    End Sub

    Private Sub LastCalendarMonthToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastCalendarMonthToolStripMenuItem.Click
        Dim eN As New renveNix.Enums
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, eN.ApplicationName.Salon)
        aModuleArguments.LoadReportModule(eN.ReportNames.TotalSalesLastCalendarMonth)
    End Sub

    Private Sub LastCalendarYearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastCalendarYearToolStripMenuItem.Click
        Dim eN As New renveNix.Enums
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, eN.ApplicationName.Salon)
        aModuleArguments.LoadReportModule(eN.ReportNames.TotalSalesLastCalendarYear)
    End Sub

    ''' <summary>
    ''' Security settings open as a modal dialog, so the main form waits until it is closed.
    ''' </summary>
    Private Sub SecuritySettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecuritySettingsToolStripMenuItem.Click
        Dim aSID As New frmSecuritySettings
        aSID.ShowDialog()
    End Sub

    ''' <summary>
    ''' Module access rules are edited in their own modal dialog, apart from the general security
    ''' settings.
    ''' </summary>
    Private Sub ModuleAccessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModuleAccessToolStripMenuItem.Click
        Dim aSID As New frmSecuritySettingsModuleAccess
        aSID.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the ssmanual.pdf manual through modUtils2.DisplayHelp rather than through the Help
    ''' module that the topic items below use.
    ''' </summary>
    Private Sub ManualToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        modUtils2.DisplayHelp("ssmanual.pdf")
    End Sub

    ''' <summary>
    ''' Each help topic writes its HelpDocumentTypes value into Option1Numeric before
    ''' LoadModule("Help") runs, so the topic is already stored when the module loads. This is the
    ''' same order the appointment-scheduling help item uses.
    ''' </summary>
    Private Sub ClientsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientsToolStripMenuItem.Click
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        aModuleArguments.WriteSingleIntegerItem("Option1Numeric", renveNix.Enums.HelpDocumentTypes.Customers)
        aModuleArguments.LoadModule("Help")
    End Sub

    Private Sub EmployeesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeesToolStripMenuItem.Click
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        ' Employees help passes the Employees document type. Only the value written differs from
        ' the clients item.
        aModuleArguments.WriteSingleIntegerItem("Option1Numeric", renveNix.Enums.HelpDocumentTypes.Employees)
        aModuleArguments.LoadModule("Help")
    End Sub

    Private Sub ProductsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductsToolStripMenuItem.Click
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        ' Products map to the PartsProducts help type, in line with the "Parts" naming used for
        ' products elsewhere.
        aModuleArguments.WriteSingleIntegerItem("Option1Numeric", renveNix.Enums.HelpDocumentTypes.PartsProducts)
        aModuleArguments.LoadModule("Help")
    End Sub

    Private Sub ServicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServicesToolStripMenuItem.Click
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        ' Services map to LaborServices, in line with the "Labor" key that guards the services
        ' toolbar buttons.
        aModuleArguments.WriteSingleIntegerItem("Option1Numeric", renveNix.Enums.HelpDocumentTypes.LaborServices)
        aModuleArguments.LoadModule("Help")
    End Sub

    Private Sub SuppliersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuppliersToolStripMenuItem.Click
        Dim aModuleArguments As New renveNix.ModuleArguments(PublicVars.strPublicConnectionString, PublicVars.strPublicLoginID, renveNix.Enums.ApplicationName.Salon)
        ' Suppliers help passes the Suppliers document type, and the Help module is loaded the
        ' same way as for the other topics.
        aModuleArguments.WriteSingleIntegerItem("Option1Numeric", renveNix.Enums.HelpDocumentTypes.Suppliers)
        aModuleArguments.LoadModule("Help")
    End Sub

End Class
