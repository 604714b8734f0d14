' Start-up form that checks how the program was launched. On load it reads the process command
' line, and if nothing was passed besides the executable path it shows a message saying it cannot
' be run directly. It also holds public option fields and a form-name selector.
Option Explicit On
Option Strict On

Imports System.IO

Public Class frmMain
    Public Option1 As String
    Public Option2 As String
    Public Option3 As String
    Public Option1Numeric As Integer
    Public Option2Numeric As Integer
    Public Option3Numeric As Integer

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetArguments()
    End Sub

    Private Sub GetArguments()
        Dim args() As String = Environment.GetCommandLineArgs()
        ' Element 0 is the executable path, so a length of 1 means no arguments were given.
        ' Loading continues after the message.
        If args.Length = 1 Then
            MsgBox("This file cannot be executed directly.")
        End If
    End Sub
    Private Sub GetArgumentsTesting()
    End Sub

    Private Sub LoadForm(ByVal formToLoad As String)
        Select Case formToLoad
            Case "frmTextMessaging"

            Case "frmSchedulingOptions", "frmTaxationSettings", "frmFooters"
            Case "frmEmailSettings"

        End Select
    End Sub
End Class
