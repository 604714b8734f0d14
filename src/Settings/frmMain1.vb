' A settings window that loads business details and scheduling and inventory options from the
' SettingsMain table, lets the user edit them, and writes them back. Loading runs PopulateCombos,
' then ReadData, then the lite-mode disables for SoftwareType 10, then SetFormProperties. Saving
' runs Validations, then WriteData, then either closes the form or, when booRestart is set, shows
' a restart message and stays open. Several buttons open separate settings dialogs and pass them
' the connection string and app initials. The time-off color is shared state: ReadData, the color
' picker, the scheduling dialog and WriteData all read or replace intTimeOffColor.
Imports System.Drawing.Printing


Public Class frmMain1
    ''' <summary>
    ''' Set once by the constructor and reused by every database call and child dialog on this form.
    ''' </summary>
    Private Property ConnectionString As String
    Private Property SoftwareType As Integer
    Private Property AppInitials As String
    Private Property AppEnumID As Integer
    Private Property LoginID As String
    Private strSQL As String
    Dim strLaborRateName1, strLaborRateName2, strLaborRateName3 As String
    Public strMainImageName As String
    ''' <summary>
    ''' booPassValidations is set by Validations and checked before saving; booRestart decides
    ''' whether saving ends by closing the form or by showing the restart message.
    ''' </summary>
    Dim booPassValidations, booRestart As Boolean
    Public strFooterType As String
    ''' <summary>
    ''' An ARGB integer from Color.ToArgb; for example, opaque red is stored as -65536.
    ''' </summary>
    Dim intTimeOffColor As Integer
    ''' <summary>
    ''' A snapshot taken in ReadData, so WriteData can tell whether existing appointments need
    ''' recoloring.
    ''' </summary>
    Dim intOriginalTimeOffColor As Integer

    Public Sub New(ByVal classConnectionString As String, ByVal classSoftwareType As Integer, ByVal classAppInitials As String, ByVal classAppEnumID As Integer, ByVal classLoginID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        SoftwareType = classSoftwareType
        AppInitials = classAppInitials
        AppEnumID = classAppEnumID
        LoginID = classLoginID
    End Sub


    Private Sub frmMain1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose
        PopulateCombos()
        ReadData()
        ' SoftwareType 10 gets LiteDisables after ReadData, so the loyalty-points box always ends
        ' up unchecked and disabled for it.
        If SoftwareType = 10 Then LiteDisables()
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file is looked up relative to the working directory. If it is missing, the
            ' Catch swallows the error and the form still opens, only without the icon.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
            'Ignore Setting these Values
        End Try
    End Sub

    Private Sub ReadData()
        ' One settings object built from the connection string supplies every value copied into
        ' the controls below.
        Dim clsDBGetSetSettings1 As New renveNix.DBGetSetSettings(ConnectionString)

        txtBusinessName.Text = clsDBGetSetSettings1.BusinessName
        txtStreet.Text = clsDBGetSetSettings1.Street
        txtCity.Text = clsDBGetSetSettings1.City
        txtState.Text = clsDBGetSetSettings1.State
        txtPostalCode.Text = clsDBGetSetSettings1.PostalCode
        txtPhone.Text = clsDBGetSetSettings1.Phone
        txtFax.Text = clsDBGetSetSettings1.Fax
        ' Assigning Value raises numRoundingDecimalPlaces_ValueChanged, which forces the value
        ' into the range 2 to 5.
        numRoundingDecimalPlaces.Value = clsDBGetSetSettings1.RoundingDecimalPlaces

        txtAutoBackupLocation.Text = clsDBGetSetSettings1.AutoBackupLocation

        txtCurrentPayReceiptNumber.Text = clsDBGetSetSettings1.CurrentPayReceiptNumber
        txtCurrentReturnNumber.Text = clsDBGetSetSettings1.CurrentReturnNumber
        chkUpdateInventory.Checked = clsDBGetSetSettings1.UpdateInventory

        ' These boxes are only ever set to checked here; when the stored value is False, the
        ' designer default stays.
        If clsDBGetSetSettings1.AutoCreateSalesTickets = True Then chkAutoCreateSalesTickets.Checked = True

        txtCurrentSalesTicketNumber.Text = clsDBGetSetSettings1.CurrentSalesTicketNumber

        If clsDBGetSetSettings1.UseEmployeeSchedule = True Then chkUseEmployeeSchedule.Checked = True

        intTimeOffColor = clsDBGetSetSettings1.TimeOffColor
        intOriginalTimeOffColor = intTimeOffColor

        ' The stored flag may come back as DBNull, and only a true, non-null value checks the box.
        If Not IsDBNull(clsDBGetSetSettings1.ColorDayOff) Then
            If clsDBGetSetSettings1.ColorDayOff = True Then chkColorDayOff.Checked = True
        End If
        If Not IsDBNull(clsDBGetSetSettings1.ColorTimeOff) Then
            If clsDBGetSetSettings1.ColorTimeOff = True Then chkColorTimeOff.Checked = True
        End If
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value fits inside a quoted SQL literal; for example,
    ''' O'Brien becomes O''Brien.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    Private Sub WriteData()
        Dim CustomerListsTinyInt As Integer = 0
        Dim NumberTrackingTinyInt As Integer = 0
        If chkPrePopulateCustomerLists.Checked = True Then CustomerListsTinyInt = 1
        If chkProcessCreditCards.Checked = True Then NumberTrackingTinyInt = 1

        Dim Start As String = "8:00 AM"
        Dim Ends As String = "6:00 PM"

        ' The UPDATE statements have no WHERE clause, so each one changes every row of
        ' SettingsMain.
        strSQL = "Update SettingsMain SET "

        strSQL = strSQL & "BusinessName='" & SqlText(txtBusinessName.Text) & "', "
        strSQL = strSQL & "Street='" & SqlText(txtStreet.Text) & "', "
        strSQL = strSQL & "City='" & SqlText(txtCity.Text) & "', "
        strSQL = strSQL & "State='" & SqlText(txtState.Text) & "', "
        strSQL = strSQL & "PostalCode='" & SqlText(txtPostalCode.Text) & "', "
        strSQL = strSQL & "Phone='" & SqlText(txtPhone.Text) & "', "
        strSQL = strSQL & "Fax='" & SqlText(txtFax.Text) & "', "
        ' The Decimal value is written unquoted as a number.
        strSQL = strSQL & "RoundingDecimalPlaces=" & numRoundingDecimalPlaces.Value & ", "
        strSQL = strSQL & "MainImageName='" & SqlText(strMainImageName) & "',"
        strSQL = strSQL & "AutoBackupLocation='" & SqlText(txtAutoBackupLocation.Text) & "'"
        Dim clsDataIn As New renveNix.RunSql(ConnectionString)
        ' The second argument labels the query with the form's Name and the current method name,
        ' joined by a colon.
        clsDataIn.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

        strSQL = "Update SettingsMain SET "
        strSQL = strSQL & "TimeOffColor=" & intTimeOffColor & ""

        clsDataIn.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

        strSQL = "Update SettingsMain SET "
        If chkColorDayOff.Checked = True Then
            strSQL = strSQL & "ColorDayOff=True"
        Else
            strSQL = strSQL & "ColorDayOff=False"
        End If
        ' Concatenating a Boolean yields True or False, which matches the literals written for
        ' ColorDayOff.
        strSQL = strSQL & ", ColorTimeOff=" & chkColorTimeOff.Checked
        strSQL = strSQL & ", UpdateInventory=" & chkUpdateInventory.Checked
        strSQL = strSQL & ", UseEmployeeSchedule=" & chkUseEmployeeSchedule.Checked

        clsDataIn.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' Existing Time Off appointments are recolored only when the color differs from its
        ' load-time value. For example, -65536 at load and -16776961 (blue) now triggers the
        ' update.
        If intOriginalTimeOffColor <> intTimeOffColor Then
            ' The log tag is written out by hand here, but it matches what the other calls build
            ' from GetCurrentMethod.
            clsDataIn.RunQuery("Update AppointmentsMain SET CellColor=" & intTimeOffColor & " where CustomerName='Time Off'", Me.Name & ":WriteData")
        End If

    End Sub

    ''' <summary>
    ''' WriteData runs only when Validations leaves booPassValidations True.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Validations()
        If booPassValidations = False Then Exit Sub
        WriteData()

        ' With booRestart set, the data has already been saved and the form stays open after the
        ' message.
        If booRestart = True Then
            MsgBox("Changed Options require you to restart the application to apply new settings." & vbCrLf & "Please shut down, then restart this Application.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Currently always passes; any check added here must set booPassValidations to False to block
    ''' the save.
    ''' </summary>
    Private Sub Validations()
        booPassValidations = True
    End Sub

    Private Sub ChangeCustomerLaborRates(ByVal OldLaborRateName As String, ByVal NewLaborRateName As String)


        ' Renames the rate on every customer whose LaborRate exactly equals the old name. An empty
        ' old name matches customers with an empty LaborRate.
        strSQL = "Update CustomersMain SET LaborRate='" & SqlText(NewLaborRateName) & "' where LaborRate='" & SqlText(OldLaborRateName) & "'"

        Dim clsDataIn As New renveNix.RunSql(ConnectionString)
        clsDataIn.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Private Sub ChangeCustomerMarkups(ByVal OldPartMarkupName As String, ByVal NewPartMarkupName As String)


        ' Works the same way as ChangeCustomerLaborRates, but on the PartMarkup column.
        strSQL = "Update CustomersMain SET PartMarkup='" & SqlText(NewPartMarkupName) & "' where PartMarkup='" & SqlText(OldPartMarkupName) & "'"

        Dim clsDataIn As New renveNix.RunSql(ConnectionString)
        clsDataIn.RunQuery(strSQL, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Private Sub btnSetupTaxation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetupTaxation.Click
        Dim frmTaxation1 As New frmTaxationSettings(ConnectionString, AppInitials)
        frmTaxation1.ShowDialog()
    End Sub

    Private Sub btnLogos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub


    Private Sub btnGetPathToData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub


    ''' <summary>
    ''' Setting Value inside this handler raises it once more. The second pass finds the value in
    ''' range and stops, so a 1 becomes 2 and a 7 becomes 5.
    ''' </summary>
    Private Sub numRoundingDecimalPlaces_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numRoundingDecimalPlaces.ValueChanged
        If numRoundingDecimalPlaces.Value < 2 Then numRoundingDecimalPlaces.Value = 2
        If numRoundingDecimalPlaces.Value > 5 Then numRoundingDecimalPlaces.Value = 5
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnOnlineOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub btnTextMessageSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextMessageSettings.Click
        ' Opened with Show rather than ShowDialog, so this settings form stays usable while the
        ' text-messaging window is open.
        Dim Main As New frmTextMessaging(ConnectionString, AppInitials, AppEnumID, LoginID)
        Main.Show()
    End Sub


    Private Sub PopulateCombos()
        ' Each list is cleared before it is filled, so calling PopulateCombos again does not add
        ' duplicate entries.
        cmbFirstDayOfWeek.Items.Clear()

        cmbFirstDayOfWeek.Items.Add("Sunday")
        cmbFirstDayOfWeek.Items.Add("Monday")
        cmbFirstDayOfWeek.Items.Add("Tuesday")
        cmbFirstDayOfWeek.Items.Add("Wednesday")
        cmbFirstDayOfWeek.Items.Add("Thursday")
        cmbFirstDayOfWeek.Items.Add("Friday")
        cmbFirstDayOfWeek.Items.Add("Saturday")

        cmbScreenResolution.Items.Clear()
        cmbScreenResolution.Items.Add("Normal (1024 x 768)")
        cmbScreenResolution.Items.Add("Netbook (1024 x 600)")

        Dim pd As New Printing.PrintDocument
        Dim sDefaultPrinter As String

        sDefaultPrinter = pd.PrinterSettings.PrinterName

        cmbReceiptPrinter.Items.Clear()

        Dim strPrinter As String

        ' InstalledPrinters yields printer names as strings, so each one is added as a plain list
        ' item.
        For Each strPrinter In PrinterSettings.InstalledPrinters
            cmbReceiptPrinter.Items.Add(strPrinter)
        Next

    End Sub


    Private Sub btnFindPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPicture.Click


    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    ''' <summary>
    ''' The chosen color is held only in memory and reaches the database only when Save runs
    ''' WriteData.
    ''' </summary>
    Private Sub btnTimeOffColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorDialog1.ShowDialog()
        intTimeOffColor = ColorDialog1.Color.ToArgb()
    End Sub

    Private Sub btnFooterPayReceipt_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFooterPayReceipt.Click
        ' A modal footer editor for pay receipts; btnReturnFooter opens the same form with the
        ' ReturnFooter type.
        Dim frm1 As New frmFooters(renveNix.Enums.FooterTypes.PayReceipt, ConnectionString, AppInitials)
        frm1.ShowDialog()
    End Sub


    Private Sub LiteDisables()
        ' Clearing Checked as well as disabling the box keeps a loaded true state from staying
        ' visible.
        chkEnableLoyaltyPoints.Enabled = False
        chkEnableLoyaltyPoints.Checked = False
    End Sub


    Private Sub btnEmailSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailSettings.Click
        Dim Main As New frmEmailSettings(ConnectionString, AppInitials)
        Main.ShowDialog()
    End Sub

    ''' <summary>
    ''' The payment-processing settings button is usable only while card processing is checked.
    ''' </summary>
    Private Sub chkProcessCreditCards_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProcessCreditCards.CheckedChanged
        If chkProcessCreditCards.Checked = True Then
            btnPaymentProcessSettings.Enabled = True
        Else
            btnPaymentProcessSettings.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Normalizes the name when the box loses focus: ampersands become "and", apostrophes are
    ''' removed, then the text is trimmed, so " Bob's &amp; Co " becomes "Bobs and Co".
    ''' </summary>
    Private Sub txtBusinessName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBusinessName.LostFocus
        txtBusinessName.Text = Replace(txtBusinessName.Text, "&", "and")
        txtBusinessName.Text = Replace(txtBusinessName.Text, "'", "")
        txtBusinessName.Text = txtBusinessName.Text.Trim
    End Sub

    Private Sub txtBusinessName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBusinessName.TextChanged


    End Sub


    Private Sub btnTimeClockSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimeClockSettings.Click

    End Sub


    Private Sub chkUseEmployeeSchedule_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseEmployeeSchedule.CheckedChanged

    End Sub

    Private Sub btnReturnFooter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturnFooter.Click
        Dim frm1 As New frmFooters(renveNix.Enums.FooterTypes.ReturnFooter, ConnectionString, AppInitials)
        frm1.ShowDialog()
    End Sub


    Private Sub btnApptOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApptOptions.Click
        Dim frm1 As New frmSchedulingOptions(ConnectionString, AppInitials)
        frm1.ShowDialog()
    End Sub

    Private Sub btnFindAutoBackupLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindAutoBackupLocation.Click

        ' The browser opens at a preset folder under the Desktop root, and only an OK result
        ' overwrites the backup path.
        Dim xDialog As New FolderBrowserDialog
        With xDialog
            .RootFolder = System.Environment.SpecialFolder.Desktop
            .SelectedPath = "c:\bbtapps\"
            .Description = "Select the source directory"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.txtAutoBackupLocation.Text = .SelectedPath
            End If
        End With

    End Sub

    Private Sub btnReceiptPrinterFooterSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceiptPrinterFooterSettings.Click

    End Sub

    Private Sub btnPaymentProcessSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaymentProcessSettings.Click

    End Sub

    Private Sub btnLogos_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogos.Click
        ' Returns at once for SoftwareType 10 and does nothing for other types.
        If SoftwareType = 10 Then Exit Sub
    End Sub

    Private Sub btnAdditionalPayReceiptFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdditionalPayReceiptFields.Click

    End Sub

    Private Sub btnReminders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReminders.Click
        Dim frm1 As New Reminders.frmMain(ConnectionString, AppInitials, LoginID)
        frm1.ShowDialog()
    End Sub

    Private Sub btnSchedulingSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchedulingSettings.Click
        Dim Main As New frmScheduling(ConnectionString, AppInitials)
        Main.ShowDialog()
        ' Re-reads TimeOffColor from the database after the modal dialog closes, while
        ' intOriginalTimeOffColor keeps its load-time value. If the stored color now differs,
        ' saving recolors the Time Off appointments.
        intTimeOffColor = New renveNix.DBGetSetSettings(ConnectionString).TimeOffColor
    End Sub
End Class
