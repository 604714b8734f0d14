' Edits one customer's billing details, which are keyed by frmMain.intCustomerID and by
' frmMain.strButtonClicked, both shared with the main form. On load it styles the window and fills
' the parts-markup and labor-rate lists from SettingsMain. It may grey out pricing controls, loads
' the stored record when editing, and then applies modify rights. Saving checks the name, writes
' every field back through DBGetSetCustomers, reloads the customer grid on any open frmMain and
' closes. Security is applied last, after the save button is made visible, so that
' ValidateSecurity can still disable it.
Imports System.Reflection

Public Class frmBillingInfo

    Private Sub frmBillingInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call SetFormProperties()
        Me.CancelButton = Me.btnClose
        Call PopulateCombos()
        ' When the software type is 10, the pricing controls are disabled before ReadData runs, so
        ' stored values still load into them and show greyed out.
        If PublicSoftwareType = 10 Then
            Call ExpressDisables()
        End If

        btnSaveAndClose.Visible = True
        ' Fields are filled only for "Edit". In any other case they start blank, and a save still
        ' writes against whatever ID frmMain.intCustomerID holds.
        If frmMain.strButtonClicked = "Edit" Then
            Call ReadData()
        End If

        ' PUT IN FOR ADMIN RIGHTS BECAUSE THIS FORM WAS ADDED AFTER THE SECURITY FORM
        '   SO ON THE THIS FORM THE ADMIN CANNOT TURN OFF HIS OWN ADMIN RIGHTS
        '   THIS WAY IS BULLETPROOF ON THIS FORM
        If PublicLoginID <> "admin" Then Call ValidateSecurity()

    End Sub

    Private Sub SetFormProperties()
        Try
            ' Any failure is swallowed. The icon is set last and is loaded from a file named after
            ' PublicAppInitials in the working directory, so a missing file leaves the earlier
            ' properties already applied.
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = System.Drawing.Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each query reads every SettingsMain row and adds its five names in order 1 to 5.
    ''' Concatenating with "" turns a database null into an empty entry, so blank names still take a
    ''' slot.
    ''' </summary>
    Private Sub PopulateCombos()
        cmbPartsMarkup.Items.Clear()
        Dim strReadPartsMarkup As String = "select ID, Markup1Name, Markup2Name, Markup3Name, Markup4Name, Markup5Name from SettingsMain"
        Try
            Dim myConnectionString As String = PublicConnectionString
            Dim myReadData As New renveNix.GetData(myConnectionString)

            Dim myCRDataSet As New DataSet
            myCRDataSet = myReadData.ReadData(strReadPartsMarkup)
            For Each row As DataRow In myCRDataSet.Tables(0).Rows
                cmbPartsMarkup.Items.Add("" & row.Item("Markup1Name"))
                cmbPartsMarkup.Items.Add("" & row.Item("Markup2Name"))
                cmbPartsMarkup.Items.Add("" & row.Item("Markup3Name"))
                cmbPartsMarkup.Items.Add("" & row.Item("Markup4Name"))
                cmbPartsMarkup.Items.Add("" & row.Item("Markup5Name"))
            Next
        Catch ex As Exception
            Dim sysafenError As New renveNix.ErrorLogging
            sysafenError.LogError(Assembly.GetExecutingAssembly.GetName.Name, MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

        ' This block runs even if the markup query failed, because the two loads have separate
        ' error handling.
        cmbLaborRate.Items.Clear()
        Dim strReadLaborRate As String = "select ID, LaborRate1Name, LaborRate2Name, LaborRate3Name, LaborRate4Name, LaborRate5Name from SettingsMain"
        Try
            Dim myConnectionString As String = PublicConnectionString
            Dim myReadData As New renveNix.GetData(myConnectionString)

            Dim myCRDataSet As New DataSet
            myCRDataSet = myReadData.ReadData(strReadLaborRate)
            For Each row As DataRow In myCRDataSet.Tables(0).Rows
                cmbLaborRate.Items.Add("" & row.Item("LaborRate1Name"))
                cmbLaborRate.Items.Add("" & row.Item("LaborRate2Name"))
                cmbLaborRate.Items.Add("" & row.Item("LaborRate3Name"))
                cmbLaborRate.Items.Add("" & row.Item("LaborRate4Name"))
                cmbLaborRate.Items.Add("" & row.Item("LaborRate5Name"))
            Next
        Catch ex As Exception
            Dim sysafenError As New renveNix.ErrorLogging
            sysafenError.LogError(Assembly.GetExecutingAssembly.GetName.Name, MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' GetInfo loads the record for the shared customer ID, and each property is then copied to its
    ''' control.
    ''' </summary>
    Private Sub ReadData()
        Dim dbBillingInfo As New renveNix.DBGetSetCustomers(PublicConnectionString)
        dbBillingInfo.GetInfo(frmMain.intCustomerID)
        txtBillName.Text = dbBillingInfo.BillName
        txtBillStreet.Text = dbBillingInfo.BillStreet
        txtAccountNumber.Text = dbBillingInfo.AccountNumber
        txtTaxExemptID.Text = dbBillingInfo.TaxExemptID
        txtBillCity.Text = dbBillingInfo.BillCity
        txtBillState.Text = dbBillingInfo.BillState
        txtBillPostalCode.Text = dbBillingInfo.BillPostalCode
        txtBillAttention.Text = dbBillingInfo.BillAttention
        cmbPartsMarkup.Text = dbBillingInfo.PartsMarkup
        cmbLaborRate.Text = dbBillingInfo.LaborRate
        txtPartsDiscount.Text = dbBillingInfo.PartsDiscount
        txtLaborDiscount.Text = dbBillingInfo.LaborDiscount
        txtOtherDiscount.Text = dbBillingInfo.OtherDiscount
        txtTerms.Text = dbBillingInfo.Terms
        If dbBillingInfo.TaxExempt = True Then
            chkTaxExempt.Checked = True
        Else
            chkTaxExempt.Checked = False
        End If
        txtLID.Text = dbBillingInfo.LID
        txtLastLogin.Text = dbBillingInfo.LastLogin
        ' This only ever checks the box. When the flag is false the box keeps its designer state
        ' and is not cleared.
        If dbBillingInfo.UseBillingInformation = True Then
            chkUseBillingInformation.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Val("" &amp; ID) makes the ID numeric, so text without a leading number queries ID 0. If
    ''' several rows match, the last FullName wins. No rows or an error give an empty string.
    ''' </summary>
    Private Function GetEmployeeNameByID(ByVal ID) As String
        Dim returnValue As String = String.Empty
        Dim myQuery As String = "select ID, FullName from EmployeesMain where ID = " & Val("" & ID)
        Try
            Dim myConnectionString As String = PublicConnectionString
            Dim myReadData As New renveNix.GetData(myConnectionString)

            Dim myCRDataSet As New DataSet
            myCRDataSet = myReadData.ReadData(myQuery)
            For Each row As DataRow In myCRDataSet.Tables(0).Rows
                returnValue = "" & row.Item("FullName")
            Next
        Catch ex As Exception
            Dim sysafenError As New renveNix.ErrorLogging
            sysafenError.LogError(Assembly.GetExecutingAssembly.GetName.Name, MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
        Return returnValue
    End Function

    ''' <summary>
    ''' Only the bill name is required. A name made only of spaces fails after Trim, and a message
    ''' box is shown.
    ''' </summary>
    Private Function PassValidations() As Boolean
        Dim passAll As Boolean = True
        If txtBillName.Text.Trim = String.Empty Then
            passAll = False
            MsgBox("Invalid Name.")
        End If
        Return passAll
    End Function

    Private Sub WriteData()
        Dim dbBillingInfo As New renveNix.DBGetSetCustomers(PublicConnectionString)
        ' The discounts go through Val, so "12abc" is sent as 12 and a blank box as 0. The two
        ' check boxes are passed as CheckState values, not Booleans.
        dbBillingInfo.WriteBillingData( _
            frmMain.intCustomerID, _
            txtBillName.Text, _
            txtBillStreet.Text, _
            txtAccountNumber.Text, _
            txtTaxExemptID.Text, _
            txtBillCity.Text, _
            txtBillState.Text, _
            txtBillPostalCode.Text, _
            txtBillAttention.Text, _
            cmbPartsMarkup.Text, _
            cmbLaborRate.Text, _
            Val(txtPartsDiscount.Text), _
            Val(txtLaborDiscount.Text), _
            Val(txtOtherDiscount.Text), _
            txtTerms.Text, _
            chkTaxExempt.CheckState, _
            chkUseBillingInformation.CheckState)
    End Sub

    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' If validation fails, nothing is written and the form stays open.
        If PassValidations() Then
            Call WriteData()
            Dim strReadAllTemp As String = "select ID, FullName, CompanyName, ContactPhone from CustomersMain order by SortName"
            ' Every open main form reloads its grid with all customers sorted by SortName, so the
            ' edited name appears at once.
            For Each openForm As Form In Application.OpenForms
                If TypeOf openForm Is frmMain Then
                    CType(openForm, frmMain).FillDataGrid(strReadAllTemp)
                End If
            Next
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Hides the save button, leaving the form read-only apart from Close.
    ''' </summary>
    Private Sub RemoveFromCustomersModControls()
        btnSaveAndClose.Visible = False
    End Sub
    Private Sub ValidateSecurity()
        ' When login validation is off, the save button keeps its current state, which is visible
        ' and not disabled by this method.
        If PublicValidateLogin = False Then Exit Sub
        Dim sysafenSecurity As New renveNix.Security(PublicConnectionString)
        ' Saving is allowed only if the user's rights permit modifying the "Customers" area.
        Dim blnAllowModify As Boolean = sysafenSecurity.AllowModify("Customers", PublicLoginID)

        If blnAllowModify = True Then
            btnSaveAndClose.Enabled = True
        Else
            btnSaveAndClose.Enabled = False
        End If

    End Sub

    Private Sub txtPartsDiscount_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartsDiscount.LostFocus
        ' This rounds on leaving the box, so decimals can be typed first. Math.Round rounds
        ' halves to even: "2.5" gives 2 and "3.5" gives 4. Text with no leading number gives 0.
        txtPartsDiscount.Text = Math.Round(Val(txtPartsDiscount.Text))
    End Sub

    Private Sub txtLaborDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLaborDiscount.LostFocus
        ' This uses the same rounding on leaving the box as the parts discount.
        txtLaborDiscount.Text = Math.Round(Val(txtLaborDiscount.Text))
    End Sub

    Private Sub txtLaborDiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLaborDiscount.TextChanged

    End Sub

    Private Sub txtOtherDisc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherDiscount.LostFocus
        ' This uses the same rounding on leaving the box as the parts discount.
        txtOtherDiscount.Text = Math.Round(Val(txtOtherDiscount.Text))
    End Sub
    Private Sub txtOtherDisc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOtherDiscount.TextChanged

    End Sub

    ''' <summary>
    ''' Only pricing and the tax-exempt check box are locked. The address, account, tax-exempt ID
    ''' and terms fields stay editable.
    ''' </summary>
    Private Sub ExpressDisables()
        txtPartsDiscount.Enabled = False
        txtLaborDiscount.Enabled = False
        lblPartsDiscount.Enabled = False
        lblLaborDiscount.Enabled = False
        txtOtherDiscount.Enabled = False
        cmbPartsMarkup.Enabled = False
        cmbLaborRate.Enabled = False
        lblPartsMarkup.Enabled = False
        lblLaborRate.Enabled = False
        chkTaxExempt.Enabled = False
        lblOtherDiscount.Enabled = False
    End Sub

    Private Sub btnFullNameDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ShowDialog blocks this form until the defaults form closes.
        Dim frmDef As New frmFullNameDefaults
        frmDef.ShowDialog()
    End Sub

End Class
