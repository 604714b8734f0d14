''' <summary>
''' Lists one customer's items of one equipment type, shows the chosen item's details and picture,
''' and shows its maintenance schedule in a grid. The constructor stores the connection string,
''' login and app initials in the shared PublicVars, which every later database call reads. Choosing
''' an item in the combo box sets EquipmentID, and GetVehicleInfo then fills the details box, loads
''' the image, checks for maintenance due and refills the grid. The grid is filled by rebuilding a
''' per-login temporary table: it is dropped, created, and loaded with the EquipmentMaintenance rows
''' of the kind the radio buttons choose, then read back and bound. MaintenanceID, set by grid
''' clicks and cleared on each rebind, is the row the delete button removes.
''' </summary>
Public Class frmCustomersEquipment
    ''' <summary>
    ''' The chosen item's ID. It starts as the constructor argument and is replaced on each combo
    ''' selection. A value of zero or less keeps the maintenance buttons off and makes
    ''' FillMaintenanceDataGrid ask for a vehicle.
    ''' </summary>
    Private Property EquipmentID As Integer
    Private Property CustomerID As Integer
    ''' <summary>
    ''' Set only by CheckIfRequiresMaintenance, which returns early for software types other than 5.
    ''' An empty value, or Nothing, which VB string comparison treats as empty, means nothing is
    ''' due.
    ''' </summary>
    Private Property MaintServicesRequired As String
    Private Property MaintenanceID As Integer
    Private Property EquipType As Integer
    ''' <summary>
    ''' RunTimeCurrent of the shown item, read through Val, so a blank or non-numeric value becomes
    ''' 0. It is passed to GetMaintenanceRequired.
    ''' </summary>
    Private Property RunTime As Double
    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String, ByVal classEquipmentID As Integer, ByVal classCustomerID As Integer, ByVal classEquipType As Integer, ByVal softwareType As Integer)
        'This call is required by the designer
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        'Initialize Esc Key
        CancelButton = Me.btnClose
        ' These are set before SetFormProperties runs, because it builds the icon file name from
        ' PublicAppInitials.
        PublicVars.PublicConnectionString = connectionString
        PublicVars.PublicLoginID = loginID
        PublicVars.PublicAppInitials = appInitials
        EquipmentID = classEquipmentID
        CustomerID = classCustomerID
        EquipType = classEquipType
        PublicVars.PublicSoftwareTypeEnum = softwareType
        SetFormProperties()

        ' For any other software type, every maintenance button and both radio buttons start
        ' disabled. The selection handler later passes False for these types, so the buttons stay
        ' off.
        If softwareType <> 5 Then
            ExpressDisables()
        End If

    End Sub
    Private Sub frmCustomersEquipment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The label stays hidden and the button stays off until CheckIfRequiresMaintenance finds
        ' something due for a chosen item.
        lblRequiresMaintenance.Visible = False
        btnMaintenanceRequired.Enabled = False
        PopulateVehicles()
        ' SetVehicleEquipmentOptions sets the same fixed texts whatever ID it receives.
        SetVehicleEquipmentOptions(New renveNix.ApplicationIdentity().AppInitialsToAppID(PublicVars.PublicAppInitials))
    End Sub
    Private Sub SetFormProperties()
        Try
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            BackColor = Color.White
            FormBorderStyle = FormBorderStyle.FixedSingle

            ' The icon is read from a file named after the app initials, relative to the working
            ' directory. If that fails, the exception is swallowed, and the window settings above
            ' are already applied.
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Public Sub PopulateVehicles()
        ' Clearing first keeps a reload after Add/Edit from listing items twice. It also drops the
        ' current selection.
        cmbVehicle.Items.Clear()
        Dim strSQL As String = "select ID, EquipmentName from EquipmentMain where CustomerID=" & CustomerID & " and EquipType=" & EquipType & " order by EquipmentName"
        Try
            Dim cls As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = cls.ReadData(strSQL)
            For Each dRow As DataRow In ds.Tables(0).Rows
                ' Each entry keeps the row ID as its Value, and the selection handler reads that
                ' Value back into EquipmentID.
                cmbVehicle.Items.Add(New VDPair(dRow.Item("ID"), CStr(dRow.Item("EquipmentName"))))
            Next
        Catch ex As Exception
            ' On a failed read, the error is logged with the assembly and method name, and the
            ' combo box keeps whatever rows were added before the failure.
            Dim errcls As New renveNix.ErrorLogging
            Dim tmpAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim tmpMethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            errcls.LogError(tmpAssemblyName, tmpMethodName, ex.Message)
        End Try
    End Sub
    Private Sub cmbVehicle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVehicle.SelectedIndexChanged
        ' These are reset first, so a failed or empty selection leaves no stale maintenance alert.
        lblRequiresMaintenance.Visible = False
        btnMaintenanceRequired.Enabled = False

        Try
            ' With no selected item, reading .Value throws. The empty Catch then leaves
            ' EquipmentID and the display unchanged.
            EquipmentID = CInt(CType(cmbVehicle.SelectedItem, VDPair).Value)
            If EquipmentID > 0 Then
                GetVehicleInfo()
                EnableDispableMaintenanceButtons(PublicVars.PublicSoftwareTypeEnum = 5)
            Else
                EnableDispableMaintenanceButtons(False)
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnAddEditVehicleEquipment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEditVehicleEquipment.Click
        Dim frm As New frmAddEditEquipment(CustomerID, EquipType)
        frm.ShowDialog()
        ' Reloads after the modal dialog closes, so added or renamed items appear.
        PopulateVehicles()
    End Sub
    Private Sub btnMaintenanceRequired_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaintenanceRequired.Click
        If cmbVehicle.Text.Trim = "" Then
            MsgBox("Invalid entry.")
            Exit Sub
        End If

        ' The customer and the equipment records are loaded only to build the header of the
        ' message shown below.
        Dim cls As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)
        cls.GetInfo(CustomerID)

        Dim clsE As New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)
        clsE.GetInfoByID(EquipmentID)

        ' The text has a Customer line, a Vehicle line, a blank line, then the services from the
        ' last CheckIfRequiresMaintenance.
        Dim frm As New Tools.frmMaintenanceRequired("Customer: " & cls.FullName & vbCrLf & "Vehicle: " & clsE.EquipmentName & vbCrLf & vbCrLf & MaintServicesRequired, PublicVars.PublicAppInitials)
        frm.ShowDialog()
    End Sub
    Private Sub btnAddDefaultMaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDefaultMaint.Click
        ' Only the combo box text is checked. The record used is whatever EquipmentID was set by
        ' the last selection.
        If Trim(cmbVehicle.Text) = String.Empty Then
            MsgBox("Please enter a valid Mileage interval.")
            Exit Sub
        End If
        Dim strMessage As String = String.Empty
        strMessage = "Add Default Maintenance Schedule to this vehicle?"
        Dim Result As DialogResult = MessageBox.Show(strMessage, "", MessageBoxButtons.YesNo)
        If Result.Equals(DialogResult.Yes) Then
            Dim cls As New renveNix.MaintenanceScheduling(PublicVars.PublicConnectionString)
            cls.AddDefaultMaintenanceRecords(EquipmentID)
            MsgBox("Default Maintenance Schedule items added.")
        End If
        FillMaintenanceDataGrid()
    End Sub
    Private Sub btnAddMaintRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMaintRecord.Click
        ' After the dialog closes, the grid is rebuilt so a new record appears.
        Dim frm As New Reminders.frmAddMaintenance(PublicVars.PublicConnectionString, CustomerID, EquipmentID, PublicVars.PublicAppInitials)
        frm.ShowDialog()
        FillMaintenanceDataGrid()
    End Sub
    Private Sub btnDelMaintRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelMaintRecord.Click
        If Trim(cmbVehicle.Text) = "" Then
            Exit Sub
        End If

        ' A No answer skips the delete, and the grid is still refilled.
        Dim strMessage As String = "Delete?" & vbCrLf
        Dim Result As DialogResult = MessageBox.Show(strMessage, "", MessageBoxButtons.YesNo)
        If Result.Equals(DialogResult.Yes) Then
            ' MaintenanceID holds the column 0 value captured by the last CellClick, or 0 before
            ' any click since the grid was last filled.
            Dim strSQL As String = "DELETE from EquipmentMaintenance where ID=" & MaintenanceID
            Dim cls As New renveNix.RunSql(PublicVars.PublicConnectionString)
            cls.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod().Name)
            Dim clsU As New renveNix.Utils
            clsU.PauseTime(0)
        End If
        ' Rebinding raises DataBindingComplete, which resets MaintenanceID to 0.
        FillMaintenanceDataGrid()
    End Sub
    Private Sub GetVehicleInfo()
        ' The row is found by EquipmentID, so items that share a name each show their own details.
        ' If none match, the box keeps its previous text.
        Dim strSQL As String = "select * from EquipmentMain where ID=" & EquipmentID & " and EquipType=" & EquipType & " and CustomerID=" & CustomerID
        Try
            Dim cls As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = cls.ReadData(strSQL)
            For Each dRow As DataRow In ds.Tables(0).Rows
                ' The first line replaces any earlier text, and the lines below append.
                ' Concatenating with "" turns a DBNull field into an empty string, so null columns
                ' print as blanks.
                txtVehicleInfo.Text = "" & dRow.Item("EquipmentName") & vbCrLf
                txtVehicleInfo.Text = txtVehicleInfo.Text & "License: " & "" & dRow.Item("TagNumber") & vbCrLf
                txtVehicleInfo.Text = txtVehicleInfo.Text & "Manu Date: " & "" & dRow.Item("ManufactureDate") & vbCrLf
                txtVehicleInfo.Text = txtVehicleInfo.Text & "Body Type: " & "" & dRow.Item("BodyType") & vbCrLf
                txtVehicleInfo.Text = txtVehicleInfo.Text & "Engine: " & "" & dRow.Item("Engine") & vbCrLf
                ' Val turns a blank RunTimeCurrent into 0, so the line then reads "RunTime: 0".
                txtVehicleInfo.Text = txtVehicleInfo.Text & "RunTime: " & Val("" & dRow.Item("RunTimeCurrent")) & vbCrLf
                txtVehicleInfo.Text = txtVehicleInfo.Text & "EIN: " & "" & dRow.Item("EIN") & vbCrLf
                txtVehicleInfo.Text = txtVehicleInfo.Text & "Notes: " & "" & dRow.Item("Notes") & vbCrLf
                ' RunTime must be set before CheckIfRequiresMaintenance below, which passes it on.
                RunTime = Val("" & dRow.Item("RunTimeCurrent"))

                Dim clsI As New renveNix.DBGetSetImages(PublicVars.PublicConnectionString)
                ' The picture is looked up by this EquipmentID with the Vehicle owner type, and
                ' its stored Location is used as the file path.
                clsI.GetInfoByRefIDAndImageType(EquipmentID, renveNix.Enums.ImageOwnerTypes.Vehicle)
                LoadImage(clsI.Location)

                ' These run after the details box is filled, because FillMaintenanceDataGrid does
                ' nothing while that box is blank.
                CheckIfRequiresMaintenance()
                FillMaintenanceDataGrid()
            Next
        Catch ex As Exception
            Dim errcls As New renveNix.ErrorLogging
            Dim tmpAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim tmpMethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            errcls.LogError(tmpAssemblyName, tmpMethodName, ex.Message)
        End Try
    End Sub
    Public Sub LoadImage(ByVal imageName As String)
        PictureBox2.Visible = True
        ' The old image is detached before it is disposed, so the picture box never paints a
        ' disposed image. Disposing also frees the file that Image.FromFile held open.
        Dim oldImage As Image = PictureBox2.Image
        PictureBox2.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Try
            ' A missing file or an empty path throws here. The box is then left empty but visible.
            PictureBox2.Image = Image.FromFile(imageName)
        Catch
            PictureBox2.Image = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Enables or disables the four maintenance buttons together, except the one noted below.
    ''' </summary>
    Private Sub EnableDispableMaintenanceButtons(ByVal Enable As Boolean)
        btnAddDefaultMaint.Enabled = Enable
        btnAddMaintRecord.Enabled = Enable
        ' Maintenance Required also needs text from CheckIfRequiresMaintenance. For example,
        ' Enable True with an empty MaintServicesRequired leaves it disabled.
        btnMaintenanceRequired.Enabled = Enable And MaintServicesRequired <> ""
        btnDelMaintRecord.Enabled = Enable
    End Sub
    Public Sub FillMaintenanceDataGrid()
        ' The grid is left alone until an item's details are shown, so a radio change before any
        ' selection does nothing.
        If txtVehicleInfo.Text.Trim = "" Then
            Exit Sub
        End If
        If EquipmentID > 0 Then
            ' GetMaintenance rebuilds the per-login table. The table is then read back, so the
            ' grid shows a copy of the records, not the records themselves.
            GetMaintenance()
            Dim strSQL As String = "select * from tmpCustomerEquipmentMaintenance" & PublicVars.PublicLoginID
            Try
                Dim cls As New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet
                ds = cls.ReadData(strSQL)
                ' Binding raises DataBindingComplete, which clears the selection and resets
                ' MaintenanceID.
                dgMaintenanceScheduling.DataSource = ds.Tables(0)
                Dim clsU As New renveNix.Utils
                clsU.PauseTime(0)
            Catch ex As Exception
                Dim errcls As New renveNix.ErrorLogging
                Dim tmpAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim tmpMethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
                errcls.LogError(tmpAssemblyName, tmpMethodName, ex.Message)
            End Try
            ' SetupGrid runs after binding because it sets columns by index. Those indexes follow
            ' the column order from CreateTableMaintenance.
            SetupGrid()
            dgMaintenanceScheduling.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgMaintenanceScheduling.MultiSelect = False
            dgMaintenanceScheduling.ReadOnly = True
        Else
            MsgBox("Choose a vehicle.")
        End If
    End Sub
    ''' <summary>
    ''' Builds a select that joins EquipmentMaintenance to ItemsMain on ServiceID for the current
    ''' EquipmentID. The run-time branch returns interval and run-time columns, the months branch
    ''' returns interval and date columns. It returns an empty string when the details box is blank
    ''' or neither branch applies.
    ''' </summary>
    Private Function GetMaintenanceListSQL() As String
        Dim MaintType As Integer = 0
        If radMileageMaintenance.CheckAlign = CType(-1, System.Drawing.ContentAlignment) Then
            MaintType = CInt(renveNix.Enums.MaintenanceType.RunTime)
        Else
            MaintType = CInt(renveNix.Enums.MaintenanceType.Months)
        End If

        If txtVehicleInfo.Text.Trim = "" Then
            Return ""
        End If
        Dim strSQL As String = String.Empty

        If radMileageMaintenance.Checked = True Then
            strSQL = strSQL & "select "
            strSQL = strSQL & "EquipmentMaintenance.ID, "
            strSQL = strSQL & "ItemsMain.ItemName as ServiceName, "
            strSQL = strSQL & "EquipmentMaintenance.RunTimeInterval as RunTimeInterval, "
            strSQL = strSQL & "EquipmentMaintenance.LastRunTimeIn, "
            strSQL = strSQL & "EquipmentMaintenance.NextRunTimeIn "
            strSQL = strSQL & "from "
            strSQL = strSQL & "EquipmentMaintenance "
            strSQL = strSQL & "Inner Join "
            strSQL = strSQL & "ItemsMain "
            strSQL = strSQL & "ON "
            strSQL = strSQL & "EquipmentMaintenance.ServiceID = "
            strSQL = strSQL & "ItemsMain.ID "
            strSQL = strSQL & "WHERE "
            strSQL = strSQL & "MaintType=" & MaintType & " AND "
            strSQL = strSQL & "EquipmentID = " & EquipmentID
        ElseIf radMonthsMaintenance.CheckAlign = CType(-1, System.Drawing.ContentAlignment) Then
            strSQL = strSQL & "select "
            strSQL = strSQL & "EquipmentMaintenance.ID, "
            strSQL = strSQL & "ItemsMain.ItemName as ServiceName, "
            strSQL = strSQL & "EquipmentMaintenance.MonthsInterval, "
            strSQL = strSQL & "EquipmentMaintenance.LastDate, "
            strSQL = strSQL & "EquipmentMaintenance.NextDate "
            strSQL = strSQL & "from "
            strSQL = strSQL & "EquipmentMaintenance "
            strSQL = strSQL & "Inner Join "
            strSQL = strSQL & "ItemsMain "
            strSQL = strSQL & "ON "
            strSQL = strSQL & "EquipmentMaintenance.ServiceID = "
            strSQL = strSQL & "ItemsMain.ID "
            strSQL = strSQL & "WHERE "
            strSQL = strSQL & "MaintType=" & MaintType & " AND "
            strSQL = strSQL & "EquipmentID = " & EquipmentID
        End If
        Return strSQL
    End Function
    Private Sub CreateTableMaintenance()
        ' The table name ends with the login ID, so each login gets its own copy. The column order
        ' fixes SetupGrid's indexes: 0 ID, 1 ItemName, 2–4 the month columns, 5–7 the run-time
        ' columns.
        Dim strSQL As String = "CREATE TABLE tmpCustomerEquipmentMaintenance" & PublicVars.PublicLoginID & " ("
        strSQL = strSQL & "[ID] AUTOINCREMENT PRIMARY KEY,"
        strSQL = strSQL & "ItemName nvarchar(100),"
        strSQL = strSQL & "MonthsInterval int,"
        strSQL = strSQL & "LastDate datetime,"
        strSQL = strSQL & "NextDate datetime,"
        strSQL = strSQL & "RunTimeInterval numeric(18,2),"
        strSQL = strSQL & "LastRunTimeIn numeric(18,2),"
        strSQL = strSQL & "NextRunTimeIn numeric(18,2)"
        strSQL = strSQL & ")"
        Dim cls As New renveNix.RunSql(PublicVars.PublicConnectionString)
        cls.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    Private Sub PopulateTableMaintenance()
        Dim strSQL As String = String.Empty
        Dim clsItem As New renveNix.DBGetSetItems(PublicVars.PublicConnectionString)
        Dim MaintType As Integer = 0
        ' The mileage radio's Checked state chooses between the RunTime and Months records. The
        ' same state decides which columns SetupGrid shows.
        If radMileageMaintenance.Checked = True Then
            MaintType = CInt(renveNix.Enums.MaintenanceType.RunTime)
        Else
            MaintType = CInt(renveNix.Enums.MaintenanceType.Months)
        End If
        strSQL = "select * from EquipmentMaintenance where EquipmentID=" & EquipmentID & " and MaintType=" & MaintType
        Try
            Dim cls As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = cls.ReadData(strSQL)
            ' A null in LastRunTimeIn or NextRunTimeIn makes CDbl throw. The Catch logs it, and
            ' the rows after that one are not copied. A null LastDate or NextDate, as on a
            ' by-months record added from the maintenance settings, is copied as 1/1/1900, the
            ' date a new default record starts with.
            For Each dRow As DataRow In ds.Tables(0).Rows
                ' Each row's ServiceID is looked up in the item records to get the displayed
                ' ItemName. Val makes a blank ServiceID 0.
                clsItem.GetInfoByID(CInt(Val("" & dRow.Item("ServiceID"))))
                If MaintType = CInt(renveNix.Enums.MaintenanceType.RunTime) Then
                    ' CInt rounds a fractional RunTimeInterval to the nearest whole number, with
                    ' halves going to the even number. For example, 3000.5 becomes 3000 and 3001.5
                    ' becomes 3002.
                    PopulateTableMaintenanceRunTime(CInt(dRow.Item("ID")), clsItem.ItemName, CInt(dRow.Item("RunTimeInterval")), CDbl(dRow.Item("LastRunTimeIn")), CDbl(dRow.Item("NextRunTimeIn")))
                ElseIf MaintType = CInt(renveNix.Enums.MaintenanceType.Months) Then
                    ' Val turns a null MonthsInterval into 0.
                    PopulateTableMaintenanceMonths(CInt(dRow.Item("ID")), clsItem.ItemName, CInt(Val("" & dRow.Item("MonthsInterval"))), If(IsDBNull(dRow.Item("LastDate")), #1/1/1900#, CDate(dRow.Item("LastDate"))), If(IsDBNull(dRow.Item("NextDate")), #1/1/1900#, CDate(dRow.Item("NextDate"))))
                End If
            Next
        Catch ex As Exception
            Dim errcls As New renveNix.ErrorLogging
            Dim tmpAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim tmpMethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            errcls.LogError(tmpAssemblyName, tmpMethodName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one run-time row into the per-login table, copying the record's own ID into the ID
    ''' column.
    ''' </summary>
    Private Sub PopulateTableMaintenanceRunTime(ByVal ID As Integer, ByVal ItemName As String, ByVal RunTimeInterval As Integer, ByVal LastRunTimeIn As Double, ByVal NextRunTimeIn As Double)
        Dim clsDates As New renveNix.TranslateDates
        Dim strSQL As String = "Insert into tmpCustomerEquipmentMaintenance" & PublicVars.PublicLoginID & " ("
        strSQL = strSQL & "ID,"
        strSQL = strSQL & "ItemName,"
        strSQL = strSQL & "RunTimeInterval, "
        strSQL = strSQL & "LastRunTimeIn, "
        strSQL = strSQL & "NextRunTimeIn "
        strSQL = strSQL & ") Values ( "
        ' The copied EquipmentMaintenance ID lands in grid column 0. The CellClick handler reads
        ' it from there, and the delete button uses it.
        strSQL = strSQL & ID & ","
        ' Each single quote in the name is doubled, so a name containing an apostrophe stays
        ' inside the string literal.
        strSQL = strSQL & "'" & Replace(ItemName, "'", "''") & "',"
        strSQL = strSQL & "" & RunTimeInterval & ","
        strSQL = strSQL & "" & LastRunTimeIn & ","
        strSQL = strSQL & "" & NextRunTimeIn & ""
        strSQL = strSQL & ")"
        Dim cls As New renveNix.RunSql(PublicVars.PublicConnectionString)
        cls.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Inserts one by-months row, with the same ID copying as the run-time version.
    ''' </summary>
    Private Sub PopulateTableMaintenanceMonths(ByVal ID As Integer, ByVal ItemName As String, ByVal MonthsInterval As Integer, ByVal LastDate As Date, ByVal NextDate As Date)
        Dim clsDates As New renveNix.TranslateDates
        Dim strSQL As String = "Insert into tmpCustomerEquipmentMaintenance" & PublicVars.PublicLoginID & " ("
        strSQL = strSQL & "ID,"
        strSQL = strSQL & "ItemName,"
        strSQL = strSQL & "MonthsInterval, "
        strSQL = strSQL & "LastDate, "
        strSQL = strSQL & "NextDate "
        strSQL = strSQL & ") Values ( "
        strSQL = strSQL & ID & ","
        strSQL = strSQL & "'" & Replace(ItemName, "'", "''") & "',"
        strSQL = strSQL & "" & MonthsInterval & ","
        ' The date is turned into text with CStr, passed through MakeUSDate, and placed between
        ' quotes.
        strSQL = strSQL & "'" & clsDates.MakeUSDate(CStr(LastDate)) & "',"
        strSQL = strSQL & "'" & clsDates.MakeUSDate(CStr(NextDate)) & "'"
        strSQL = strSQL & ")"
        Dim cls As New renveNix.RunSql(PublicVars.PublicConnectionString)
        cls.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Shows the month columns (2–4) or the run-time columns (5–7), and always hides the ID in
    ''' column 0 while showing the name in column 1.
    ''' </summary>
    Private Sub SetupGrid()
        Try
            With dgMaintenanceScheduling
                .Columns(0).Visible = False
                .Columns(1).Visible = True

                If radMonthsMaintenance.Checked = True Then
                    .Columns(2).Visible = True
                    .Columns(3).Visible = True
                    ' Widths are set in both branches, so the date columns already have a width of
                    ' 150 when they are shown.
                    .Columns(3).Width = 150
                    .Columns(4).Visible = True
                    .Columns(4).Width = 150
                    .Columns(5).Visible = False
                    .Columns(6).Visible = False
                    .Columns(7).Visible = False
                Else
                    .Columns(2).Visible = False
                    .Columns(3).Visible = False
                    .Columns(3).Width = 150
                    .Columns(4).Visible = False
                    .Columns(4).Width = 150
                    .Columns(5).Visible = True
                    .Columns(6).Visible = True
                    .Columns(7).Visible = True
                End If
            End With
        Catch ex As Exception

        End Try

    End Sub
    Private Sub dgMaintenanceScheduling_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMaintenanceScheduling.CellClick
        Try
            ' Reads column 0 of the current row, which holds the copied EquipmentMaintenance ID.
            ' If there is no current row, the Catch sets MaintenanceID to 0.
            MaintenanceID = CInt(dgMaintenanceScheduling.Item(0, dgMaintenanceScheduling.CurrentRow.Index).Value)
        Catch ex As Exception
            MaintenanceID = 0
        End Try
    End Sub
    Private Sub dgMaintenanceScheduling_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMaintenanceScheduling.CellContentClick

    End Sub
    ''' <summary>
    ''' Clearing the selection also resets MaintenanceID, so Del Maint Record deletes no row that is
    ''' no longer chosen or shown.
    ''' </summary>
    Private Sub dgMaintenanceScheduling_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgMaintenanceScheduling.DataBindingComplete
        dgMaintenanceScheduling.ClearSelection()
        MaintenanceID = 0
    End Sub
    Private Sub CheckIfRequiresMaintenance()
        ' Maintenance checks run only for software type 5. Other types keep the label hidden and
        ' the button off.
        If PublicVars.PublicSoftwareTypeEnum <> 5 Then
            Exit Sub
        End If
        If EquipmentID = 0 Then
            Exit Sub
        End If
        Dim cls As New renveNix.MaintenanceScheduling(PublicVars.PublicConnectionString)
        ' An empty result means nothing is due. Any other text becomes the body of the Maintenance
        ' Required message.
        MaintServicesRequired = cls.GetMaintenanceRequired(EquipmentID, RunTime, False)
        If MaintServicesRequired <> "" Then
            Me.lblRequiresMaintenance.Visible = True
            Me.btnMaintenanceRequired.Enabled = True
        Else
            Me.lblRequiresMaintenance.Visible = False
            Me.btnMaintenanceRequired.Enabled = False
        End If
    End Sub
    Private Sub GetMaintenance()
        ' Comparing an Integer to Nothing compares it to 0, so this stops only when no item ID is
        ' set.
        If EquipmentID = Nothing Then
            MsgBox("Select a Vehicle/Equipment")
            Exit Sub
        End If
        Dim clsC As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        ' Dropping first replaces the table left by the previous fill, so each create starts
        ' empty.
        clsC.PublicDropTable("tmpCustomerEquipmentMaintenance" & PublicVars.PublicLoginID)
        CreateTableMaintenance()
        PopulateTableMaintenance()
    End Sub
    Private Sub SetVehicleEquipmentOptions(ByVal applicationEnum As Integer)
        ' Sets fixed captions for the item label and the Add/Edit button.
        lblVehicleOrEquipment.Text = "Item"
        btnAddEditVehicleEquipment.Text = "Add/Edit"
    End Sub
    ''' <summary>
    ''' Turns off every maintenance action and both radio buttons for software types other than 5.
    ''' </summary>
    Private Sub ExpressDisables()
        btnAddMaintRecord.Enabled = False
        btnDelMaintRecord.Enabled = False
        btnMaintenanceRequired.Enabled = False
        btnAddDefaultMaint.Enabled = False
        radMileageMaintenance.Enabled = False
        radMonthsMaintenance.Enabled = False
    End Sub
    Private Sub radMonthsMaintenance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMonthsMaintenance.CheckedChanged
        ' The grid is rebuilt for the newly chosen kind. When both radios share a group, one
        ' switch raises CheckedChanged on each of them, so the table is rebuilt twice.
        FillMaintenanceDataGrid()
    End Sub
    Private Sub radMileageMaintenance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMileageMaintenance.CheckedChanged
        ' Same refill as the months radio, so changing either button rebuilds the table and
        ' rebinds the grid.
        FillMaintenanceDataGrid()
    End Sub
End Class
