Imports renveNix

''' <summary>
''' Form that reports the sales items of one chosen category over a date range. The Generate button
''' rebuilds the rptSalesByCategory table, fills it with one row per matching sales item and then
''' shows that table in the report viewer.
''' </summary>
Public Class SalesByCategory
    ''' <summary>
    ''' Only PopulateCombos uses this field; UpdateData, WriteReportInfo and CreateTables each
    ''' declare a local strSQL that shadows it.
    ''' </summary>
    Private strSQL As String
    ''' <summary>
    ''' Shared by UpdateData and WriteReportInfo to turn dates into the text placed inside their SQL
    ''' date literals.
    ''' </summary>
    Dim TranslateDates As New renveNix.TranslateDates
    Dim ConnectionString As String

    ''' <summary>
    ''' Every query in the form opens its own connection with the stored ConnectionString.
    ''' AppInitials goes into PublicVars, where GetIcon later reads it to name the icon file.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        PublicVars.AppInitials = classAppInitials


    End Sub

    Private Sub SalesByCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the CancelButton lets the Esc key close the form the same way btnClose does.
        Me.CancelButton = btnClose
        ReportViewer1.Clear()
        ' The combo is emptied before PopulateCombos refills it, so the list holds only the
        ' categories just read.
        ClearFields()
        PopulateCombos()
        GetIcon()

    End Sub

    Private Sub GetIcon()
        Try
            ' The icon is loaded by file name from the working directory, so initials "ABC" look
            ' for "ABC.ico". A missing or unreadable file is ignored and the form keeps its
            ' default icon.
            Me.Icon = New System.Drawing.Icon(PublicVars.AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ClearFields()
        cmbCategory.Text = ""
        cmbCategory.Items.Clear()
    End Sub

    Private Sub PopulateCombos()
        ' DISTINCT with ORDER BY gives each category once, in sorted order, as the choices for the
        ' report filter.
        strSQL = "select DISTINCT Category" _
               & " from ItemsMain" _
               & " order by Category"
        Try
            Dim objCommand As OleDb.OleDbCommand
            Dim cnCategory As New OleDb.OleDbConnection(ConnectionString)
            Dim objReader As OleDb.OleDbDataReader

            cnCategory.Open()
            objCommand = New OleDb.OleDbCommand(strSQL, cnCategory)
            objReader = objCommand.ExecuteReader()
            Do While objReader.Read()
                cmbCategory.Items.Add(objReader("Category"))
            Loop
            objReader.Close()
            cnCategory.Close()
        Catch ex As Exception
            Dim strModule As String
            Dim objError As New renveNix.ErrorLogging
            strModule = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            ' Failures are logged with the assembly name and method name rather than shown to the
            ' user, so the combo may simply stay empty.
            objError.LogError(strModule, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works in three nested levels: sales headers in the date range, then each header's line items
    ''' by SalesID, then the ItemsMain record for that item code in the selected category. An outer
    ''' reader stays open while an inner query runs, so each level opens its own connection. The
    ''' inner levels have their own Try blocks, so a failure on one sale or item is logged and the
    ''' loop goes on with the next.
    ''' </summary>
    Private Sub UpdateData()
        Dim CD As New renveNix.DBGetSetSettings(ConnectionString)
        Dim strBusiness As String
        strBusiness = CD.BusinessName

        Dim strSQL As String
        ' End date plus one day is sent as an excluded midnight bound, so sales at any time on the
        ' chosen end date are included. For example, an end date of 5 March queries up to but not
        ' including 6 March 00:00.
        strSQL = "select * from SalesMain where DateOfSale >= #" _
               & TranslateDates.MakeUSDate(dtStartDate.Value.ToShortDateString) _
               & "# AND DateOfSale < #" & TranslateDates.MakeUSDate(dtEndDate.Value.AddDays(1).ToShortDateString) & "#"
        Try
            Using cnTemp As New OleDb.OleDbConnection(ConnectionString)
                cnTemp.Open()
                Dim objCommand As New OleDb.OleDbCommand(strSQL, cnTemp)
                Using objReader As OleDb.OleDbDataReader = objCommand.ExecuteReader()

                    Do While objReader.Read()
                        Try
                            Dim strTempSQL As String
                            ' OleDb binds ? placeholders by position, so the names given to
                            ' AddWithValue are ignored and the order of the Add calls must match
                            ' the order of the ? marks.
                            strTempSQL = "select * from SalesItems where SalesID=?"
                            Using cnTemp2 As New OleDb.OleDbConnection(ConnectionString)
                                cnTemp2.Open()
                                Dim objCommand2 As New OleDb.OleDbCommand(strTempSQL, cnTemp2)
                                objCommand2.Parameters.AddWithValue("@SalesID", objReader("ID"))
                                Using objReader2 As OleDb.OleDbDataReader = objCommand2.ExecuteReader()
                                    Do While objReader2.Read()
                                        Try
                                            Dim strItemsSQL As String
                                            strItemsSQL = "select * from ItemsMain where Category=? and ItemCode=?"
                                            Using cnItems As New OleDb.OleDbConnection(ConnectionString)
                                                cnItems.Open()
                                                Dim objCommand3 As New OleDb.OleDbCommand(strItemsSQL, cnItems)
                                                ' The filter uses the combo's current text, so what
                                                ' the user typed or picked decides which items
                                                ' match.
                                                objCommand3.Parameters.AddWithValue("@Category", cmbCategory.Text)
                                                ' Concatenating with "" turns a DBNull item code
                                                ' into an empty string before it is sent.
                                                objCommand3.Parameters.AddWithValue("@ItemCode", "" & objReader2("ItemCode"))
                                                Using objReader3 As OleDb.OleDbDataReader = objCommand3.ExecuteReader()
                                                    ' If the sales item is not an item of the selected category, nothing
                                                    ' is written for it.
                                                    If objReader3.Read() Then
                                                        ' The sale date comes from the header row, the name
                                                        ' and code come from ItemsMain, and the amount comes
                                                        ' from the sales item's TotalPrice. Val turns
                                                        ' "12.50" into 12.5 and turns non-numeric text into
                                                        ' 0. The date text is converted to Date by the
                                                        ' parameter, and Logo1 is written empty.
                                                        WriteReportInfo("" & objReader("DateOfSale"), "" & objReader3("ItemName"), _
                                                                        "" & objReader3("ItemCode"), Val("" & objReader2("TotalPrice")), _
                                                                        CD.BusinessName, "")
                                                    End If
                                                    objReader3.Close()
                                                End Using
                                                cnItems.Close()
                                            End Using
                                        Catch ex As Exception
                                            Dim strModule As String
                                            Dim objError As New renveNix.ErrorLogging
                                            strModule = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                                            objError.LogError(strModule, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
                                        End Try
                                    Loop
                                    objReader2.Close()
                                End Using
                                cnTemp2.Close()
                            End Using
                        Catch ex As Exception
                            Dim strModule As String
                            Dim objError As New renveNix.ErrorLogging
                            strModule = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                            objError.LogError(strModule, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
                        End Try
                    Loop
                    objReader.Close()
                End Using
                cnTemp.Close()
            End Using
        Catch ex As Exception
            Dim strModule As String
            Dim objError As New renveNix.ErrorLogging
            strModule = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            objError.LogError(strModule, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a literal INSERT statement. Single quotes in text fields are doubled, so Joe's
    ''' becomes Joe''s and the string literal stays closed.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal DateOfSale As Date, ByVal ItemName As String, ByVal ItemCode As String, ByVal AmtPaid As Double, ByVal BusinessName As String, ByVal Logo1 As String)
        Dim strSQL As String
        strSQL = "Insert into rptSalesByCategory ("
        strSQL += "DateOfSale, "
        strSQL += "ItemName, "
        strSQL += "ItemCode, "
        strSQL += "AmtPaid, "
        strSQL += "BusinessName,"
        strSQL += "Logo1"
        strSQL += ") Values ( "
        strSQL += "'" & TranslateDates.MakeUSDate(DateOfSale.ToShortDateString) & "',"
        strSQL += "'" & Replace(ItemName, "'", "''") & "',"
        strSQL += "'" & Replace(ItemCode, "'", "''") & "',"
        ' Invariant culture always writes a period as the decimal mark. A comma decimal mark, as
        ' in 12,5, would split the value into two columns.
        strSQL += "" & AmtPaid.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        strSQL += "'" & Replace(BusinessName, "'", "''") & "',"
        strSQL += "'" & Replace(Logo1, "'", "''") & "'"
        strSQL += ")"
        Dim RS As New renveNix.RunSql(ConnectionString)
        ' The second argument joins the form name and the method name, such as
        ' SalesByCategoryWriteReportInfo.
        RS.RunQuery(strSQL, Me.Name & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Must run only after any old rptSalesByCategory has been dropped, because CREATE TABLE fails
    ''' on a table that already exists.
    ''' </summary>
    Public Sub CreateTables()
        'CREATE table to hold the data
        Dim strSQL As String
        strSQL = "CREATE TABLE rptSalesByCategory ("
        strSQL += "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL += "DateOfSale datetime,"
        strSQL += "ItemName nvarchar(50),"
        strSQL += "ItemCode nvarchar(50),"
        strSQL += "AmtPaid money,"
        strSQL += "BusinessName nvarchar(50),"
        strSQL += "Logo1 ntext"
        strSQL += ")"
        Dim RS As New renveNix.RunSql(ConnectionString)
        RS.RunQuery(strSQL, Me.Name & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        'drop the temp table
        Dim DT As New renveNix.DBGetSetCommon(ConnectionString)
        ' Dropping the table first throws away the rows from the previous run, so the report holds
        ' only the current range and category.
        DT.PublicDropTable("rptSalesByCategory")

        'add the temp table
        CreateTables()
        PauseTime(0)

        ' The table must be filled before the adapter below reads it, or the report would show an
        ' empty or stale table.
        UpdateData()
        PauseTime(0)

        ' External images must be enabled before the report refreshes for the local report to load
        ' them.
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' The adapter is pointed at this form's connection, so it reads the table just written
        ' instead of the database set at design time.
        Me.rptSalesByCategoryTableAdapter.Connection.ConnectionString = ConnectionString
        Me.rptSalesByCategoryTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptSalesByCategory)

        ' Rendering happens after the Fill, so the viewer shows the rows just loaded into the
        ' dataset.
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub ReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
