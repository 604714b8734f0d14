''' <summary>
''' Lets the user list, add, update and delete equipment records for the customer selected on the
''' main form. On load it fills the list box from EquipmentMain and the make combo from
''' EquipmentMakesModels. Picking a list entry sets the shared intEquipmentID, and ReadData then
''' copies that record into the controls. The Add, Update and Delete buttons set strButtonClicked
''' and work from intEquipmentID before calling WriteData or DeleteVehicle, and each of those
''' refills the list afterwards. Changing the make reloads the model combo, and several lost-focus
''' events rebuild the equipment name from tag, year, make and model.
''' </summary>
Public Class frmAddEditEquipmentVehicle

    ''' <summary>
    ''' Set to "Add" or "Update" by the button handlers; WriteData only asks for a new ID when it is
    ''' "Add", so it must be set before WriteData runs.
    ''' </summary>
    Dim strButtonClicked As String
    Dim strReferenceTableOfYearSelected() As String
    ''' <summary>
    ''' Result of CheckIfPartOfOrder; btnDelete_Click reads it straight after that call.
    ''' </summary>
    Dim booPartOfOrder As Boolean
    Dim intYearSelected As Integer
    Dim intCustomerID As Integer
    Public Shared strImageName As String

    ''' <summary>
    ''' Current record's ID: 0 after load, then set from the list selection or by WriteData on Add.
    ''' Being Shared, every instance of this form sees the same value.
    ''' </summary>
    Public Shared intEquipmentID As Integer
    Private strEquipmentAdded As String
    ''' <summary>
    ''' True only while Load runs, so that ListBox1_SelectedIndexChanged ignores selection events
    ''' raised during the initial fill.
    ''' </summary>
    Dim booLoadingForm As Boolean

    ''' <summary>
    ''' Shared query text; each method that uses it sets it just before running its query.
    ''' DeleteVehicle declares its own local of the same name instead.
    ''' </summary>
    Public Shared strSQL As String

    ''' <summary>
    ''' Order matters: intCustomerID must come from frmMain before FillListBox, because the list
    ''' query filters on it.
    ''' </summary>
    Private Sub frmOrdersAddEditEquipmentVehicle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        SetupLabels()
        booLoadingForm = True
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        ' Pressing Esc closes the form through btnClose.
        Me.CancelButton = btnClose
        intCustomerID = frmMain.CustomerID
        intEquipmentID = 0
        FillListBox()
        txtRunTimeCurrent.Text = 0
        PopulateCombos()

        ' Software type 10 turns off the two picture buttons.
        If PublicVars.PublicSoftwareType = 10 Then
            ExpressDisables()
        End If
        booLoadingForm = False
    End Sub
    ''' <summary>
    ''' Initials other than "sa" or "se" leave the designer's captions unchanged.
    ''' </summary>
    Private Sub SetupLabels()
        Select Case PublicVars.PublicAppInitials
            Case "sa"
                btnCreateGenericVehicle.Text = "Create Generic Vehicle"
                lblLicensePlate.Text = "License Plate"
                lblEIN.Text = "VIN"
                lblOdometer.Text = "Odometer"

            Case "se"
                btnCreateGenericVehicle.Text = "Create Generic Equipment"
                lblLicensePlate.Text = "Tag Number"
                lblEIN.Text = "EIN"
                lblOdometer.Text = "Hrs/Odometer"
        End Select

    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon file name is built from the app initials, e.g. "se" looks for "se.ico"; if
            ' loading fails the default icon stays.
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception
            'up to developer to create icon if desired
        End Try

    End Sub
    ''' <summary>
    ''' Maps app initials to an EquipType code: "sa" gives 5, "se" gives 10, and anything else
    ''' leaves the Integer at 0. The code goes to WriteData and CheckAddToEquipmentDB and filters
    ''' the model query.
    ''' </summary>
    Private Function GetEquipmentType() As Integer
        Dim intEquipType As Integer
        Select Case PublicVars.PublicAppInitials
            Case "sa"
                intEquipType = 5
            Case "se"
                intEquipType = 10
        End Select
        Return intEquipType
    End Function
    ''' <summary>
    ''' Each entry is a VDPair built from the row's ID and EquipmentName;
    ''' ListBox1_SelectedIndexChanged reads the ID back from its Value. A read failure is logged
    ''' with the assembly and method names, leaving the list empty or part filled.
    ''' </summary>
    Sub FillListBox()
        ListBox1.Items.Clear()

        strSQL = "select ID, EquipmentName from EquipmentMain " & "where CustomerID=" & intCustomerID

        Try
            Dim myGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            Dim dr As DataRow

            ds = myGetData.ReadData(strSQL)

            For Each dr In ds.Tables(0).Rows
                ListBox1.Items.Add(New VDPair(dr("ID"), dr("EquipmentName")))

            Next

        Catch ex As Exception
            Dim myErrorLogging As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName.Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            myErrorLogging.LogError(strAssemblyName, strMethod, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing while intCustomerID is 0. On Add it first gets a new ID into intEquipmentID, so
    ''' the added record becomes the current one and a following Update writes to it.
    ''' </summary>
    Private Sub WriteData()

        If intCustomerID = 0 Then
            Exit Sub
        End If

        Dim myDBGetSet As renveNix.DBGetSetEquipment


        If strButtonClicked = "Add" Then
            Dim myDBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
            intEquipmentID = myDBGetSetCommon.GetMainID("EquipmentMain", "EquipmentName", PublicVars.PublicLoginID)

        End If
        myDBGetSet = New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)
        ' Arguments are positional; the fixed 0, empty-string and 1/1/1900 values fill fields this
        ' form does not edit, so moving any argument shifts data into the wrong fields. Val turns
        ' run time text such as "12abc" into 12.
        myDBGetSet.WriteData(intEquipmentID, intCustomerID, txtEquipmentYear.Text, cmbMake.Text, cmbModel.Text, txtManufactureDate.Text, txtEngine.Text, txtTagNumber.Text, 0, Val(txtRunTimeCurrent.Text), txtEIN.Text,
                             "", txtTransmission.Text, txtColor.Text, txtGVW.Text, txtBrakes.Text, txtSteering.Text, txtTirePressureFront.Text, txtTirePressureRear.Text, chkAirConditioning.CheckState,
                             0, CDate("1/1/1900"), CDate("1/1/1900"), CDate("1/1/1900"), CDate("1/1/1900"), "", txtEquipmentName.Text, txtBodyType.Text, "", "", "", "", "", CDate("1/1/1900"), "", "", "", "", GetEquipmentType(), CDate("1/1/1900"), txtNotes.Text)

        Me.FillListBox()

    End Sub
    ''' <summary>
    ''' The checks are joined with Or, so one blank field fails the form; a tag of "  " trims to ""
    ''' and shows the message.
    ''' </summary>
    Private Function PassValidations() As Boolean

        PassValidations = True
        If Trim(txtTagNumber.Text) = "" Or Trim(txtEquipmentYear.Text) = "" Or Trim(cmbMake.Text) = "" Or Trim(cmbModel.Text) = "" Or _
            Trim(txtEIN.Text) = "" Or Trim(txtEquipmentName.Text) = "" Then
            MsgBox("Please enter the required information (in red)")
            PassValidations = False
        End If

    End Function
    ''' <summary>
    ''' Loads the record for intEquipmentID through GetInfoByID and copies each property into its
    ''' control. strImageName is set here, but the picture only changes when LoadImage runs.
    ''' </summary>
    Private Sub ReadData()
        Dim myDBGetSet As renveNix.DBGetSetEquipment = New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)


        myDBGetSet.GetInfoByID(intEquipmentID)
        txtTagNumber.Text = myDBGetSet.TagNumber
        txtEquipmentYear.Text = myDBGetSet.EquipmentYear
        ' Setting the make text can raise cmbMake_SelectedIndexChanged_1, which reloads models and
        ' rebuilds the name. Model and name are assigned afterwards, so the stored values win.
        cmbMake.Text = myDBGetSet.Make
        cmbModel.Text = myDBGetSet.Model

        txtEngine.Text = myDBGetSet.Engine
        ' Val shows a missing or non-numeric run time as 0.
        txtRunTimeCurrent.Text = Val(myDBGetSet.RunTimeCurrent)
        txtEIN.Text = myDBGetSet.EIN
        txtBodyType.Text = myDBGetSet.BodyType
        txtManufactureDate.Text = myDBGetSet.ManufactureDate
        txtColor.Text = myDBGetSet.Color
        txtGVW.Text = myDBGetSet.GVW
        txtTransmission.Text = myDBGetSet.Transmission
        txtBrakes.Text = myDBGetSet.Brakes
        txtSteering.Text = myDBGetSet.Steering
        txtNotes.Text = myDBGetSet.Notes
        txtTirePressureFront.Text = myDBGetSet.TirePressureFront
        txtTirePressureRear.Text = myDBGetSet.TirePressureRear
        chkAirConditioning.Checked = myDBGetSet.AirConditioning
        strImageName = myDBGetSet.ImageName
        txtEquipmentName.Text = myDBGetSet.EquipmentName

    End Sub
    ''' <summary>
    ''' Makes are listed across all equipment types; only the model list is filtered by
    ''' GetEquipmentType.
    ''' </summary>
    Private Sub PopulateCombos()
        cmbMake.Items.Clear()
        strSQL = "select Distinct Make from EquipmentMakesModels order by Make"

        Try
            Dim myGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            Dim dr As DataRow

            ds = myGetData.ReadData(strSQL)


            For Each dr In ds.Tables(0).Rows
                cmbMake.Items.Add(dr("Make"))
            Next

        Catch ex As Exception
            Dim myErrorLogging As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName.Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            myErrorLogging.LogError(strAssemblyName, strMethod, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Sets booPartOfOrder when an order with Closed=False references intEquipmentID. The message
    ''' sits inside the loop, so it appears once per matching row. If the query fails, the error is
    ''' logged and the flag stays False.
    ''' </summary>
    Private Sub CheckIfPartOfOrder()

        booPartOfOrder = False
        strSQL = "select EquipmentID from OrdersMain where Closed=False and EquipmentID = " & intEquipmentID

        Try
            Dim myGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            Dim dr As DataRow

            ds = myGetData.ReadData(strSQL)


            For Each dr In ds.Tables(0).Rows
                booPartOfOrder = True
                MsgBox("Cannot Delete.  This item is part of an open order." & vbNewLine & vbNewLine & _
                       "Either remove it from the order, or close out the order.")
            Next

        Catch ex As Exception
            Dim myErrorLogging As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName.Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            myErrorLogging.LogError(strAssemblyName, strMethod, ex.Message)
        End Try

    End Sub
    Private Sub txtMileage_LostFocus()
        txtRunTimeCurrent.Text = Val(txtRunTimeCurrent.Text)
    End Sub
    Private Sub cmbMake_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Removes the EquipmentMain row for intEquipmentID. The form caption and method name passed to
    ''' RunQuery identify the caller. btnDelete_Click runs CheckIfPartOfOrder before calling this.
    ''' </summary>
    Private Sub DeleteVehicle()
        Dim strSQL As String

        strSQL = "DELETE FROM EquipmentMain where ID=" & intEquipmentID
        Dim myRunSQL As New renveNix.RunSql(PublicVars.PublicConnectionString)
        myRunSQL.RunQuery(strSQL, Me.Text.ToString & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

        Dim myUtils As New renveNix.Utils
        myUtils.PauseTime(0)

        Me.FillListBox()

    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub vtnViewLarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub btnTakePicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Shows the file named by strImageName; an empty, missing or unreadable path clears the
    ''' picture instead of raising.
    ''' </summary>
    Public Sub LoadImage()
        Try
            PictureBox1.Image = Image.FromFile(strImageName)
        Catch ex As Exception
            PictureBox1.Image = Nothing

        End Try

    End Sub
    Private Sub ExpressDisables()
        btnFindPicture.Enabled = False
        btnTakePicture.Enabled = False
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnFindPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPicture.Click

    End Sub
    Private Sub btnTakePicture_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTakePicture.Click

    End Sub
    ''' <summary>
    ''' Reads the ID back from the selected VDPair and loads that record. When the selection is
    ''' cleared, for example by a list refill, SelectedItem is Nothing and the cast throws. The
    ''' exception is swallowed, so intEquipmentID and the controls keep their previous values.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If booLoadingForm Then
            Exit Sub
        End If

        Try
            intEquipmentID = CType(CType(ListBox1.SelectedItem, VDPair).Value, Integer)
            Me.ReadData()
            If intEquipmentID > 0 Then

            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub btnClear_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

    End Sub
    ''' <summary>
    ''' Validation runs before the per-customer limit. With software type 15, a customer who already
    ''' has one EquipmentMain row gets a count of 1 and cannot add another.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        strButtonClicked = "Add"
        If Not PassValidations() Then
            Exit Sub
        End If

        Dim myDBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)

        If PublicVars.PublicSoftwareType = 15 And myDBGetSetCommon.GetRecordCount("select ID from EquipmentMain " & "where CustomerID=" & intCustomerID) > 0 Then
            MsgBox("Upgrade to the Express or Pro version to save unlimited items per customer.")
            Exit Sub
        End If

        ' Add writes the record before registering the make and model. Update does it the other
        ' way round. Both pass the type from GetEquipmentType.
        Me.WriteData()
        Dim myEquipmentProcs As New renveNix.EquipmentProcs
        myEquipmentProcs.CheckAddToEquipmentDB(cmbMake.Text, cmbModel.Text, GetEquipmentType(), PublicVars.PublicConnectionString)

    End Sub
    ''' <summary>
    ''' Needs a current record, which comes from a list selection or from an earlier Add.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        strButtonClicked = "Update"

        If intEquipmentID = 0 Then
            MsgBox("Please select an item to update.")
            Exit Sub
        End If

        If PassValidations() Then

            Dim myEquipmentProcs As New renveNix.EquipmentProcs
            myEquipmentProcs.CheckAddToEquipmentDB(cmbMake.Text, cmbModel.Text, GetEquipmentType(), PublicVars.PublicConnectionString)

            Me.WriteData()
        End If
    End Sub
    ''' <summary>
    ''' Deletion needs both a Yes answer and a list selection, and the open-order check must pass.
    ''' The list is refilled even when nothing was deleted.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim myMsg As String = "Delete?"
        Dim ans As DialogResult

        ans = MessageBox.Show(myMsg, "", MessageBoxButtons.YesNo)

        If ans.Equals(DialogResult.Yes) AndAlso ListBox1.SelectedItem IsNot Nothing Then
            Me.CheckIfPartOfOrder()
            If Not booPartOfOrder Then
                Me.DeleteVehicle()
            End If
        End If

        Me.FillListBox()
    End Sub
    ''' <summary>
    ''' Rebuilds the model list for the chosen make and the current equipment type. Single quotes in
    ''' the make are doubled, e.g. A'B becomes A''B, so the SQL string literal stays intact. The
    ''' handler ends by rebuilding the equipment name.
    ''' </summary>
    Private Sub cmbMake_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMake.SelectedIndexChanged
        cmbModel.Items.Clear()

        strSQL = "select DISTINCT Model from EquipmentMakesModels where Make='" & Replace(cmbMake.Text, "'", "''") & "' and EquipType=" & GetEquipmentType() & " order by Model "

        Try
            Dim myGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            Dim dr As DataRow

            ds = myGetData.ReadData(strSQL)

            For Each dr In ds.Tables(0).Rows
                cmbModel.Items.Add(dr("Model"))
            Next

        Catch ex As Exception
            Dim myErrorLogging As New renveNix.ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName.Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            myErrorLogging.LogError(strAssemblyName, strMethod, ex.Message)
        End Try

        CreateEquipmentName()
    End Sub
    ''' <summary>
    ''' Rounds run time to a whole number on leaving the box, e.g. "123.6" gives 124. Math.Round
    ''' sends halves to the even neighbour, so 12.5 gives 12, and text Val cannot read gives 0.
    ''' </summary>
    Private Sub txtMileage_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRunTimeCurrent.LostFocus
        txtRunTimeCurrent.Text = Math.Round(Val(txtRunTimeCurrent.Text), 0)
    End Sub
    ''' <summary>
    ''' Fills EIN (True) and tag (False) from GetAndIncrementCurrenGenericEINOrTagNumber, the year
    ''' from the clock, and a fixed generic make and model, then builds the name. Nothing is saved
    ''' until Add is clicked.
    ''' </summary>
    Private Sub btnCreateGenericVehicle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateGenericVehicle.Click
        Dim myDBGetSetEquipment As New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)

        txtEIN.Text = myDBGetSetEquipment.GetAndIncrementCurrenGenericEINOrTagNumber(True)
        txtTagNumber.Text = myDBGetSetEquipment.GetAndIncrementCurrenGenericEINOrTagNumber(False)

        txtEquipmentYear.Text = Now.Year
        cmbMake.Text = "Generic Make"
        cmbModel.Text = "Generic Model"
        Me.CreateEquipmentName()
    End Sub
    ''' <summary>
    ''' Leaving the model, tag or year box rebuilds the name, so a hand edit to txtEquipmentName is
    ''' overwritten by the next such event.
    ''' </summary>
    Private Sub cmbModel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbModel.LostFocus
        Me.CreateEquipmentName()
    End Sub
    Private Sub txtLicensePlate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagNumber.LostFocus
        Me.CreateEquipmentName()
    End Sub
    Private Sub txtLicensePlate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber.TextChanged

    End Sub
    ''' <summary>
    ''' Joins the trimmed tag, year, make and model with spaces, then turns each double space into
    ''' one. With one blank part, tag "T1", year "", make "MK" and model "M2" give "T1 MK M2". Two
    ''' adjacent blank parts produce three spaces, which reduce only to two.
    ''' </summary>
    Private Sub CreateEquipmentName()
        txtEquipmentName.Text = Trim(txtTagNumber.Text) & " " & Trim(txtEquipmentYear.Text) & " " & Trim(cmbMake.Text) & " " & Trim(cmbModel.Text)
        txtEquipmentName.Text = Replace(txtEquipmentName.Text, "  ", " ")
    End Sub
    Private Sub txtYear_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEquipmentYear.LostFocus
        Me.CreateEquipmentName()
    End Sub
End Class
