''' <summary>
''' Edits the main business settings stored in the SettingsMain table and one user setting, and
''' serves as a hub that opens modal dialogs for the other settings areas. On Load, ReadData fills
''' the controls through DBGetSetSettings, and SetSoftwareTypeDisables then locks controls for some
''' software types, overriding part of what was loaded. Save and Close runs Validations, may pass
''' the business name to ActivationChecks, and then WriteData sends two UPDATE statements built from
''' the controls and saves My.Settings before the form closes. Fields such as intTimeOffColor and
''' strReadValidateLogin carry values from ReadData to WriteData, so columns the form does not show
''' are written back with their loaded or refreshed values.
''' </summary>
Public Class frmMain2

    ''' <summary>
    ''' Used only by the business-name LostFocus handler to reformat what the user typed.
    ''' </summary>
    Dim FormattingProcs As New renveNix.FormattingProcs
    ''' <summary>
    ''' Scratch buffer shared by WriteData and ChangeCustomerMarkups. Each builds a complete
    ''' statement in it before running it, so no text carries over from one call to the next.
    ''' </summary>
    Dim strSQL As String
    Dim strLaborRateName1 As String
    Dim strLaborRateName2 As String
    Dim strLaborRateName3 As String
    Dim strLaborRateName4 As String
    Dim strLaborRateName5 As String
    Dim strPartMarkupName1 As String
    Dim strPartMarkupName2 As String
    Dim strPartMarkupName3 As String
    Dim strPartMarkupName4 As String
    Dim strPartMarkupName5 As String
    ''' <summary>
    ''' Filled by ReadData and written back as the ValidateLogin column by WriteData. The form has
    ''' no control for it.
    ''' </summary>
    Dim strReadValidateLogin As String
    Dim booPassValidations As Boolean
    Dim booRestart As Boolean
    Dim booClickedGrid As Boolean
    ''' <summary>
    ''' Shared, so every instance of the form sees one value.
    ''' </summary>
    Public Shared strMainImageName As String
    Dim intMaintSchedServiceID As Integer
    ''' <summary>
    ''' Loaded in ReadData, reloaded after the scheduling dialog closes, and written back in
    ''' WriteData's second UPDATE.
    ''' </summary>
    Dim intTimeOffColor As Integer
    'interface

    'every property variable must have an underlying variable named: _ + property name
    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
    Private _ConnectionString As String

    Private Property SoftwareType() As Integer
        Get
            Return _SoftwareType
        End Get
        Set(ByVal value As Integer)
            _SoftwareType = value
        End Set
    End Property
    ''' <summary>
    ''' SoftwareType 10 or 15 makes SetSoftwareTypeDisables lock many controls. The value is also
    ''' passed to several child dialogs.
    ''' </summary>
    Private _SoftwareType As Integer

    Private Property AppInitials() As String
        Get
            Return _AppInitials
        End Get
        Set(ByVal value As String)
            _AppInitials = value
        End Set
    End Property
    ''' <summary>
    ''' Also names the icon file loaded in SetFormProperties, and is passed to most child dialogs.
    ''' </summary>
    Private _AppInitials As String

    Private Property AppEnumID() As Integer
        Get
            Return _AppEnumID
        End Get
        Set(ByVal value As Integer)
            _AppEnumID = value
        End Set
    End Property
    ''' <summary>
    ''' Compared with Enums.ApplicationName.EquipmentRepair on Load to hide the labor import button.
    ''' </summary>
    Private _AppEnumID As Integer

    Private Property LoginID() As String
        Get
            Return _LoginID
        End Get
        Set(ByVal value As String)
            _LoginID = value
        End Set
    End Property
    ''' <summary>
    ''' Passed on only to the maintenance scheduling dialog.
    ''' </summary>
    Private _LoginID As String
    '

    Sub New(ByVal classConnectionString As String, ByVal classSoftwareType As Integer, ByVal classAppInitials As String, ByVal classAppEnumID As Integer, ByVal classLoginID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.ConnectionString = classConnectionString
        ' These five values must be set before Load runs, because ReadData needs ConnectionString
        ' and the Load steps that follow read SoftwareType, AppEnumID and AppInitials.
        Me.SoftwareType = classSoftwareType
        Me.AppInitials = classAppInitials
        Me.AppEnumID = classAppEnumID
        Me.LoginID = classLoginID

    End Sub


    Private Sub frmMain2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Pressing Escape clicks btnClose, which closes the form without saving anything.
        Me.CancelButton = btnClose
        PopulateCombos()
        ' ReadData must come before the empty-name check, which tests the text ReadData loaded. It
        ' must also come before SetSoftwareTypeDisables, which overrides some of the loaded
        ' values.
        ReadData()
        If txtBusinessName.Text.Trim = String.Empty Then
            MsgBox("Please enter your business information, then click the Save and Close button.")
        End If
        If Me.AppEnumID = renveNix.Enums.ApplicationName.EquipmentRepair Then
            ' Visible is set here, while SetSoftwareTypeDisables changes only Enabled, so for
            ' EquipmentRepair the button stays hidden whatever the software type.
            btnSetupLaborImport.Visible = False
        End If
        SetFormProperties()
        SetSoftwareTypeDisables()
    End Sub

    Private Sub SetFormProperties()
        ' The Try swallows any exception, so a missing or unreadable icon file leaves the default
        ' icon. The icon is the last step, so the border and colour settings are already in place
        ' when it fails.
        Try
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            'for simplicity sake, use the appInitials for the icon file name so AutomotivePRO.ico becomes AP.ico.  If we need additional icons for something 
            'then set the icon name globally when show the form.
            Me.Icon = New System.Drawing.Icon(Me.AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PopulateCombos()

    End Sub

    Private Sub ReadData()
        Dim classGS As New renveNix.DBGetSetSettings(ConnectionString)
        Dim classEnums As New renveNix.Enums

        ' These text boxes are later written back by the first UPDATE in WriteData, each through
        ' SqlText.
        txtBusinessName.Text = classGS.BusinessName
        txtStreet.Text = classGS.Street
        txtCity.Text = classGS.City
        txtState.Text = classGS.State
        txtPostalCode.Text = classGS.PostalCode
        txtPhone.Text = classGS.Phone
        txtEmail.Text = classGS.EmailAddress
        txtSMTP.Text = classGS.SMTPHost
        txtEmailPassword.Text = classGS.EmailPassword
        txtAutoBackupLocation.Text = classGS.AutoBackupLocation
        chkPrintInvoices.Checked = classGS.PrintInvoices


        ' Checkboxes and radios are only ever set to True here and never cleared, so a False value
        ' leaves whatever state the designer gave the control.
        If classGS.UpdateInventory = True Then
            chkUpdateInventory.Checked = True
        End If

        If classGS.PrintPartCondition = True Then
            chkPrintPartCondition.Checked = classGS.PrintPartCondition
        End If

        ' The markup and labor-rate names are kept only in fields. This form has no controls for
        ' them; those settings are edited in the frmMarkups and frmLaborRates dialogs.
        strPartMarkupName1 = classGS.Markup1Name
        strPartMarkupName2 = classGS.Markup2Name
        strPartMarkupName3 = classGS.Markup3Name
        strPartMarkupName4 = classGS.Markup4Name
        strPartMarkupName5 = classGS.Markup5Name

        strLaborRateName1 = classGS.LaborRate1Name
        strLaborRateName2 = classGS.LaborRate2Name
        strLaborRateName3 = classGS.LaborRate3Name
        strLaborRateName4 = classGS.LaborRate4Name
        strLaborRateName5 = classGS.LaborRate5Name

        txtEstInvHeader1.Text = classGS.EstInvHeader1
        txtEstInvHeader2.Text = classGS.EstInvHeader2
        txtEstInvHeader3.Text = classGS.EstInvHeader3

        If classGS.UseCategories = True Then
            chkUseCategories.Checked = True
        End If

        strReadValidateLogin = classGS.ValidateLogin

        intTimeOffColor = classGS.TimeOffColor

        ' The DBNull test runs first, so a null column leaves the checkbox as designed instead of
        ' being compared with True.
        If IsDBNull(classGS.DoNotPrePopulatePartsLists) = False Then
            If classGS.DoNotPrePopulatePartsLists = True Then
                chkDoNotPrePopulatePartsLists.Checked = True
            End If
        End If

        If IsDBNull(classGS.AutoAddNonInventoriedItems) = False Then
            If classGS.AutoAddNonInventoriedItems = True Then
                chkAutoAddNonInventoriedItems.Checked = True
            End If
        End If

        ' Null selects the first/last-name radio. A stored True selects the company-name radio,
        ' and a stored False sets neither, leaving the designer default.
        If IsDBNull(classGS.CompanyNameDefault) = False Then
            If classGS.CompanyNameDefault = True Then
                radDefaultToCompanyName.Checked = True
            End If
        Else
            radDefaultToFirstLastName.Checked = True
        End If

        ' This option comes from the application's user settings, not from SettingsMain, so it
        ' belongs to the local user and machine rather than the shared database.
        If My.Settings.USBCashDrawer = True Then
            chkUSBCashDrawer.Checked = True
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a quoted SQL literal; for example,
    ''' Bob's Garage becomes 'Bob''s Garage'. Nothing passes through unchanged, which is what each
    ''' caller then concatenates.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return value
        End If
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Writes the form in two UPDATE statements on one RunSql instance, then saves the per-user
    ''' cash drawer option. Neither statement has a WHERE clause, so every row of SettingsMain
    ''' receives the values.
    ''' </summary>
    Private Sub WriteData()

        Dim classEnums As New renveNix.Enums
        Dim intPrintPartCondition As Integer
        Dim intAutoAddNonInventoriedItems As Integer
        Dim intCompanyOrLastOrder As Integer
        Dim intDatePrintFormat As Integer
        Dim intDoNotPrePopulatePartsLists As Integer = 0
        Dim intUseCategories As Integer
        Dim strTemp As String
        Dim strTemp2 As String
        Dim runsqlGS As renveNix.RunSql

        intDatePrintFormat = 0
        If radDatePrintDMY.Checked = True Then
            intDatePrintFormat = 1
        End If

        If chkPrintPartCondition.Checked = True Then
            intPrintPartCondition = 1
        Else
            intPrintPartCondition = 0
        End If

        If chkDoNotPrePopulatePartsLists.Checked = True Then
            intDoNotPrePopulatePartsLists = 1
        End If

        ' The Culture column is always written as en-US, whatever the user entered.
        Dim strCultureCode As String = "en-US"
        strSQL = "Update SettingsMain SET "

        ' Every free-text field goes through SqlText before being wrapped in quotes. Numeric and
        ' flag columns in the second statement are concatenated bare.
        strSQL = strSQL + "BusinessName='" & SqlText(txtBusinessName.Text) & "', "
        strSQL = strSQL + "Street='" & SqlText(txtStreet.Text) & "', "
        strSQL = strSQL + "City='" & SqlText(txtCity.Text) & "', "
        strSQL = strSQL + "State='" & SqlText(txtState.Text) & "', "
        strSQL = strSQL + "PostalCode='" & SqlText(txtPostalCode.Text) & "', "
        strSQL = strSQL + "Phone='" & SqlText(txtPhone.Text) & "', "
        strSQL = strSQL + "EmailAddress='" & SqlText(txtEmail.Text) & "', "
        strSQL = strSQL + "SMTPHost='" & SqlText(txtSMTP.Text) & "', "
        strSQL = strSQL + "EmailPassword='" & SqlText(txtEmailPassword.Text) & "', "
        strSQL = strSQL + "AutoBackupLocation='" & SqlText(txtAutoBackupLocation.Text) & "',"
        strSQL = strSQL + "Culture='" & strCultureCode & "'"

        runsqlGS = New renveNix.RunSql(ConnectionString)
        ' The second argument is a caller label built from the form name and method name, for
        ' example frmMain2:WriteData.
        runsqlGS.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

        ' ValidateLogin is written back as ReadData read it; SchedulingProvider is stored empty.
        strTemp = strReadValidateLogin
        strTemp2 = String.Empty
        intDatePrintFormat = 0
        If radDatePrintDMY.Checked = True Then
            intDatePrintFormat = 1
        End If

        If chkPrintPartCondition.Checked = True Then
            intPrintPartCondition = 1
        Else
            intPrintPartCondition = 0
        End If

        ' intAutoAddNonInventoriedItems is never explicitly set to 0, so an unchecked box relies
        ' on the Integer local starting at 0.
        If chkAutoAddNonInventoriedItems.Checked = True Then
            intAutoAddNonInventoriedItems = 1
        End If

        ' Stores 1 for the company-name radio and 0 otherwise. A null read in ReadData therefore
        ' comes back as 0 after the next save, and later loads then set neither radio.
        intCompanyOrLastOrder = 0
        If radDefaultToCompanyName.Checked = True Then
            intCompanyOrLastOrder = 1
        End If

        strSQL = "Update SettingsMain SET "
        strSQL = strSQL & "PrintPartCondition=" & intPrintPartCondition & ", "
        ' Concatenating a CheckState writes its numeric value: Unchecked gives 0, Checked gives 1
        ' and Indeterminate gives 2.
        strSQL = strSQL & "PrintInvoices=" & chkPrintInvoices.CheckState & ", "

        strSQL = strSQL & "UpdateInventory=" & chkUpdateInventory.CheckState & ","

        strSQL = strSQL & "EstInvHeader1='" & SqlText(txtEstInvHeader1.Text) & "',"
        strSQL = strSQL & "EstInvHeader2='" & SqlText(txtEstInvHeader2.Text) & "',"
        strSQL = strSQL & "EstInvHeader3='" & SqlText(txtEstInvHeader3.Text) & "',"
        strSQL = strSQL & "ValidateLogin='" & strTemp & "',"
        strSQL = strSQL & "UseCategories=" & chkUseCategories.CheckState & ","
        ' Uses the value reloaded after the scheduling dialog, if that dialog was opened, so a
        ' colour stored there is not replaced by the one read at load.
        strSQL = strSQL & "TimeOffColor=" & intTimeOffColor & ","
        strSQL = strSQL & "SchedulingProvider='" & strTemp2 & "',"
        strSQL = strSQL & "DoNotPrePopulatePartsLists=" & intDoNotPrePopulatePartsLists & ","
        strSQL = strSQL & "AutoAddNonInventoriedItems=" & intAutoAddNonInventoriedItems & ","
        strSQL = strSQL & "CompanyNameDefault=" & intCompanyOrLastOrder

        runsqlGS.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

        ' Save is needed to persist the change beyond this run of the application; assigning the
        ' property alone is not enough.
        My.Settings.USBCashDrawer = chkUSBCashDrawer.CheckState
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' The order is validate, then the activation write, then WriteData, then close. An early Exit
    ''' Sub leaves the form open with nothing written.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Validations()
        If Me.booPassValidations = False Then
            Exit Sub
        End If
        Dim classActivationChecks As New renveNix.ActivationChecks
        Dim dbGetSetActivations2 As New renveNix.DBGetSetSettings2(Me.ConnectionString)

        ' The business name goes to ActivationChecks only when LD2 is anything other than the
        ' exact lower-case text trial. WriteData always runs afterwards.
        If dbGetSetActivations2.LD2 <> "trial" Then
            classActivationChecks.WriteBusinessName(txtBusinessName.Text, Me.ConnectionString)
        End If
        WriteData()

        Me.Close()
    End Sub

    Private Sub Validations()
        ' Sets the flag to True with no checks, so Save and Close always goes on to write.
        booPassValidations = True
    End Sub

    ''' <summary>
    ''' Renames a markup on every customer row whose PartMarkup equals the old name. Both names are
    ''' escaped, and a name that matches no rows changes nothing.
    ''' </summary>
    Private Sub ChangeCustomerMarkups(ByVal OldPartMarkupName As String, ByVal NewPartMarkupName As String)

        strSQL = "Update CustomersMain SET PartMarkup='" & SqlText(NewPartMarkupName) & "' where PartMarkup='" & SqlText(OldPartMarkupName) & "'"

        Dim myRunSql As New renveNix.RunSql(Me.ConnectionString)
        myRunSql.RunQuery(strSQL, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub


    Private Sub btnSetupTaxation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetupTaxation.Click
        Dim classSetupTaxation As New frmTaxationSettings(Me.ConnectionString, Me.AppInitials)
        classSetupTaxation.ShowDialog()
    End Sub

    Private Sub btnFooterEstimate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim classFooters As New frmFooters(renveNix.Enums.FooterTypes.Estimate, Me.ConnectionString, Me.AppInitials)
        classFooters.ShowDialog()
    End Sub

    Private Sub btnFooterRepairOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim classFooters As New frmFooters(renveNix.Enums.FooterTypes.RepairOrder, Me.ConnectionString, Me.AppInitials)
        classFooters.ShowDialog()
    End Sub

    Private Sub btnFooterRepairOrder2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim classFooters As New frmFooters(renveNix.Enums.FooterTypes.RepairOrder2, Me.ConnectionString, Me.AppInitials)
        classFooters.ShowDialog()
    End Sub

    Private Sub btnFooterInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFooterInvoice.Click
        Dim classFooters As New frmFooters(renveNix.Enums.FooterTypes.Invoice, Me.ConnectionString, Me.AppInitials)
        classFooters.ShowDialog()

    End Sub

    Private Sub btnFooterPayReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim classFooter As New frmFooters(renveNix.Enums.FooterTypes.PayReceipt, Me.ConnectionString, Me.AppInitials)
        classFooter.ShowDialog()
    End Sub


    Private Sub btnFooterReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Passes a bare integer as the footer type, where the other footer handlers pass a named
        ' FooterTypes value.
        Dim classFooter As New frmFooters(5, Me.ConnectionString, Me.AppInitials)
        classFooter.ShowDialog()
    End Sub

    Private Sub btnLogos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogos.Click
        Dim classSetupLogos As New frmLogos(Me.AppInitials, Me.ConnectionString)
        classSetupLogos.ShowDialog()
    End Sub



    Private Sub btnGetPathToData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub


    Private Sub txtBusinessName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBusinessName.LostFocus
        txtBusinessName.Text = FormattingProcs.FormatBusinessName(txtBusinessName.Text)
        ' Fires on every loss of focus, not only after an edit, and runs after FormatBusinessName
        ' has already rewritten the text.
        MsgBox("Make sure to enter your correct business name.  Once it has been saved, it cannot be changed.")
    End Sub


    ''' <summary>
    ''' This handler carries the Handles clause for btnFooterEstimate. The similar
    ''' btnFooterEstimate_Click above declares no Handles clause.
    ''' </summary>
    Private Sub btnFooterEstimate_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFooterEstimate.Click
        Dim classFooters As New frmFooters(renveNix.Enums.FooterTypes.Estimate, Me.ConnectionString, Me.AppInitials)
        classFooters.ShowDialog()
    End Sub
    Private Sub btnFooterRepairOrder_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim classFooters As New frmFooters(renveNix.Enums.FooterTypes.RepairOrder, Me.ConnectionString, Me.AppInitials)
        classFooters.ShowDialog()

    End Sub



    Private Sub btnTimeClockPayroll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimeClockPayroll.Click
        Dim classForm As New frmTimeClockPayroll(Me.ConnectionString)
        classForm.ShowDialog()
    End Sub

    Private Sub btnAppointmentReminderMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim classApptReminderMsg As New frmApptReminderMessage(Me.ConnectionString)
        classApptReminderMsg.ShowDialog()
    End Sub


    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Desktop as RootFolder limits browsing to the desktop's tree, and SelectedPath gives the
    ''' starting selection. The text box changes only on OK, and the folder is stored only when Save
    ''' and Close runs WriteData.
    ''' </summary>
    Private Sub btnFindAutoBackupLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindAutoBackupLocation.Click
        Dim openDlg As New System.Windows.Forms.FolderBrowserDialog
        With openDlg
            .RootFolder = Environment.SpecialFolder.Desktop
            .SelectedPath = "c:\bbtapps\"
            .Description = "Select the source directory"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.txtAutoBackupLocation.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub btnCustomerStatementFooter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerStatementFooter.Click
        Dim classFooter As New frmFooters(renveNix.Enums.FooterTypes.CustomerStatement, Me.ConnectionString, Me.AppInitials)
        classFooter.ShowDialog()
    End Sub

    Private Sub btnMaintenanceScheduling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaintenanceScheduling.Click
        ' The only dialog that receives LoginID.
        Dim classSetupMaintenanceScheduling As New frmMaintenanceScheduling(Me.ConnectionString, Me.AppInitials, Me.LoginID, Me.SoftwareType)
        classSetupMaintenanceScheduling.ShowDialog()
    End Sub

    Private Sub txtBusinessName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBusinessName.TextChanged

    End Sub

    Private Sub txtLaborRate1PerHourAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnShopSupplies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShopMaterials.Click
        Dim classShopMaterials As New frmShopMaterials(Me.ConnectionString, Me.AppInitials)
        classShopMaterials.ShowDialog()
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPhone.Click

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged


    End Sub


    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnWarrantyInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWarrantyInfo.Click
        Dim classWarrantyInfo As New frmWarrantyInfo(Me.ConnectionString, Me.AppInitials)
        classWarrantyInfo.ShowDialog()
    End Sub

    Private Sub btnInvoiceSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvoiceSettings.Click
        Dim classInvoice As New frmInvoice(Me.ConnectionString, Me.AppInitials)
        classInvoice.ShowDialog()
    End Sub

    Private Sub btnSettingsLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub btnSettingsScheduling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettingsScheduling.Click
        Dim classScheduling As New frmScheduling(Me.ConnectionString, Me.AppInitials)
        classScheduling.ShowDialog()
        ' Reloads the colour after the modal scheduling dialog closes, so WriteData saves the
        ' current stored value rather than the one read on Load.
        intTimeOffColor = New renveNix.DBGetSetSettings(Me.ConnectionString).TimeOffColor
    End Sub

    Private Sub btnToolTips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToolTips.Click
        Dim classToolTips As New frmToolTips(Me.ConnectionString, Me.AppInitials)
        classToolTips.ShowDialog()
    End Sub

    Private Sub SetSoftwareTypeDisables()
        ' Runs after ReadData, so forcing chkUseCategories off here means WriteData saves
        ' UseCategories as 0 for these software types. The other disabled checkboxes keep their
        ' loaded values and are saved unchanged.
        If Me.SoftwareType = 10 Or Me.SoftwareType = 15 Then

            btnSettingsScheduling.Enabled = False
            'set this to be enabled only if the Scheduling app is being used
            chkUseCategories.Checked = False
            chkUseCategories.Enabled = False

            btnFooterEstimate.Enabled = False
            btnMaintenanceScheduling.Enabled = False
            btnTimeClockPayroll.Enabled = False
            btnShopMaterials.Enabled = False
            btnWarrantyInfo.Enabled = False

            btnSetupLaborImport.Enabled = False
            btnMaintenanceScheduling.Enabled = False

            chkDoNotPrePopulatePartsLists.Enabled = False
            chkAutoAddNonInventoriedItems.Enabled = False
            ' Disabling the box does not change its checked state, so WriteData still saves the
            ' loaded cash drawer option for these types.
            chkUSBCashDrawer.Enabled = False

            btnCustomerStatementFooter.Enabled = False

        End If


    End Sub

    Private Sub btnLaborRates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLaborRates.Click
        ' The labor rate, part location, markup and order number dialogs all receive SoftwareType
        ' in addition to the connection and initials.
        Dim classSetupLaborRates As New frmLaborRates(Me.ConnectionString, Me.AppInitials, Me.SoftwareType)
        classSetupLaborRates.ShowDialog()
    End Sub

    Private Sub btnPartLocations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPartLocations.Click
        Dim classSetupPartLocations As New frmPartLocations(Me.ConnectionString, Me.AppInitials, Me.SoftwareType)
        classSetupPartLocations.ShowDialog()
    End Sub

    Private Sub btnMarkups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMarkups.Click
        Dim classSetupMarkups As New frmMarkups(Me.ConnectionString, Me.AppInitials, Me.SoftwareType)
        classSetupMarkups.ShowDialog()
    End Sub

    Private Sub btnOrderNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrderNumbers.Click
        Dim classSetupOrderNumbers As New frmOrderNumbers(Me.ConnectionString, Me.AppInitials, Me.SoftwareType)
        classSetupOrderNumbers.ShowDialog()
    End Sub

    Private Sub btnSetupLaborImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetupLaborImport.Click
        ' Under EquipmentRepair this button is hidden on Load, so this handler cannot be reached
        ' from the form in that case.
        Dim classSetupLaborImport As New frmLaborImport(Me.ConnectionString, Me.AppInitials)
        classSetupLaborImport.ShowDialog()
    End Sub
End Class
