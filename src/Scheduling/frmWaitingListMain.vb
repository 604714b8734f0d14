''' <summary>
''' Shows two lists for the current login: customers still waiting (WaitingListMain rows with
''' Serviced=False) and customers in service (today's AppointmentsMain rows flagged
''' CustomerInService). The in-service list is copied into a per-login table, tmpInService plus the
''' login ID, which FillDataGridInService drops, recreates and refills on every refresh. Refreshing
''' goes through FillDataGrids, which runs at load, after the start-service dialog, after removing a
''' customer from service and on each tim1Minute tick. Cell clicks store the selected row's IDs in
''' intWaitingListMainID and intInServiceID, and the buttons act on those IDs. The start-service
''' form reads the Shared intWaitingListMainID directly.
''' </summary>
Public Class frmWaitingListMain

    ''' <summary>
    ''' Used only in UpdateTempTables, where MakeUSDate turns today's short date string into the
    ''' text placed between the # delimiters of the appointment query.
    ''' </summary>
    Private TranslateDates As New renveNix.TranslateDates
    ''' <summary>
    ''' ApptID column of the selected tmpInService row, set by clicks on dgvInService. 0 means no row
    ''' could be read.
    ''' </summary>
    Private intInServiceID As Integer
    ''' <summary>
    ''' ID of the selected WaitingListMain row. 0 means nothing is selected, and btnStartService
    ''' checks for that. Shared, so the start-service form reads it through an instance of its own.
    ''' </summary>
    Public Shared intWaitingListMainID As Integer
    Public intCustomerID As Integer
    ''' <summary>
    ''' Scratch SQL text shared by UpdateTempTables, both Write methods and btnDelete_Click, each of
    ''' which assigns it before use. WriteInService overwrites it while UpdateTempTables loops,
    ''' which does no harm because that query has already been read into a DataSet.
    ''' </summary>
    Private strSQL As String

    ''' <summary>
    ''' Binds the grids before the form properties are set, so a failure in SetFormProperties cannot
    ''' leave the grids empty.
    ''' </summary>
    Private Sub frmWaitingListMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PopulateGrids()
        SetFormProperties()

    End Sub
    ''' <summary>
    ''' Used at load and after the add dialog; FillDataGridInService repeats the drop before
    ''' recreating the table.
    ''' </summary>
    Private Sub PopulateGrids()
        ' Pressing Esc now clicks btnClose, which closes the form.
        CancelButton = btnClose

        Dim dbGet As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)

        ' The suffix keeps each login on its own table, so login ID 7 works with tmpInService7.
        dbGet.PublicDropTable("tmpInService" & PublicVars.PublicLoginID)

        FillDataGrids()

    End Sub
    ''' <summary>
    ''' Any exception, such as a missing icon file, is swallowed, and properties already set before
    ''' the failing line keep their values.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            ' The file name is the application initials plus .ico, given without a folder, so it
            ' is resolved against the current working directory.
            Me.Icon = New Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Public so other code can refresh the form; the waiting grid is always filled before the
    ''' in-service grid.
    ''' </summary>
    Public Sub FillDataGrids()

        FillDataGridWaitingForService()
        FillDataGridInService()

    End Sub
    ''' <summary>
    ''' Reads WaitingListMain directly with no temporary table. On error the message is logged with
    ''' the assembly and method names, and the grid keeps whatever data source it had.
    ''' </summary>
    Private Sub FillDataGridWaitingForService()
        Dim strQuery As String = "select * from WaitingListMain where Serviced=False"

        Try
            Dim dbGet As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet

            ds = dbGet.ReadData(strQuery)

            ' The single SELECT gives one result table, which becomes the grid's data source.
            dgvWaitingForService.DataSource = ds.Tables(0)

            ' Must follow the binding, because the columns that SetupGrid hides by index exist
            ' only once DataSource is set.
            SetupGrid("WaitingForService")

            Dim u As New renveNix.Utils
            u.PauseTime(0)
        Catch ex As Exception
            Dim ele As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ele.LogError(strAppName, strMethodName, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' The order matters: drop, create, then fill, so that UpdateTempTables inserts into an empty
    ''' table with the schema that SetupGrid expects. Only then is the table read back.
    ''' </summary>
    Private Sub FillDataGridInService()
        Dim dbGet As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)

        dbGet.PublicDropTable("tmpInService" & PublicVars.PublicLoginID)

        CreateTables()

        UpdateTempTables()


        ' Reads the rows back with the identity ID as column 0, which is why the click handler
        ' reads the appointment ID from column 1.
        Dim strQuery As String = "select * from tmpInService" & PublicVars.PublicLoginID


        Try
            Dim dbGet2 As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet

            ds = dbGet2.ReadData(strQuery)

            dgvInService.DataSource = ds.Tables(0)

            ' Any GridType other than "WaitingForService" selects the in-service branch, so the
            ' table name serves only as a label here.
            SetupGrid("tmpInService" & PublicVars.PublicLoginID)

            Dim u As New renveNix.Utils
            u.PauseTime(0)
        Catch ex As Exception
            Dim ele As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ele.LogError(strAppName, strMethodName, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Column indexes follow the SELECT * column order. If an index is out of range, the exception
    ''' is swallowed, the columns before it keep their settings, and SelectionMode, MultiSelect and
    ''' ReadOnly are not applied.
    ''' </summary>
    Private Sub SetupGrid(ByVal GridType As String)
        If GridType = "WaitingForService" Then
            Try
                ' Of the WaitingListMain columns, only 4 and 10 stay visible; column 0 stays in
                ' the grid so the click handler can read the row ID from it.
                With dgvWaitingForService
                    .Columns(0).Visible = False                         'id
                    .Columns(1).Visible = False                         'datetimeentered
                    .Columns(2).Visible = False                         'customerid
                    .Columns(3).Visible = False                         'cust name
                    .Columns(4).Visible = True                          'Requested Employee name
                    .Columns(5).Visible = False                         'empid
                    .Columns(6).Visible = False                         'employee name
                    .Columns(7).Visible = False                         'service id
                    .Columns(8).Visible = False                         'service name
                    .Columns(9).Visible = False                         'waitinglistmainid
                    .Columns(10).Visible = True                         'Notes

                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    .MultiSelect = False
                    .ReadOnly = True
                End With
            Catch exA As Exception
            End Try
        Else
            Try
                ' The indexes match the column order of the CREATE TABLE statement in
                ' CreateTables, so a column added there shifts everything after it.
                With dgvInService
                    .Columns(0).Visible = False                         'id
                    .Columns(1).Visible = False                         'apptid
                    .Columns(1).Visible = False                         'apptid
                    .Columns(2).Visible = False                         'cust id
                    .Columns(3).Visible = True                          'cust name
                    .Columns(4).Visible = False                         'svc id
                    .Columns(5).Visible = True                          'svc name
                    .Columns(6).Visible = False                         'emp id
                    .Columns(7).Visible = True                          'emp name
                    .Columns(8).Visible = False                         'waitinglistmainid


                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    .MultiSelect = False
                    .ReadOnly = True
                End With
            Catch ExB As Exception
            End Try

        End If

    End Sub
    Private Sub UpdateTempTables()
        ' Selects only appointments that start today and have CustomerInService set. The rows come
        ' in start-time order, so the identity IDs in the temporary table follow that order.
        strSQL = "SELECT * from AppointmentsMain where StartDate=#" & TranslateDates.MakeUSDate(Date.Now.ToShortDateString) & "# and CustomerInService=True order by StartTime"
        Try
            ' Populate a dataset
            Dim dbGet2 As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet

            ds = dbGet2.ReadData(strSQL)

            Dim dbG As New renveNix.DBGetSetEmployees(PublicVars.PublicConnectionString)

            ' A null in any field other than EmployeeName fails the conversion to the parameter
            ' type. That row is logged and left out of the grid; later rows are still written.
            For Each rowTemp As DataRow In ds.Tables(0).Rows
                Try
                    ' The employee ID is looked up by name through GetEmployeeID. The "" & prefix
                    ' hands that lookup a String, while the raw field is passed on as the name.
                    WriteInService(rowTemp("StartDate"), rowTemp("StartTime"), rowTemp("ID"), rowTemp("CustomerID"), rowTemp("CustomerName"), _
                                   dbG.GetEmployeeID("" & rowTemp("EmployeeName")), rowTemp("EmployeeName"), rowTemp("Service1ID"), rowTemp("Service1Name"), rowTemp("WaitingListID"))
                Catch exRow As Exception
                    Dim eleRow As New renveNix.ErrorLogging
                    eleRow.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodInfo.GetCurrentMethod().Name, exRow.Message)
                End Try
            Next

        Catch ex As Exception
            Dim ele As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ele.LogError(strAppName, strMethodName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a single INSERT into tmpWaitingForService plus the login ID, listing values in the
    ''' same order as the column list.
    ''' </summary>
    Private Sub WriteWaitingForService(ByVal DateTimeEntered As DateTime, ByVal CustomerID As Integer, _
                         ByVal CustomerName As String, ByVal EmployeeRequestedID As Integer, ByVal EmployeeName As String, ByVal ServiceID As Integer, _
                         ByVal ServiceName As String, ByVal WaitingListMainID As Integer)

        strSQL = "Insert into tmpWaitingForService" & PublicVars.PublicLoginID & "("

        strSQL += "DateTimeEntered, "
        strSQL += "CustomerID, "
        strSQL += "CustomerName, "
        strSQL += "EmployeeRequestedID, "
        strSQL += "EmployeeName, "
        strSQL += "ServiceID, "
        strSQL += "ServiceName, "
        strSQL += "WaitingListMainID "
        strSQL += ") Values ( "

        ' The DateTime is turned into text with the current culture's default format and quoted.
        strSQL += "'" & DateTimeEntered & "',"
        strSQL += "" & CustomerID & ","
        ' Single quotes are doubled so that names keep their apostrophes, for example O'Neil
        ' becomes O''Neil inside the literal.
        strSQL += "'" & Replace(CustomerName, "'", "''") & "',"
        strSQL += "" & EmployeeRequestedID & ","
        strSQL += "'" & Replace(EmployeeName, "'", "''") & "',"
        strSQL += "" & ServiceID & ","
        strSQL += "'" & Replace(ServiceName, "'", "''") & "',"
        strSQL += "" & WaitingListMainID & ""


        strSQL += ")"

        Dim ey As New renveNix.RunSql(PublicVars.PublicConnectionString)
        ey.RunQuery(strSQL, Reflection.MethodInfo.GetCurrentMethod().DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Each value is appended in the same order as the column list: ApptID, CustomerID,
    ''' CustomerName, ServiceID, ServiceName, EmployeeID, EmployeeName, WaitingListMainID.
    ''' Reordering one list without the other would put values in the wrong columns.
    ''' </summary>
    Private Sub WriteInService(ByVal DateTimeArrived As DateTime, ByVal DateTimeServiced As DateTime, ByVal ApptID As Integer, ByVal CustomerID As Integer, ByVal CustomerName As String, _
                               ByVal EmployeeID As Integer, ByVal EmployeeName As String, ByVal ServiceID As Integer, _
                        ByVal ServiceName As String, ByVal WaitingListMainID As Integer)

        strSQL = "Insert into tmpInService" & PublicVars.PublicLoginID & "("

        strSQL += "ApptID, "
        strSQL += "CustomerID, "
        strSQL += "CustomerName, "
        strSQL += "ServiceID, "
        strSQL += "ServiceName, "
        strSQL += "EmployeeID, "
        strSQL += "EmployeeName, "
        strSQL += "WaitingListMainID "
        strSQL += ") Values ( "

        strSQL += "" & ApptID & ","
        strSQL += "" & CustomerID & ","
        strSQL += "'" & Replace(CustomerName, "'", "''") & "',"
        strSQL += "" & ServiceID & ","
        strSQL += "'" & Replace(ServiceName, "'", "''") & "',"
        strSQL += "" & EmployeeID & ","
        strSQL += "'" & Replace(EmployeeName, "'", "''") & "',"
        strSQL += "'" & WaitingListMainID & "'"


        strSQL += ")"

        Dim ey As New renveNix.RunSql(PublicVars.PublicConnectionString)
        ' The second argument is the text "frmWaitingListMain:WriteInService", made from the class
        ' and method names.
        ey.RunQuery(strSQL, Reflection.MethodInfo.GetCurrentMethod().DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Any exception is swallowed, so if the table cannot be created, for example because it
    ''' already exists, the later inserts and reads use whatever table is there. The Finally block
    ''' closes the connection whether or not the command succeeded.
    ''' </summary>
    Private Sub CreateTables()
        'create the tables
        Dim cn As Data.OleDb.OleDbConnection = Nothing

        Try
            cn = New Data.OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            cn.Open()

            Dim strCreate As String

            strCreate = "CREATE TABLE tmpInService" & PublicVars.PublicLoginID & " ("
            ' IDENTITY(1,1) numbers rows from 1 in insert order, so every rebuild starts again at
            ' 1.
            strCreate += "ID INTEGER IDENTITY(1,1) NOT NULL, "
            strCreate += "ApptID int,"
            strCreate += "CustomerID int,"
            strCreate += "CustomerName nvarchar(50),"
            strCreate += "ServiceID int,"
            strCreate += "ServiceName nvarchar(50),"
            strCreate += "EmployeeID int,"
            strCreate += "EmployeeName nvarchar(50),"
            strCreate += "WaitingListMainID int"
            strCreate += ")"

            Dim cmd1 As New Data.OleDb.OleDbCommand(strCreate, cn)
            cmd1.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If cn IsNot Nothing Then cn.Close()
        End Try
    End Sub

    Private Sub dgvWaitingForService_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    Private Sub dgvInService_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    ''' <summary>
    ''' Does nothing until a waiting row has been clicked. Both grids are refreshed after the dialog
    ''' closes, whatever the user did in it.
    ''' </summary>
    Private Sub btnStartService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartService.Click

        If intWaitingListMainID > 0 Then
            Dim frm = New Scheduling.frmWaitingListStartService
            frm.ShowDialog()
            FillDataGrids()
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds both grids after the add dialog closes, even if nothing was added.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm = New Scheduling.frmWaitingListAdd
        frm.ShowDialog()

        PopulateGrids()
    End Sub

    ''' <summary>
    ''' Acts on whatever intWaitingListMainID holds. With nothing selected it is 0, so the statement
    ''' targets ID=0.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim response As DialogResult
        Dim strMsg As String

        strMsg = "Delete from Waiting List?" & vbNewLine

        response = MessageBox.Show(strMsg, "", MessageBoxButtons.YesNo)
        If response = DialogResult.Yes Then  ' User chose Yes.
            ' With ID 12 selected, this gives "DELETE FROM WaitingListMain where ID=12".
            strSQL = "DELETE FROM WaitingListMain where ID=" & intWaitingListMainID
            Dim ey As New renveNix.RunSql(PublicVars.PublicConnectionString)
            ey.RunQuery(strSQL, Reflection.MethodInfo.GetCurrentMethod().DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod().Name)
            intWaitingListMainID = 0
        Else    ' User chose No.
        End If
        Dim u As New renveNix.Utils
        u.PauseTime(0)

        ' Runs whether the user chose Yes or No. Only the waiting grid is refreshed, and
        ' intWaitingListMainID is cleared after a delete.
        FillDataGridWaitingForService()

    End Sub

    Private Sub dgvWaitingForService_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Finds the selected appointment in the temporary table, removes it from AppointmentsMain, and
    ''' marks its waiting-list row unserviced so it shows in the waiting grid again. Both grids are
    ''' then rebuilt.
    ''' </summary>
    Private Sub btnRemoveFromServiceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFromServiceList.Click

        Dim intWaitingListID As Integer
        ' intInServiceID holds the appointment ID, which stays the same when a refresh rebuilds
        ' the table and renumbers ID.
        Dim strQuery As String = "SELECT * from tmpInService" & PublicVars.PublicLoginID & " where ApptID=" & intInServiceID
        Try
            ' Populate a dataset
            Dim dbGet2 As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet

            ds = dbGet2.ReadData(strQuery)

            Dim dbG As New renveNix.ApptProcs(PublicVars.PublicConnectionString)

            For Each rowTemp As DataRow In ds.Tables(0).Rows
                ' If several rows share the ApptID, the last row read decides which waiting-list
                ' row is reset.
                intWaitingListID = rowTemp("WaitingListMainID")
                dbG.RemoveAppointment(rowTemp("ApptID"), "AppointmentsMain")
            Next

        Catch ex As Exception
            Dim ele As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ele.LogError(strAppName, strMethodName, ex.Message)
        End Try

        ' Runs even when the lookup failed or matched nothing, in which case intWaitingListID is
        ' still 0 and the update targets ID=0. A matched row with WaitingListMainID 5 gives
        ' "Update WaitingListMain SET Serviced=False where ID=5".
        strQuery = "Update WaitingListMain SET Serviced=False where ID=" & intWaitingListID
        Dim ey As New renveNix.RunSql(PublicVars.PublicConnectionString)
        ey.RunQuery(strQuery, Reflection.MethodInfo.GetCurrentMethod().DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod().Name)

        FillDataGrids()

    End Sub


    ''' <summary>
    ''' Cleared first, so a click that cannot be read, for example with no current row or a value
    ''' that will not convert to Integer, leaves 0, which btnStartService treats as nothing
    ''' selected.
    ''' </summary>
    Private Sub dgvWaitingForService_CellClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvWaitingForService.CellClick
        intWaitingListMainID = 0

        Try
            Dim intCurrentRow As Integer = dgvWaitingForService.CurrentRow.Index
            ' Uses the grid's current row rather than e.RowIndex, and reads hidden column 0, the
            ' WaitingListMain ID.
            intWaitingListMainID = dgvWaitingForService.Item(0, intCurrentRow).Value

        Catch ex As Exception
            intWaitingListMainID = 0
        End Try

    End Sub

    Private Sub dgvWaitingForService_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvWaitingForService.CellContentClick

    End Sub

    ''' <summary>
    ''' On success the previous value is simply overwritten; on failure it becomes 0, and the remove
    ''' button then matches no ApptID.
    ''' </summary>
    Private Sub dgvInService_CellClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInService.CellClick
        Try
            Dim intCurrentRow As Integer = dgvInService.CurrentRow.Index
            ' Column 1 is the appointment ID; column 0 is the identity ID of tmpInService.
            intInServiceID = dgvInService.Item(1, intCurrentRow).Value

        Catch ex As Exception
            intInServiceID = 0
        End Try
    End Sub

    Private Sub dgvInService_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInService.CellContentClick

    End Sub

    ''' <summary>
    ''' Each tick rebuilds the per-login table and rebinds both grids, while the stored selection
    ''' IDs keep their values from the last click.
    ''' </summary>
    Private Sub tim1Minute_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tim1Minute.Tick
        FillDataGrids()
    End Sub
End Class
