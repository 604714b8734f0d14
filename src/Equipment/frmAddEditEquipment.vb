''' <summary>
''' Windows form for adding, updating, deleting and browsing the vehicle or equipment records of one
''' customer and one equipment type, both fixed by the constructor. On load it relabels the form and
''' shows or hides fields to suit the application identity, then fills the item list and the make
''' combo; a loading flag makes list selection do nothing until setup ends. Picking an item stores
''' its ID in EquipmentID, and ReadData copies that record and its image into the controls. Update
''' and Delete act on that stored ID, while Add asks for a new ID inside WriteData; each refreshes
''' the list once its write has run. Changes to tag, year, make or model rebuild the display name
''' from those four fields.
''' </summary>
Public Class frmAddEditEquipment
    Dim strButtonClicked As String
    Dim strReferenceTableOfYearSelected() As String
    Dim booPartOfOrder As Boolean
    Dim intYearSelected As Integer
    Public strImageName As String
    Public EquipmentID As Integer
    Dim strEquipmentAdded As String
    Dim booLoadingForm As Boolean
    Private _CustomerID As Integer
    Private _EquipType As Integer
    Public strSQL As String

    Private Property CustomerID() As Integer
        Get
            Return _CustomerID
        End Get
        Set(ByVal value As Integer)
            _CustomerID = value
        End Set
    End Property

    Private Property EquipType() As Integer
        Get
            Return _EquipType
        End Get
        Set(ByVal value As Integer)
            _EquipType = value
        End Set
    End Property

    Sub New(ByVal classCustomerID As Integer, ByVal classEquipType As Integer)
        InitializeComponent()
        Me.CustomerID = classCustomerID
        Me.EquipType = classEquipType
    End Sub

    Private Sub frmAddEditEquipment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()

        booLoadingForm = True
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Me.CancelButton = btnClose

        Dim setAppIdentity As New renveNix.ApplicationIdentity()
        SetVehicleEquipmentOptions(setAppIdentity.AppInitialsToAppID(PublicVars.PublicAppInitials))

        DisablesForView(False)

        FillListBox()
        txtRunTimeCurrent.Text = 0
        PopulateCombos()
        If PublicVars.PublicSoftwareTypeEnum = 10 Then
            ExpressDisables()
        End If

        booLoadingForm = False
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Drawing.Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Function GetEquipmentType() As Integer
        Dim setEnums As New renveNix.Enums
        Dim intEquipType As Integer = 0
        If PublicVars.PublicAppInitials = "sa" Then
            intEquipType = renveNix.Enums.EquipmentTypes.Vehicle
        ElseIf PublicVars.PublicAppInitials = "se" Then
            intEquipType = renveNix.Enums.EquipmentTypes.Equipment
        End If

        Return intEquipType
    End Function

    Sub FillListBox()
        ListBox1.Items.Clear()
        strSQL = "select ID, EquipmentName from EquipmentMain where CustomerID=" & Me.CustomerID & " and EquipType=" & Me.EquipType

        Try
            Dim setGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = setGetData.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                ListBox1.Items.Add(New VDPair(dr.Item("ID"), CStr(dr.Item("EquipmentName"))))
            Next
        Catch ex As Exception
            Dim setErrorLogging As New renveNix.ErrorLogging
            Dim currentAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim currentMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            setErrorLogging.LogError(currentAssembly, currentMethod, ex.Message)
        End Try
    End Sub

    Private Sub WriteData()
        If CustomerID = 0 Then Exit Sub
        If strButtonClicked = "Add" Then
            Dim setGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
            EquipmentID = setGetSetCommon.GetMainID("EquipmentMain", "EquipmentName", PublicVars.PublicLoginID)
        End If

        Dim setEnums As New renveNix.Enums
        Dim setWriteEquipment As New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)
        setWriteEquipment.WriteData(EquipmentID, Me.CustomerID, txtEquipmentYear.Text, cmbMake.Text, cmbModel.Text, _
                                    txtManufactureDate.Text, txtEngine.Text, txtTagNumber.Text, _
                                    0, Val(txtRunTimeCurrent.Text), txtEIN.Text, "", txtTransmission.Text, _
                                    txtColor.Text, txtGVW.Text, txtBrakes.Text, txtSteering.Text, txtTirePressureFront.Text, _
                                    txtTirePressureRear.Text, chkAirConditioning.CheckState, 0, "1/1/1900", "1/1/1900", "1/1/1900", "1/1/1900", _
                                    "", txtEquipmentName.Text, txtBodyType.Text, "", "", "", "", "", "1/1/1900", "", "", "", "", _
                                    GetEquipmentType(), "1/1/1900", txtNotes.Text)
    End Sub

    Private Function PassValidations() As Boolean
        Dim boolPass As Boolean = True
        If Trim(txtTagNumber.Text) = "" Or _
            Trim(txtEquipmentYear.Text) = "" Or _
            Trim(cmbMake.Text) = "" Or _
            Trim(cmbModel.Text) = "" Or _
            Trim(txtEIN.Text) = "" Or _
            Trim(txtEquipmentName.Text) = "" Then
            MsgBox("Please enter the required information (in red)")
            boolPass = False
        End If

        Return boolPass
    End Function

    Private Sub ReadData()
        ''DB Pull

        Dim setGetEquipment As New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)
        setGetEquipment.GetInfoByID(Me.EquipmentID)

        txtTagNumber.Text = setGetEquipment.TagNumber
        txtEquipmentYear.Text = setGetEquipment.EquipmentYear
        cmbMake.Text = setGetEquipment.Make
        cmbModel.Text = setGetEquipment.Model
        txtEquipmentName.Text = setGetEquipment.EquipmentName

        txtEngine.Text = setGetEquipment.Engine
        txtRunTimeCurrent.Text = setGetEquipment.RunTimeCurrent
        txtEIN.Text = setGetEquipment.EIN
        txtBodyType.Text = setGetEquipment.BodyType
        txtManufactureDate.Text = setGetEquipment.ManufactureDate
        txtColor.Text = setGetEquipment.Color
        txtGVW.Text = setGetEquipment.GVW
        txtTransmission.Text = setGetEquipment.Transmission
        txtBrakes.Text = setGetEquipment.Brakes
        txtSteering.Text = setGetEquipment.Steering
        txtNotes.Text = setGetEquipment.Notes

        txtTirePressureFront.Text = setGetEquipment.TirePressureFront
        txtTirePressureRear.Text = setGetEquipment.TirePressureRear
        chkAirConditioning.Checked = setGetEquipment.AirConditioning

        Dim setGetImages As New renveNix.DBGetSetImages(PublicVars.PublicConnectionString)
        setGetImages.GetInfoByRefIDAndImageType(Me.EquipmentID, renveNix.Enums.ImageOwnerTypes.Vehicle)
        strImageName = setGetImages.Location
        LoadImage(Me.EquipmentID)
    End Sub

    Private Sub PopulateCombos()
        cmbMake.Items.Clear()
        strSQL = "select Distinct Make from EquipmentMakesModels order by Make"

        Try
            Dim setGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet

            ds = setGetData.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                cmbMake.Items.Add(dr.Item("Make"))
            Next
        Catch ex As Exception
            Dim setErrorLogging As New renveNix.ErrorLogging
            Dim currentAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim currentMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            setErrorLogging.LogError(currentAssembly, currentMethod, ex.Message)
        End Try
    End Sub

    Private Sub CheckIfPartOfOrder()
        booPartOfOrder = False
        strSQL = "select EquipmentID from OrdersMain where Closed=False and EquipmentID = " & Me.EquipmentID
        Try
            Dim setGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = setGetData.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                booPartOfOrder = True
                MsgBox("Cannot Delete.  This item is part of an open order." & vbCrLf & vbCrLf & "Either remove it from the order, or close out the order.")
            Next
        Catch ex As Exception
            Dim setErrorLogging As New renveNix.ErrorLogging
            Dim currentAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim currentMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            setErrorLogging.LogError(currentAssembly, currentMethod, ex.Message)
        End Try
    End Sub

    Private Sub txtMileage_LostFocus()
        txtRunTimeCurrent.Text = Val(txtRunTimeCurrent.Text)
    End Sub

    Private Sub cmbMake_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub DeleteVehicle()
        Dim strSQL As String
        Dim runSQL As renveNix.RunSql

        strSQL = "DELETE FROM EquipmentMain where ID=" & EquipmentID
        runSQL = New renveNix.RunSql(PublicVars.PublicConnectionString)
        runSQL.RunQuery(strSQL, Me.Text & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

        Dim setUtils As New renveNix.Utils
        setUtils.PauseTime(0)
        FillListBox()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub vtnViewLarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnTakePicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Sub LoadImage(ByVal itemID As Integer)
        PictureBox1.Visible = True
        Dim oldImage As Image = PictureBox1.Image
        PictureBox1.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Try
            PictureBox1.Image = Image.FromFile(Me.strImageName)
        Catch ex As Exception
            PictureBox1.Image = Nothing
        End Try
    End Sub

    Private Sub DisablesForView(ByVal Disable As Boolean)
        If Disable = True Then
            btnAdd.Enabled = False
            btnUpdate.Enabled = False
            btnDelete.Enabled = False
            btnClear.Enabled = False
            btnFindPicture.Enabled = False
        Else
            btnAdd.Enabled = True
            btnUpdate.Enabled = True
            btnDelete.Enabled = True
            btnClear.Enabled = True
            btnFindPicture.Enabled = True
        End If
    End Sub

    Private Sub ExpressDisables()
        btnFindPicture.Enabled = False
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnFindPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPicture.Click
        If Me.EquipmentID = 0 Then
            MsgBox("Choose an item.")
            Exit Sub
        End If
        Dim setFrmImages As New ImageTracking.frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID, renveNix.Enums.ImageOwnerTypes.Vehicle, Me.EquipmentID)
        setFrmImages.ShowDialog()
    End Sub

    Private Sub btnTakePicture_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If booLoadingForm = True Then Exit Sub
        Try
            EquipmentID = CInt(CType(ListBox1.SelectedItem, VDPair).Value)
            ReadData()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ClearFieldsButton()
        txtEquipmentYear.Text = ""
        cmbMake.Text = ""
        cmbModel.Text = ""
        txtEngine.Text = ""
        txtRunTimeCurrent.Text = ""
        txtTagNumber.Text = ""
        txtEIN.Text = ""
        txtBodyType.Text = ""
        txtManufactureDate.Text = ""
        txtNotes.Text = ""
        txtTransmission.Text = ""
        txtGVW.Text = ""
        txtColor.Text = ""
        txtBrakes.Text = ""
        txtSteering.Text = ""
        txtTirePressureFront.Text = ""
        txtTirePressureRear.Text = ""
        chkAirConditioning.Checked = False

        PictureBox1.Image = Nothing
    End Sub

    Private Sub btnClear_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ClearFieldsButton()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        strButtonClicked = "Add"
        If Not PassValidations() Then Exit Sub

        Dim setGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        If PublicVars.PublicSoftwareTypeEnum = 15 _
        And setGetSetCommon.GetRecordCount("select ID from EquipmentMain where CustomerID=" & Me.CustomerID & " and EquipType=" & Me.EquipType) > 0 Then
            MsgBox("Upgrade to the Express or Pro version to save unlimited items per customer.")
            Exit Sub
        End If

        WriteData()
        Dim setCheckAddEquipment As New renveNix.EquipmentProcs()
        setCheckAddEquipment.CheckAddToEquipmentDB(cmbMake.Text, cmbModel.Text, renveNix.Enums.EquipmentTypes.Vehicle, PublicVars.PublicConnectionString)
        FillListBox()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        strButtonClicked = "Update"
        If PassValidations() Then
            Dim setCheckAddEquipment As New renveNix.EquipmentProcs()
            setCheckAddEquipment.CheckAddToEquipmentDB(cmbMake.Text, cmbModel.Text, renveNix.Enums.EquipmentTypes.Vehicle, PublicVars.PublicConnectionString)
            WriteData()
            FillListBox()
            MsgBox("Item Updated.")
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim strMsg = "Delete?"
        Dim result As DialogResult = MessageBox.Show(strMsg, "", MessageBoxButtons.YesNo)
        If result.Equals(DialogResult.Yes) Then
            CheckIfPartOfOrder()
            If Not booPartOfOrder Then DeleteVehicle()
        End If
        FillListBox()
    End Sub

    Private Sub cmbMake_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMake.SelectedIndexChanged
        cmbModel.Items.Clear()
        strSQL = "select DISTINCT Model from EquipmentMakesModels where Make='" & Replace(cmbMake.Text, "'", "''") & "' order by Model "
        Try
            Dim setGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet

            ds = setGetData.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                cmbModel.Items.Add(dr.Item("Model"))
            Next
        Catch ex As Exception
            Dim setErrorLogging As New renveNix.ErrorLogging
            Dim currentAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim currentMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            setErrorLogging.LogError(currentAssembly, currentMethod, ex.Message)
        End Try
        CreateEquipmentName()
    End Sub

    Private Sub txtMileage_LostFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRunTimeCurrent.LostFocus
        txtRunTimeCurrent.Text = Math.Round(Val(txtRunTimeCurrent.Text), 0)
    End Sub

    Private Sub btnCreateGenericVehicle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateGenericVehicleEquipment.Click
        Dim setGetSetEquipment As New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)
        txtEIN.Text = setGetSetEquipment.GetAndIncrementCurrenGenericEINOrTagNumber(True)
        txtTagNumber.Text = setGetSetEquipment.GetAndIncrementCurrenGenericEINOrTagNumber(False)
        txtEquipmentYear.Text = Now.Year
        cmbMake.Text = "Generic Make"
        cmbModel.Text = "Generic Model"
        CreateEquipmentName()
    End Sub

    Private Sub cmbModel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbModel.LostFocus
        CreateEquipmentName()
    End Sub

    Private Sub txtLicensePlate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagNumber.LostFocus

        CreateEquipmentName()

    End Sub


    Private Sub txtLicensePlate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber.TextChanged

    End Sub

    Private Sub CreateEquipmentName()
        txtEquipmentName.Text = Trim(txtTagNumber.Text) & " " & Trim(txtEquipmentYear.Text) & " " & _
            Trim(cmbMake.Text) & " " & Trim(cmbModel.Text)
        txtEquipmentName.Text = Replace(txtEquipmentName.Text, "  ", " ")
    End Sub

    Private Sub txtYear_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEquipmentYear.LostFocus
        CreateEquipmentName()
    End Sub


    Private Sub SetVehicleEquipmentOptions(ByVal applicationEnum As Integer)
        If applicationEnum = renveNix.Enums.ApplicationName.AutoShop Then
            Me.Text = "Vehicle"
            btnCreateGenericVehicleEquipment.Text = "Create Generic Vehicle"
            lblLicensePlateTagNumber.Text = "License Plate"
            lblVINEIN.Text = "VIN"
            lblEquipmentVehicleName.Text = "Vehicle Name"
            lblOdometer.Text = "Odometer"
            lblBodyType.Visible = True
            txtBodyType.Visible = True
            lblMfrDate.Visible = True
            txtManufactureDate.Visible = True
            lblColor.Visible = True
            txtColor.Visible = True
            lblGVW.Visible = True
            txtGVW.Visible = True
            lblTransmission.Visible = True
            txtTransmission.Visible = True
            lblBrakes.Visible = True
            txtBrakes.Visible = True
            lblSteering.Visible = True
            txtSteering.Visible = True
            lblTirePressure.Visible = True
            txtTirePressureFront.Visible = True
            txtTirePressureRear.Visible = True
            chkAirConditioning.Visible = True
        ElseIf applicationEnum = renveNix.Enums.ApplicationName.EquipmentRepair Then
            Me.Text = "Equipment"
            btnCreateGenericVehicleEquipment.Text = "Create Generic Equipment"
            lblLicensePlateTagNumber.Text = "Tag #"
            lblVINEIN.Text = "EIN"
            lblEquipmentVehicleName.Text = "Equipment Name"
            lblOdometer.Text = "Hrs/Odometer/"
            lblBodyType.Visible = False
            txtBodyType.Visible = False
            lblMfrDate.Visible = False
            txtManufactureDate.Visible = False
            lblColor.Visible = False
            txtColor.Visible = False
            lblGVW.Visible = False
            txtGVW.Visible = False
            lblTransmission.Visible = False
            txtTransmission.Visible = False
            lblBrakes.Visible = False
            txtBrakes.Visible = False
            lblSteering.Visible = False
            txtSteering.Visible = False
            lblTirePressure.Visible = False
            txtTirePressureFront.Visible = False
            txtTirePressureRear.Visible = False
            chkAirConditioning.Visible = False
        End If
    End Sub
End Class
