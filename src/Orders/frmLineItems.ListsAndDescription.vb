' Fills the line-item form's dropdowns (markup or labor-rate names, categories, subcategories,
' descriptions, labor hours) from database queries chosen by frmMain.ItemType. It also reacts when
' a description is picked or left by loading the matching record's tax flags, item code, markup
' prices, cost and image name into form fields. Each query runs through renveNix.GetData.ReadData
' and reads only the first returned table. A failing query is logged through renveNix.ErrorLogging
' and swallowed, so the dropdown keeps whatever was added before the error. For parts, the
' description handlers call DescriptionPullPartInfo first and only then GetPartPrice, so the part
' fields are set before the price step runs.
Partial Public Class frmLineItems
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists markup level names for parts or labor rate names for labor, and shows the current
    ''' strPartsMarkup or strLaborRate as the combo's text.
    ''' </summary>
    Private Sub PopulatePartsMarkup()
        Dim strSQL As String = String.Empty

        ' Items and text are cleared before branching, so any item type other than parts or labor
        ' ends with an empty combo.
        cmbPartMarkup.Items.Clear()
        cmbPartMarkup.Text = ""

        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then ' parts
            cmbPartMarkup.Text = strPartsMarkup

            strSQL = "select Markup1Name, Markup2Name, Markup3Name, Markup4Name, Markup5Name from SettingsMain"

            Try
                Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet
                ds = GetData.ReadData(strSQL)
                ' Each SettingsMain row adds its names in column order, so one row yields five
                ' entries, or two when software type is 10; extra rows would add more.
                For Each row As DataRow In ds.Tables(0).Rows
                    cmbPartMarkup.Items.Add(row.Item("Markup1Name"))
                    cmbPartMarkup.Items.Add(row.Item("Markup2Name"))
                    ' Software type 10 offers only the first two levels, which matches
                    ' DescriptionPullPartInfo zeroing markup prices 3 to 5 for that type.
                    If PublicVars.PublicSoftwareType <> 10 Then
                        cmbPartMarkup.Items.Add(row.Item("Markup3Name"))
                        cmbPartMarkup.Items.Add(row.Item("Markup4Name"))
                        cmbPartMarkup.Items.Add(row.Item("Markup5Name"))
                    End If
                Next
            Catch ex As Exception
                ' The log entry holds the assembly name, this method's name and the message; the
                ' exception goes no further and the form keeps loading.
                Dim objError As New renveNix.ErrorLogging
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                objError.LogError(strAssemblyName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
            End Try
        End If
        ' This is a separate If rather than ElseIf, but an item type cannot be both parts and
        ' labor, so at most one block runs.
        If frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then ' labor
            cmbPartMarkup.Text = strLaborRate

            strSQL = "select LaborRate1Name, LaborRate2Name, LaborRate3Name, LaborRate4Name, LaborRate5Name from SettingsMain"

            Try
                Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet
                ds = GetData.ReadData(strSQL)
                For Each row As DataRow In ds.Tables(0).Rows
                    cmbPartMarkup.Items.Add(row.Item("LaborRate1Name"))
                    cmbPartMarkup.Items.Add(row.Item("LaborRate2Name"))
                    If PublicVars.PublicSoftwareType <> 10 Then
                        cmbPartMarkup.Items.Add(row.Item("LaborRate3Name"))
                        cmbPartMarkup.Items.Add(row.Item("LaborRate4Name"))
                        cmbPartMarkup.Items.Add(row.Item("LaborRate5Name"))
                    End If
                Next
            Catch ex As Exception
                Dim objError As New renveNix.ErrorLogging
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                objError.LogError(strAssemblyName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Job packs and labor get categories from ServiceCategoriesMain as VDPair items carrying the
    ''' ID and the name. Other types get the distinct Category text from ItemsMain for the current
    ''' item type. Subcategories are then reloaded for every type.
    ''' </summary>
    Private Sub PopulateCategoriesAndSubCategories()
        Dim strSQL As String = String.Empty

        cmbCategory.Items.Clear()
        If frmMain.ItemType = renveNix.Enums.ItemTypes.JobPacks Then
            strSQL = "SELECT ID, CategoryName from ServiceCategoriesMain order by CategoryName"

            Try
                Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet
                ds = GetData.ReadData(strSQL)
                For Each row As DataRow In ds.Tables(0).Rows
                    ' Concatenating with "" turns a DBNull CategoryName into empty text instead of
                    ' failing on the conversion.
                    cmbCategory.Items.Add(New VDPair(row.Item("ID"), "" & row.Item("CategoryName")))
                Next
            Catch ex As Exception
                Dim objError As New renveNix.ErrorLogging
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                objError.LogError(strAssemblyName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
            End Try
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
            strSQL = "SELECT ID, CategoryName from ServiceCategoriesMain order by CategoryName"
            Try
                Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet
                ds = GetData.ReadData(strSQL)
                For Each row As DataRow In ds.Tables(0).Rows
                    cmbCategory.Items.Add(New VDPair(row.Item("ID"), "" & row.Item("CategoryName")))
                Next
            Catch ex As Exception
                Dim objError As New renveNix.ErrorLogging
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                objError.LogError(strAssemblyName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
            End Try
        Else
            ' The item type enum is concatenated into the SQL as its numeric value, so the query
            ' filters on that number.
            strSQL = "SELECT DISTINCT Category from ItemsMain where ItemType=" & frmMain.ItemType & " order by Category"
            Try
                Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet
                ds = GetData.ReadData(strSQL)
                For Each row As DataRow In ds.Tables(0).Rows
                    cmbCategory.Items.Add("" & row.Item("Category"))
                Next
            Catch ex As Exception
                Dim objError As New renveNix.ErrorLogging
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                objError.LogError(strAssemblyName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
            End Try
        End If

        ' This runs for every item type, including job packs and labor, whose categories came from
        ' a different table above.
        cmbSubCategory.Items.Clear()
        strSQL = "select Distinct SubCategory from ItemsMain where ItemType=" & frmMain.ItemType & " order by SubCategory"
        Try
            Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = GetData.ReadData(strSQL)
            For Each row As DataRow In ds.Tables(0).Rows
                ' Null subcategories and those that are blank after trimming, such as "  ", are
                ' skipped, so the list holds only visible names.
                If Not IsDBNull(row.Item("SubCategory")) Then
                    If Trim(CType(row.Item("SubCategory"), String)) <> "" Then
                        cmbSubCategory.Items.Add("" & row.Item("SubCategory"))
                    End If
                End If
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            objError.LogError(strAssemblyName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the description dropdown with names only; the Price column selected for parts and job
    ''' packs is not added to the combo.
    ''' </summary>
    Private Sub PopulateDescription()
        Dim strSQL As String = String.Empty

        cmbDescription.Items.Clear()
        ' The clear happens before this exit, so software type 15 leaves an empty description
        ' list.
        If PublicVars.PublicSoftwareType = 15 Then Exit Sub ' if problem solving software

        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then ' parts
            ' Using the Parts constant instead of frmMain.ItemType gives the same number here,
            ' because this branch runs only for parts.
            strSQL = "select ItemName, Price from ItemsMain where ItemType=" & renveNix.Enums.ItemTypes.Parts & " order by ItemName"
            Try
                Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet
                ds = GetData.ReadData(strSQL)
                For Each row As DataRow In ds.Tables(0).Rows
                    cmbDescription.Items.Add(row.Item("ItemName"))
                Next
            Catch ex As Exception
                Dim objError As New renveNix.ErrorLogging
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                objError.LogError(strAssemblyName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
            End Try
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.JobPacks Then ' job packs
            ' Job pack names come from JobPacksMain, not from ItemsMain like every other type.
            strSQL = "select JobPackName, Price from JobPacksMain order by JobPackName"
            Try
                Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet
                ds = GetData.ReadData(strSQL)
                For Each row As DataRow In ds.Tables(0).Rows
                    cmbDescription.Items.Add(row.Item("JobPackName"))
                Next
            Catch ex As Exception
                Dim objError As New renveNix.ErrorLogging
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                objError.LogError(strAssemblyName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
            End Try
        Else
            strSQL = "select ItemName from ItemsMain where ItemType=" & frmMain.ItemType & " order by ItemName"
            Try
                Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet
                ds = GetData.ReadData(strSQL)
                For Each row As DataRow In ds.Tables(0).Rows
                    cmbDescription.Items.Add(row.Item("ItemName"))
                Next
            Catch ex As Exception
                Dim objError As New renveNix.ErrorLogging
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                objError.LogError(strAssemblyName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
            End Try
        End If
    End Sub

    Private Sub PopulateLaborHours()
        cmbLaborHrs.Items.Clear()
        ' Steps by quarter hours: 0, 0.25, 0.5 … 24, which is 24 / 0.25 + 1 = 97 entries. Because
        ' 0.25 is exact in binary, the Single counter lands exactly on 24.
        For fltValue As Single = 0 To 24 Step 0.25
            cmbLaborHrs.Items.Add(fltValue)
        Next
    End Sub

    ''' <summary>
    ''' Selecting an entry loads details by item type: parts also get a price and a picture, and
    ''' sublets and job packs share DescriptionPullItemsInfo.
    ''' </summary>
    Private Sub cmbDescription_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDescription.SelectedIndexChanged
        booNonInventoriedPart = False ' set to false upon change for when new record is added, it is set to true when user overrides a part to send to the user tables
        cmbDescription.Text = Trim(cmbDescription.Text)
        ' A description that is empty after trimming exits here, so the fields filled by the
        ' previous lookup stay as they were.
        If cmbDescription.Text = "" Then Exit Sub

        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then  ' parts
            DescriptionPullPartInfo()
            GetPartPrice()
            LoadPicture()
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then  ' lbour
            DescriptionPullLaborInfo()
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Sublets Then  ' other
            DescriptionPullItemsInfo()
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.JobPacks Then  ' job pak
            DescriptionPullItemsInfo()
        End If
    End Sub

    ''' <summary>
    ''' Repeats the lookup for typed text when focus leaves. Unlike selection, it caps the length,
    ''' skips the picture, covers fuel/oil and misc items, and does not handle job packs. It then
    ''' may expose the cost box.
    ''' </summary>
    Private Sub cmbDescription_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDescription.LostFocus
        booNonInventoriedPart = False ' set to false upon change for when new record is added, it is set to true when user overrides a part to send to the user tables
        cmbDescription.Text = Trim(cmbDescription.Text)
        ' A 350-character entry keeps only its first 300 characters.
        If cmbDescription.Text.Length > 300 Then
            cmbDescription.Text = cmbDescription.Text.Substring(0, 300)
        End If
        If cmbDescription.Text = "" Then Exit Sub

        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then  ' parts
            DescriptionPullPartInfo()
            GetPartPrice()
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then  ' labour
            DescriptionPullLaborInfo()
        ElseIf (frmMain.ItemType = renveNix.Enums.ItemTypes.Sublets) Or (frmMain.ItemType = renveNix.Enums.ItemTypes.FuelOil) Or (frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems) Then  ' other
            DescriptionPullItemsInfo()
        End If

        ' check for settings to automark up parts not in inventory
        If booAutoMarkupNonInventoriedParts = True And booNonInventoriedPart = True Then
            lblCost.Visible = True
            txtCost.Text = FormattingProcs.FormatNumber2(0)
            txtCost.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Looks the part up by exact name and copies its tax flags, item code, markup prices, cost and
    ''' image name into the form's fields and variables. An unmatched name sets
    ''' booNonInventoriedPart.
    ''' </summary>
    Private Sub DescriptionPullPartInfo()
        Dim strSQL As String = String.Empty

        booNonInventoriedPart = False
        ' Both tax boxes start unchecked because the row loop below only ever sets them to True.
        chkTax1.Checked = False
        chkTax2.Checked = False
        booNonInventoriedPart = False
        ' Software type 10 reads only two markup prices, and an unknown name is rejected by
        ' clearing the description.
        If PublicVars.PublicSoftwareType = 10 Then
            If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then    ' parts
                ' Quotes are doubled so a name such as O'Ring becomes O''Ring and stays one SQL
                ' string literal.
                strSQL = "select Tax1, Tax2, ItemCode, Markup1Price, Markup2Price, ImageName" & _
                    " from ItemsMain where ItemType=" & renveNix.Enums.ItemTypes.Parts & " and ItemName='" & cmbDescription.Text.Replace("'", "''") & "'"
                Try
                    Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
                    Dim ds As New DataSet
                    ds = GetData.ReadData(strSQL)
                    ' In this branch, a missing part leaves the markup prices and cost from the
                    ' previous lookup unchanged.
                    If ds.Tables(0).Rows.Count < 1 Then
                        cmbDescription.Text = "" 'clear the description if they enter gibberish
                        booNonInventoriedPart = True
                        Exit Sub
                    End If
                    ' If several parts share the name, each row overwrites the fields, so the last
                    ' row's values stay. A tax box ends checked if any row has that flag.
                    For Each row As DataRow In ds.Tables(0).Rows
                        If row.Item("Tax1") = True Then chkTax1.Checked = True
                        If row.Item("Tax2") = True Then chkTax2.Checked = True
                        txtItemCode.Text = "" & row.Item("ItemCode")
                        ' IIf evaluates both arms; a DBNull price is replaced by 0 before it
                        ' reaches the Double field.
                        dblMarkup1Price = IIf(IsDBNull(row.Item("Markup1Price")), 0, row.Item("Markup1Price"))
                        dblMarkup2Price = IIf(IsDBNull(row.Item("Markup2Price")), 0, row.Item("Markup2Price"))
                        ' Markups 3 to 5 and the cost are forced to 0 because this software type
                        ' uses only the first two levels.
                        dblMarkup3Price = 0
                        dblMarkup4Price = 0
                        dblMarkup5Price = 0
                        dblCost = 0
                        strImageName = "" & row.Item("Imagename")
                    Next
                Catch ex As Exception
                    Dim objError As New renveNix.ErrorLogging
                    Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                    objError.LogError(strAssemblyName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
                End Try
            End If

        Else ' if not inventory software
            If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then ' parts
                strSQL = "select * from ItemsMain where ItemType=" & renveNix.Enums.ItemTypes.Parts & " and ItemName='" & cmbDescription.Text.Replace("'", "''") & "'"
                Try
                    Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
                    Dim ds As New DataSet
                    ds = GetData.ReadData(strSQL)
                    ' An unmatched name is kept as typed; SetQtyControls is called with False and
                    ' every markup price is zeroed.
                    If ds.Tables(0).Rows.Count < 1 Then
                        booNonInventoriedPart = True
                        Call SetQtyControls(False)
                        dblMarkup1Price = 0
                        dblMarkup2Price = 0
                        dblMarkup3Price = 0
                        dblMarkup4Price = 0
                        dblMarkup5Price = 0
                        ' The cost comes from what the user typed: Val turns "12.50" into 12.5,
                        ' and text starting with letters, such as "abc", into 0.
                        dblCost = Val(txtCost.Text)
                        booNonInventoriedPart = True
                        Exit Sub
                    End If
                    For Each row As DataRow In ds.Tables(0).Rows
                        ' SetQtyControls(True) runs once per matching row, so any match reverses
                        ' the False set for an unmatched name.
                        Call SetQtyControls(True)
                        If row.Item("Tax1") = True Then chkTax1.Checked = True
                        If row.Item("Tax2") = True Then chkTax2.Checked = True
                        txtItemCode.Text = "" & row.Item("ItemCode")
                        strImageName = "" & row.Item("Imagename")
                        dblMarkup1Price = IIf(IsDBNull(row.Item("Markup1Price")), 0, row.Item("Markup1Price"))
                        dblMarkup2Price = IIf(IsDBNull(row.Item("Markup2Price")), 0, row.Item("Markup2Price"))
                        dblMarkup3Price = IIf(IsDBNull(row.Item("Markup3Price")), 0, row.Item("Markup3Price"))
                        dblMarkup4Price = IIf(IsDBNull(row.Item("Markup4Price")), 0, row.Item("Markup4Price"))
                        dblMarkup5Price = IIf(IsDBNull(row.Item("Markup5Price")), 0, row.Item("Markup5Price"))
                        ' A DBNull cost becomes 0, the same as the markup prices above.
                        dblCost = IIf(IsDBNull(row.Item("Cost")), 0, row.Item("Cost"))
                    Next
                Catch ex As Exception
                    Dim objError As New renveNix.ErrorLogging
                    Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                    objError.LogError(strAssemblyName, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
                End Try
            ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
                ' Labor, misc items and fuel/oil pass the field name "ItemCode" and the current
                ' item code text to GetItemDescriptionAndPrice, instead of looking up by the
                ' description.
                Call GetItemDescriptionAndPrice("ItemCode", txtItemCode.Text)
            ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems Then
                Call GetItemDescriptionAndPrice("ItemCode", txtItemCode.Text)
            ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.FuelOil Then
                GetItemDescriptionAndPrice("ItemCode", txtItemCode.Text)
            End If
        End If
    End Sub

End Class
