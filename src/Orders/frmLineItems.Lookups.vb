' Looks up item details for the line-item form from ItemsMain, or from JobPacksMain for job packs,
' either by the description text or by the item code. It copies the details into the form's
' controls and into the shared fields dblCost, dblMarkup1Price to dblMarkup5Price, strImageName
' and booNonInventoriedPart. txtItemCode_LostFocus dispatches the code lookups on
' frmMain.ItemType, and the description lookups mirror them. Under PublicSoftwareType 10 each
' lookup runs its own shorter query and returns early. Each lookup clears both tax boxes first and
' then checks a box for any returned row that is taxable. When several rows match, the other
' fields keep the last row's values, and exceptions are logged rather than shown.
Imports System.Data.OleDb
Imports renveNix
Imports renveNix.GetData
Imports renveNix.SaveData
Imports renveNix.MsgBoxes
Imports VB = Microsoft.VisualBasic


Partial Public Class frmLineItems
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Fills the labor line from the row whose ItemName equals the description text. Under type 10
    ''' the query has no Cost column, so dblCost is zeroed for each row, and an empty result leaves
    ''' price, code, hours and the shared fields as they were. Otherwise an empty result zeroes all
    ''' five markup prices and the cost before returning.
    ''' </summary>
    Private Sub DescriptionPullLaborInfo()

        chkTax1.Checked = False
        chkTax2.Checked = False
        Dim strSQL As String = String.Empty

        If PublicSoftwareType = 10 Then
            strSQL = "select Tax1, Tax2, ItemCode, Price, EstimatedLaborHours" _
            & " from ItemsMain" _
            & " where ItemType=" & renveNix.Enums.ItemTypes.Labor _
            & " and ItemName='" & Me.cmbDescription.Text.Replace("'", "''") & "'"
            Try
                Dim dG As New GetData(PublicConnectionString)
                Dim ds As New DataSet
                ds = dG.ReadData(strSQL)
                For Each dr As DataRow In ds.Tables(0).Rows
                    If dr("Tax1") = True Then chkTax1.Checked = True
                    If dr("Tax2") = True Then chkTax2.Checked = True
                    txtItemCode.Text = "" & dr("ItemCode")
                    ' Price is rounded to two places before formatting, and Math.Round sends a
                    ' midpoint to the even digit, so 2.125 becomes 2.12.
                    txtPrice.Text = FormattingProcs.FormatNumber2(Math.Round(dr("Price"), 2))
                    ' A null EstimatedLaborHours cannot be divided into hours; the exception goes
                    ' to the Catch below and leaves the fields already set from this row as they
                    ' are.
                    cmbLaborHrs.Text = dr("EstimatedLaborHours") / 60 'stored in minutes
                    dblCost = 0
                Next

            Catch ex As Exception
                ' Only the assembly name, method name and message are recorded, and the form keeps
                ' whatever fields were filled before the failure.
                Dim objErrorLogging As New renveNix.ErrorLogging()
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                objErrorLogging.LogError(strAssemblyName, strMethodName, ex.Message)
            End Try
            ' Returning here keeps the type-10 path from also running the full query below.
            Exit Sub
        End If

        strSQL = "select Cost, Tax1, Tax2, ItemCode, Price, EstimatedLaborHours" _
        & " from ItemsMain" _
        & " where ItemType=" & renveNix.Enums.ItemTypes.Labor _
        & " and ItemName='" & Me.cmbDescription.Text.Replace("'", "''") & "'"
        Try
            Dim dG As New GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = dG.ReadData(strSQL)
            If ds.Tables(0).Rows.Count < 1 Then
                dblMarkup1Price = 0
                dblMarkup2Price = 0
                dblMarkup3Price = 0
                dblMarkup4Price = 0
                dblMarkup5Price = 0
                dblCost = 0
                Exit Sub
            End If
            For Each dr As DataRow In ds.Tables(0).Rows
                If dr("Tax1") = True Then chkTax1.Checked = True
                If dr("Tax2") = True Then chkTax2.Checked = True
                txtItemCode.Text = "" & dr("ItemCode")
                ' Hours are stored minutes divided by 60, so 90 stored minutes show as 1.5 hours.
                cmbLaborHrs.Text = dr("EstimatedLaborHours") / 60 'stored in minutes
                txtPrice.Text = FormattingProcs.FormatNumber2(Math.Round(dr("Price"), 2))
                ' Cost is read without a null guard, so a null Cost raises and goes to the Catch
                ' with the earlier fields already filled.
                dblCost = dr("Cost")
            Next

        Catch ex As Exception
            Dim objErrorLogging As New renveNix.ErrorLogging()
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objErrorLogging.LogError(strAssemblyName, strMethodName, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills price, code, cost and tax boxes from the description. For any item type except job
    ''' packs it queries ItemsMain filtered by frmMain.ItemType, and job packs come from
    ''' JobPacksMain by JobPackName. Neither path handles an empty result, so when nothing matches,
    ''' the only change is that both tax boxes are cleared.
    ''' </summary>
    Private Sub DescriptionPullItemsInfo()

        chkTax1.Checked = False
        chkTax2.Checked = False
        Dim strSQL As String
        If frmMain.ItemType <> renveNix.Enums.ItemTypes.JobPacks Then

            strSQL = String.Empty
            strSQL = "select Cost, Tax1, Tax2, ItemCode, Price" _
            & " from ItemsMain" _
            & " where ItemType=" & frmMain.ItemType _
            & " and ItemName='" & Me.cmbDescription.Text.Replace("'", "''") & "'"
            Try
                Dim dG As New GetData(PublicConnectionString)
                Dim ds As New DataSet
                ds = dG.ReadData(strSQL)
                For Each dr As DataRow In ds.Tables(0).Rows
                    If dr("Tax1") = True Then chkTax1.Checked = True
                    If dr("Tax2") = True Then chkTax2.Checked = True
                    txtItemCode.Text = "" & dr("ItemCode")
                    ' Concatenating with "" turns a null column into an empty string, and Val of
                    ' that is 0, so a missing Cost or Price reads as zero instead of raising.
                    dblCost = Val("" & dr("Cost"))
                    txtPrice.Text = FormattingProcs.FormatNumber2(Val("" & dr("Price")))
                Next

            Catch ex As Exception
                Dim objErrorLogging As New renveNix.ErrorLogging()
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                objErrorLogging.LogError(strAssemblyName, strMethodName, ex.Message)
            End Try
            Exit Sub
        End If

        strSQL = String.Empty
        strSQL = "select * from JobPacksMain where JobPackName='" & Me.cmbDescription.Text.Replace("'", "''") & "'"
        Try
            Dim dG As New GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = dG.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' A job pack is taxable for a tax when its taxable amount for that tax is above
                ' zero, so zero or a negative amount leaves the box clear.
                If dr("Tax1TaxableAmount") > 0 Then chkTax1.Checked = True
                If dr("Tax2TaxableAmount") > 0 Then chkTax2.Checked = True
                txtItemCode.Text = "" & dr("JobPackCode")
                ' Cost is labor plus parts, each read through Val, so 40 for labor and 25.5 for
                ' parts give 65.5, and a null part counts as 0.
                dblCost = Val("" & dr("CostOfLabor")) + Val("" & dr("CostOfParts"))
                txtPrice.Text = FormattingProcs.FormatNumber2(Val("" & dr("Price")))
            Next

        Catch ex As Exception
            Dim objErrorLogging As New renveNix.ErrorLogging()
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objErrorLogging.LogError(strAssemblyName, strMethodName, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The code is trimmed in place and a blank code returns at once, so leaving an empty box never
    ''' starts a lookup.
    ''' </summary>
    Private Sub txtItemCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemCode.LostFocus

        txtItemCode.Text = Trim(txtItemCode.Text)
        If txtItemCode.Text = "" Then Exit Sub

        ' Item types not listed here, job packs among them, get no lookup from the code.
        Select Case frmMain.ItemType
            Case renveNix.Enums.ItemTypes.Parts
                ' The part lookup runs first and sets the markup prices, cost and strImageName
                ' before GetPartPrice and LoadPicture are called. Those two still run after the
                ' lookup has blanked an invalid code.
                ItemCodePullPartInfo()
                GetPartPrice()
                LoadPicture()
            Case renveNix.Enums.ItemTypes.Labor
                ItemCodePullLaborInfo()
            Case renveNix.Enums.ItemTypes.Sublets
                ItemCodePullItemsInfo()
            Case renveNix.Enums.ItemTypes.MiscItems
                ItemCodePullItemsInfo()
            Case renveNix.Enums.ItemTypes.FuelOil
                ItemCodePullItemsInfo()
        End Select
        Exit Sub

    End Sub

    ' The code is looked up once it is left (txtItemCode_LostFocus), not at each keystroke.
    Private Sub txtItemCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemCode.TextChanged
    End Sub

    ''' <summary>
    ''' Looks up a part by code, matching ItemCode or ItemCode2, and copies description, tax boxes,
    ''' markup prices, cost and image name into the form and the shared fields. Type 10 reads only
    ''' two markup prices and zeroes the other three and the cost.
    ''' </summary>
    Private Sub ItemCodePullPartInfo()

        Dim strSQL As String = String.Empty
        chkTax1.Checked = False
        chkTax2.Checked = False

        If PublicSoftwareType = 10 Then
            strSQL = "select Tax1, Tax2, ItemName, Markup1Price, Markup2Price, ImageName" _
            & " from ItemsMain" _
            & " where ItemType=" & renveNix.Enums.ItemTypes.Parts _
            & " and ItemCode='" & txtItemCode.Text.Replace("'", "''") & "'" _
            & " or ItemCode2='" & txtItemCode.Text.Replace("'", "''") & "'"
            Try
                Dim dG As New GetData(PublicConnectionString)
                Dim ds As New DataSet
                ds = dG.ReadData(strSQL)
                ' Only the type-10 path rejects an unknown code: it shows a message and blanks the
                ' code box.
                If ds.Tables(0).Rows.Count < 1 Then
                    MsgBox("Invalid Item Code.")
                    txtItemCode.Text = ""
                    Exit Sub
                End If

                For Each dr As DataRow In ds.Tables(0).Rows
                    If dr("Tax1") = True Then chkTax1.Checked = True
                    If dr("Tax2") = True Then chkTax2.Checked = True
                    cmbDescription.Text = "" & dr("ItemName")
                    ' Markup prices are read without a null guard, so a null value raises and goes
                    ' to the Catch with the earlier fields already set.
                    dblMarkup1Price = dr("Markup1Price")
                    dblMarkup2Price = dr("Markup2Price")
                    dblMarkup3Price = 0
                    dblMarkup4Price = 0
                    dblMarkup5Price = 0
                    dblCost = 0
                    strImageName = "" & dr("Imagename")
                Next

            Catch ex As Exception
                Dim objErrorLogging As New renveNix.ErrorLogging()
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                objErrorLogging.LogError(strAssemblyName, strMethodName, ex.Message)
            End Try
            Exit Sub
        End If

        ' Outside type 10 the branch follows frmMain.ItemType. Parts are read here, while labor,
        ' misc items and fuel oil go to GetItemDescriptionAndPrice with the code, and any other
        ' type does nothing.
        If frmMain.ItemType = renveNix.Enums.ItemTypes.Parts Then
            strSQL = "select ItemCode, Category, SubCategory, Price, Tax1, Tax2," _
            & " ImageName, ItemName, Markup1Price, Markup2Price, Markup3Price," _
            & " Markup4Price, Markup5Price" _
            & " from ItemsMain" _
            & " where ItemType=" & renveNix.Enums.ItemTypes.Parts _
            & " and ItemCode='" & txtItemCode.Text.Replace("'", "''") & "'" _
            & " or ItemCode2='" & txtItemCode.Text.Replace("'", "''") & "'"

            Try
                Dim dG As New GetData(PublicConnectionString)
                Dim ds As New DataSet
                ds = dG.ReadData(strSQL)
                ' A code that is not found is accepted as a non-inventoried part: quantity
                ' controls are switched off, the markups are zeroed and booNonInventoriedPart is
                ' set, while cost and description keep their previous values.
                If ds.Tables(0).Rows.Count < 1 Then
                    SetQtyControls(False)
                    dblMarkup1Price = 0
                    dblMarkup2Price = 0
                    dblMarkup3Price = 0
                    dblMarkup4Price = 0
                    dblMarkup5Price = 0
                    booNonInventoriedPart = True
                    Exit Sub
                End If
                For Each dr As DataRow In ds.Tables(0).Rows
                    SetQtyControls(True)
                    If dr("Tax1") = True Then chkTax1.Checked = True
                    If dr("Tax2") = True Then chkTax2.Checked = True
                    cmbDescription.Text = "" & dr("ItemName")
                    ' The code box is rewritten with the stored ItemCode, so a part found through
                    ' ItemCode2 ends up showing its primary code.
                    txtItemCode.Text = "" & dr("ItemCode")
                    cmbCategory.Text = "" & dr("Category")
                    cmbSubCategory.Text = "" & dr("SubCategory")
                    dblMarkup1Price = dr("Markup1Price")
                    dblMarkup2Price = dr("Markup2Price")
                    dblMarkup3Price = dr("Markup3Price")
                    dblMarkup4Price = dr("Markup4Price")
                    dblMarkup5Price = dr("Markup5Price")
                    ' For a part, dblCost comes from the Price column.
                    dblCost = dr("Price")
                    strImageName = "" & dr("Imagename")
                    booNonInventoriedPart = False
                Next

            Catch ex As Exception
                Dim objErrorLogging As New renveNix.ErrorLogging()
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                objErrorLogging.LogError(strAssemblyName, strMethodName, ex.Message)
            End Try
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.Labor Then
            GetItemDescriptionAndPrice("ItemName", txtItemCode.Text)
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.MiscItems Then
            GetItemDescriptionAndPrice("ItemName", txtItemCode.Text)
        ElseIf frmMain.ItemType = renveNix.Enums.ItemTypes.FuelOil Then
            GetItemDescriptionAndPrice("ItemName", txtItemCode.Text)
        End If

    End Sub
  
    ''' <summary>
    ''' Looks up a labor item by code, mirroring DescriptionPullLaborInfo but filling the
    ''' description from the row, plus category and subcategory under type 10. Outside type 10 it
    ''' also loads all five markup prices and marks the item as inventoried, and a missing code only
    ''' zeroes dblCost.
    ''' </summary>
    Private Sub ItemCodePullLaborInfo()

        chkTax1.Checked = False
        chkTax2.Checked = False
        Dim strSQL As String = String.Empty

        If PublicSoftwareType = 10 Then
            strSQL = "select Tax1, Tax2, Category, SubCategory, ItemName, Price, EstimatedLaborHours" _
            & " from ItemsMain" _
            & " where ItemType=" & renveNix.Enums.ItemTypes.Labor _
            & " and ItemCode='" & txtItemCode.Text.Replace("'", "''") & "'"
            Try
                Dim dG As New GetData(PublicConnectionString)
                Dim ds As New DataSet
                ds = dG.ReadData(strSQL)
                For Each dr As DataRow In ds.Tables(0).Rows
                    If dr("Tax1") = True Then chkTax1.Checked = True
                    If dr("Tax2") = True Then chkTax2.Checked = True
                    cmbCategory.Text = "" & dr("Category")
                    cmbSubCategory.Text = "" & dr("SubCategory")
                    cmbDescription.Text = "" & dr("ItemName")
                    txtPrice.Text = FormattingProcs.FormatNumber2(Math.Round(dr("Price"), 2))
                    ' No cost is read under type 10, so dblCost is zero for each row, and hours
                    ' use the same minutes-to-hours conversion as the description lookup.
                    cmbLaborHrs.Text = dr("EstimatedLaborHours") / 60 'stored in minutes
                    dblCost = 0
                Next

            Catch ex As Exception
                Dim objErrorLogging As New renveNix.ErrorLogging()
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                objErrorLogging.LogError(strAssemblyName, strMethodName, ex.Message)
            End Try
            Exit Sub
        End If

        strSQL = "select Price, Tax1, Tax2, ItemName, Markup1Price," _
        & " Markup2Price, Markup3Price, Markup4Price, Markup5Price" _
        & " from ItemsMain" _
        & " where ItemType=" & renveNix.Enums.ItemTypes.Labor _
        & " and ItemCode='" & txtItemCode.Text.Replace("'", "''") & "'"
        Try
            Dim dG As New GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = dG.ReadData(strSQL)
            If ds.Tables(0).Rows.Count < 1 Then
                dblCost = 0
                Exit Sub
            End If
            For Each dr As DataRow In ds.Tables(0).Rows
                If dr("Tax1") = True Then chkTax1.Checked = True
                If dr("Tax2") = True Then chkTax2.Checked = True
                ' Unlike the other text fields, ItemName is assigned without the "" prefix, so a
                ' null name raises and goes to the Catch after the tax boxes are set.
                cmbDescription.Text = dr("ItemName")
                dblMarkup1Price = Val("" & dr("Markup1Price"))
                dblMarkup2Price = Val("" & dr("Markup2Price"))
                dblMarkup3Price = Val("" & dr("Markup3Price"))
                dblMarkup4Price = Val("" & dr("Markup4Price"))
                dblMarkup5Price = Val("" & dr("Markup5Price"))
                ' The displayed price is rounded to two places but dblCost keeps the unrounded
                ' value, so a Price of 45.678 is rounded to 45.68 for display while dblCost holds
                ' 45.678.
                txtPrice.Text = FormattingProcs.FormatNumber2(Math.Round(Val("" & dr("Price")), 2))
                dblCost = Val("" & dr("Price"))
                booNonInventoriedPart = False
            Next

        Catch ex As Exception
            Dim objErrorLogging As New renveNix.ErrorLogging()
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objErrorLogging.LogError(strAssemblyName, strMethodName, ex.Message)
        End Try

    End Sub


End Class
