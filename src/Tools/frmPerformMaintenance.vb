''' <summary>
''' A dialog that runs database cleanup on demand. The constructor stores the connection string, app
''' initials and login ID, which the other members then read. Loading sets the prompt text and a
''' fixed, centered, white window. The maintenance button passes the connection string and login ID
''' to renveNix.DBCleanup, then reports completion. CustomerExists looks up an ID in CustomersMain
''' and logs any error through renveNix.ErrorLogging.
''' </summary>
Public Class frmPerformMaintenance

#Region "Declarations"
    Private Property ConnectionString As String
    Private Property AppInitials As String
    Private Property LoginID As String
#End Region

#Region "Construtors"
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classLoginID As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AppInitials = classAppInitials
        ConnectionString = classConnectionString
        LoginID = classLoginID
    End Sub
#End Region

#Region "Events"

    Private Sub frmPerformMaintenance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Escape now fires btnClose, which closes the form.
        Me.CancelButton = btnClose

        lblMsg.Text = "Click the Perform Maintenance button to Perform maintenance cleanup procedures on your database."
        SetFormProperties()
    End Sub

#End Region

#Region "Form Cosmetics"
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon is loaded from a relative file named after the app initials. Any failure,
            ' such as a missing file, is swallowed, so the form still shows.
            Me.Icon = New Icon(AppInitials + ".ico")
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "Buttons"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPerformMaintenance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPerformMaintenance.Click
        Dim cleanup As New renveNix.DBCleanup(ConnectionString, LoginID)
        ' Cleanup runs on the UI thread, so the completion message appears only after it returns.
        ' An exception from it is not caught here.
        cleanup.Cleanup()
        MsgBox("Maintenance is complete.")
    End Sub


#End Region

#Region "Functions"

    Private Function CustomerExists(ByVal CustomerID As Integer) As Boolean
        ' Starts as True, so any path that falls through returns True, including the Catch after
        ' logging.
        CustomerExists = True
        Dim sql As String
        Dim dsRecords As DataSet
        Dim objData As renveNix.GetData
        Dim dr As DataRow

        sql = "select ID from CustomersMain where ID=" & CustomerID


        Try
            objData = New renveNix.GetData(ConnectionString)
            dsRecords = New DataSet
            dsRecords = objData.ReadData(sql)

            If dsRecords.Tables(0).Rows.Count < 1 Then
                ' 0 converts to False, so for example ID 42 with no matching row gives False.
                Return 0
            Else
                For Each dr In dsRecords.Tables(0).Rows
                    CustomerExists = True
                Next
            End If

        Catch ex As Exception
            'Stop execution as error occured somewhere. Log error and proceed
            Dim objErr As New renveNix.ErrorLogging 'Point to error class.            
            Dim applicationName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim callingFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Dim errorDescription As String = ex.Message
            objErr.LogError(applicationName, callingFunctionName, errorDescription)

        End Try

    End Function
#End Region
End Class
