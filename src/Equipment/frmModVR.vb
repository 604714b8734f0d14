' Edits one vehicle or equipment record in a fixed-size dialog and saves it through the renveNix
' data classes. On load it fills the Make list, then either reads the record named by
' frmMain.EquipmentID or asks GetMainID for a fresh ID. Every read, save and picture action
' depends on that shared ID. Tag, year, make and model edits rebuild the display name through
' CreateEquipmentName. The save buttons run PassValidations before WriteData, and LoadImage shows
' the record's main picture.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class frmModVR
    Inherits System.Windows.Forms.Form
    Dim PartOfOrder As Boolean
    ''' <summary>
    ''' Path of the main picture, set only by ReadData; btnLargePicture_Click checks it before
    ''' opening the large view.
    ''' </summary>
    Public ImageName As String
    ''' <summary>
    ''' True only while SetFormProperties through SetupLabels run, and reset before ReadData.
    ''' </summary>
    Dim booLoadingForm As Boolean
    ''' <summary>
    ''' Holds the query text last built by PopulateCombos or by the Make change handler.
    ''' </summary>
    Public strSQL As String


    ''' <summary>
    ''' PopulateCombos runs before ReadData so the Make list already exists when the record's values
    ''' are written into the controls.
    ''' </summary>
    Private Sub frmModVR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        SetFormProperties()
        booLoadingForm = True


        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Me.CancelButton = btnClose
        ' A new record starts with a run time of 0 rather than blank.
        txtRunTimeCurrent.Text = 0
        PopulateCombos()
        SetupLabels()

        booLoadingForm = False
        ' EditRecord chooses between loading an existing record and reserving a new ID.
        If frmMain.EditRecord = True Then
            ReadData()
        Else
            Dim dbI As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
            Dim frm As New frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID, PublicVars.PublicCustomerID, PublicVars.PublicEquipTypeEnum)
            ' The new ID goes into the shared frmMain.EquipmentID, which WriteData and
            ' btnPictures_Click later read.
            frmMain.EquipmentID = dbI.GetMainID("EquipmentMain", "EquipmentName", PublicVars.PublicLoginID)
        End If
    End Sub

    Private Sub SetupLabels()
        ' Only "vr" retitles the form; any other initials keep the designer's title.
        Select Case PublicVars.PublicAppInitials
            Case "vr"
                Me.Text = "Vehicles"
        End Select
    End Sub


    Private Sub SetFormProperties()
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.BackColor = Color.White
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
    End Sub

    ''' <summary>
    ''' Maps app initials to a type code. "sa" or "vr" gives Vehicle, "se" gives Equipment, and any
    ''' other value gives 0.
    ''' </summary>
    Private Function GetEquipmentType() As Integer
        Dim intReturn As Integer = 0

        If PublicVars.PublicAppInitials = "sa" Or PublicVars.PublicAppInitials = "vr" Then
            intReturn = renveNix.Enums.EquipmentTypes.Vehicle
        ElseIf PublicVars.PublicAppInitials = "se" Then
            intReturn = renveNix.Enums.EquipmentTypes.Equipment
        End If

        Return intReturn
    End Function

    ''' <summary>
    ''' Fields this form has no control for are filled with zeros, empty strings and 1/1/1900 dates.
    ''' Val turns run time text into a number, so "12abc" is saved as 12 and "" as 0.
    ''' </summary>
    Private Sub WriteData()
        Dim dbI As New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)
        dbI.WriteData(frmMain.EquipmentID, 0, Me.txtYear.Text, Me.cmbMake.Text, Me.cmbModel.Text, dtManufactureDate.Value, Me.txtEngine.Text, Me.txtTagNumber.Text, 0, Val(Me.txtRunTimeCurrent.Text), Me.txtEIN.Text, "", Me.txtTransmission.Text, Me.txtColor.Text, Me.txtGVW.Text, Me.txtBrakes.Text, Me.txtSteering.Text, Me.txtTirePressureFront.Text, txtTirePressureRear.Text, Me.chkAirConditioning.CheckState, 0, CDate("1/1/1900"), CDate("1/1/1900"), CDate("1/1/1900"), CDate("1/1/1900"), "", Me.txtEquipmentName.Text, String.Empty, "", "", "", "", "", CDate("1/1/1900"), "", "", "", "", Me.GetEquipmentType(), CDate("1/1/1900"), Me.txtNotes.Text)
    End Sub

    ''' <summary>
    ''' Returns False if any of the six fields is blank after trimming. Engine, notes and the other
    ''' fields are optional, and one message covers every missing field.
    ''' </summary>
    Private Function PassValidations() As Boolean
        PassValidations = True

        If Trim(Me.txtTagNumber.Text) = "" Or Trim(Me.txtYear.Text) = "" Or Trim(Me.cmbMake.Text) = "" Or Trim(Me.cmbModel.Text) = "" Or Trim(Me.txtEIN.Text) = "" Or Trim(Me.txtEquipmentName.Text) = "" Then
            MsgBox("Please enter the required information (in red)")
            PassValidations = False
        End If
    End Function

    Private Sub ReadData()
        Dim dbI As New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)

        ' GetInfoByID fills dbI's properties, which the lines below copy into the controls.
        dbI.GetInfoByID(frmMain.EquipmentID)



        Me.txtEquipmentName.Text = dbI.EquipmentName
        Me.txtTagNumber.Text = dbI.TagNumber
        Me.txtYear.Text = dbI.EquipmentYear
        Me.cmbMake.Text = dbI.Make
        Me.cmbModel.Text = dbI.Model
        Me.txtEngine.Text = dbI.Engine
        ' Val keeps the box numeric even when the stored value is not.
        Me.txtRunTimeCurrent.Text = Val(dbI.RunTimeCurrent)
        Me.txtEIN.Text = dbI.EIN
        Me.dtManufactureDate.Value = dbI.ManufactureDate
        Me.txtColor.Text = dbI.Color
        Me.txtGVW.Text = dbI.GVW
        Me.txtTransmission.Text = dbI.Transmission
        Me.txtBrakes.Text = dbI.Brakes
        Me.txtSteering.Text = dbI.Steering
        Me.txtNotes.Text = dbI.Notes
        Me.txtTirePressureFront.Text = dbI.TirePressureFront
        Me.txtTirePressureRear.Text = dbI.TirePressureRear
        Me.chkAirConditioning.Checked = dbI.AirConditioning


        'get pic
        Dim dbI1 As New renveNix.DBGetSetImages(PublicVars.PublicConnectionString)
        ' Fetches the main image owned by this ID under the Vehicle owner type. Its Location
        ' becomes ImageName, the file path LoadImage opens.
        dbI1.GetMainImage(frmMain.EquipmentID, renveNix.Enums.ImageOwnerTypes.Vehicle)
        ImageName = dbI1.Location
        Me.LoadImage(ImageName)

    End Sub

    Private Sub PopulateCombos()
        cmbMake.Items.Clear()
        ' The Make list is always filtered to the Vehicle type, whatever the app initials are.
        strSQL = "select Distinct Make from EquipmentMakesModels where EquipType=" & renveNix.Enums.EquipmentTypes.Vehicle & " order by Make"
        Try
            Dim dbI As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dsMakes As New DataSet()
            dsMakes = dbI.ReadData(strSQL)
            ' Each row of the first result table adds one Make. If the query fails, the error is
            ' logged, the list stays empty and the user sees no message.
            For Each dr As DataRow In dsMakes.Tables(0).Rows
                cmbMake.Items.Add(dr.Item("Make"))
            Next
        Catch ex As Exception
            Dim dbE As New renveNix.ErrorLogging
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name()
            Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            dbE.LogError(strAppName, strMethod, ex.Message)

        End Try

    End Sub

    Private Sub txtMileage_LostFocus()
        Me.txtRunTimeCurrent.Text = Val(Me.txtRunTimeCurrent.Text)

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
    ''' The old image is detached before it is disposed so the PictureBox never paints a disposed
    ''' bitmap. A missing file, an empty path or a non-image file leaves the box empty but visible.
    ''' </summary>
    Public Sub LoadImage(ByVal imageName_1 As String)
        'Load the photo object
        PictureBox1.Visible = True
        Dim oldImage As Image = PictureBox1.Image
        PictureBox1.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Try
            ' Image.FromFile keeps the file open until the image is disposed, which happens on the
            ' next LoadImage or ClearFields call.
            PictureBox1.Image = Image.FromFile(imageName_1)
        Catch
            PictureBox1.Image = Nothing
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaves the equipment name and manufacture date as they are. Run time becomes "", which
    ''' WriteData's Val saves as 0.
    ''' </summary>
    Private Sub ClearFields()
        txtYear.Text = ""
        cmbMake.Text = ""
        cmbModel.Text = ""
        txtEngine.Text = ""
        txtRunTimeCurrent.Text = ""
        txtTagNumber.Text = ""
        txtEIN.Text = ""
        txtNotes.Text = ""
        txtTransmission.Text = ""
        txtGVW.Text = ""
        txtColor.Text = ""
        txtBrakes.Text = ""
        txtSteering.Text = ""
        txtTirePressureFront.Text = ""
        txtTirePressureRear.Text = ""
        chkAirConditioning.Checked = False
        Dim img As Image = PictureBox1.Image
        PictureBox1.Image = Nothing
        If img IsNot Nothing Then img.Dispose()
    End Sub


    Private Sub cmbMake_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMake.SelectedIndexChanged
        cmbModel.Items.Clear()
        ' Models are filtered by make text only. Quotes are doubled, so O'Neil becomes 'O''Neil'
        ' in the query.
        strSQL = "select DISTINCT Model from EquipmentMakesModels where Make='" & Replace(cmbMake.Text, "'", "''") & "' order by Model "
        Try
            Dim dbI As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim dsModels As New DataSet
            dsModels = dbI.ReadData(strSQL)
            For Each dr As DataRow In dsModels.Tables(0).Rows
                cmbModel.Items.Add(dr.Item("Model"))
            Next

        Catch ex As Exception
            Dim dbE As New renveNix.ErrorLogging
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name()
            Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            dbE.LogError(strAppName, strMethod, ex.Message)
        End Try

        ' Changing the make also rebuilds the display name.
        Me.CreateEquipmentName()

    End Sub

    Private Sub txtMileage_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRunTimeCurrent.LostFocus
        ' Rounds to a whole number, and text that is not numeric becomes 0. Math.Round rounds
        ' halves to even, so 1234.6 gives 1235 and 2.5 gives 2.
        Me.txtRunTimeCurrent.Text = Math.Round(Val(Me.txtRunTimeCurrent.Text), 0)
    End Sub

    ''' <summary>
    ''' Leaving the model, tag or year boxes rebuilds the name, the same as a make change does.
    ''' </summary>
    Private Sub cmbModel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbModel.LostFocus
        Me.CreateEquipmentName()
    End Sub

    Private Sub txtLicensePlate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagNumber.LostFocus
        Me.CreateEquipmentName()
    End Sub

    Private Sub txtLicensePlate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber.TextChanged

    End Sub


    Private Sub CreateEquipmentName()
        ' Joins tag, year, make and model with single spaces. For example, tag "ABC1", blank year,
        ' "Ford" and "F150" give "ABC1  Ford F150".
        txtEquipmentName.Text = Trim(txtTagNumber.Text) & " " & Trim(txtYear.Text) & " " & Trim(cmbMake.Text) & " " & Trim(cmbModel.Text)
        ' A single pass collapses each pair of spaces, so the example becomes "ABC1 Ford F150".
        ' Two adjacent blank parts still leave a double space, and a blank tag leaves a leading
        ' space.
        txtEquipmentName.Text = Replace(txtEquipmentName.Text, "  ", " ")
    End Sub

    Private Sub txtYear_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYear.LostFocus
        Me.CreateEquipmentName()
    End Sub

    Private Sub btnCreateGenericVehicle_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateGenericVehicle.Click
        Dim dbI As New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)
        ' Called once with True to fill the EIN and once with False to fill the tag, on every
        ' click. The year is set to the current year and the make and model to generic text.
        Me.txtEIN.Text = dbI.GetAndIncrementCurrenGenericEINOrTagNumber(True)
        Me.txtTagNumber.Text = dbI.GetAndIncrementCurrenGenericEINOrTagNumber(False)
        Me.txtYear.Text = Now.Year
        Me.cmbMake.Text = "Generic Make"
        Me.cmbModel.Text = "Generic Model"
        Me.CreateEquipmentName()

    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' Closes only after validation passes. If WriteData throws, the form stays open.
        If Me.PassValidations = True Then
            Me.WriteData()
            Me.Close()
        End If
    End Sub

    Private Sub btnSaveAndNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndNew.Click
        If Me.PassValidations = True Then
            Me.WriteData()

            ' After saving, the fields are cleared and a new ID is fetched. Without the new ID,
            ' the next save would send the previous record's ID again.
            Me.ClearFields()
            Dim dbI As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
            frmMain.EquipmentID = dbI.GetMainID("EquipmentMain", "EquipmentName", PublicVars.PublicLoginID)
        End If
    End Sub

    Private Sub btnPictures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPictures.Click
        ' An ID of 0 means no record is chosen yet, so the picture manager is not opened.
        If frmMain.EquipmentID = 0 Then
            MsgBox("Choose an item.")
            Exit Sub
        End If

        Dim frm1 As New ImageTracking.frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID, renveNix.Enums.ImageOwnerTypes.Vehicle, frmMain.EquipmentID)
        frm1.ShowDialog()

    End Sub

    Private Sub btnLargePicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLargePicture.Click
        ' ImageName is set only by ReadData. On a new record it is Nothing, and VB's Trim turns
        ' that into "", so the message is shown.
        If Trim(ImageName) <> String.Empty Then
            Dim frm As New ImageTracking.frmBigPicture(ImageName, PublicVars.PublicAppInitials)
            frm.ShowDialog()
        Else
            MsgBox("Invalid Picture.")
        End If
    End Sub
End Class
