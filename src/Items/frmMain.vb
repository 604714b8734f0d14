' This form lists the ItemsMain rows of one item type, chosen by the constructor, and opens modal
' editors to add or edit a row. The constructor copies its arguments into the shared PublicVars.
' Load then reads settings, sets the caption and buttons by item type and app initials, removes
' the user's placeholder rows, checks modify rights and calls GetData to fill the grid and the
' find combo. A grid click records the row's ID in shared fields that Edit, Delete and
' double-click read. After each add, edit or delete the grid is filled again from strDataGridSQL,
' so GetData must have run first.
Imports System.Reflection

Public Class frmMain
    ''' <summary>
    ''' Set only by ValidateSecurity, so it stays False for the logins that skip that check.
    ''' </summary>
    Public Shared booSecurityAllowModify As Boolean
    ''' <summary>
    ''' ID read from the hidden first grid column of the clicked row, or 0 if the read fails;
    ''' DeleteItem deletes by this value and double-click ignores values below 1.
    ''' </summary>
    Public Shared intItemID As Integer
    Public Shared strItemName As String
    ''' <summary>
    ''' Holds "Add", "Edit" or "Delete" and is set just before LoadMod or DeleteItem runs.
    ''' </summary>
    Public Shared strButtonClicked As String
    ''' <summary>
    ''' True only after a cell click. Delete does nothing while it is False, and add, find, delete
    ''' and LoadMod reset it.
    ''' </summary>
    Public Shared booGridClicked As Boolean
    ''' <summary>
    ''' Filled from database settings by GetSettings during Load, as is booUseCategories.
    ''' </summary>
    Public Shared booDoNotPrePopulatePartsLists As Boolean
    Public Shared booUseCategories As Boolean
    ''' <summary>
    ''' Shared scratch query that DeleteBlankRecords, DeleteItem, PopulateCombos and FillListBoxFind
    ''' each overwrite.
    ''' </summary>
    Public Shared strSQL As String
    ''' <summary>
    ''' The full list query built by GetData. Refreshes reuse it, so a Find result is replaced by
    ''' the whole list after any add, edit or delete.
    ''' </summary>
    Public Shared strDataGridSQL As String
    Private Utils As New renveNix.Utils

    ''' <summary>
    ''' The ImagesMain types of a part's pictures, kept under the item's ID.
    ''' </summary>
    Public Enum EnumImages
        PartPictures = renveNix.Enums.ImageOwnerTypes.Item
        PhotoPic = renveNix.Enums.ImageOwnerTypes.Item
    End Enum

    ''' <summary>
    ''' The values go into PublicVars before anything else, because every query, child form and icon
    ''' lookup in this form reads them from there.
    ''' </summary>
    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String, ByVal classPublicItemType As Integer, ByVal softwareType As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' With btnClose as CancelButton, pressing Esc closes the form. Load sets this again.
        Me.CancelButton = btnClose
        ' Add any initialization after the InitializeComponent() call.

        'this information will need to be available to all other objects/methods that may use this connectionstring
        PublicVars.PublicConnectionString = connectionString
        PublicVars.PublicLoginID = loginID
        PublicVars.PublicAppInitials = appInitials
        PublicVars.PublicSoftwareType = softwareType

        PublicVars.PublicItemType = classPublicItemType

        SetFormProperties()
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CancelButton = btnClose
        Dim cSecurity As New renveNix.Security(PublicVars.PublicConnectionString)
        ' The result of GetValidateLogin is kept as a string via CStr.
        PublicVars.PublicValidateLogin = CStr(cSecurity.GetValidateLogin())
        GetSettings()
        booGridClicked = False
        btnEdit.Enabled = False
        booGridClicked = False
        Dim ID As New renveNix.ApplicationIdentity

        ' The caption depends on item type. Salon-type apps get "Services" or "Products". When the
        ' software type is 10 the categories button is shown but disabled.
        If PublicVars.PublicItemType = ItemType.Labor Then
            If ID.IsASalonTypeApplication(PublicVars.PublicAppInitials) Then
                Me.Text = "Services"
            Else
                Me.Text = "Labor"
            End If
            Me.btnServiceCategories.Visible = True
            If PublicVars.PublicSoftwareType = 10 Then
                Me.btnServiceCategories.Enabled = False
            End If
            Me.btnSuppliers.Visible = False
        ElseIf PublicVars.PublicItemType = ItemType.Parts Then
            If ID.IsASalonTypeApplication(PublicVars.PublicAppInitials) Then
                Me.Text = "Products"
            Else
                Me.Text = "Parts"
            End If
            Me.btnServiceCategories.Visible = False
            Me.btnSuppliers.Visible = True
        ElseIf PublicVars.PublicItemType = ItemType.ServicePackages Then
            Me.Text = "Packages"
        End If
        ' Runs before GetData, so the rows it removes never show in the grid.
        DeleteBlankRecords()
        Utils.PauseTime(0)
        Dim appid As New renveNix.ApplicationIdentity
        ' The app initials become an app ID, and SetVehicleEquipmentOptions shows Advanced Find
        ' only for ID 5.
        SetVehicleEquipmentOptions(appid.AppInitialsToAppID(PublicVars.PublicAppInitials))
        If PublicVars.PublicSoftwareType = 10 Then
            ExpressDisables()
        End If
        ' The two listed login IDs skip ValidateSecurity, so Add and Delete keep their designer
        ' state.
        If PublicVars.PublicLoginID = "melraVio" Or PublicVars.PublicLoginID = "admin" Then

        Else
            ValidateSecurity()
        End If
        GetData()
        ' LoadTitle runs after the type caption is set, because it builds the title from Me.Text.
        ' For example, caption "Parts" with file major part 3 and build part 12 gives "Parts ver.
        ' 3.12"; the minor part is not included.
        SetFormProperties()
        LoadTitle()
        Me.Text = PublicVars.PublicAppTitle
    End Sub
    Private Sub LoadTitle()
        Dim FileVersionInfo As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location)
        PublicVars.PublicAppTitle = Me.Text & " ver. " & FileVersionInfo.FileMajorPart & "." & FileVersionInfo.FileBuildPart
        FileVersionInfo = Nothing
    End Sub
    ''' <summary>
    ''' The icon comes from a file named after the app initials, such as "sa.ico", resolved against
    ''' the current directory. Any failure is swallowed, so the default icon and any properties set
    ''' before the failing line stay.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The fourth column is Loc1QtyOnHand for Parts and Notes for every other type. The query is
    ''' kept in strDataGridSQL so later refreshes show the same list.
    ''' </summary>
    Public Sub GetData()

        If PublicVars.PublicItemType <> ItemType.Parts Then
            strDataGridSQL = "select ID, ItemName, ItemCode, Notes from ItemsMain where ItemType=" & PublicVars.PublicItemType & " order by ItemName"
        Else
            strDataGridSQL = "select ID, ItemName, ItemCode, Loc1QtyOnHand from ItemsMain where ItemType=" & PublicVars.PublicItemType & " order by ItemName"
        End If

        FillDataGrid(strDataGridSQL)
        PopulateCombos()
    End Sub
    ''' <summary>
    ''' booGridClicked is set before the read, so it stays True even when intItemID falls back to 0.
    ''' That happens when CurrentRow is Nothing or the value cannot convert to Integer.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        booGridClicked = True
        Try
            intItemID = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value
            btnEdit.Enabled = True
        Catch ex As Exception
            intItemID = 0
        End Try
    End Sub
    ''' <summary>
    ''' Needs an ID of 1 or more from a prior CellClick. After the modal editor closes, the grid is
    ''' filled again.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If intItemID < 1 Then
            Exit Sub
        Else
            strButtonClicked = "Edit"
            LoadMod()
            FillDataGrid(strDataGridSQL)
        End If
    End Sub

    ''' <summary>
    ''' Clears the selection after every bind, so no row looks picked after a refresh, matching the
    ''' flags that add, delete and LoadMod reset.
    ''' </summary>
    Private Sub DataGridView1_DataBindingComplete(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        DataGridView1.ClearSelection()
    End Sub
    ''' <summary>
    ''' Binds the first table of the result. On any error the message is logged with the project and
    ''' method names, and the grid keeps its previous data.
    ''' </summary>
    Public Sub FillDataGrid(ByVal SQL As String)
        Try
            Dim cGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dsLabor As New DataSet
            dsLabor = cGetData.ReadData(SQL)
            DataGridView1.DataSource = dsLabor.Tables(0)
            SetupGrid()
            Utils.PauseTime(0)
        Catch ex As Exception
            Dim eMessageString As String
            Dim elogerror As New renveNix.ErrorLogging
            Dim ProjectName As String = [Assembly].GetExecutingAssembly.GetName.Name
            eMessageString = Reflection.MethodBase.GetCurrentMethod.Name
            elogerror.LogError(ProjectName, eMessageString, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Column 0 (ID) is hidden; columns 1 and 2 are 200 pixels wide. If the result has fewer than
    ''' three columns, the exception is ignored and the settings after the failing line are not
    ''' applied.
    ''' </summary>
    Private Sub SetupGrid()
        Try
            With DataGridView1
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .Columns(0).Visible = False

                .Columns(1).Visible = True
                .Columns(1).Width = 200
                .Columns(2).Visible = True
                .Columns(2).Width = 200
                .MultiSelect = False
                .ReadOnly = True

            End With
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If intItemID < 1 Then
            Exit Sub
        Else
            strButtonClicked = "Edit"
            LoadMod()
            FillDataGrid(strDataGridSQL)
        End If
    End Sub
    Public Sub DeleteBlankRecords()
        ' Deletes rows whose ItemName is an asterisk followed by the current login ID, with quotes
        ' doubled. For example, login o'neil gives ItemName='*o''neil'.
        strSQL = "DELETE FROM ItemsMain where ItemName='*" & Replace(PublicVars.PublicLoginID, "'", "''") & "'"
        Dim cRun As New renveNix.RunSql(PublicVars.PublicConnectionString)
        cRun.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Utils.PauseTime(0)
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The selection flags are cleared before LoadMod so the editor opens with strButtonClicked
        ' set to "Add".
        booGridClicked = False
        btnEdit.Enabled = False
        strButtonClicked = "Add"
        LoadMod()
        FillDataGrid(strDataGridSQL)

    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        strButtonClicked = "Edit"
        LoadMod()
        FillDataGrid(strDataGridSQL)

    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Nothing happens until a grid cell has been clicked. A "No" answer still clears the
        ' selection and fills the grid again.
        If booGridClicked = False Then
            Exit Sub
        End If
        strButtonClicked = "Delete"
        Dim r As DialogResult
        Dim msg As String = "Delete?"
        r = MessageBox.Show(msg, "", System.Windows.Forms.MessageBoxButtons.YesNo)
        If r.Equals(DialogResult.Yes) Then
            DeleteItem()
            DeleteItem()
        Else
        End If
        booGridClicked = False
        btnEdit.Enabled = False
        FillDataGrid(strDataGridSQL)
    End Sub
    Private Sub DeleteItem()
        ' intItemID is an Integer concatenated directly into the query. An ID of 0 matches no row
        ' if IDs start at 1.
        strSQL = "DELETE FROM ItemsMain where ID=" & intItemID
        Dim cRun As New renveNix.RunSql(PublicVars.PublicConnectionString)
        cRun.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Utils.PauseTime(0)
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub PopulateCombos()
        ' Cleared first so repeated GetData calls do not add duplicate entries.
        cmbFind.Items.Clear()

        strSQL = "select ID, ItemName from ItemsMain where ItemType=" & PublicVars.PublicItemType & " order by ItemName"
        Try
            Dim cGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dsLabor As New DataSet

            dsLabor = cGetData.ReadData(strSQL)
            For Each r As DataRow In dsLabor.Tables(0).Rows
                ' Each entry pairs the row's ID with its name as a VDPair.
                cmbFind.Items.Add(New VDPair(r("ID"), CStr(r("ItemName"))))
            Next
        Catch ex As Exception
            Dim eMessageString As String
            Dim elogerror As New renveNix.ErrorLogging
            Dim ProjectName As String = [Assembly].GetExecutingAssembly.GetName.Name
            eMessageString = Reflection.MethodBase.GetCurrentMethod.Name
            elogerror.LogError(ProjectName, eMessageString, ex.Message)
        End Try

    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        booGridClicked = False
        btnEdit.Enabled = False
        FillListBoxFind()
    End Sub
    Private Sub FillListBoxFind()
        ' Matches any name that contains the combo text, with quotes doubled; for example, "oil"
        ' matches "Motor Oil". The query has no ORDER BY and always selects Loc1QtyOnHand,
        ' whatever the item type. It is not stored in strDataGridSQL, so the next refresh shows
        ' the full list again.
        strSQL = "select ID, ItemName,ItemCode,Loc1QtyOnHand from ItemsMain where ItemName like '%" & Replace(cmbFind.Text, "'", "''") & "%' and ItemType=" & PublicVars.PublicItemType & ""
        FillDataGrid(strSQL)
    End Sub
    ''' <summary>
    ''' Types not listed here, such as ServicePackages, pass an empty form name to AllowModify. The
    ''' result enables or disables only Add and Delete; Edit is unaffected.
    ''' </summary>
    Private Sub ValidateSecurity()
        Dim strFormName As String = ""
        Dim Security As renveNix.Security
        If PublicVars.PublicItemType = ItemType.Parts Then
            strFormName = "Parts"
        ElseIf PublicVars.PublicItemType = ItemType.Labor Then
            strFormName = "Labor"
        ElseIf PublicVars.PublicItemType = ItemType.MiscItems Then
            strFormName = "MiscItems"

        ElseIf PublicVars.PublicItemType = ItemType.Sublets Then
            strFormName = "Sublets"
        ElseIf PublicVars.PublicItemType = ItemType.FuelOil Then
            strFormName = "FuelOil"
        End If

        Security = New renveNix.Security(PublicVars.PublicConnectionString)
        booSecurityAllowModify = Security.AllowModify(strFormName, PublicVars.PublicLoginID)
        If booSecurityAllowModify = True Then
            btnAdd.Enabled = True
            btnDelete.Enabled = True
        Else
            btnAdd.Enabled = False
            btnDelete.Enabled = False
        End If
    End Sub
    Private Sub btnServiceCategories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnServiceCategories.Click
        ' The category and supplier forms open modally with the same connection, initials and
        ' login as this form.
        Dim f As New ServiceCategories.frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID)
        f.ShowDialog()
    End Sub
    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        Dim f As New Suppliers.frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID)
        f.ShowDialog()
    End Sub
    Private Sub btnAdvancedFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvancedFind.Click
        Dim frm As New frmAdvancedFind
        ' Passing Me makes this form the owner of the modal dialog.
        frm.ShowDialog(Me)
    End Sub
    Private Sub btnPurchaseOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchaseOrders.Click
    End Sub
    Private Sub ExpressDisables()
        ' Only the purchase orders button is turned off when the software type is 10.
        btnPurchaseOrders.Enabled = False
    End Sub
    Private Sub GetSettings()
        Dim Settings As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
        booDoNotPrePopulatePartsLists = Settings.DoNotPrePopulatePartsLists
        booUseCategories = Settings.UseCategories

    End Sub
    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps an ItemType value to its name; for example, ItemType.Labor gives "Labor". Values not
    ''' listed return String.Empty.
    ''' </summary>
    Public Shared Function GetItemType(ByVal publicitemtypeEnumIndex As Integer) As String
        Dim response As String = String.Empty
        If publicitemtypeEnumIndex = ItemType.Parts Then
            response = "Parts"
        ElseIf publicitemtypeEnumIndex = ItemType.Labor Then
            response = "Labor"
        ElseIf publicitemtypeEnumIndex = ItemType.Sublets Then
            response = "Sublets"
        ElseIf publicitemtypeEnumIndex = ItemType.JobPacks Then
            response = "JobPacks"
        ElseIf publicitemtypeEnumIndex = ItemType.MiscItems Then
            response = "MiscItems"
        ElseIf publicitemtypeEnumIndex = ItemType.FuelOil Then
            response = "FuelOil"
        ElseIf publicitemtypeEnumIndex = ItemType.ShopMats Then
            response = "ShopMats"
        ElseIf publicitemtypeEnumIndex = ItemType.Fees Then
            response = "Fees"
        ElseIf publicitemtypeEnumIndex = ItemType.ServicePackages Then
            response = "ServicePackages"

        End If
        Return response
    End Function
    Private Sub GetCaption(ByVal appInitials As String)

    End Sub
    ''' <summary>
    ''' The editor depends on the app initials and item type. Initials outside the six listed open
    ''' no form, but the selection flags are still reset. Only the second group has a separate
    ''' editor for ServicePackages; in the first group those fall to frmMod.
    ''' </summary>
    Private Sub LoadMod()
        If PublicVars.PublicAppInitials = "sa" Or PublicVars.PublicAppInitials = "se" Or PublicVars.PublicAppInitials = "vr" Then
            If PublicVars.PublicItemType = ItemType.Parts Then
                Dim f As New frmPartsMod
                f.ShowDialog()
            Else
                Dim f As New frmMod
                f.ShowDialog()
            End If
        ElseIf PublicVars.PublicAppInitials = "ss" Or PublicVars.PublicAppInitials = "fo" Or PublicVars.PublicAppInitials = "ba" Then
            If PublicVars.PublicItemType = ItemType.Parts Then
                Dim f As New frmPartsMod
                f.ShowDialog()
            ElseIf PublicVars.PublicItemType = ItemType.ServicePackages Then
                Dim f As New frmLaborPackagesMod
                f.ShowDialog()
            Else
                Dim f As New frmMod
                f.ShowDialog()
            End If
        End If
        ' The caller's refresh leaves no row picked.
        booGridClicked = False
        btnEdit.Enabled = False
    End Sub
    Private Sub SetVehicleEquipmentOptions(ByVal applicationEnum As Integer)
        btnAdvancedFind.Visible = False
        ' Advanced Find starts hidden and is shown only for app ID 5.
        If applicationEnum = 5 Then
            btnAdvancedFind.Visible = True
        ElseIf applicationEnum = 10 Then
        End If
    End Sub
    ''' <summary>
    ''' Returns "Services", "Products" or "Packages" for the item type values 10, 5 and 45, and an
    ''' empty string for any other value, held in an Object.
    ''' </summary>
    Private Function GetCaption(ByVal publicitemtype As Integer, ByVal appInitials As String) As Object
        Dim caption As Object = String.Empty
        Select Case publicitemtype
            Case 10
                caption = "Services"
            Case 5
                caption = "Products"
            Case 45
                caption = "Packages"
            Case Else

        End Select
        Return caption
    End Function
End Class
