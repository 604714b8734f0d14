Imports System
Imports renveNix

Public Class frmMain
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        GetArguments()
    End Sub

    Private Sub LoadHelpFile(ByVal documentToLoad As Integer)
        ' Codes step by 5; an unknown code opens nothing, and End then exits the application
        ' either way.
        Select Case documentToLoad
            Case 5
                Dim getURL As New DisplayHelp("customers.pdf")
            Case 10
                Dim getURL As New DisplayHelp("Employees.pdf")
            Case 15
                Dim getURL As New DisplayHelp("EstimatesInvoices.pdf")
            Case 20
                Dim getURL As New DisplayHelp("LaborServices.pdf")
            Case 25
                Dim getURL As New DisplayHelp("PartsProducts.pdf")
            Case 30
                Dim getURL As New DisplayHelp("Scheduling.pdf")
            Case 35
                Dim getURL As New DisplayHelp("Security.pdf")
            Case 40
                Dim getURL As New DisplayHelp("Suppliers.pdf")
        End Select

        End
    End Sub

    Private Sub GetArguments()
        Dim parameters As String()
        parameters = System.Environment.GetCommandLineArgs

        ' Element 0 is the executable path, so length 1 means no arguments were passed.
        If parameters.Length = 1 Then
            MsgBox("This file cannot be executed directly.")
            End 'Quit the program now
        End If

        PublicConnectionString = parameters(1)
        ' Tildes stand for spaces so the connection string arrives as one argument.
        PublicConnectionString = PublicConnectionString.Replace("~", " ")
        PublicLoginID = parameters(2)

        ' The suite is queried with the connection and login for the topic code and app initials.
        Dim getArg As ModuleArguments = New ModuleArguments(PublicConnectionString, PublicLoginID)
        getArg.GetModuleArguments()
        PublicAppInitials = getArg.AppInitials

        LoadHelpFile(getArg.Option1Numeric)
    End Sub

    Private Sub GetArgumentsTesting()
        PublicAppInitials = "ss"
        PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\" & PublicAppInitials & "\SYSAFENApps.accdb;Persist Security Info=False;"
        PublicLoginID = "demoUser"

        LoadHelpFile(5)
    End Sub
End Class
