' Offers employee reports the same way as the customer menu. The constructor keeps a connection
' string and application initials. The list and open-appointment buttons each build a report form
' from that pair, show it modally and dispose it once it closes. The Load handler applies a fixed,
' centred, non-resizable white layout with an icon named after the initials, and wires Escape to
' the close button.
Imports Reports
Imports renvenix

Public Class frmEmployees
    ''' <summary>
    ''' Passed unchanged to each report form's constructor; nothing else in this form uses it.
    ''' </summary>
    Private Property ConnectionString As String
    Private Property AppInitials As String

#Region " Form Methods "
    ' ======================================================================================= '
    ' 
    ' 
    '       Form Methods
    ' 
    ' 
    ' ======================================================================================= '
    Public Sub New(ByVal classConnectionString As String, _
                   ByVal classAppInitials As String)

        ' The controls exist before the fields are assigned, and Load, which builds the icon name
        ' from AppInitials, runs only after construction.
        Me.InitializeComponent()
        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials


    End Sub
    ' ------------------------------------------------------------------- Form Load
    Private Sub frmEmployees_Load(ByVal sender As Object, _
                                  ByVal e As EventArgs) Handles MyBase.Load

        ' CancelButton lets Escape close the form through btnClose.
        Me.SetFormProperties()
        ' ---------------------
        ' Set and enable form buttons
        ' ---------------------
        Me.CancelButton = Me.btnClose

    End Sub

    Private Sub SetFormProperties()
        ' If the icon file is missing or unreadable, the exception only skips the icon step,
        ' because all the earlier layout settings have already been applied. For example, initials
        ' "ABC" look for "ABC.ico" relative to the working directory.
        Try
            ' ---------------------
            ' Set the location for the form first
            ' ---------------------
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            ' ---------------------
            ' Disable form Maximize and Minimize
            ' ---------------------
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            ' ---------------------
            ' Set background colors 
            ' ---------------------
            Me.BackColor = Color.White

            ' ---------------------
            ' don't allow the form borders to be resized
            ' ---------------------
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            ' ---------------------
            ' Set the application icon
            ' ------------------------------------------------------------------------------ '
            Me.Icon = New System.Drawing.Icon(Me.AppInitials & ".ico")

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

#End Region

    ' ------------------------------------------------------------------- Display report
    Private Sub btnList_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnList.Click
        ' ---------
        ' Locals
        ' ---------
        Dim reportForm As Reports.EmployeeList

        ' ---------
        ' Show the report
        ' ---------
        reportForm = New Reports.EmployeeList(Me.ConnectionString, Me.AppInitials)
        ' The modal dialog is not disposed automatically on close, so Dispose releases it once
        ' ShowDialog returns.
        reportForm.ShowDialog()
        reportForm.Dispose()
        Exit Sub
    End Sub

    ''' <summary>
    ''' A fresh OpenAppointments form is created on each click with the stored connection and
    ''' initials, then shown and disposed the same way.
    ''' </summary>
    Private Sub btnOpenAppointments_Click(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles btnOpenAppointments.Click
        ' ---------
        ' Locals
        ' ---------
        Dim reportForm As Reports.OpenAppointments

        ' ---------
        ' Show the report
        ' ---------
        reportForm = New Reports.OpenAppointments(Me.ConnectionString, Me.AppInitials)
        reportForm.ShowDialog()
        reportForm.Dispose()
        Exit Sub
    End Sub

    Private Sub btnSalesByEmployee_Click(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles btnSalesByEmployee.Click
        Exit Sub
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles btnClose.Click
        ' This handler is also reached by pressing Escape, since Load makes btnClose the form's
        ' CancelButton.
        Me.Close()
        Exit Sub
    End Sub
End Class
