' Reads the connection string and login ID from the command line, has ModuleArguments look up the
' module's settings, then opens the help PDF selected by its numeric option. The form's Load event
' drives the whole flow: GetArguments fills the shared PublicVars values, then calls LoadHelpFile,
' which ends the process.
Imports System
Imports renveNix

Public Class frmMain
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        GetArguments()
    End Sub

    Private Sub LoadHelpFile(ByVal documentToLoad As Integer)
        ' Constructing DisplayHelp opens the PDF beside the executing assembly. A number matching
        ' no case opens nothing, but End still runs.
        Select Case documentToLoad
            Case Enums.HelpDocumentTypes.Customers
                Dim getURL As New DisplayHelp("customers.pdf")
            Case Enums.HelpDocumentTypes.Employees
                Dim getURL As New DisplayHelp("Employees.pdf")
            Case Enums.HelpDocumentTypes.EstimatesInvoices
                Dim getURL As New DisplayHelp("EstimatesInvoices.pdf")
            Case Enums.HelpDocumentTypes.LaborServices
                Dim getURL As New DisplayHelp("LaborServices.pdf")
            Case Enums.HelpDocumentTypes.PartsProducts
                Dim getURL As New DisplayHelp("PartsProducts.pdf")
            Case Enums.HelpDocumentTypes.Scheduling
                Dim getURL As New DisplayHelp("Scheduling.pdf")
            Case Enums.HelpDocumentTypes.Security
                Dim getURL As New DisplayHelp("Security.pdf")
            Case Enums.HelpDocumentTypes.Suppliers
                Dim getURL As New DisplayHelp("Suppliers.pdf")
        End Select

        End
    End Sub

    Private Sub GetArguments()
        Dim parameters As String()
        parameters = System.Environment.GetCommandLineArgs

        ' Index 0 holds the program path, so length 1 means no arguments were passed.
        If parameters.Length = 1 Then
            MsgBox("This file cannot be executed directly.")
            End 'Quit the program now
        End If

        PublicConnectionString = parameters(1)
        ' Each tilde in the first argument becomes a space.
        PublicConnectionString = PublicConnectionString.Replace("~", " ")
        PublicLoginID = parameters(2)

        Dim getArg As ModuleArguments = New ModuleArguments(PublicConnectionString, PublicLoginID)
        getArg.GetModuleArguments()
        PublicAppInitials = getArg.AppInitials

        LoadHelpFile(getArg.Option1Numeric)
    End Sub

    Private Sub GetArgumentsTesting()
        ' Sets the shared values directly and opens the customers help instead of reading
        ' arguments.
        PublicAppInitials = "ss"
        PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\" & PublicAppInitials & "\SYSAFENApps.accdb;Persist Security Info=False;"
        PublicLoginID = "demoUser"

        LoadHelpFile(Enums.HelpDocumentTypes.Customers)
    End Sub
End Class
