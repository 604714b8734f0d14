' Launcher form that reads command-line and stored module arguments, copies them into the shared
' PublicVars, then opens the one report form they select and closes itself. Form1_Load runs
' GetIcon, GetArguments and GetReport in that order, and GetReport depends on the connection
' string and PublicVars values that GetArguments sets. The report form is shown modally, so the
' launcher stays open until it is closed.
Imports renvenix
Imports System.IO
Public Class Form1

    Private ConnectionString As String

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'start here
        GetIcon()

        'get arguments
        GetArguments()

        'determine report
        GetReport(PublicVars.PublicReportName)

    End Sub
    ''' <summary>
    ''' reportName is cast to ReportNames; a value that matches no case leaves report as Nothing, so
    ''' nothing is shown and the launcher just closes.
    ''' </summary>
    Private Sub GetReport(ByVal reportName As Integer)

        Dim clsEnums As New Enums
        Dim clsProcs As New ReportProcs

        Dim report As Form = Nothing
        Select Case CType(reportName, ReportNames)
            Case ReportNames.CustomerList
                report = New CustomerList(ConnectionString, PublicVars.AppInitials)
            Case ReportNames.EmployeeList
                report = New EmployeeList(ConnectionString, PublicVars.AppInitials)
            Case ReportNames.ItemsList
                ' The launcher sends the kind of item as the report type: "Parts" or "Labor".
                report = New ItemsList(ConnectionString, PublicVars.AppInitials, If(PublicVars.strPublicReportType = "Labor", ItemTypes.Labor, ItemTypes.Parts))
            Case ReportNames.PartsReorder
                report = New PartsReorder(ConnectionString, PublicVars.AppInitials)
            Case ReportNames.PartsSales
                report = New Sales(ConnectionString, PublicVars.AppInitials, reportName)
            Case ReportNames.NoShow
                report = New NoShows(ConnectionString, PublicVars.AppInitials)
            Case ReportNames.LastVisit
                report = New LastVisit(ConnectionString, PublicVars.AppInitials)
            Case ReportNames.DeletedAppointments
                report = New DeletedAppointments(ConnectionString, PublicVars.AppInitials)
            Case ReportNames.Visits
                report = New Visits(ConnectionString, PublicVars.AppInitials)
            Case ReportNames.EmployeeSchedule
                report = New ApptEmployeeSchedule(ConnectionString, PublicVars.AppInitials)
            Case ReportNames.OpenAppointments
                report = New OpenAppointments(ConnectionString, PublicVars.AppInitials)
            ' The range compares numeric enum values, so every ReportNames member whose value lies
            ' from TotalSalesDailySales through TotalSalesLastCalendarYear opens TotalSales.
            Case ReportNames.TotalSalesDailySales To ReportNames.TotalSalesLastCalendarYear
                ' TotalSales sets its dates from PublicReportName.
                report = New TotalSales(ConnectionString, PublicVars.AppInitials)
        End Select
        ' ShowDialog blocks until the report form closes, and only then does Close end the
        ' launcher.
        If report IsNot Nothing Then report.ShowDialog()
        Me.Close()

    End Sub


    Private Sub GetArguments()

        'get arguments
        Dim ARGS() As String
        ' GetCommandLineArgs puts the program path at index 0, so a length of 1 means no arguments
        ' were passed. In the connection string, ~ stands for a space, so Data~Source=x.accdb
        ' becomes Data Source=x.accdb.
        ARGS = System.Environment.GetCommandLineArgs()

        'check to see if args equals nothing (command line arguments was not sent
        If ARGS.Length = 1 Then
            'assume developing project from form
            MsgBox("This file cannot be executed directly.")
            ' On this early return ConnectionString stays unset, and Form1_Load still goes on to
            ' GetReport.
            Exit Sub
        End If

        'SET ARGS ARRAY
        'arg0 = filename
        'arg1 = connectionstring
        'arg2 = userid

        'set connectionstring
        ConnectionString = ARGS(1)
        'replace ~ with space
        ConnectionString = ConnectionString.Replace("~", " ") 'make sure forms that open other forms connection string for single vars


        'set user id for audit trail and check for security
        PublicVars.strPublicLoginID = ARGS(2)

        'try to open builds and check for security
        Dim clsEnums As New renveNix.Enums

        ' ModuleArguments is built from the cleaned connection string and the login ID, so it must
        ' come after both are set.
        Dim clsGet As New ModuleArguments(ConnectionString, PublicVars.strPublicLoginID, 5)

        'get args
        clsGet.GetModuleArguments()

        'parse args
        PublicVars.PublicReportName = clsGet.ReportName
        ' ReportType feeds both strPublicReportType here and strPublicOrderType below, so the two
        ' hold the same value after this call.
        PublicVars.strPublicReportType = clsGet.ReportType
        PublicVars.intPublicOrderID = clsGet.OrderID
        PublicVars.strPublicOrderType = clsGet.ReportType
        PublicVars.booPublicOpenInvoice = clsGet.OpenInvoice
        ' Option1Numeric is stored as text; for example, 2 becomes "2".
        PublicVars.strPublicEstimateInvoiceOrderType = CStr(clsGet.Option1Numeric)

    End Sub

    Private Sub GetArgumentsTesting()

        'set testing vars
        Dim clsEnum As New renveNix.Enums

        PublicVars.PublicAppInitials = "sa"
        ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\" & _
            PublicVars.PublicAppInitials & "\SYSAFENApps.accdb;Persist Security Info=False;"
        PublicVars.strPublicLoginID = "melraVio"
        PublicVars.PublicReportName = 30
        PublicVars.intPublicOrderID = 1
        PublicVars.booPublicOpenInvoice = True
        PublicVars.strPublicReportType = CStr(0)

    End Sub

    Private Function BuildConnectionString(ByVal dbPath As String) As String

        Return "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & dbPath & ";Persist Security Info=False;"

    End Function
    Private Sub GetIcon()

		Try
			' This overload reads an icon embedded as a resource in the assembly, scoped by
			' Form1's type, rather than a file on disk; any failure is swallowed and the default
			' icon stays.
			Me.Icon = New Icon(Me.GetType, PublicVars.AppInitials & ".ico")
		Catch ex As Exception
		End Try

    End Sub
	''' <summary>
	''' Drops rptPartialPaymentReceipt and recreates it through RunSql with an autoincrement ID key
	''' and longtext columns for two logos; RunQuery also receives a "FormName:CreateTables" label
	''' built from Me.Name and the reflected method name.
	''' </summary>
	Private Sub CreateTables()

		Dim clsGetSet As New renveNix.DBGetSetCommon(ConnectionString)
		clsGetSet.PublicDropTable("rptPartialPaymentReceipt")

		Dim SQL As String = "CREATE TABLE rptPartialPaymentReceipt ("
		SQL += "[ID] AUTOINCREMENT PRIMARY KEY,"
		SQL += "CompanyName nvarchar(100),"
		SQL += "CompanyStreet nvarchar(100),"
		SQL += "CompanyCityStatePostal nvarchar(100),"
		SQL += "CustomerName nvarchar(50),"
		SQL += "CustomerStreet nvarchar(100),"
		SQL += "CustomerCityStatePostal nvarchar(100),"
		SQL += "InvoiceNumber long,"
		SQL += "SaleDate datetime,"
		SQL += "PaymentDate datetime,"
		SQL += "TTLInvoiceAmount double,"
		SQL += "TTLPaymentAmount double,"
		SQL += "TTLAmountRemaining double,"
		SQL += "ReportNumber long,"
		SQL += "Logo1 longtext,"
		SQL += "Logo2 longtext"
		SQL += ")"

		Dim clsSave As New renveNix.RunSql(ConnectionString)
		clsSave.RunQuery(SQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

	End Sub

End Class
