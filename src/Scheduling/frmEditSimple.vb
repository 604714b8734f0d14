''' <summary>
''' Dialog that adds or edits one appointment using only a customer, a duration and notes, passing
''' all its working values through public fields on frmMainPage1. On load it clears the shared
''' customer and service fields and fills the duration list. It fills the customer list from
''' CustomersMain, and in Edit mode it copies the stored appointment into the controls and shared
''' fields. The customer combo's selection and focus handlers keep frmMainPage1.intCustomerIDAdd
''' matched to the typed or chosen name, and the duration handler keeps frmMainPage1.intDurationAdd
''' matched to the duration text. Save runs PassValidations and then WriteAppt, which inserts a new
''' record or modifies the clicked one depending on frmMainPage1.strButtonClicked.
''' </summary>
Public Class frmEditSimple

    Private intApptDuration As Integer

    Private Sub frmEditSimple_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        frmMainPage1.intCustomerIDAdd = Nothing
        intApptDuration = 0
        Me.CancelButton = btnClose

        'Set some flags
        InitializeVars()

        Dim objAppIdentity As New renveNix.ApplicationIdentity

        PopulateDuration()
        frmMainPage1.intDurationAdd = 15
        ' Setting the text raises TextChanged, so cmbDuration_SelectedIndexChanged also sets
        ' intDurationAdd and shows "Length:0.25 hrs" (15 / 60).
        Me.cmbDuration.Text = 15

        'Buildup dropdowns
        PopulateCustomerCombo()

        ' Any value other than "Add" is treated as an edit of frmMainPage1.intApptIDClicked, and
        ' WriteAppt branches on the same test.
        If frmMainPage1.strButtonClicked = "Add" Then
            Me.Text = "Add an appointment"

        Else
            Me.Text = "Edit an appointment"
            Me.btnNewClient.Visible = True
            Me.cmbCustomerName.Visible = True

            ' Runs after the default of 15 is set, so the stored length replaces the default.
            ReadData()

        End If

        SetFormProperties()

    End Sub

    ''' <summary>
    ''' Clears the shared customer and five service slots so values left from an earlier use of the
    ''' dialog are not written with this appointment.
    ''' </summary>
    Private Sub InitializeVars()

        frmMainPage1.intCustomerIDAdd = Nothing
        frmMainPage1.strCustomerNameAdd = ""
        frmMainPage1.strContactPhone = ""


        frmMainPage1.intService1IDAdd = Nothing
        frmMainPage1.intService2IDAdd = Nothing
        frmMainPage1.intService3IDAdd = Nothing
        frmMainPage1.intService4IDAdd = Nothing
        frmMainPage1.intService5IDAdd = Nothing

        frmMainPage1.strService1NameAdd = ""
        frmMainPage1.strService2NameAdd = ""
        frmMainPage1.strService3NameAdd = ""
        frmMainPage1.strService4NameAdd = ""
        frmMainPage1.strService5NameAdd = ""

    End Sub

    Private Sub PopulateDuration()

        Me.cmbDuration.Items.Clear()

        ' Sixteen entries, 15 to 240 minutes in quarter-hour steps, so at most four hours.
        For x = 15 To 240 Step 15
            Me.cmbDuration.Items.Add(x)
        Next

    End Sub

    ''' <summary>
    ''' Each item is a VDPair holding the customer ID and the name; the handlers and PassValidations
    ''' cast items back to VDPair to read the ID. If the query fails, the error is logged and the
    ''' list stays empty.
    ''' </summary>
    Public Sub PopulateCustomerCombo()

        'Clear the combo box...
        Me.cmbCustomerName.Items.Clear()

        Dim strCustQuery As String
        strCustQuery = "select ID, FullName from CustomersMain"

        Try
            Dim objGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strCustQuery)

            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                ' Concatenating with "" turns a null FullName into an empty string instead of
                ' failing the conversion.
                Me.cmbCustomerName.Items.Add(New VDPair(dr("ID"), "" & dr("FullName")))
            Next

        Catch ex As Exception
            Dim objErrLog As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            objErrLog.LogError(strAppName, strMethodName, ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Loads the clicked appointment and copies it into the controls; setting cmbDuration.Text also
    ''' raises the duration handler, so intDurationAdd takes the stored length.
    ''' </summary>
    Private Sub ReadData()

        Dim objAppt As New renveNix.DBGetSetAppointments(PublicVars.PublicConnectionString)
        objAppt.GetInfoByID(frmMainPage1.intApptIDClicked)

        frmMainPage1.intCustomerIDAdd = objAppt.CustomerID
        Me.cmbCustomerName.Text = objAppt.CustomerName
        Me.cmbDuration.Text = objAppt.Length
        Me.txtNotes.Text = objAppt.Notes
        ' This form has no service fields, so the record's services are kept for the save.
        frmMainPage1.intServiceCategory1ID = objAppt.ServiceCategoryID
        frmMainPage1.intService1IDAdd = objAppt.Service1ID
        frmMainPage1.strService1NameAdd = objAppt.Service1Name
        frmMainPage1.intService2IDAdd = objAppt.Service2ID
        frmMainPage1.strService2NameAdd = objAppt.Service2Name
        frmMainPage1.intService3IDAdd = objAppt.Service3ID
        frmMainPage1.strService3NameAdd = objAppt.Service3Name
        frmMainPage1.intService4IDAdd = objAppt.Service4ID
        frmMainPage1.strService4NameAdd = objAppt.Service4Name
        frmMainPage1.intService5IDAdd = objAppt.Service5ID
        frmMainPage1.strService5NameAdd = objAppt.Service5Name

    End Sub

    ''' <summary>
    ''' All steps share one Try, and the icon is read last from the working folder as
    ''' PublicAppInitials plus ".ico", so a missing file leaves the earlier settings applied and the
    ''' default icon in place.
    ''' </summary>
    Private Sub SetFormProperties()

        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try

    End Sub

#Region "--Button Clicks--"

    Private Sub btnNewClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewClient.Click

        ' Requires some text because NewCustomerRoutine pre-fills the quick-add form's names from
        ' it.
        If Me.cmbCustomerName.Text <> "" Then
            NewCustomerRoutine()
        Else
            MsgBox("Please enter customer first and last name.", MsgBoxStyle.Information)

        End If

    End Sub

    ''' <summary>
    ''' Parses the typed name into PublicVars before showing frmCustomerQuickAdd modally, so the
    ''' quick-add form can start with those names.
    ''' </summary>
    Private Sub NewCustomerRoutine()

        'Try to load the first and last name from the combo...
        ParseName(Me.cmbCustomerName.Text)

        'Launch the customer add form
        Dim frm As New frmCustomerQuickAdd
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Splits on single spaces: the first word becomes the first name and the second the last name,
    ''' so three words A B C give A and B. A single word makes strParse(1) throw, and the empty
    ''' Catch then leaves PublicLastNameNew as it was, while the first name is already set.
    ''' </summary>
    Private Sub ParseName(ByVal NameToParse As String)

        Try
            Dim strMain As String = NameToParse
            Dim strParse = strMain.Split(" ".ToCharArray())
            PublicVars.PublicFirstNameNew = strParse(0)
            PublicVars.PublicLastNameNew = strParse(1)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmbCustomerName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomerName.LostFocus

        ' Leaving the box empty is allowed here; the save validation rejects it.
        If Trim(Me.cmbCustomerName.Text) = String.Empty Then
            Exit Sub
        End If

        'Does the Customer name contain a fullname?
        Dim intIndex As Integer = InStr(Me.cmbCustomerName.Text, " ")

        ' A name without any space is not taken as a full name and is cleared.
        If intIndex = 0 Then
            Me.cmbCustomerName.Text = String.Empty
            Exit Sub
        End If

        'has an ID been found?
        If frmMainPage1.intCustomerIDAdd = 0 Then

            ' An ID of 0 means SelectedIndexChanged matched no list item, so the typed name is
            ' offered for adding; declining clears it.
            Dim strMsg As String = "Customer " & Me.cmbCustomerName.Text & " not found.  Add?" & vbCrLf
            Dim result As DialogResult = MessageBox.Show(strMsg, "", MessageBoxButtons.YesNo)

            If result = DialogResult.Yes Then
                NewCustomerRoutine()
            Else
                Me.cmbCustomerName.Text = String.Empty
                Exit Sub
            End If
        End If

        'Load customer Data
        Dim objApptProcs As New renveNix.ApptProcs(PublicVars.PublicConnectionString)
        ' Reached for a matched customer or after the add dialog closes; any non-empty message for
        ' that customer ID is shown.
        Dim strMessage As String = objApptProcs.GetApptMessage(frmMainPage1.intCustomerIDAdd)

        If strMessage <> String.Empty Then
            MessageBox.Show(strMessage)
        End If

    End Sub

    ''' <summary>
    ''' Clears the ID first so that if the cast fails, for example when SelectedItem is Nothing at
    ''' index -1, the empty Catch leaves no stale ID from a previous customer.
    ''' </summary>
    Private Sub cmbCustomerName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomerName.SelectedIndexChanged

        Dim strMessage As String

        frmMainPage1.intCustomerIDAdd = Nothing

        Try

            frmMainPage1.intCustomerIDAdd = CType(Me.cmbCustomerName.SelectedItem, VDPair).Value
            frmMainPage1.strCustomerNameAdd = Me.cmbCustomerName.Text
            Dim objApptProcs As New renveNix.ApptProcs(PublicVars.PublicConnectionString)
            strMessage = objApptProcs.GetApptMessage(frmMainPage1.intCustomerIDAdd)

            If strMessage <> String.Empty Then
                MessageBox.Show(strMessage)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Also handles TextChanged, so typed values update the label and intDurationAdd. Val reads
    ''' leading digits, so "90" gives "Length:1.5 hrs", and non-numeric text gives 0, which
    ''' PassValidations rejects.
    ''' </summary>
    Private Sub cmbDuration_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDuration.SelectedIndexChanged, cmbDuration.TextChanged

        Me.lblTotalDuration.Text = "Length:" & Val(Me.cmbDuration.Text) / 60 & " hrs"
        frmMainPage1.intDurationAdd = Val(Me.cmbDuration.Text)

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click

        ' When a check fails the dialog stays open so the input can be corrected.
        If PassValidations() = False Then Exit Sub

        WriteAppt()
        Me.Close()

    End Sub

#End Region

    ''' <summary>
    ''' Checks run in order and stop at the first failure with a message: duration, non-blank name,
    ''' name known to the customer table, then the duration text again.
    ''' </summary>
    Private Function PassValidations() As Boolean

        Dim blnRetVal As Boolean = True

        If frmMainPage1.intDurationAdd < 1 Then
            blnRetVal = False
            MsgBox("Invalid Duration.", MsgBoxStyle.Information)
            Return blnRetVal
        ElseIf Trim(Me.cmbCustomerName.Text) = String.Empty Then
            blnRetVal = False
            MsgBox("Invalid Customer.", MsgBoxStyle.Information)
            Return blnRetVal
        End If

        'Check to see if the customer is in the database
        Dim objCustomer As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)

        ' Matches by the name text, so a name that exists in the database passes even when no list
        ' item is selected.
        If objCustomer.IsACustomer(Me.cmbCustomerName.Text) = False Then
            blnRetVal = False
            MsgBox("Invalid Customer.", MsgBoxStyle.Information)
            Return blnRetVal
        End If

        ' When the text differs from the picked item, the ID is taken from the list entry with that name.
        Dim intFoundIndex As Integer = Me.cmbCustomerName.FindStringExact(Me.cmbCustomerName.Text)
        ' GetItemText returns an empty string when nothing is selected, so an exact typed match
        ' with no selection also takes its ID here.
        If intFoundIndex >= 0 AndAlso Me.cmbCustomerName.GetItemText(Me.cmbCustomerName.SelectedItem) <> Me.cmbCustomerName.Text Then
            frmMainPage1.intCustomerIDAdd = CType(Me.cmbCustomerName.Items(intFoundIndex), VDPair).Value
        End If

        ' Rechecks the text itself rather than intDurationAdd.
        If Val(Me.cmbDuration.Text.Trim) = 0 Then
            blnRetVal = False
            MsgBox("Invalid Duration.", MsgBoxStyle.Information)
            Return blnRetVal
        End If

        Return True

    End Function

    ''' <summary>
    ''' In both modes the service category from frmMainPage1.intServiceCategory1ID supplies the
    ''' appointment colour. The description is the start time in the current culture's short-time
    ''' ("t") form, then the customer name, then the first service name.
    ''' </summary>
    Private Sub WriteAppt()
        Dim objApptProc As renveNix.ApptProcs
        Dim objCustomer As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)
        Dim objDBGetSetServiceCategories As New renveNix.DBGetSetServiceCategories(PublicVars.PublicConnectionString)
        objDBGetSetServiceCategories.GetInfoByID(frmMainPage1.intServiceCategory1ID)

        frmMainPage1.booLoadAddForm = False
        frmMainPage1.strClientName = Me.cmbCustomerName.Text
        objApptProc = New renveNix.ApptProcs(PublicVars.PublicConnectionString)
        Dim strDescription As String

        If frmMainPage1.strButtonClicked = "Add" Then

            ' Add path: the reference ID is generated from the login ID and stored on frmMainPage1
            ' before the record is written.
            frmMainPage1.strRefID = objApptProc.CreateUniqueID(PublicVars.PublicLoginID)

            'Description of the Appt
            strDescription = frmMainPage1.dtStartTime.ToString("t") & " " & Me.cmbCustomerName.Text & " " & frmMainPage1.strService1NameAdd

            'Write to the notification file
            objCustomer.GetInfo(frmMainPage1.intCustomerIDAdd)
            Dim objDBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
            ' Looks up the notes record ID for the current login in AppointmentsMain; it is passed
            ' as the second argument of UpdateApptRecord.
            Dim objNotesRecID As Object = objDBGetSetCommon.GetMainID("AppointmentsMain", "Notes", PublicVars.PublicLoginID)


            ' The date goes as a sortable "s" string (yyyy-MM-ddTHH:mm:ss), while the time, the
            ' IDs and the duration from intDurationAdd go as values. On an Add the service slots
            ' are the ones InitializeVars cleared.
            objApptProc.UpdateApptRecord( _
                False, _
                objNotesRecID, _
                frmMainPage1.strRefID, _
                frmMainPage1.dtStartDate.ToString("s"), _
                frmMainPage1.dtStartTime, _
                frmMainPage1.intCustomerIDAdd, _
                Me.cmbCustomerName.Text, _
                frmMainPage1.intEmployeeID, _
                frmMainPage1.strRoom, _
                objDBGetSetServiceCategories.Color, _
                frmMainPage1.intDurationAdd, _
                False, _
                renveNix.Enums.AppointmentTypes.Normal, _
                False, _
                False, _
                frmMainPage1.intServiceCategory1ID, _
                frmMainPage1.intService1IDAdd, _
                frmMainPage1.strService1NameAdd, _
                frmMainPage1.intService2IDAdd, _
                frmMainPage1.strService2NameAdd, _
                frmMainPage1.intService3IDAdd, _
                frmMainPage1.strService3NameAdd, _
                frmMainPage1.intService4IDAdd, _
                frmMainPage1.strService4NameAdd, _
                frmMainPage1.intService5IDAdd, _
                frmMainPage1.strService5NameAdd, _
                False, _
                False, _
                False, _
                0, _
                Me.txtNotes.Text, _
                strDescription, _
                True)

            Dim objUtils As New renveNix.Utils
            objUtils.PauseTime(0)

        Else

            strDescription = frmMainPage1.dtStartTime.ToString("t") & " " & Me.cmbCustomerName.Text & " " & frmMainPage1.strService1NameAdd

            ' Edit path: record intApptIDClicked is updated with the current customer, a phone
            ' looked up by customer ID, the duration read again from cmbDuration.Text, and the
            ' service slots that ReadData kept.
            objApptProc.ModifyApptRecord( _
                frmMainPage1.intApptIDClicked, _
                frmMainPage1.intCustomerIDAdd, _
                Me.cmbCustomerName.Text, _
                objCustomer.GetCustomerPhone(frmMainPage1.intCustomerIDAdd), _
                objDBGetSetServiceCategories.Color, _
                Val(Me.cmbDuration.Text), _
                frmMainPage1.intServiceCategory1ID, _
                frmMainPage1.intService1IDAdd, _
                frmMainPage1.strService1NameAdd, _
                frmMainPage1.intService2IDAdd, _
                frmMainPage1.strService2NameAdd, _
                frmMainPage1.intService3IDAdd, _
                frmMainPage1.strService3NameAdd, _
                frmMainPage1.intService4IDAdd, _
                frmMainPage1.strService4NameAdd, _
                frmMainPage1.intService5IDAdd, _
                frmMainPage1.strService5NameAdd, _
                strDescription)

            Dim objUtils As New renveNix.Utils
            objUtils.PauseTime(0)

        End If

    End Sub

End Class
