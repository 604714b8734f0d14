' Lets a user prepare an appointment reminder and hand it to a separate module to send by email or
' SMS. On load, ReadData reads the message templates from settings and the email address and phone
' from the customer record. Whenever either message box loses focus, both boxes are rebuilt from
' those templates with the chosen date, time and customer. The send button writes the message
' parts as named items and then loads the Tools module, so ReadData must have run before any
' rebuild or send.
Option Strict On
Option Explicit On

Public Class frmSchedulingMod
    ''' <summary>
    ''' Customer key passed to GetInfo in ReadData to fetch the email address and contact phone.
    ''' </summary>
    Dim CustomerID As Integer

    ''' <summary>
    ''' Templates are read once in ReadData and never altered, so every rebuild starts from the
    ''' unfilled text.
    ''' </summary>
    Dim AppointmentReminderMessageSubject As String
    Dim AppointmentReminderMessageBody As String
    Dim Service As String
    Dim EmailAddress As String
    Dim ContactPhone As String

    ''' <summary>
    ''' Set only by the constructor; ConnectionString feeds every data class, and LoginID feeds the
    ''' module arguments.
    ''' </summary>
    Private Property ConnectionString As String
    Private Property AppInitials As String
    Private Property Edit As Boolean
    Private Property ReminderID As Integer
    Private Property LoginID As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classEdit As Boolean, ByVal classReminderID As Integer, ByVal classLoginID As String)
        InitializeComponent()
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
        Edit = classEdit
        ReminderID = classReminderID
        LoginID = classLoginID
    End Sub

    Private Sub frmSchedulingMod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReadData()
    End Sub

    Private Sub ReadData()
        Dim clsSettings As New renveNix.DBGetSetSettings(ConnectionString)
        AppointmentReminderMessageSubject = clsSettings.AppointmentReminderMessageSubject
        AppointmentReminderMessageBody = clsSettings.AppointmentReminderMessageBody

        Dim clsCustomers As New renveNix.DBGetSetCustomers(ConnectionString)
        clsCustomers.GetInfo(CustomerID)
        EmailAddress = clsCustomers.Email
        ContactPhone = clsCustomers.ContactPhone
    End Sub

    Private Sub txtDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDetail.LostFocus
        ReplaceSubjectDetailWildCards()
    End Sub

    ''' <summary>
    ''' Overwrites both boxes with freshly filled templates, so any text the user typed into either
    ''' box is replaced.
    ''' </summary>
    Private Sub ReplaceSubjectDetailWildCards()
        Dim Formatting As New renveNix.FormattingProcs
        txtSubject.Text = Formatting.WildCardReplacement(AppointmentReminderMessageSubject, dtAppointmentDate.Value.ToShortDateString, dtAppointmentTime.Value.ToShortTimeString, cmbCustomer.Text, String.Empty, Service, ContactPhone, EmailAddress)
        txtDetail.Text = Formatting.WildCardReplacement(AppointmentReminderMessageBody, dtAppointmentDate.Value.ToShortDateString, dtAppointmentTime.Value.ToShortTimeString, cmbCustomer.Text, String.Empty, Service, ContactPhone, EmailAddress)
    End Sub

    Private Sub txtSubject_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubject.LostFocus
        ReplaceSubjectDetailWildCards()
    End Sub

    Private Sub radSMS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSMS.CheckedChanged
        ' Only the radio that becomes checked updates the caption; the event for the unchecked one
        ' does nothing.
        If radSMS.Checked = True Then btnSend.Text = "Send SMS"
    End Sub

    Private Sub radEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radEmail.CheckedChanged
        If radEmail.Checked = True Then btnSend.Text = "Send Email"
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' Email passes the subject, body and address, while SMS passes only the phone and body; if
        ' neither option is checked, nothing is sent.
        If radEmail.Checked = True Then
            Dim ModArgs5 As New renveNix.ModuleArguments(ConnectionString, LoginID, 5)
            ModArgs5.WriteSingleStringItem("LoadForm", "frmSendEmail")
            ModArgs5.WriteSingleStringItem("Option1", txtSubject.Text)
            ModArgs5.WriteSingleStringItem("Option2", txtDetail.Text)
            ModArgs5.WriteSingleStringItem("Option3", EmailAddress)
            ' Runs after every item is written, so the items are in place before the Tools module
            ' loads.
            ModArgs5.LoadModule("Tools")
        ElseIf radSMS.Checked = True Then
            Dim ModArgs5 As New renveNix.ModuleArguments(ConnectionString, LoginID, 5)
            ModArgs5.WriteSingleStringItem("LoadForm", "frmSendSMS")
            ModArgs5.WriteSingleStringItem("Option1", ContactPhone)
            ModArgs5.WriteSingleStringItem("Option2", txtDetail.Text)
            ModArgs5.LoadModule("Tools")
        End If
    End Sub
End Class
