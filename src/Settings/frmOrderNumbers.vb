' Lets a user view and edit the current numbers for customer statements, estimates, invoices,
' sales tickets and purchase orders stored in the SettingsMain table. On load the form fills its
' text boxes from DBGetSetSettings, then styles itself, then disables some fields for certain
' software types. Save and Close runs PassValidations, builds one UPDATE from the boxes, runs it
' through RunSql and closes. The constructor's connection string, app initials and software type
' are the state the later steps read.
Imports renveNix

Public Class frmOrderNumbers
#Region " Form Level Variables "
    Private Property ConnectionString As String
    Private Property AppInitials As String
    Private Property SoftwareType As Int32
#End Region
#Region " Sub New "
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classSoftwareType As Int32)
        InitializeComponent()
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
        SoftwareType = classSoftwareType
    End Sub
#End Region
#Region " Form Load Features "
    Private Sub frmOrderNumbers_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Makes Escape act like the Close button, so the form shuts without writing anything.
        Me.CancelButton = btnClose
        ReadData()
        SetFormProperties()
        SoftwareTypeDisables()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file is named after the app initials. If it cannot be read, the empty Catch
            ' swallows the error, and the settings above are already applied.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ReadData()

        Dim classSettings As New DBGetSetSettings(ConnectionString)

        txtCurrentCustomerStatementNumber.Text = classSettings.CurrentCustomerStatementNumber
        txtCurrentEstimateNumber.Text = classSettings.CurrentEstimateNumber
        txtCurrentInvoiceNumber.Text = classSettings.CurrentInvoiceNumber
        txtCurrentSalesTicketNumber.Text = classSettings.CurrentSalesTicketNumber
        txtCurrentPurchaseOrderNumber.Text = classSettings.CurrentPurchaseOrderNumber


    End Sub
#End Region
#Region " Form Control Features "
    Private Sub btnSaveAndClose_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveAndClose.Click
        If PassValidations() = True Then
            WriteData()
            Me.Close()
        End If
    End Sub
    Private Sub WriteData()
        Dim strSQL As String = String.Empty
        Dim classRunSQL As RunSql

        strSQL = "Update SettingsMain SET "
        ' Val takes the leading number from each box, so "12abc" becomes 12 and an empty or
        ' non-numeric box becomes 0. This keeps every value in the SQL numeric.
        strSQL = strSQL & "CurrentCustomerStatementNumber=" & Val(txtCurrentCustomerStatementNumber.Text) & ", "
        strSQL = strSQL & "CurrentInvoiceNumber=" & Val(txtCurrentInvoiceNumber.Text) & ", "
        strSQL = strSQL & "CurrentEstimateNumber=" & Val(txtCurrentEstimateNumber.Text) & ", "
        strSQL = strSQL & "CurrentPurchaseOrderNumber=" & Val(txtCurrentPurchaseOrderNumber.Text) & ", "
        strSQL = strSQL & "CurrentSalesTicketNumber=" & Val(txtCurrentSalesTicketNumber.Text)


        classRunSQL = New RunSql(ConnectionString)
        ' The second argument tags the query with the class and method name, here
        ' "frmOrderNumbers:WriteData".
        classRunSQL.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub
    Private Sub ChangeCustomerDefaultMarkups(ByVal oldMarkupName As String, ByVal newMarkupName As String)
        Dim strSQL As String
        Dim classRunSQL As RunSql

        ' Single quotes are doubled so that a markup name containing an apostrophe stays inside
        ' its SQL string literal.
        strSQL = "Update CustomersMain SET PartsMarkup='" & Replace(newMarkupName, "'", "''") & "' where PartsMarkup='" & Replace(oldMarkupName, "'", "''") & "'"


        classRunSQL = New RunSql(ConnectionString)
        classRunSQL.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub
    Private Function PassValidations() As Boolean
        Return True

    End Function

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

    Private Sub SoftwareTypeDisables()

        ' Types 10 and 15 get the sales ticket, purchase order and partial payment fields
        ' disabled. The sales ticket and purchase order values are still loaded and still written
        ' back on save.
        If SoftwareType = 10 Or SoftwareType = 15 Then

            lblSalesTicketNo.Enabled = False
            lblPurchOrdNo.Enabled = False
            txtCurrentPurchaseOrderNumber.Enabled = False
            txtCurrentSalesTicketNumber.Enabled = False
            txtCurrentPartialPaymentNumber.Enabled = False

        End If

    End Sub
End Class
