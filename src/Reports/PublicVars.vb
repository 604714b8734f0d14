' Holds application-wide mutable values in one shared module. In the Visits form, the constructor
' writes AppInitials and GetIcon reads it to build the icon file name.
Option Explicit On

Imports System.Security.Cryptography
Imports System

Module PublicVars
    Public strPublicLoginID As String
    Public strPublicReportType As String
    Public strPublicItemsListReportType As String
    Public strPublicLogo1 As String
    Public strPublicLogo2 As String
    Public strPublicOrderType As String
    Public strPublicEstimateInvoiceOrderType As String
    Public intPublicOrderID As Integer
    Public strPublicTimeClockEmployeeNameClicked As String
    Public strPublicInvoiceReportType As String
    Public strPublicRptInvoiceCalledFrom As String
    ''' <summary>
    ''' A separate PublicAppInitials member also exists; the Visits form uses this AppInitials
    ''' field.
    ''' </summary>
    Public AppInitials As String
    Public intPublicTimeClockEmployeeIDClicked As Integer
    Public booPublicOpenInvoice As Boolean
    Public PublicReportName As Integer
    Public PublicAppInitials As String


End Module
