' Partial half of the main application form that declares its timers, menu items and working
' state, and manages the form's lifetime. The constructor builds the designer layout. Dispose
' releases the component container before the base form tears down its own window handle.
Imports renveNix

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class attach to these controls' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents timLicenseCompliance As System.Windows.Forms.Timer
    Friend WithEvents timBusinessName As System.Windows.Forms.Timer
    Friend WithEvents timSoftwareExpired As System.Windows.Forms.Timer
    Friend WithEvents tim1Minute As System.Windows.Forms.Timer
    Friend WithEvents tim5Minute As System.Windows.Forms.Timer
    Friend WithEvents ServicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuppliersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' One DBGetSet instance is created per form instance, when the form is constructed.
    ''' </summary>
    Private DBGetSet As New DBGetSet
    Private booExitFirstRun As Boolean
    Private strSQL As String
    Private strAppType As String
    Private strModuleToAccess As String
    Private strSoftwareExpiredMessage As String
    Private strMultiUser As String
    Private strDBToBackup As String
    Private strBackupFolderName As String
    Private intMultiUser As Integer
    Private int1OMinuteCounter As Integer
    Private strLoadedModule As String

    ''' <summary>
    ''' Public fields with no validation, so any code holding the form can read or overwrite them.
    ''' </summary>
    Public intWidth As Integer
    Public intHeight As Integer
    Public intRemindersItemID As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing if nothing was added to it. When disposing is False the
            ' call comes from the finalizer, where other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
