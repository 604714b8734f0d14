' Builds a report of the sales tickets in a date range that contain a chosen item, by filling a
' scratch table and binding it to a report viewer. On load, the report enum picks parts or labor
' as the item type, and the combo box is filled with items of that type. Generate drops and
' recreates rptSalesTicketsContaining. UpdateData then walks the sales in range and keeps those
' where IsItemPartOfSale finds the combo text, and GetItemInfo writes rows through
' WriteReportInfo. The table adapter fills the dataset from that table and the viewer refreshes,
' while strSalesDate and strCustomer carry the current sale's values from UpdateData into
' GetItemInfo.
Imports renveNix
Imports System.Data.OleDb
Imports System.Reflection

Public Class SalesTicketsContaining
    ''' <summary>
    ''' Used to turn dates into US-ordered text, both for the date-range query and for the inserted
    ''' SalesDate values.
    ''' </summary>
    Private TranslateDates As New TranslateDates
    ''' <summary>
    ''' Set by UpdateData for each matching sale just before GetItemInfo reads it, so each call sees
    ''' the values of the sale being processed.
    ''' </summary>
    Private strSalesDate As String
    Private strCustomer As String
    Private strItemItemName As String
    Private intItemQty As Integer
    Private intItemID As Integer
    Private dblItemPrice As Double
    ''' <summary>
    ''' Chosen on load and reused both in the combo query and in the SalesItems filter, so the list
    ''' and the report rows always share one item type.
    ''' </summary>
    Private ItemType As Integer
    Private ConnectionString As String
    Private ReportNameEnum As Integer

    Public Sub New(ByVal classConnectionString As String, _
               ByVal classAppInitials As String, _
               ByVal classReportNameEnum As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The connection string is reused by every query and helper object in the form, and
        ' AppInitials names the icon file.
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
        ReportNameEnum = classReportNameEnum
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub SalesTicketsContaining_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReportViewer1.Clear()
        Me.CancelButton = btnClose
        Label1.Text = "Items"

        ' Only SalesTicketsContainingSpecificProduct selects parts; any other enum value,
        ' including unexpected ones, falls through to labor.
        If ReportNameEnum = ReportNames.SalesTicketsContainingSpecificProduct Then
            ItemType = ItemTypes.Parts
        Else
            ItemType = ItemTypes.Labor
        End If

        ' Must run after ItemType is set, since the combo query filters on it.
        PopulateCombos()
        GetIcon()
    End Sub
    Private Sub GetIcon()
        Try
            ' The path is relative, for example AppInitials "AB" looks for AB.ico in the working
            ' directory; if loading fails the exception is caught and the form keeps its default
            ' icon.
            Me.Icon = New System.Drawing.Icon(AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PopulateCombos()
        ComboBox1.Items.Clear()
        Try
            ' Items come back sorted by name, each paired with its ID.
            Dim strSql As String = "select ID, ItemName from ItemsMain where ItemType=" & ItemType & " order by ItemName"

            Dim Connection As New OleDbConnection(ConnectionString)
            Connection.Open()

            Dim Command As New OleDbCommand(strSql, Connection)

            Dim myReader As OleDbDataReader = Command.ExecuteReader
            Do While myReader.Read
                ' Prefixing "" makes a null ItemName show as empty text rather than failing the
                ' conversion.
                ComboBox1.Items.Add(New VDPair(myReader("ID"), "" & myReader("ItemName")))
            Loop
            myReader.Close()

            Connection.Close()
        Catch ex As Exception
            ' On failure the error is logged with assembly and method names, and the combo keeps
            ' whatever items were added before the failure.
            Dim ErrorLogging As New ErrorLogging
            Dim strProcName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strModName As String = MethodBase.GetCurrentMethod().Name
            ErrorLogging.LogError(strProcName, strModName, ex.Message)
        End Try
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' Clearing or an empty selection makes the cast fail, and the exception is ignored so
            ' the previous ID stays.
            intItemID = CType(ComboBox1.SelectedItem, VDPair).Value
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        ReportViewer1.Clear()

        Dim DBGetCommon As New DBGetSetCommon(ConnectionString)
        ' Dropping and recreating means each run starts from an empty table, so rows from an
        ' earlier Generate never accumulate.
        DBGetCommon.PublicDropTable("rptSalesTicketsContaining")
        CreateTables()
        PauseTime(0)

        UpdateData()
        PauseTime(0)

        ReportViewer1.LocalReport.EnableExternalImages = True
        ' Points the adapter at the same database that UpdateData just wrote into.
        rptSalesTicketsContainingTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptSalesTicketsContainingTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptSalesTicketsContaining)
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Matches on the item's name from ComboBox1.Text rather than its ID, returning True if at
    ''' least one SalesItems row exists, and False both when none exists and on any error.
    ''' </summary>
    Private Function IsItemPartOfSale(ByVal SalesID As Integer) As Boolean
        Dim retval As Boolean = False
        Try
            Dim Connection As New OleDbConnection(ConnectionString)
            Connection.Open()

            Dim strSql As String = "select ID from SalesItems where SalesID=" & SalesID & " and ItemName=?"

            Dim Command As New OleDbCommand(strSql, Connection)
            ' OleDb binds ? placeholders by position, so the parameter name is only a label and
            ' the order of additions is what counts.
            Command.Parameters.AddWithValue("@ItemName", ComboBox1.Text)

            Dim myReader As OleDbDataReader = Command.ExecuteReader
            If myReader.Read Then
                retval = True
            End If
            myReader.Close()

            Connection.Close()
        Catch ex As Exception
            Dim ErrorLogging As New ErrorLogging
            Dim strProcName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strModName As String = MethodBase.GetCurrentMethod().Name
            ErrorLogging.LogError(strProcName, strModName, ex.Message)
        End Try
        Return retval
    End Function
    Private Sub UpdateData()
        ' The end date is moved forward one day, as an excluded bound, because DateOfSale may
        ' carry a time. For example, 3/1 to 3/5 queries #3/1# up to #3/6#, so a sale at 5 PM on 3/5
        ' is still included. Access date literals are read in US order, hence MakeUSDate.
        Dim strSql As String = "select * from SalesMain where DateOfSale >= #" & TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) & "# and DateOfSale < #" & TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & "# order by DateOfSale"

        ' One customer object is reused, and GetInfo reloads FullName for each sale.
        Dim DBGetSetCustomers As New DBGetSetCustomers(ConnectionString)


        Try
            Using Connection As New OleDbConnection(ConnectionString)
                Connection.Open()

                Dim Command As New OleDbCommand(strSql, Connection)

                Dim myReader As OleDbDataReader = Command.ExecuteReader
                Do While myReader.Read
                    ' Customer info is loaded for every sale in range, even those that then fail
                    ' the item check.
                    DBGetSetCustomers.GetInfo(CInt(myReader("CustomerID")))
                    If IsItemPartOfSale(CInt(myReader("ID"))) = True Then
                        ' Stored as text and converted back to Date when passed to
                        ' WriteReportInfo, using the current culture.
                        strSalesDate = CStr(myReader("DateOfSale"))
                        strCustomer = DBGetSetCustomers.FullName
                        GetItemInfo(CInt(myReader("ID")))
                    End If
                Loop
                myReader.Close()

                Connection.Close()
            End Using
        Catch ex As Exception
            Dim ErrorLogging As New ErrorLogging
            Dim strProcName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strModName As String = MethodBase.GetCurrentMethod().Name
            ErrorLogging.LogError(strProcName, strModName, ex.Message)
        End Try
    End Sub
    Private Sub GetItemInfo(ByVal SalesID As Integer)
        ' The business name is read once per matching sale and stamped on every row written for
        ' it.
        Dim DBGetSetSettings As New DBGetSetSettings(ConnectionString)
        Dim businessname As String = DBGetSetSettings.BusinessName

        Try
            Using Connection As New OleDbConnection(ConnectionString)
                Connection.Open()

                ' Selects every line of the chosen item type on the sale, not only the selected
                ' item; a sale with parts A and B where A was chosen yields two rows.
                Dim strSql As String = "select * from SalesItems where ItemType=" & ItemType & " and SalesID=" & SalesID

                Dim Command As New OleDbCommand(strSql, Connection)


                Dim myReader As OleDbDataReader = Command.ExecuteReader
                Do While myReader.Read
                    ' TotalPrice fills the Price column, and the logo is always passed empty from
                    ' here.
                    WriteReportInfo(strSalesDate, SalesID, strCustomer, CStr(myReader("ItemName")), CInt(myReader("Qty")), CDbl(myReader("TotalPrice")), businessname, "")
                Loop
                myReader.Close()

                Connection.Close()
            End Using
        Catch ex As Exception
            Dim ErrorLogging As New ErrorLogging
            Dim strProcName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strModName As String = MethodBase.GetCurrentMethod().Name
            ErrorLogging.LogError(strProcName, strModName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a literal INSERT whose text values double single quotes, so O'Brien is written as
    ''' 'O''Brien'.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal SalesDate As Date, ByVal OrderID As Integer, ByVal Customer As String _
            , ByVal ItemName As String, ByVal Qty As Integer, ByVal Price As Double _
            , ByVal Businessname As String, ByVal logo1 As String)
        Dim strSQL As String = "Insert into rptSalesTicketsContaining ("
        strSQL += "SalesDate, "
        strSQL += "OrderID, "
        strSQL += "Customer, "
        strSQL += "ItemName, "
        strSQL += "Qty, "
        strSQL += "Price,"
        strSQL += "BusinessName,"
        strSQL += "Logo1"
        strSQL += ") Values ( "

        ' ToShortDateString drops the time of day, so only the date of sale is stored.
        strSQL += "'" & TranslateDates.MakeUSDate(SalesDate.ToShortDateString) & "',"
        strSQL += "" & OrderID & ","
        strSQL += "'" & Replace(Customer, "'", "''") & "',"
        strSQL += "'" & Replace(ItemName, "'", "''") & "',"
        strSQL += "" & Qty & ","
        ' Invariant culture keeps a period as the decimal mark, so 12,5 in a comma culture is
        ' written as 12.5.
        strSQL += "" & Price.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        strSQL += "'" & Replace(Businessname, "'", "''") & "',"
        strSQL += "'" & logo1 & "'"
        strSQL += ")"

        Dim RunSQL As New RunSql(Me.ConnectionString)
        ' The form name plus method name is passed to RunQuery as its label.
        RunSQL.RunQuery(strSQL, Me.Name & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Column names must match those in WriteReportInfo and the dataset's rptSalesTicketsContaining
    ''' table, or the insert or fill fails.
    ''' </summary>
    Public Sub CreateTables()

        Dim strSQL As String = "CREATE TABLE rptSalesTicketsContaining ("
        strSQL += "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL += "SalesDate datetime,"
        strSQL += "OrderID int,"
        strSQL += "Customer nvarchar(75),"
        strSQL += "ItemName nvarchar(50),"
        strSQL += "Qty int,"
        strSQL += "Price money,"
        strSQL += "BusinessName nvarchar(50),"
        strSQL += "Logo1 ntext"
        strSQL += ")"

        Dim RunSQL As New RunSql(Me.ConnectionString)
        RunSQL.RunQuery(strSQL, Me.Name & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Also reached with Escape, since btnClose is the form's CancelButton.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
