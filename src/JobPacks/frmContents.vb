' Shows, adds and deletes the items of one job pack. On load it reads the job pack ID from frmMod
' and rebuilds a per-login temporary table, tmpJobPackItems plus the login ID, from
' JobPacksContents, looking up each row's item name in ItemsMain. It then lists that table in
' ListBox1. The item-type radio buttons set ItemType and refill the pickers: either a flat item
' list, or, when frmMain.booUseCategories is set, a category, subcategory and item cascade driven
' by LostFocus handlers. Add inserts a JobPacksContents row and a confirmed Delete removes the
' listed row, and both then rebuild the temporary table.
Imports renveNix

Public Class frmContents

    Dim strButtonClicked As String
    Dim strServiceID As String
    ''' <summary>
    ''' Shared scratch query text that nearly every method overwrites. PopulateTempTable runs its
    ''' own query before its loop calls GetItemNameFromID, so losing the text to that call does no
    ''' harm.
    ''' </summary>
    Dim strSQL As String
    Dim booPassValidations As Boolean
    Dim booGridClicked As Boolean
    Dim booLinkedToRecords As Boolean
    Dim booItemAdded As Boolean
    Dim sinPartPrice As Single
    ''' <summary>
    ''' Copied from frmMod.intJobPackID on load; PopulateTempTable filters by it and WriteData
    ''' stores it on each new row.
    ''' </summary>
    Dim intJobPackMainID As Integer
    Dim intLaborID As Integer
    ''' <summary>
    ''' Set from the ItemsMain ID of the item picked in cmbItemName; WriteData inserts it as ItemID.
    ''' </summary>
    Dim intItemID As Integer
    ''' <summary>
    ''' Set only for Labor, from the picked category's ID; the Labor item query in
    ''' cmbSubCategory_LostFocus filters by it.
    ''' </summary>
    Dim intCategoryID As Integer
    ''' <summary>
    ''' The JobPacksContents ID of the entry picked in ListBox1; btnDelete_Click deletes the row
    ''' with this ID.
    ''' </summary>
    Dim intJobPackContentsID As Integer
    Dim strItemName As String
    ''' <summary>
    ''' Holds an Enums.ItemTypes value set by the radio handlers; it picks which queries run and is
    ''' written into each inserted row.
    ''' </summary>
    Dim ItemType As Integer


    ''' <summary>
    ''' Setting radLabor.Checked raises radLabor_CheckedChanged only if the value changes, which
    ''' then resets the quantity and refills the pickers.
    ''' </summary>
    Private Sub ClearFields()
        ' ClearFields - Clears common controls
        cmbCategory.Text = ""
        cmbSubCategory.Text = ""
        cmbItemName.Text = ""
        radLabor.Checked = True
    End Sub

    ''' <summary>
    ''' Unlike ClearFields it also empties the item list and leaves the radio choice alone, so items
    ''' of the previous type don't remain after a type switch.
    ''' </summary>
    Private Sub ClearFieldsForNewItem()
        cmbItemName.Items.Clear()
        cmbCategory.Text = ""
        cmbSubCategory.Text = ""
        cmbItemName.Text = ""
    End Sub

    ''' <summary>
    ''' Before closing, tells a frmMod instance to reread its data and labor sums, first enabling
    ''' its Save button when booItemAdded is set.
    ''' </summary>
    Private Sub frmContents_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim frm As New frmMod
        If booItemAdded = True Then
            frm.btnSave.Enabled = True
        End If
        frm.ReadData()
        frm.GetLaborSums()
    End Sub

    Private Sub frmContents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frm As New frmMod
        Me.CancelButton = Me.btnClose

        ' Quantity starts locked because Labor always uses a quantity of 1;
        ' radLabor_CheckedChanged unlocks it when another type is chosen.
        txtQty.ReadOnly = True

        intJobPackMainID = frmMod.intJobPackID
        Me.Text = "Edit Items in JobPack"
        strSQL = "select * from JobPacksContents where JobPackMainID =" & frmMod.intJobPackID
        PopulateGrid()
        ' Categories are enabled or disabled first, then only one picker source is filled: the
        ' flat item list, or the category list that feeds the cascade.
        EnableDisableCategories()
        If frmMain.booUseCategories = False Then
            PopulateItems()
        Else
            PopulateCategory()
        End If
        SetFormProperties()


        ' The admin login skips ValidateSecurity, so Add and Delete keep their designer state.
        If PublicLoginID <> "admin" Then
            ValidateSecurity()
        End If
    End Sub

    Private Sub btnClose_Click()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The steps must run in this order: dropping the per-login table lets CREATE succeed again,
    ''' and the list is read only after the table is refilled.
    ''' </summary>
    Private Sub PopulateGrid()
        Dim db As New DBGetSetCommon(PublicConnectionString)

        db.PublicDropTable("tmpJobPackItems" & PublicLoginID)
        CreateTable()
        PopulateTempTable()
        FillListBox()
    End Sub

    ''' <summary>
    ''' Each entry pairs the JobPacksContents ID with the item name, sorted by name, so a selection
    ''' yields the row ID that Delete needs. Errors are logged, and the list stays empty or partly
    ''' filled.
    ''' </summary>
    Private Sub FillListBox()
        'fill list box
        Dim strErrorLoggingFile As String
        Dim strErrorLoggingMessage As String
        Dim ds As DataSet
        Dim oAccess As GetData
        Dim dRow As DataRow

        ListBox1.Items.Clear()
        strSQL = "select * from tmpJobPackItems" & PublicLoginID & " order by JobPackName"
        Try
            oAccess = New GetData(PublicConnectionString)
            ds = New DataSet
            ds = oAccess.ReadData(strSQL)
            For Each dRow In ds.Tables(0).Rows
                ListBox1.Items.Add(New VDPair(dRow("JobPackContentsID"), dRow("JobPackName")))
            Next
        Catch exError As Exception
            Dim objErrorLog As New ErrorLogging
            strErrorLoggingFile = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strErrorLoggingMessage = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLog.LogError(strErrorLoggingFile, strErrorLoggingMessage, exError.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one INSERT from ItemType, the quantity and intItemID. Val reads only the leading
    ''' number, so "3abc" stores 3, and text with no leading number stores 0.
    ''' </summary>
    Private Sub WriteData()
        Dim cmd As RunSql

        strSQL = "Insert into JobPacksContents ("
        strSQL = strSQL & "JobPackMainID,"
        strSQL = strSQL & "ItemType,"
        strSQL = strSQL & "Quantity,"
        strSQL = strSQL & "ItemID"
        strSQL = strSQL & ") Values ( "
        strSQL = strSQL & "" & intJobPackMainID & ","
        strSQL = strSQL & "" & ItemType & ","
        strSQL = strSQL & "" & Val(txtQty.Text) & ","
        strSQL = strSQL & "" & intItemID & ")"
        cmd = New RunSql(PublicConnectionString)
        cmd.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

    ''' <summary>
    ''' The only rule checked is that an item name is present; btnAdd_Click reads booPassValidations
    ''' to decide whether to write.
    ''' </summary>
    Private Sub Validations()
        'begin validations
        booPassValidations = True
        If cmbItemName.Text = "" Then
            booPassValidations = False
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' The table's name ends with the login ID, so each login gets its own copy. Its identity ID
    ''' column is filled by the database, and inserts supply only the contents ID and name.
    ''' </summary>
    Private Sub CreateTable()
        Dim cmd As RunSql

        strSQL = "CREATE TABLE tmpJobPackItems" & PublicLoginID & " ("
        strSQL = strSQL & "ID INTEGER IDENTITY(1,1),"
        strSQL = strSQL & "JobPackContentsID int,"
        strSQL = strSQL & "JobPackName nvarchar(50))"
        cmd = New RunSql(PublicConnectionString)
        cmd.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub


    ''' <summary>
    ''' Issues one INSERT per JobPacksContents row of this pack, each through its own RunSql.
    ''' Apostrophes in names are doubled for the SQL literal, so O'Ring is written as 'O''Ring'. An
    ''' exception stops the loop and logs it, and rows already inserted stay in the table.
    ''' </summary>
    Private Sub PopulateTempTable()
        Dim strErrorLoggingFile As String
        Dim strErrorLoggingMessage As String
        Dim strTempSQL As String
        Dim ds As DataSet
        Dim oAccess As GetData
        Dim dRow As DataRow

        strSQL = "select * from JobPacksContents where JobPackMainID= " & intJobPackMainID
        Try
            oAccess = New GetData(PublicConnectionString)
            ds = New DataSet
            ds = oAccess.ReadData(strSQL)
            For Each dRow In ds.Tables(0).Rows
                strTempSQL = "Insert into tmpJobPackItems" & PublicLoginID & " ("
                strTempSQL = strTempSQL & "JobPackContentsID,"
                strTempSQL = strTempSQL & "JobPackName"
                strTempSQL = strTempSQL & ") Values ( "
                strTempSQL += "" & dRow("ID") & ","
                strTempSQL = strTempSQL & "'" & GetItemNameFromID(dRow("ItemID")).Replace("'", "''") & "')"
                Dim cmd As New RunSql(PublicConnectionString)
                cmd.RunQuery(strTempSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
            Next
        Catch exError As Exception
            Dim objErrorLog As New ErrorLogging
            strErrorLoggingFile = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strErrorLoggingMessage = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLog.LogError(strErrorLoggingFile, strErrorLoggingMessage, exError.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns an empty string when no ItemsMain row matches or the read fails. If several rows
    ''' match, the last one wins, and prefixing "" turns a null name into an empty string.
    ''' </summary>
    Private Function GetItemNameFromID(ByVal id As Integer) As String
        Dim strItemName As String = String.Empty
        strSQL = "select ID, ItemName from ItemsMain where ID=" & id
        Try
            Dim oAccess As New GetData(PublicConnectionString)
            Dim ds As DataSet
            ds = New DataSet
            ds = oAccess.ReadData(strSQL)
            For Each dRow As DataRow In ds.Tables(0).Rows
                strItemName = "" & dRow("ItemName")
            Next
        Catch exError As Exception
            Dim objErrorLog As New ErrorLogging
            Dim strErrorLoggingFile As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strErrorLoggingMessage As String = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLog.LogError(strErrorLoggingFile, strErrorLoggingMessage, exError.Message)
        End Try
        Return strItemName
    End Function
    ''' <summary>
    ''' Deletes only when the answer is Yes, then rebuilds the temporary table so the list drops the
    ''' removed entry.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ThisMessageBox As DialogResult
        Dim strMessage As String = String.Empty


        ThisMessageBox = MessageBox.Show(strMessage, "", MessageBoxButtons.YesNo)
        If (ThisMessageBox.Equals(System.Windows.Forms.DialogResult.Yes)) Then
            strSQL = "DELETE from JobPacksContents where ID=" & intJobPackContentsID
            Dim cmd As New RunSql(PublicConnectionString)
            cmd.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
            Dim myutils As New Utils
            myutils.PauseTime(0)
            PopulateGrid()
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            ' When the list is cleared, SelectedItem becomes Nothing and the cast throws. The
            ' empty Catch then keeps the previous ID.
            intJobPackContentsID = CType((Me.ListBox1.SelectedItem), VDPair).Value
            If intJobPackContentsID > 0 Then

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbItemName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbItemName.SelectedIndexChanged
        Try
            ' Same pattern as the list handler: a cleared combo throws inside the cast, and
            ' intItemID keeps its last value.
            intItemID = CType((Me.cmbItemName.SelectedItem), VDPair).Value
            If intItemID > 0 Then

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This also fires when Labor is unchecked because another type was picked, and that path only
    ''' unlocks the quantity. The other type's own handler does the refilling.
    ''' </summary>
    Private Sub radLabor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLabor.CheckedChanged
        If radLabor.Checked = False Then
            txtQty.ReadOnly = False
            Exit Sub
        End If

        ItemType = Enums.ItemTypes.Labor
        ' Labor is always added with a quantity of 1 and the box is locked so it can't be changed.
        txtQty.Text = 1  'default to 1
        txtQty.ReadOnly = True
        ClearFieldsForNewItem()
        If frmMain.booUseCategories Then
            PopulateCategory()
        Else
            PopulateItems()
        End If
    End Sub

    ''' <summary>
    ''' Parts, Sublets, MiscItems and FuelOil share this pattern: ignore the uncheck event, set
    ''' ItemType, clear the pickers, then refill categories or items.
    ''' </summary>
    Private Sub radParts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radParts.CheckedChanged
        If radParts.Checked = False Then
            Exit Sub
        End If
        ItemType = Enums.ItemTypes.Parts
        ClearFieldsForNewItem()
        If frmMain.booUseCategories Then
            PopulateCategory()
        Else
            PopulateItems()
        End If
    End Sub

    ''' <summary>
    ''' Labor categories come from ServiceCategoriesMain as ID and name pairs, skipping "Unknown".
    ''' Other types get the distinct Category strings from ItemsMain as plain text, so only Labor
    ''' entries carry an ID.
    ''' </summary>
    Private Sub PopulateCategory()
        Dim strCategory As String
        Dim strErrorLoggingFile As String
        Dim strErrorLoggingMessage As String
        Dim ds As DataSet
        Dim oAccess As GetData
        Dim dRow As DataRow

        cmbCategory.Items.Clear()
        If ItemType = Enums.ItemTypes.Labor Then
            strSQL = "select ID, CategoryName from ServiceCategoriesMain order by CategoryName"
        Else
            strSQL = "select DISTINCT Category from ItemsMain where ItemType=" & ItemType
        End If

        Try
            strCategory = ""
            oAccess = New GetData(PublicConnectionString)
            ds = New DataSet
            ds = oAccess.ReadData(strSQL)
            For Each dRow In ds.Tables(0).Rows


                If ItemType = Enums.ItemTypes.Labor Then
                    strCategory = "" & dRow("CategoryName")
                    If strCategory <> "Unknown" Then
                        cmbCategory.Items.Add(New VDPair(dRow("ID"), dRow("CategoryName")))
                    End If
                Else
                    cmbCategory.Items.Add("" & dRow("Category"))
                End If

            Next
        Catch exError As Exception
            Dim objErrorLog As New ErrorLogging
            strErrorLoggingFile = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strErrorLoggingMessage = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLog.LogError(strErrorLoggingFile, strErrorLoggingMessage, exError.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every focus loss, even if the category is unchanged. It lists the distinct
    ''' subcategories of ItemsMain rows whose Category equals the combo's text and whose type is
    ''' ItemType.
    ''' </summary>
    Private Sub cmbCategory_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.LostFocus
        Dim strErrorLoggingFile As String
        Dim strErrorLoggingMessage As String
        Dim oAccess As GetData
        Dim ds As DataSet
        Dim dRow As DataRow

        cmbSubCategory.Items.Clear()
        strSQL = "select DISTINCT SubCategory from ItemsMain where Category = '" & cmbCategory.Text.Replace("'", "''") & "' and ItemType=" & ItemType & " order by SubCategory"

        Try
            oAccess = New GetData(PublicConnectionString)
            ds = New DataSet
            ds = oAccess.ReadData(strSQL)
            For Each dRow In ds.Tables(0).Rows
                cmbSubCategory.Items.Add(dRow("SubCategory"))
            Next
        Catch exError As Exception
            Dim objErrorLog As New ErrorLogging
            strErrorLoggingFile = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strErrorLoggingMessage = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLog.LogError(strErrorLoggingFile, strErrorLoggingMessage, exError.Message)
        End Try

    End Sub

    ''' <summary>
    ''' After a successful write, ClearFields switches back to Labor and the temporary table is
    ''' rebuilt so the new row appears.
    ''' </summary>
    Private Sub btnAdd_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' begin validations
        Validations()
        If booPassValidations Then
            WriteData()
            ClearFields()
            PopulateGrid()
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Only Labor entries are ID and name pairs; other types hold plain strings, so their cast is
    ''' skipped.
    ''' </summary>
    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged
        If ItemType = Enums.ItemTypes.Labor Then
            Try
                intCategoryID = CType((Me.cmbCategory.SelectedItem), VDPair).Value
                If intCategoryID > 0 Then
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub


    ''' <summary>
    ''' Without categories both combos are disabled, and items are chosen straight from cmbItemName.
    ''' </summary>
    Private Sub EnableDisableCategories()
        If frmMain.booUseCategories = True Then
            cmbCategory.Enabled = True
            cmbSubCategory.Enabled = True
            Exit Sub
        Else
            cmbCategory.Enabled = False
            cmbSubCategory.Enabled = False
        End If
    End Sub

    Private Sub PopulateItems()
        Dim strErrorLoggingFile As String
        Dim strErrorLoggingMessage As String
        Dim ds As DataSet
        Dim oAccess As GetData
        Dim dRow As DataRow

        ' With categories on, the item list is filled by cmbSubCategory_LostFocus instead.
        If frmMain.booUseCategories Then Exit Sub


        cmbItemName.Items.Clear()
        strSQL = "select ID, ItemName from ItemsMain where ItemType=" & ItemType & " order by ItemName"
        Try
            oAccess = New GetData(PublicConnectionString)
            ds = New DataSet
            ds = oAccess.ReadData(strSQL)
            For Each dRow In ds.Tables(0).Rows
                cmbItemName.Items.Add(New VDPair(dRow("ID"), dRow("ItemName")))
            Next
        Catch exError As Exception
            Dim objErrorLog As New ErrorLogging
            strErrorLoggingFile = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strErrorLoggingMessage = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLog.LogError(strErrorLoggingFile, strErrorLoggingMessage, exError.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sublets variant of the shared radio pattern.
    ''' </summary>
    Private Sub radSublets_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSublets.CheckedChanged
        If radSublets.Checked = False Then
            Exit Sub
        End If
        ItemType = Enums.ItemTypes.Sublets
        ClearFieldsForNewItem()
        If frmMain.booUseCategories Then
            PopulateCategory()
        Else
            PopulateItems()
        End If
    End Sub

    ''' <summary>
    ''' MiscItems variant of the shared radio pattern.
    ''' </summary>
    Private Sub radMiscItems_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMiscItems.CheckedChanged
        If radMiscItems.Checked = False Then
            Exit Sub
        End If
        ItemType = Enums.ItemTypes.MiscItems
        ClearFieldsForNewItem()
        If frmMain.booUseCategories Then
            PopulateCategory()
        Else
            PopulateItems()
        End If
    End Sub

    ''' <summary>
    ''' FuelOil variant of the shared radio pattern.
    ''' </summary>
    Private Sub radFuelOil_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFuelOil.CheckedChanged
        If radFuelOil.Checked = False Then
            Exit Sub
        End If
        ItemType = Enums.ItemTypes.FuelOil
        ClearFieldsForNewItem()
        If frmMain.booUseCategories Then
            PopulateCategory()
        Else
            PopulateItems()
        End If
    End Sub

    ''' <summary>
    ''' Labor items are matched by the stored intCategoryID, because Labor categories come from a
    ''' separate table. Other types are matched by the Category text. Both also match the
    ''' SubCategory text.
    ''' </summary>
    Private Sub cmbSubCategory_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubCategory.LostFocus
        Dim strErrorLoggingFile As String
        Dim strErrorLoggingMessage As String
        Dim ds As DataSet
        Dim oAccess As GetData
        Dim dRow As DataRow


        cmbItemName.Items.Clear()

        ' populate
        If ItemType = Enums.ItemTypes.Labor Then
            strSQL = "select ID, ItemName from ItemsMain where ItemType=" & ItemType & " AND CategoryID=" & intCategoryID & " AND SubCategory='" & cmbSubCategory.Text.Replace("'", "''") & "' order by ItemName"
        Else
            strSQL = "select ID, ItemName from ItemsMain where ItemType=" & ItemType & " AND Category='" & cmbCategory.Text.Replace("'", "''") & "' AND SubCategory='" & cmbSubCategory.Text.Replace("'", "''") & "' order by ItemName"
        End If

        Try
            oAccess = New GetData(PublicConnectionString)
            ds = New DataSet
            ds = oAccess.ReadData(strSQL)
            For Each dRow In ds.Tables(0).Rows
                cmbItemName.Items.Add(New VDPair(dRow("ID"), dRow("ItemName")))
            Next
        Catch exError As Exception
            Dim objErrorLog As New ErrorLogging
            strErrorLoggingFile = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strErrorLoggingMessage = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorLog.LogError(strErrorLoggingFile, strErrorLoggingMessage, exError.Message)
        End Try
    End Sub

    Private Sub cmbSubCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubCategory.SelectedIndexChanged
        'stub

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtQty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.LostFocus
        ' Val turns non-numeric text into 0. Math.Round rounds halves to even, so "2.5" becomes 2
        ' and "3.5" becomes 4.
        txtQty.Text = Math.Round(Val(txtQty.Text), 0)   ' always return integer for qty
    End Sub

    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged

    End Sub
    Private Sub SetFormProperties()
        'sets common form properties
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon is loaded from a file named after PublicAppInitials. If loading fails, the
            ' empty Catch keeps the settings made above.
            Me.Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")
        Catch exError As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when PublicValidateLogin is off. Otherwise Add and Delete are both enabled or
    ''' both disabled, depending on whether this login may modify "JobPacks".
    ''' </summary>
    Private Sub ValidateSecurity()
        If Not PublicValidateLogin Then Exit Sub
        Dim mySec As New Security(PublicConnectionString)
        If mySec.AllowModify("JobPacks", PublicLoginID) = True Then
            btnAdd.Enabled = True
            btnDelete.Enabled = True
            Exit Sub
        Else
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            Exit Sub
        End If
    End Sub
End Class
