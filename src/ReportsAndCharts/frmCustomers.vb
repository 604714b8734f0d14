' Serves as a menu of customer reports. The constructor stores a connection string and a set of
' application initials, and each report button passes that same pair to a report form in the
' Reports namespace. Loading the form fixes its size, placement, colour and icon, and maps Escape
' to the close button. Each report is shown modally, so this form waits until the report closes
' and then disposes it before it handles another click.
Imports Reports
Imports renvenix

Public Class frmCustomers
    ''' <summary>
    ''' Only handed on to the report forms; this form does not open a connection itself.
    ''' </summary>
    Private Property ConnectionString As String
    ''' <summary>
    ''' Used as the base name of the icon file and also passed to each report; with initials "ABC"
    ''' the icon is read from "ABC.ico".
    ''' </summary>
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

        ' InitializeComponent creates the designer controls first. The Load handler that reads
        ' AppInitials runs later, when the form is first shown, so both values are already set by
        ' then.
        Me.InitializeComponent()
        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials


    End Sub
    ' ------------------------------------------------------------------- Form Load
    Private Sub frmCustomers_Load(ByVal sender As Object, _
                                  ByVal e As EventArgs) Handles MyBase.Load

        ' Setting CancelButton makes the Escape key raise btnClose's click, which closes the form.
        Me.SetFormProperties()
        ' ---------------------
        ' Set and enable form buttons
        ' ---------------------
        Me.CancelButton = Me.btnClose

    End Sub

    Private Sub SetFormProperties()
        ' The icon is set last. If the file cannot be read, the exception ends the method quietly
        ' after the earlier settings have taken effect, and the form keeps its default icon. A
        ' relative file name is resolved against the current working directory.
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

    ''' - Close the form
    ''' ------------------------------------------------------------------- Close Button
    Private Sub btnClose_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Exit Sub
    End Sub

#End Region

    ' ------------------------------------------------------------------- Display report
    Private Sub btnCustomerList_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles btnCustomerList.Click
        ' ---------
        ' Locals
        ' ---------
        Dim reportForm As Reports.CustomerList

        ' ---------
        ' Show the report
        ' ---------
        reportForm = New Reports.CustomerList(Me.ConnectionString, Me.AppInitials)
        ' ShowDialog blocks until the report closes. A form shown modally is hidden rather than
        ' disposed when it closes, so the explicit Dispose frees it.
        reportForm.ShowDialog()
        reportForm.Dispose()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the customer list: a new report form on each click, shown
    ''' modally and then disposed, so nothing from an earlier run is reused.
    ''' </summary>
    Private Sub btnNoShows_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles btnNoShows.Click
        ' ---------
        ' Locals
        ' ---------
        Dim reportForm As Reports.NoShows

        ' ---------
        ' Show the report
        ' ---------
        reportForm = New Reports.NoShows(Me.ConnectionString, Me.AppInitials)
        reportForm.ShowDialog()
        reportForm.Dispose()
        Exit Sub
    End Sub

    Private Sub btnLastVisit_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles btnLastVisit.Click
        ' ---------
        ' Locals
        ' ---------
        Dim reportForm As Reports.LastVisit

        ' ---------
        ' Show the report
        ' ---------
        reportForm = New Reports.LastVisit(Me.ConnectionString, Me.AppInitials)
        reportForm.ShowDialog()
        reportForm.Dispose()
        Exit Sub
    End Sub

    Private Sub btnVisits_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnVisits.Click
        ' ---------
        ' Locals
        ' ---------
        Dim reportForm As Reports.Visits

        ' ---------
        ' Show the report
        ' ---------
        reportForm = New Reports.Visits(Me.ConnectionString, Me.AppInitials)
        reportForm.ShowDialog()
        reportForm.Dispose()
        Exit Sub
    End Sub
End Class
