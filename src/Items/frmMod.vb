''' <summary>
''' Edits one row of ItemsMain for the item type held in PublicVars. When frmMain.strButtonClicked
''' is "Edit" it loads the existing row; for Add it first creates a blank row and stores that row's
''' ID in frmMain.intItemID. Load builds the form in a fixed order (layout by item type, tax
''' checkbox defaults, category combos, then the record's values, then security), so later steps
''' overwrite earlier defaults. Save runs Validations, which sets booPassValidations, and only on
''' success does WriteData send every field to that same ID. intCategoryID is shared by ReadData,
''' the category combo and the save path.
''' </summary>
Public Class frmMod

    Inherits System.Windows.Forms.Form
    Private FormattingProcs As New renveNix.FormattingProcs
    ''' <summary>
    ''' Result of the last Validations run; btnSaveAndClose writes only while this is True after
    ''' Validations returns.
    ''' </summary>
    Private booPassValidations As Boolean
    Public strImageName As String
    Public strContactPhone As String
    ''' <summary>
    ''' Category row ID saved with the item; set by ReadData or by picking from cmbCategory, and 0
    ''' until either happens.
    ''' </summary>
    Private intCategoryID As Integer
    Private strSQL As String
    Private Utils As New renveNix.Utils

    ''' <summary>
    ''' Runs on every close, whether after a save or by Cancel/Esc, so blank rows left by an
    ''' abandoned Add are purged through a new frmMain instance and its grid is refilled with all
    ''' items of the current type sorted by name.
    ''' </summary>
    Private Sub frmMod_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim MainForm As New frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID, _
            PublicVars.PublicItemType, PublicVars.PublicSoftwareType)
        frmMain.booGridClicked = False
        MainForm.btnEdit.Enabled = False
        MainForm.DeleteBlankRecords()
        frmMain.strDataGridSQL = "select ID, ItemName, ItemCode, Notes from ItemsMain where ItemType=" & PublicVars.PublicItemType & " order by ItemName"
        MainForm.FillDataGrid(frmMain.strDataGridSQL)
        ClearFields()
    End Sub

    ''' <summary>
    ''' Fills the combos before ReadData sets their Text, and sets the tax defaults before ReadData,
    ''' which can only turn tax boxes on, so a record with Tax1 false keeps a default tick from
    ''' GetTaxLabels.
    ''' </summary>
    Private Sub frmMod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MainForm As New frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID, _
            PublicVars.PublicItemType, PublicVars.PublicSoftwareType)
        ClearFields()
        ' Esc or the close button triggers btnClose, which closes the form and so runs
        ' FormClosing.
        CancelButton = btnClose
        MainForm.DeleteBlankRecords()
        SetupForm()
        GetTaxLabels()
        EnableDisableCategoryCombos()
        PopulateCombos()
        ' For labor the category must come from the list, so a pick fires SelectedIndexChanged and
        ' sets intCategoryID; other types also accept typed text, which leaves intCategoryID
        ' unchanged.
        If PublicVars.PublicItemType = 10 Then
            cmbCategory.DropDownStyle = ComboBoxStyle.DropDownList
        Else
            cmbCategory.DropDownStyle = ComboBoxStyle.DropDown
        End If
        If frmMain.strButtonClicked = "Edit" Then
            If frmMain.strButtonClicked = "Edit" Then
                ReadData()
            End If
        Else  'Add Button was clicked
            ' Add inserts a blank ItemsMain row up front; WriteData later fills that row through
            ' frmMain.intItemID, and DeleteBlankRecords on close or next load removes it if the
            ' user cancels.
            Dim GetSetMain As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
            frmMain.intItemID = GetSetMain.GetMainID("ItemsMain", "ItemName", PublicVars.PublicLoginID)  'Create blank record
        End If
        ' Runs after EnableDisableCategoryCombos so that, for software type 10, both category
        ' combos end up disabled.
        If PublicVars.PublicSoftwareType = 10 Then ExpressDisables()
        SetFormProperties()
        Text = frmMain.GetItemType(PublicVars.PublicItemType)
        ' admin skips the rights check, so Save stays enabled for it.
        If PublicVars.PublicLoginID <> "admin" Then ValidateSecurity()
    End Sub

    ''' <summary>
    ''' Any exception is swallowed, so the form still opens without an icon when the .ico file named
    ''' from the app initials is not found relative to the working directory; since the icon is set
    ''' last, the earlier settings still apply.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False : MinimizeBox = False
            BackColor = System.Drawing.Color.White
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle  'no resizing, no maximize button
            Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The sub-category combo follows the frmMain.booUseCategories setting, while the main category
    ''' combo is always enabled here.
    ''' </summary>
    Private Sub EnableDisableCategoryCombos()
        cmbCategory.Enabled = True
        If frmMain.booUseCategories Then
            cmbSubCategory.Enabled = True
        Else
            cmbSubCategory.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sets which tax boxes show and their default ticks; in multi-line taxation chkTax2 is set
    ''' from GetTwoLevelsTaxation, then the TwoLevelsTaxation setting decides its final visibility.
    ''' </summary>
    Private Sub GetTaxLabels()
        Dim GetTaxes As New renveNix.TaxProcs(PublicVars.PublicConnectionString)
        chkTax1.Text = GetTaxes.Tax1Name
        chkTax2.Text = GetTaxes.Tax2Name
        If GetTaxes.TaxationType = "multi line" Then
            chkTax1.Visible = True
            chkTax2.Visible = GetTaxes.GetTwoLevelsTaxation()
            Dim gsSettings As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
            If gsSettings.TwoLevelsTaxation Then
                chkTax2.Visible = True
            Else
                chkTax2.Visible = False
            End If
        Else  'Single Line taxation
            ' Single-line labor shows only Tax2, ticked when labor is taxed; expense (15) shows
            ' neither; every other type shows Tax1 ticked only when parts are taxed.
            If PublicVars.PublicItemType = 10 Then
                chkTax1.Visible = False : chkTax1.Checked = False
                If GetTaxes.LaborTaxed Then
                    chkTax2.Visible = True : chkTax2.Checked = True
                Else
                    chkTax2.Visible = False : chkTax2.Checked = False
                End If
            ElseIf PublicVars.PublicItemType = 15 Then  'expense
                chkTax1.Visible = False : chkTax1.Checked = False
                chkTax2.Visible = False : chkTax2.Checked = False
            Else
                If GetTaxes.PartsTaxed Then
                    chkTax1.Visible = True : chkTax1.Checked = True
                End If
                chkTax2.Visible = False : chkTax2.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the row for frmMain.intItemID into the controls; with no matching row the loop does
    ''' nothing and the cleared defaults stay, and any read error is logged, not shown.
    ''' </summary>
    Private Sub ReadData()
        strSQL = "SELECT * FROM ItemsMain where ID=" & frmMain.intItemID
        Try
            Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim DataSet As New DataSet
            Dim DR As DataRow
            DataSet = GetData.ReadData(strSQL)
            For Each DR In DataSet.Tables(0).Rows
                ' Prefixing "" turns a DBNull column into an empty string, so Val gives 0 instead
                ' of throwing.
                txtItemCode.Text = "" & DR("ItemCode")
                intCategoryID = Val("" & DR("CategoryID"))
                cmbCategory.Text = "" & DR("Category")
                cmbSubCategory.Text = "" & DR("SubCategory")
                txtCost.Text = "" & FormattingProcs.FormatNumber2(Val("" & DR("Cost")))
                txtItemName.Text = "" & DR("ItemName")
                ' Minutes are shown as hours, e.g. 90 stored becomes 1.5 in the combo.
                If PublicVars.PublicItemType = 10 Then cmbEstimatedLaborHours.Text = Val("" & DR("EstimatedLaborHours")) / 60 'stored in minutes
                If DR("Tax1") = True Then chkTax1.Checked = True
                If DR("Tax2") = True Then chkTax2.Checked = True
                txtPrice.Text = "" & FormattingProcs.FormatNumber2(Val("" & DR("Price")))
                txtNotes.Text = "" & DR("Notes")
            Next
        Catch ex As Exception
            Dim ErrorLogging As New renveNix.ErrorLogging
            Dim strModuleName = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ErrorLogging.LogError(strModuleName, strProcName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stops at the first failing check with a message, in this order: blank code, blank name,
    ''' duplicate code on Add only, then category lookup.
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
        If frmMain.strButtonClicked = "Add" Then  'Do not allow duplicate codes
            Dim GetSetItem As New renveNix.DBGetSetItems(PublicVars.PublicConnectionString)
            If GetSetItem.IsDuplicateItemCode(txtItemCode.Text) Then
                booPassValidations = False
                MsgBox("Duplicate Item Code.")
                Exit Sub
            End If
        End If
        If frmMain.booUseCategories Then
            ' With categories on, the item must point at an existing ServiceCategoriesMain row; an
            ' intCategoryID of 0 or a deleted ID returns no rows and fails. A database error is
            ' only logged and leaves the flag True.
            strSQL = "SELECT * FROM ServiceCategoriesMain where ID=" & intCategoryID
            Try
                Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim DataSet As New DataSet
                DataSet = GetData.ReadData(strSQL)
                If DataSet.Tables(0).Rows.Count < 1 Then
                    booPassValidations = False
                    MsgBox("Duplicate.")
                    Exit Sub
                End If
            Catch ex As Exception
                Dim ErrorLogging As New renveNix.ErrorLogging
                Dim strModuleName = Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                ErrorLogging.LogError(strModuleName, strProcName, ex.Message)
            End Try
        Else
            ' With categories off, both category texts are blanked so WriteData stores empty
            ' values.
            cmbCategory.Text = ""
            cmbSubCategory.Text = ""
        End If
    End Sub

    Private Sub WriteData()
        Dim GetSet As New renveNix.DBGetSetItems(PublicVars.PublicConnectionString)
        Dim dblEstLaborhours As Double = 0
        If PublicVars.PublicItemType = 10 Then
            ' Hours are converted back to minutes, e.g. "1.5" gives 90; non-numeric text gives 0
            ' through Val.
            dblEstLaborhours = Val(cmbEstimatedLaborHours.Text) * 60 'store in minutes
        End If
        ' The ID goes in as text and price and cost go through Val, so "12.50" becomes 12.5 and
        ' text that does not start with a number becomes 0.
        GetSet.WriteLaborItem(PublicVars.PublicItemType, "" & frmMain.intItemID, txtItemCode.Text, cmbCategory.Text, cmbSubCategory.Text, _
            txtItemName.Text, dblEstLaborhours, intCategoryID, chkTax1.Checked, chkTax2.Checked, _
            Val(txtPrice.Text), Val(txtCost.Text), txtNotes.Text)

        Utils.PauseTime(0)
    End Sub

    ''' <summary>
    ''' Money boxes are reset through FormatNumber2(0) rather than blanked, so they keep the same
    ''' format as entered values.
    ''' </summary>
    Private Sub ClearFields()
        txtItemName.Text = "" : txtItemCode.Text = "" : txtPrice.Text = FormattingProcs.FormatNumber2(0) : txtCost.Text = FormattingProcs.FormatNumber2(0)
        txtNotes.Text = "" : cmbEstimatedLaborHours.Text = 0
        chkTax1.Checked = False : chkTax1.Checked = False
        cmbCategory.Text = "" : cmbSubCategory.Text = ""
    End Sub

    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Validations must run first because WriteData does no checking; on success the grid is
    ''' refilled with frmMain.strDataGridSQL, and Close then runs FormClosing, which refills it
    ''' again by item type.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Dim MainForm As New frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID, _
            PublicVars.PublicItemType, PublicVars.PublicSoftwareType)
        Validations()
        If booPassValidations Then
            WriteData()
            ClearFields()
            MainForm.FillDataGrid(frmMain.strDataGridSQL)
            Close()
        End If
    End Sub

    Private Sub txtPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.LostFocus
        txtPrice.Text = FormattingProcs.FormatNumber2(Val(txtPrice.Text))
    End Sub

    ''' <summary>
    ''' The description label is named from the item type, and the estimated-hours controls are
    ''' visible only for labor (10). Any other type code leaves their designer visibility.
    ''' </summary>
    Private Sub SetupForm()
        lblItemName.Text = frmMain.GetItemType(PublicVars.PublicItemType) & " Description"
        If PublicVars.PublicItemType = 30 Then  'Vendor Materials
            lblEstimatedLaborHours.Visible = False
            cmbEstimatedLaborHours.Visible = False
        ElseIf PublicVars.PublicItemType = 15 Then  'Expense
            lblEstimatedLaborHours.Visible = False
            cmbEstimatedLaborHours.Visible = False
        ElseIf PublicVars.PublicItemType = 25 Then  'Materials
            lblEstimatedLaborHours.Visible = False
            cmbEstimatedLaborHours.Visible = False
        ElseIf PublicVars.PublicItemType = 10 Then  'Labor
            lblEstimatedLaborHours.Visible = True
            cmbEstimatedLaborHours.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps hours to two decimals, e.g. "1.237" becomes 1.24 and "abc" becomes 0.
    ''' </summary>
    Private Sub cmbEstimatedLaborHours_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEstimatedLaborHours.LostFocus
        cmbEstimatedLaborHours.Text = Math.Round(Val(cmbEstimatedLaborHours.Text), 2)
    End Sub

    ''' <summary>
    ''' Labor hours are listed only for labor, and sub-categories only when categories are in use.
    ''' </summary>
    Private Sub PopulateCombos()
        If PublicVars.PublicItemType = 10 Then PopulateLaborHours()
        PopulateMainCategory()
        If frmMain.booUseCategories Then PopulateSubCategory()
    End Sub

    Private Sub PopulateMainCategory()
        booPassValidations = True
        strSQL = "SELECT ID, CategoryName from ServiceCategoriesMain order by CategoryName"
        Try
            Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim DataSet As New DataSet
            Dim DR As DataRow
            DataSet = GetData.ReadData(strSQL)
            For Each DR In DataSet.Tables(0).Rows
                ' Each entry keeps its category ID next to the shown name so SelectedIndexChanged
                ' can read the ID back.
                cmbCategory.Items.Add(New VDPair(DR("ID"), "" & DR("CategoryName")))
            Next
        Catch ex As Exception
            Dim ErrorLogging As New renveNix.ErrorLogging
            Dim strModuleName = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ErrorLogging.LogError(strModuleName, strProcName, ex.Message)
        End Try
    End Sub

    Private Sub PopulateSubCategory()
        cmbSubCategory.Items.Clear()
        ' Sub-categories are not a separate table; the list is the distinct values already used by
        ' items of this type, so a new one typed here appears once an item is saved with it.
        strSQL = "SELECT DISTINCT SubCategory from ItemsMain where ItemType=" & PublicVars.PublicItemType & " order by SubCategory"
        Try
            Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim DataSet As New DataSet
            Dim DR As DataRow
            DataSet = GetData.ReadData(strSQL)
            For Each DR In DataSet.Tables(0).Rows
                cmbSubCategory.Items.Add(DR("SubCategory"))
            Next
        Catch ex As Exception
            Dim ErrorLogging As New renveNix.ErrorLogging
            Dim strModuleName = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ErrorLogging.LogError(strModuleName, strProcName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Offers quarter-hour steps from 0 to 24.25, 98 entries in all; 0.25 is exact in binary, so
    ''' the running sum does not drift.
    ''' </summary>
    Private Sub PopulateLaborHours()
        Dim I As Double = 0
        cmbEstimatedLaborHours.Items.Clear()
        Do While I < 24.5
            cmbEstimatedLaborHours.Items.Add(I)
            I = I + 0.25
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
        ' The list holds only VDPair entries, so the cast gives the ID of the chosen category.
        intCategoryID = CType(cmbCategory.SelectedItem, VDPair).Value
    End Sub

    Private Sub ExpressDisables()
        cmbCategory.Enabled = False
        cmbSubCategory.Enabled = False
    End Sub

    Private Sub cmbEstimatedLaborHours_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEstimatedLaborHours.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The local FormattingProcs hides the field of the same name; leaving the box replaces its
    ''' text with what RemoveNonAlpha returns.
    ''' </summary>
    Private Sub txtItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemName.Leave
        Dim FormattingProcs As New renveNix.FormattingProcs
        txtItemName.Text = FormattingProcs.RemoveNonAlpha(txtItemName.Text)
    End Sub

    Private Sub txtItemName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemName.TextChanged
    End Sub

    ''' <summary>
    ''' When login validation is off, this returns at once and Save keeps its designer state;
    ''' otherwise Save is enabled only when AllowModify grants the user rights for this item type's
    ''' name.
    ''' </summary>
    Private Sub ValidateSecurity()
        If Not CBool(PublicVars.PublicValidateLogin) Then Exit Sub
        Dim Security As New renveNix.Security(PublicVars.PublicConnectionString)
        If Security.AllowModify(frmMain.GetItemType(PublicVars.PublicItemType), PublicVars.PublicLoginID) Then
            btnSaveAndClose.Enabled = True
        Else
            btnSaveAndClose.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The code is cleaned on leaving the box, before Validations checks it for blanks and
    ''' duplicates.
    ''' </summary>
    Private Sub txtItemCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemCode.Leave
        Dim FormattingProcs As New renveNix.FormattingProcs
        txtItemCode.Text = FormattingProcs.RemoveNonAlpha(txtItemCode.Text)
    End Sub

    Private Sub txtItemCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemCode.TextChanged
    End Sub

    ''' <summary>
    ''' Notes get the same RemoveNonAlpha pass as the name and code before they can be saved.
    ''' </summary>
    Private Sub txtNotes_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.Leave
        Dim FormattingProcs As New renveNix.FormattingProcs
        txtNotes.Text = FormattingProcs.RemoveNonAlpha(txtNotes.Text)
    End Sub

    Private Sub txtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
    End Sub

End Class
