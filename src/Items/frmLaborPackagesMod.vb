''' <summary>
''' Lets the user add or edit one ItemsMain record whose kind comes from PublicItemType, such as a
''' labor item (10) or a service package (25). On load it clears the fields, sets up the
''' labor-hours, tax and category controls for that item type, fills the combos, and then either
''' reads the existing row when frmMain's button state is "Edit" or fetches an ID for a new item
''' through GetMainID. Save runs Validations, which sets booPassValidations; only if that flag is
''' True does it call WriteData, copy key values into the shared fields and switch frmMain's button
''' state to "Edit". Closing refreshes the item grid through a new frmMain instance and clears the
''' fields. The package contents dialog opens from btnAddEditItems.
''' </summary>
Public Class frmLaborPackagesMod

#Region " Variables "

    ''' <summary>
    ''' Formats the cost and price fields through FormatNumber2 whenever they are filled or lose
    ''' focus.
    ''' </summary>
    Private FormattingProcs As New renveNix.FormattingProcs

    ''' <summary>
    ''' Validations resets this to True and sets it False at the first failed check; btnSave_Click
    ''' writes nothing unless it is True.
    ''' </summary>
    Private booPassValidations As Boolean

    ''' <summary>
    ''' The Shared fields can be read without an instance of this form; PopulateVariables sets the
    ''' item name, category and code after each save.
    ''' </summary>
    Public Shared strImageName As String
    Public Shared strContactPhone As String
    ''' <summary>
    ''' Filled from the CategoryID column in ReadData and from the selected VDPair's Value;
    ''' WriteData stores it and Validations looks it up in ServiceCategoriesMain.
    ''' </summary>
    Private intCategoryID As Integer
    Private strSQL As String
    Public Shared strItemName As String
    Public Shared strServicePackageCategory As String
    Public Shared strItemCode As String
    Private dblPrice As Double
    ''' <summary>
    ''' Copied from frmMain.intItemID during Load, after ReadData or GetMainID has run.
    ''' </summary>
    Public Shared intItemID As Integer
    Private booPassPriceValidation As Boolean
    Public Shared strButtonClicked As String
    Private strName As String
    Private Utils As New renveNix.Utils
    ''' <summary>
    ''' Load resets this before any read and checks it last, so a failed ReadData disables Save even
    ''' when ValidateSecurity enabled it.
    ''' </summary>
    Private booReadFailed As Boolean

#End Region

#Region " Form Functions "

    ''' <summary>
    ''' Builds a fresh frmMain from the public settings to refresh the grid, so btnEdit is disabled
    ''' on that new instance.
    ''' </summary>
    Private Sub frmLaborPackagesMod_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim fMain As New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID, PublicItemType, PublicSoftwareType)
        frmMain.booGridClicked = False
        fMain.btnEdit.Enabled = False
        fMain.DeleteBlankRecords()
        ' The grid shows only the current item type, e.g. PublicItemType 25 gives "...where
        ' ItemType=25 order by ItemName".
        frmMain.strDataGridSQL = "select ID, ItemName, ItemCode, Notes from ItemsMain where ItemType=" & PublicItemType & " order by ItemName"
        fMain.FillDataGrid(frmMain.strDataGridSQL)
        ClearFields()
    End Sub
    ''' <summary>
    ''' The order matters: PopulateCombos fills cmbCategory before ReadData sets its text, and the
    ''' security check and booReadFailed test come last so they have the final say on btnSave.
    ''' </summary>
    Private Sub frmLaborPackagesMod_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim fMain As New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID, PublicItemType, PublicSoftwareType)

        ClearFields()
        ' Pressing Esc triggers btnClose, which closes the form and so runs the FormClosing
        ' refresh.
        Me.CancelButton = Me.btnClose
        fMain.DeleteBlankRecords()
        SetupForm()
        GetTaxLabels()
        EnableDisableCategoryCombos()
        PopulateCombos()
        ' Labor items (type 10) may only use listed categories; other types also accept typed
        ' text.
        If PublicItemType = 10 Then
            cmbCategory.DropDownStyle = ComboBoxStyle.DropDownList
        Else
            cmbCategory.DropDownStyle = ComboBoxStyle.DropDown
        End If

        booReadFailed = False
        If frmMain.strButtonClicked = "Edit" Then
            If frmMain.strButtonClicked = "Edit" Then
                ReadData()
            End If
        Else
            ' On Add, an ID is fetched for the new item; WriteData later writes to
            ' frmMain.intItemID.
            Dim DBGetItemID As New renveNix.DBGetSetCommon(PublicConnectionString)
            frmMain.intItemID = DBGetItemID.GetMainID("ItemsMain", "ItemName", PublicLoginID)
        End If
        intItemID = frmMain.intItemID
        SetFormProperties()
        Me.Text = frmMain.GetItemType(PublicItemType)
        ' The admin login skips the permission check, so Save stays enabled for
        ' it.
        If PublicLoginID <> "admin" Then
            ValidateSecurity()
        End If
        ' Save stays disabled after a failed read even if ValidateSecurity enabled it.
        If booReadFailed Then
            btnSave.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Any exception is swallowed; the icon file, named from PublicAppInitials plus ".ico", is
    ''' loaded last, so a missing file still leaves the other properties applied.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Local Functions "

    ''' <summary>
    ''' The main category combo is always enabled, while the subcategory combo follows
    ''' frmMain.booUseCategories.
    ''' </summary>
    Private Sub EnableDisableCategoryCombos()
        cmbCategory.Enabled = True

        If frmMain.booUseCategories = True Then
            cmbSubCategory.Enabled = True
        Else
            cmbSubCategory.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The checkbox captions come from TaxProcs, and the item type decides which boxes show and
    ''' which start checked.
    ''' </summary>
    Private Sub GetTaxLabels()

        Dim DBGetTaxNames As New renveNix.TaxProcs(PublicConnectionString)

        chkTax1.Text = DBGetTaxNames.Tax1Name
        chkTax2.Text = DBGetTaxNames.Tax2Name
        If DBGetTaxNames.TaxationType = "multi line" Then
            chkTax1.Visible = True
            ' This visibility is overwritten just below, so the TwoLevelsTaxation setting from
            ' DBGetSetSettings decides whether Tax2 shows.
            chkTax2.Visible = DBGetTaxNames.GetTwoLevelsTaxation
            Dim DBGetTax2 As New renveNix.DBGetSetSettings(PublicConnectionString)
            If DBGetTax2.TwoLevelsTaxation = True Then
                chkTax2.Visible = True
            Else
                chkTax2.Visible = False
            End If
        ElseIf PublicItemType = 10 Then
            chkTax1.Visible = False
            chkTax1.Checked = False
            If DBGetTaxNames.LaborTaxed = True Then
                chkTax2.Visible = True
                chkTax2.Checked = True
            Else
                chkTax2.Visible = False
                chkTax2.Checked = False
            End If
        ElseIf PublicItemType = 15 Then
            chkTax1.Visible = False
            chkTax1.Checked = False
            chkTax2.Visible = False
            chkTax2.Checked = False
        Else
            ' For other item types only Tax1 applies; if parts are not taxed, its visibility is
            ' left as it was.
            If DBGetTaxNames.PartsTaxed = True Then
                chkTax1.Visible = True
                chkTax1.Checked = True
            End If
            chkTax2.Visible = False
            chkTax2.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Loads the row for frmMain.intItemID into the controls; if no row matches, the loop does
    ''' nothing and the fields keep the values ClearFields gave them.
    ''' </summary>
    Private Sub ReadData()
        strSQL = "SELECT * FROM ItemsMain where ID=" & frmMain.intItemID

        Try
            Dim GetData As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = GetData.ReadData(strSQL)

            For Each r As DataRow In ds.Tables(0).Rows
                ' Prefixing "" turns a DBNull column into an empty string, and Val then turns an
                ' empty string into 0.
                txtItemCode.Text = "" & r.Item("ItemCode")
                intCategoryID = Val("" & r.Item("CategoryID"))
                cmbCategory.Text = "" & r.Item("Category")
                cmbSubCategory.Text = "" & r.Item("SubCategory")
                txtCost.Text = FormattingProcs.FormatNumber2(Val("" & r.Item("Cost")))
                txtItemName.Text = "" & r.Item("ItemName")
                ' Estimated hours apply only to labor items; other types keep the cleared value.
                If PublicItemType = 10 Then
                    cmbEstimatedLaborHours.Text = "" & r.Item("EstimatedLaborHours")
                End If
                ' The tax boxes are only ever set to checked here, never cleared.
                If r.Item("Tax1") = True Then
                    chkTax1.Checked = True
                End If
                If r.Item("Tax2") = True Then
                    chkTax2.Checked = True
                End If
                txtPrice.Text = FormattingProcs.FormatNumber2(Val("" & r.Item("Price")))
                txtNotes.Text = "" & r.Item("Notes")
            Next
        Catch ex As Exception
            ' The flag makes Load disable Save, so a partly filled form cannot overwrite the
            ' record.
            booReadFailed = True
            MsgBox("Unable to read item information.")
            Dim LogError As New renveNix.ErrorLogging
            Dim strClassName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(strClassName, strMethod, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, showing one message each time.
    ''' </summary>
    Private Sub Validations()
        booPassValidations = True

        If Trim(txtItemCode.Text) = "" Then
            booPassValidations = False
            MsgBox("Invalid Item Code.")
            Exit Sub
        End If
        If Trim(txtItemName.Text) = "" Then
            booPassValidations = False
            MsgBox("Invalid Item Name.")
            Exit Sub
        End If

        ' The duplicate-code check runs only for new items.
        If frmMain.strButtonClicked = "Add" Then
            Dim DBGetDuplicate As New renveNix.DBGetSetItems(PublicConnectionString)
            If DBGetDuplicate.IsDuplicateItemCode(txtItemCode.Text) = True Then
                booPassValidations = False
                MsgBox("Duplicate Item Code.")
                Exit Sub
            End If
        End If

        ' With categories in use, intCategoryID must match a ServiceCategoriesMain row; when no
        ' row matches, validation fails.
        If frmMain.booUseCategories = True Then
            strSQL = "SELECT * FROM ServiceCategoriesMain where ID=" & intCategoryID

            Try
                Dim GetData As New renveNix.GetData(PublicConnectionString)
                Dim ds As New DataSet
                ds = GetData.ReadData(strSQL)

                If ds.Tables(0).Rows.Count < 1 Then
                    booPassValidations = False
                    MsgBox("Duplicate.")
                    Exit Sub
                End If
            Catch ex As Exception
                Dim LogError As New renveNix.ErrorLogging
                Dim strClassName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                LogError.LogError(strClassName, strMethod, ex.Message)
            End Try
        Else
            ' Without categories, both texts are blanked so WriteData stores empty strings.
            cmbCategory.Text = ""
            cmbSubCategory.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Writes the form to the ItemsMain row at frmMain.intItemID; Val keeps only the leading
    ''' number, e.g. "12.50" becomes 12.5 and "abc" becomes 0.
    ''' </summary>
    Private Sub WriteData()

        Dim DBGetSetItems As New renveNix.DBGetSetItems(PublicConnectionString)
        Dim dblEstLaborHours As Double
        Dim intUseTax1 As Integer = 0
        Dim intUseTax2 As Integer = 0
        dblEstLaborHours = 0

        ' Each checkbox becomes 0 or 1, and CBool turns that back into the same Boolean for
        ' WriteLaborItem.
        If chkTax1.Checked = True Then
            intUseTax1 = 1
        End If
        If chkTax2.Checked = True Then
            intUseTax2 = 1
        End If
        ' Non-labor items are written with 0 estimated hours.
        If PublicItemType = 10 Then
            dblEstLaborHours = Val(cmbEstimatedLaborHours.Text)
        End If
        DBGetSetItems.WriteLaborItem(PublicItemType, frmMain.intItemID, txtItemCode.Text, _
                                     cmbCategory.Text, cmbSubCategory.Text, txtItemName.Text, _
                                     dblEstLaborHours, intCategoryID, CBool(intUseTax1), CBool(intUseTax2), _
                                     Val(txtPrice.Text), Val(txtCost.Text), txtNotes.Text)
        Utils.PauseTime(0)
    End Sub
    ''' <summary>
    ''' Resets every input; money fields show the formatted 0, and the labor-hours text gets 0
    ''' converted to "0".
    ''' </summary>
    Private Sub ClearFields()
        txtItemName.Text = ""
        txtItemCode.Text = ""
        txtPrice.Text = FormattingProcs.FormatNumber2(0)
        txtCost.Text = FormattingProcs.FormatNumber2(0)
        txtNotes.Text = ""
        cmbEstimatedLaborHours.Text = 0
        chkTax1.Checked = False
        chkTax2.Checked = False
        cmbCategory.Text = ""
        cmbSubCategory.Text = ""
    End Sub

#End Region

#Region " Buttons "

    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region " Control Events "

    ''' <summary>
    ''' Reformats the price on leaving the field; text that is not a number becomes the formatted 0.
    ''' </summary>
    Private Sub txtPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.LostFocus
        txtPrice.Text = FormattingProcs.FormatNumber2(Val(txtPrice.Text))
    End Sub

#End Region

#Region " Misc "

    ''' <summary>
    ''' Labor-hours controls show only for type 10; types 30, 15 and 25 hide them, and any other
    ''' type keeps the designer setting.
    ''' </summary>
    Private Sub SetupForm()
        If PublicItemType = 30 Then                 'Products
            lblEstimatedLaborHours.Visible = False
            cmbEstimatedLaborHours.Visible = False
        ElseIf PublicItemType = 15 Then
            lblEstimatedLaborHours.Visible = False
            cmbEstimatedLaborHours.Visible = False
        ElseIf PublicItemType = 25 Then             'Labor Package
            lblEstimatedLaborHours.Visible = False
            cmbEstimatedLaborHours.Visible = False
        ElseIf PublicItemType = 10 Then             'Labor Item
            lblEstimatedLaborHours.Visible = True
            cmbEstimatedLaborHours.Visible = True
        End If
    End Sub
    Private Sub cmbEstimatedLaborHours_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEstimatedLaborHours.LostFocus
        ' Rounds to two places, e.g. "1.237" becomes 1.24.
        cmbEstimatedLaborHours.Text = Math.Round(Val(cmbEstimatedLaborHours.Text), 2)
    End Sub
    Private Sub PopulateCombos()
        ' Hour choices are listed for types 10 and 45, main categories always, and subcategories
        ' only when categories are in use.
        If PublicItemType = 10 Or PublicItemType = 45 Then              'labor
            PopulateLaborHours()
        End If

        PopulateMainCategory()
        If frmMain.booUseCategories = True Then
            PopulateSubCategory()
        End If
    End Sub
    ''' <summary>
    ''' Each category is added as a VDPair of ID and name, so cmbCategory_SelectedIndexChanged can
    ''' read the ID back; unlike PopulateSubCategory, existing items are not cleared first.
    ''' </summary>
    Private Sub PopulateMainCategory()
        booPassValidations = True

        strSQL = "SELECT ID, CategoryName from ServiceCategoriesMain order by CategoryName"

        Try
            Dim GetData As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = GetData.ReadData(strSQL)
            For Each r As DataRow In ds.Tables(0).Rows

                cmbCategory.Items.Add(New VDPair(r("ID"), "" & r.Item("CategoryName")))

            Next
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim strClassName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(strClassName, strMethod, ex.Message)
        End Try
    End Sub
    Private Sub PopulateSubCategory()
        cmbSubCategory.Items.Clear()
        ' The subcategory choices are the distinct values already used by items of the same type.
        strSQL = "SELECT DISTINCT SubCategory from ItemsMain where ItemType=" & PublicItemType & " order by SubCategory"

        Try
            Dim GetData As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = GetData.ReadData(strSQL)
            For Each r As DataRow In ds.Tables(0).Rows
                cmbSubCategory.Items.Add(r.Item("SubCategory"))
            Next
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim strClassName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(strClassName, strMethod, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds quarter-hour steps from 0 through 24.25, which is 98 entries; quarters are exact in
    ''' binary, so the sum does not drift.
    ''' </summary>
    Private Sub PopulateLaborHours()
        Dim hr As Double = 0

        cmbEstimatedLaborHours.Items.Clear()
        Do While hr < 24.5
            cmbEstimatedLaborHours.Items.Add(hr)
            hr += 0.25
        Loop
    End Sub
    Private Sub txtCost_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCost.LostFocus
        txtCost.Text = FormattingProcs.FormatNumber2(Val(txtCost.Text))
    End Sub
    Private Sub txtCost_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCost.TextChanged

    End Sub

    Private Sub txtPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrice.TextChanged

    End Sub

    Private Sub cmbCategory_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.LostFocus

    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged
        ' Only a list selection fires this, so typed category text leaves intCategoryID at its
        ' previous value.
        intCategoryID = CInt(DirectCast(cmbCategory.SelectedItem, VDPair).Value)
    End Sub
    ''' <summary>
    ''' Locks both category combos.
    ''' </summary>
    Private Sub ExpressDisables()
        cmbCategory.Enabled = False
        cmbSubCategory.Enabled = False
    End Sub

#End Region

    Private Sub cmbEstimatedLaborHours_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEstimatedLaborHours.SelectedIndexChanged

    End Sub

    Private Sub txtItemName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemName.TextChanged

    End Sub

    ''' <summary>
    ''' Does nothing when PublicValidateLogin is false; otherwise AllowModify, given the item type
    ''' name and login, decides whether Save is enabled.
    ''' </summary>
    Private Sub ValidateSecurity()
        If CBool(PublicValidateLogin) = False Then Exit Sub

        Dim DBValidateSecurity As New renveNix.Security(PublicConnectionString)
        If DBValidateSecurity.AllowModify(frmMain.GetItemType(PublicItemType), PublicLoginID) = True Then
            btnSave.Enabled = True
        Else
            btnSave.Enabled = False
        End If

    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim fMain As New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID, PublicItemType, PublicSoftwareType)

        ' A failed validation has already shown its message, so Save just returns.
        Validations()
        If booPassValidations = False Then
            Exit Sub
        End If

        WriteData()
        ' The saved name, category, code and price are copied only after WriteData succeeds.
        PopulateVariables()
        Me.btnAddEditItems.Enabled = True
        ' Once the row is saved, switching to "Edit" makes later saves skip the duplicate-code
        ' check that applies only to Add.
        frmMain.strButtonClicked = "Edit"
        ' This refresh queries only ID and ItemName, unlike the four-column query used when the
        ' form closes.
        fMain.FillDataGrid("select ID, ItemName from ItemsMain where ItemType=" & PublicItemType & " order by ItemName")
        MsgBox("Service Package information saved.", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Copies the saved values into fields; dblPrice is private, while the other three are Shared.
    ''' </summary>
    Private Sub PopulateVariables()
        strItemName = txtItemName.Text
        strServicePackageCategory = cmbCategory.Text
        strItemCode = txtItemCode.Text
        dblPrice = Val(txtPrice.Text)
    End Sub

    ''' <summary>
    ''' The check for labor items (type 10) only warns; the contents dialog opens even when none
    ''' exist or when the query fails.
    ''' </summary>
    Private Sub btnAddEditItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEditItems.Click
        Dim frm As frmLaborPackagesContents

        Try
            Dim GetData As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = GetData.ReadData("SELECT ID FROM ItemsMain where ItemType=10")
            If ds.Tables(0).Rows.Count < 1 Then
                MsgBox("No Labor Items.  Please Add Services before adding Items to Service Package.")
            End If
        Catch ex As Exception
            Dim LogError As New renveNix.ErrorLogging
            Dim strClassName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            LogError.LogError(strClassName, strMethod, ex.Message)
        End Try

        frm = New frmLaborPackagesContents
        ' The dialog is modal, so this form waits until it closes.
        frm.ShowDialog()

    End Sub
End Class
