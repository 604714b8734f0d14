' Shows the customers in CustomersMain in a grid and lets the user find, add, edit and delete
' them. Connection, login and app settings come in through the constructor or GetArguments and are
' kept in the Public* values. Load then checks the login, turns off buttons based on software type
' and permissions, removes placeholder rows, and fills both the grid and the name finder. A row
' click saves that row's ID in the shared intCustomerID and sets booGridClicked. Edit,
' double-click and Delete all act on that saved ID, and the salon-type check on the app initials
' picks which add/edit dialog opens.
Imports renveNix
Imports Equipment

Public Class frmMain
    ''' <summary>
    ''' Holds the ID read from hidden column 0 of the clicked row, or 0 if that read failed; the
    ''' edit and delete paths all use this value.
    ''' </summary>
    Public Shared intCustomerID As Integer
    Public Shared strCustomerName As String
    ''' <summary>
    ''' Set to "Add", "Edit" or "Delete" just before the matching action runs, and never reset
    ''' afterwards, so it keeps the last action taken.
    ''' </summary>
    Public Shared strButtonClicked As String
    ''' <summary>
    ''' Guards Delete. It turns true on any cell click and false again on Add, on Find and after a
    ''' delete prompt.
    ''' </summary>
    Public Shared booGridClicked As Boolean
    Public Shared strSQL As String
    ''' <summary>
    ''' Query that reloads the full list after a delete. Find passes its own filtered SQL without
    ''' changing this, so a reload after a delete shows every customer again.
    ''' </summary>
    Public Shared DataGridSQL As String

    Private strProcedureName As String
    ''' <summary>
    ''' Only GetFindLabel writes this, and only for two application IDs.
    ''' </summary>
    Public Shared EquipType As Integer

    ''' <summary>
    ''' The arguments go into the Public* values first because SetFormProperties builds the icon
    ''' file name from PublicAppInitials. Load repeats the form setup and the grid fill, so the grid
    ''' is read twice when the form opens.
    ''' </summary>
    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, _
        ByVal loginID As String, ByVal equipmentType As Integer, ByVal softwareType As Integer)

        InitializeComponent()

        CancelButton = btnClose
        PublicConnectionString = connectionString
        PublicLoginID = loginID
        PublicAppInitials = appInitials
        PublicEquipmentType = equipmentType
        PublicSoftwareType = softwareType

        SetFormProperties()
        DataGridSQL = "select ID, FullName, CompanyName, ContactPhone from CustomersMain order by SortName"
        FillDataGrid(DataGridSQL)
    End Sub

    ''' <summary>
    ''' Order matters here. Placeholder rows are deleted before the grid and the finder are filled,
    ''' and the find label needs the application ID worked out from the initials.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load

        CancelButton = btnClose
        Dim objAppID As ApplicationIdentity

        Dim Sec As New Security(PublicConnectionString)
        PublicValidateLogin = Sec.GetValidateLogin

        SetFormProperties()
        SetupForm()
        ' When the software type is 15, the payment buttons are turned off. When it is 10 (checked
        ' further down), only the Lic/VIN finder is turned off.
        If PublicSoftwareType = 15 Then
            FreeVersionDisable()
        End If

        booGridClicked = False
        ' Edit stays off until a row click reads a valid ID.
        btnEdit.Enabled = False

        DeleteBlankRecords()
        Dim objUtils As New Utils
        objUtils.PauseTime(0)

        DataGridSQL = "select ID, FullName, CompanyName, ContactPhone from CustomersMain order by SortName"
        FillDataGrid(DataGridSQL)

        PopulateFindByName()

        objAppID = New ApplicationIdentity
        ' The initials become an application ID, and GetFindLabel uses that ID to pick the finder
        ' button's text.
        GetFindLabel(objAppID.AppInitialsToAppID(PublicAppInitials))

        If PublicSoftwareType = 10 Then
            ExpressDisables()
        End If
        ' The login "admin" skips the check and keep Add and Delete as the
        ' designer left them. Other logins get both from AllowModify.
        If PublicLoginID <> "admin" Then ValidateSecurity()
        ' The title has to be built before it is copied into the caption.
        Me.LoadTitle()

        Me.Text = PublicAppTitle

    End Sub

    ''' <summary>
    ''' The title uses the file major part and the file build part. For example, major 3 and build
    ''' 12 give "Customers ver. 3.12".
    ''' </summary>
    Private Sub LoadTitle()
        Dim VersionInfo As FileVersionInfo
        Dim Version As String
        VersionInfo = FileVersionInfo.GetVersionInfo _
            (System.Reflection.Assembly.GetExecutingAssembly().Location)
        Version = ("ver. " + VersionInfo.FileMajorPart.ToString + _
        "." + VersionInfo.FileBuildPart.ToString)
        PublicAppTitle = "Customers " + Version
        VersionInfo = Nothing
    End Sub
    ''' <summary>
    ''' The catch is empty, so a missing icon file such as "sa.ico" in the working folder leaves the
    ''' default icon. Properties set before the failing line still apply.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.Sizable
            Me.Icon = New System.Drawing.Icon(PublicAppInitials + ".ico")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Salon-type apps hide the Lic/VIN finder completely, while ExpressDisables only greys it out.
    ''' </summary>
    Private Sub SetupForm()
        Dim objAppID As ApplicationIdentity
        objAppID = New ApplicationIdentity
        If objAppID.IsASalonTypeApplication(PublicAppInitials) Then
            btnFindByLicOrVIN.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The ID comes from the current row, not from the event's row index. If no row is current, the
    ''' read throws and the ID becomes 0.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles DataGridView1.CellClick
        booGridClicked = True

        Try
            intCustomerID = CInt(DataGridView1.Item(0, _
            DataGridView1.CurrentRow.Index).Value)
            btnEdit.Enabled = True
        Catch ex As Exception
            intCustomerID = 0
        End Try
    End Sub
    ''' <summary>
    ''' Any ID below 1 means nothing was selected, so a double-click before a good click, or after a
    ''' failed read, opens no dialog.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        If intCustomerID < 1 Then
            Exit Sub
        Else
            strButtonClicked = "Edit"
            Dim objAppID As ApplicationIdentity
            objAppID = New ApplicationIdentity
            If objAppID.IsASalonTypeApplication(PublicAppInitials) Then
                Dim frmMod As New frmModSalon
                frmMod.ShowDialog(Me)
            Else
                Dim frmMod As New frmMod
                frmMod.ShowDialog(Me)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Selection is cleared after every bind, so no row looks chosen until the user clicks one.
    ''' This matches Edit staying off.
    ''' </summary>
    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, _
                  ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) _
                  Handles DataGridView1.DataBindingComplete

        DataGridView1.ClearSelection()

    End Sub
    ''' <summary>
    ''' Reads the SQL into a DataSet, binds its first table, then styles the columns by position.
    ''' Every query passed in must return the ID first, followed by three display columns. If it
    ''' fails, the error is logged with the assembly and method names and the grid keeps what it
    ''' showed before.
    ''' </summary>
    Sub FillDataGrid(ByVal SQL As String)
        Try
            Dim objGetData As New GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(SQL)

            DataGridView1.DataSource = ds.Tables(0)

            SetupGrid()
            Dim objUtils As New Utils
            objUtils.PauseTime(0)
        Catch ex As Exception
            Dim objLogging As New ErrorLogging
            Dim strProgramName As String = System.Reflection. _
            Assembly.GetExecutingAssembly().GetName().Name
            Dim strProcedureName As String = System.Reflection _
            .MethodBase.GetCurrentMethod().Name
            objLogging.LogError(strProgramName, strProcedureName, ex.Message)
        End Try
    End Sub
    Private Sub SetupGrid()
        Try
            With DataGridView1
                ' The ID column is hidden, but the click handler still reads it.
                .Columns(0).Visible = False

                .Columns(1).Visible = True   'Name
                .Columns(1).Width = 200
                .Columns(2).Visible = True   'Company
                .Columns(2).Width = 200
                ' Column 3 is the contact phone; its visibility is left as it is.
                .Columns(3).Width = 100

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False

                ' The grid is read-only because changes go through the add/edit dialogs.
                .ReadOnly = True
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, _
    ByVal e As System.EventArgs)
        If intCustomerID < 1 Then
            Exit Sub
        Else
            strButtonClicked = "Edit"
            Dim frmMod As New frmMod
            frmMod.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strButtonClicked = "Add"
        Dim frmMod As New frmMod
        frmMod.ShowDialog()
    End Sub

    Private Sub ToolStripButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strButtonClicked = "Edit"
        Dim frmMod As New frmMod
        frmMod.ShowDialog()
    End Sub

    Private Sub ToolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Sub DeleteBlankRecords()
        ' Removes rows whose FullName is an asterisk followed by the login ID. For example, login
        ' "jo" removes rows named "*jo". Apostrophes in the login are doubled to fit the SQL
        ' literal.
        strSQL = "DELETE FROM CustomersMain where FullName='*" & Replace(PublicLoginID, "'", "''") & "'"
        Dim objUpdate As New RunSql(PublicConnectionString)
        objUpdate.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod().Name)
        Dim objUtils As New Utils
        objUtils.PauseTime(0)
    End Sub

    ''' <summary>
    ''' Clearing the selection state here means a later Delete cannot act on a customer clicked
    ''' earlier.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        booGridClicked = False
        btnEdit.Enabled = False
        strButtonClicked = "Add"
        Dim objAppID As ApplicationIdentity
        objAppID = New ApplicationIdentity
        If objAppID.IsASalonTypeApplication(PublicAppInitials) Then
            Dim frmMod As New frmModSalon
            frmMod.ShowDialog(Me)
        Else
            Dim frmMod As New frmMod
            frmMod.ShowDialog(Me)
        End If

    End Sub

    ''' <summary>
    ''' Relies on intCustomerID from the last row click, since this button is only enabled after a
    ''' good click.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        strButtonClicked = "Edit"

        Dim objAppID As ApplicationIdentity
        objAppID = New ApplicationIdentity
        If objAppID.IsASalonTypeApplication(PublicAppInitials) Then
            Dim frmMod As New frmModSalon
            frmMod.ShowDialog(Me)
        Else
            Dim frmMod As New frmMod
            frmMod.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless a row was clicked since the last reset. After either answer the flag and
    ''' Edit are reset, so a second delete needs a fresh click.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim result As DialogResult
        Dim message As String
        If booGridClicked = False Then Exit Sub

        strButtonClicked = "Delete"
        message = "Delete?" & vbCrLf
        result = MessageBox.Show(message, "", MessageBoxButtons.YesNo)

        If result.Equals(Windows.Forms.DialogResult.Yes) Then
            DeleteCustomerAndVehicles()
        End If
        booGridClicked = False
        btnEdit.Enabled = False
    End Sub
    Private Sub DeleteCustomer()
        strSQL = "DELETE FROM CustomersMain where ID=" & CStr(intCustomerID)
        Dim objData As New RunSql(PublicConnectionString)
        objData.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod().Name)
        Dim objUtils As New Utils
        objUtils.PauseTime(0)
        FillDataGrid(DataGridSQL)
    End Sub
    ''' <summary>
    ''' Maintenance rows go first because they are found through this customer's EquipmentMain rows.
    ''' If those rows were deleted first, the lookup would find nothing and the maintenance rows
    ''' would stay.
    ''' </summary>
    Private Sub DeleteCustomerAndVehicles()
        DeleteVehicleMaintenanceRecords()


        strSQL = "DELETE FROM CustomersMain where ID=" & CStr(intCustomerID)
        Dim objData As New RunSql(PublicConnectionString)
        objData.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod().Name)

        ' The equipment rows go after the customer row, both through the same RunSql object.
        strSQL = "DELETE from EquipmentMain where CustomerID=" & intCustomerID
        objData.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod().Name)

        Dim objUtils As New Utils
        objUtils.PauseTime(0)
        FillDataGrid(DataGridSQL)

    End Sub
    ''' <summary>
    ''' Finds each equipment ID for the customer and runs one delete per ID. For example, equipment
    ''' 4 and 9 mean two deletes. If the lookup fails, it is only logged, and the caller still
    ''' deletes the customer and equipment.
    ''' </summary>
    Private Sub DeleteVehicleMaintenanceRecords()

        strSQL = "select ID from EquipmentMain where CustomerID=" & CStr(intCustomerID)
        Try
            Dim objVehicle As New GetData(PublicConnectionString)
            Dim dsVehicle As New DataSet
            dsVehicle = objVehicle.ReadData(strSQL)
            Dim Row As DataRow
            For Each Row In dsVehicle.Tables(0).Rows
                ' strSQL is overwritten on each pass, so afterwards it holds the last delete
                ' issued.
                strSQL = "DELETE from EquipmentMaintenance where EquipmentID=" & Row.Item("ID")
                Dim objData As New RunSql(PublicConnectionString)
                objData.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod().Name)
            Next
        Catch ex As Exception
            Dim objLogging As New ErrorLogging
            Dim strProgramName As String = System.Reflection. _
            Assembly.GetExecutingAssembly().GetName().Name
            Dim strProcedureName As String = System.Reflection. _
            MethodBase.GetCurrentMethod().Name
            objLogging.LogError(strProgramName, strProcedureName,
            ex.Message)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The list is cleared first so repeated calls don't add duplicates. Each entry pairs the
    ''' customer ID with its FullName.
    ''' </summary>
    Private Sub PopulateFindByName()
        cmbFindByName.Items.Clear()
        strSQL = "select ID, FullName, LastName from CustomersMain order by SortName"

        Try
            Dim objCustomer As New GetData(PublicConnectionString)
            Dim dsCustomer As New DataSet
            dsCustomer = objCustomer.ReadData(strSQL)
            Dim Row As DataRow
            For Each Row In dsCustomer.Tables(0).Rows
                cmbFindByName.Items.Add( _
                New VDPair(Row.Item("ID"), CStr(Row.Item("FullName"))))
            Next
        Catch ex As Exception
            Dim objLogging As New ErrorLogging
            Dim strProgramName As String = System.Reflection. _
            Assembly.GetExecutingAssembly().GetName().Name
            Dim strProcedureName As String = System.Reflection. _
            MethodBase.GetCurrentMethod().Name
            objLogging.LogError(strProgramName, strProcedureName,
            ex.Message)

        End Try

    End Sub

    Private Sub PopulateFindByTagNumberPlate()

        FillDataGrid(DataGridSQL)
    End Sub


    ''' <summary>
    ''' Searches with the text typed or shown in the combo, not the selected pair's ID, and resets
    ''' the selection state because the grid is rebound.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        booGridClicked = False
        btnEdit.Enabled = False
        FillListBoxFindByName()

    End Sub
    ''' <summary>
    ''' Add and Delete are always set together from one permission check on "Customers".
    ''' </summary>
    Private Sub ValidateSecurity()
        Dim Sec As New Security(PublicConnectionString)
        If Sec.AllowModify("Customers", PublicLoginID) Then
            btnAdd.Enabled = True
            btnDelete.Enabled = True
        Else
            btnAdd.Enabled = False
            btnDelete.Enabled = False
        End If
    End Sub
    Private Sub FillListBoxFindByName()

        ' Matches the text anywhere in FullName. For example, "Ann" becomes like '%Ann%' and also
        ' matches "Joanne". Apostrophes are doubled.
        strSQL = "select ID, FullName,CompanyName,ContactPhone from CustomersMain where FullName like '%" & Replace(cmbFindByName.Text, "'", "''") & "%' " & "order by SortName"
        FillDataGrid(strSQL)
    End Sub
    Private Sub cmbFind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFindByName.SelectedIndexChanged

    End Sub

    Private Sub btnViewPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewPayments.Click

    End Sub

    Private Sub btnEnterPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterPayments.Click

    End Sub

    Private Sub btnFindByLicOrVIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindByLicOrVIN.Click
        Dim frm As New frmFindByTagOrEIN
        frm.ShowDialog(Me)
    End Sub
    Private Sub ExpressDisables()
        btnFindByLicOrVIN.Enabled = False
    End Sub

    Private Sub btnInvoiceStatement_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub btnCustomerStatement_Click(sender As System.Object, e As System.EventArgs) Handles btnCustomerStatement.Click

    End Sub

    ''' <summary>
    ''' Content clicks also set the flag, but only CellClick reads the ID and enables Edit.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        booGridClicked = True
    End Sub
    Private Sub FreeVersionDisable()
        btnViewPayments.Enabled = False
        btnEnterPayments.Enabled = False
    End Sub
    ''' <summary>
    ''' Expects the executable path, then a connection string with "~" in place of spaces, then a
    ''' login ID. For example, "Data~Source=x" becomes "Data Source=x". When only the path is given,
    ''' it shows a message and returns without setting anything.
    ''' </summary>
    Friend Shared Sub GetArguments()
        Dim strNewArgs() As String = Environment.GetCommandLineArgs

        If strNewArgs.Length = 1 Then
            MsgBox("This file cannot be executed directly.")
            Exit Sub
        End If

        PublicConnectionString = strNewArgs(1)
        PublicConnectionString = PublicConnectionString.Replace("~", " ")
        PublicLoginID = strNewArgs(2)

        ' The equipment type and initials come from ModuleArguments, which is built from the
        ' connection string and login just read.
        Dim ma As New ModuleArguments(PublicConnectionString, PublicLoginID)
        ma.GetModuleArguments()
        PublicEquipmentType = ma.Option1Numeric
        PublicAppInitials = ma.AppInitials

    End Sub
    Private Sub GetArgumentsTesting()
        PublicAppInitials = "sa"

        Dim objEnums As New renveNix.Enums
        PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\SYSAFENApps\db\" & PublicAppInitials & "\SYSAFENApps.accdb;Persist Security Info=False;"
        PublicLoginID = "superuser"
        PublicEquipmentType = 10
        PublicApplicationEnumID = 10
    End Sub
    Private Sub GetFindLabel(ByVal applicationEnum As Integer)

        ' Only IDs 5 and 10 relabel the button and set EquipType to the type their equipment is
        ' saved under (5 vehicles, 10 equipment). Any other ID keeps the designer text and leaves
        ' EquipType unchanged.
        If applicationEnum = renveNix.Enums.ApplicationName.AutoShop Then
            btnFindByLicOrVIN.Text = "Find by Lic/VIN"
            EquipType = renveNix.Enums.EquipmentTypes.Vehicle

        ElseIf applicationEnum = renveNix.Enums.ApplicationName.EquipmentRepair Then
            btnFindByLicOrVIN.Text = "Find by Tag/EIN"
            EquipType = renveNix.Enums.EquipmentTypes.Equipment
        End If

    End Sub

End Class
