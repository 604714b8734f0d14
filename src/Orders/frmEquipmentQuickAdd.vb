' Quickly adds a piece of equipment for the customer selected in the main form. On load it takes
' that customer's ID and fills the make list from the distinct makes in EquipmentMakesModels;
' picking a make reloads the model list. Save runs Validations, which sets a form-level flag that
' the click handler checks, then adds the make/model pair if it is new, writes the equipment
' record and closes. Closing makes every open frmMod reload its equipment combo. Each query method
' overwrites the shared strSQL before using it.
Option Explicit On

Public Class frmEquipmentQuickAdd

    ''' <summary>
    ''' Copied from frmMain at load and not read again, so if the main form changes customer while
    ''' this dialog is open, the record still goes to the first customer.
    ''' </summary>
    Dim intCustomerID As Integer
    ''' <summary>
    ''' Only btnSaveAndClose_Click reads this, and only after calling Validations.
    ''' </summary>
    Dim booPassValidations As Boolean
    Dim strSQL As String

    Private Sub frmVehiclesQuickAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetFormProperties()
        Me.CancelButton = btnClose
        SetupLabels()
        intCustomerID = frmMain.CustomerID
        PopulateCombos()
    End Sub

    Private Sub SetupLabels()
        ' Any other initials leave the designer's text on the button and labels.
        Select Case PublicVars.PublicAppInitials
            Case "sa"
                btnCreateGenericVehicle.Text = "Create Generic Vehicle"
                lblLicensePlate.Text = "License Plate"
                lblOdometer.Text = "Odometer"
            Case "se"
                btnCreateGenericVehicle.Text = "Create Generic Equipment"
                lblLicensePlate.Text = "Tag Number"
                lblOdometer.Text = "Hrs/Odometer"
        End Select
    End Sub

    Private Sub SetFormProperties()
        ' Purpose: Control form position and size.
        Try
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            ' Set form properties
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file name comes from the initials plus ".ico". Because it is the last step,
            ' a missing file only skips the icon; the position, border and colour are already set.
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmCustomersVehiclesQuickAdd_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close, including Escape through CancelButton, so order forms reload
        ' their combos even when nothing was saved.
        For Each frmOrders As Form In Application.OpenForms
            If TypeOf frmOrders Is frmMod Then DirectCast(frmOrders, frmMod).PopulateEquipmentCombo()
        Next
    End Sub

    Private Sub ClearFields()
        txtYear.Text = ""
        cmbMake.Text = ""
        cmbModel.Text = ""
        txtMileage.Text = ""
        txtTagNumber.Text = ""
    End Sub

    Private Sub PopulateCombos()
        ' Clearing first keeps repeated loads from adding the same makes twice.
        cmbMake.Items.Clear()
        strSQL = "select Distinct Make from EquipmentMakesModels order by Make"
        Try
            Dim objGetData = New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)
            Dim dr As DataRow
            ' On a failed read the list stays empty and the error is logged instead of shown.
            For Each dr In ds.Tables(0).Rows
                cmbMake.Items.Add(dr("Make"))
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(strAppName, strMethodName, ex.Message)
        End Try
    End Sub

    Private Sub cmbMake_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbMake.SelectedIndexChanged
        cmbModel.Items.Clear()
        ' Single quotes are doubled so a make such as O'Neil stays inside the literal. A make
        ' typed rather than picked does not raise this event, so the model list keeps its old
        ' items.
        strSQL = "select DISTINCT Model from EquipmentMakesModels where Make='" & Replace(cmbMake.Text, "'", "''") & "' order by Model"
        Try
            Dim objGetData = New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                cmbModel.Items.Add(dr("Model"))
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(strAppName, strMethodName, ex.Message)
        End Try
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Validations()
        If booPassValidations = False Then Exit Sub
        ' The make and model are registered before WriteData clears their boxes.
        CheckAddToEquipmentMakesModels()
        WriteData()
        Me.Close()

    End Sub

    Private Sub WriteData()
        ' A customer ID of 0 equals Nothing here, so no record is written. Validations has
        ' already refused that case, so the dialog does not close on it.
        If intCustomerID = Nothing Then Exit Sub
        Dim objUtils As New renveNix.Utils
        Dim objDBGet As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        ' The record ID comes from GetMainID and is used as given.
        Dim intMainID As Integer = objDBGet.GetMainID("EquipmentMain", "EquipmentName", PublicVars.PublicLoginID)
        Dim objDBSet As New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)
        ' Mileage passes through Val, so "12abc" becomes 12 and blank becomes 0. The description
        ' joins year, make and model with spaces, for example "2019 Acme X5".
        objDBSet.WriteData(intMainID, intCustomerID, txtYear.Text, cmbMake.Text, cmbModel.Text, "", "", txtTagNumber.Text, 0, Val(txtMileage.Text), "", "", "", "", "", "", "", "", "", True, 0, objUtils.GetDefaultDate, objUtils.GetDefaultDate, objUtils.GetDefaultDate, objUtils.GetDefaultDate, "", txtYear.Text & " " & cmbMake.Text & " " & cmbModel.Text, "", "", "", "", "", "", objUtils.GetDefaultDate, "", "", "", "", 5, objUtils.GetDefaultDate, "")
        ClearFields()
    End Sub

    Private Sub Validations()
        ' The flag is reset to True on each call, so a failure on an earlier click does not block
        ' a later one.
        booPassValidations = True

        ' With no customer nothing could be written, so the dialog stays open instead.
        If intCustomerID = 0 Then
            MsgBox("Invalid Customer.")
            booPassValidations = False
            Exit Sub
        End If

        ' Trim makes fields that hold only spaces count as empty. Mileage is not required.
        If Trim(txtTagNumber.Text) = "" Or Trim(txtYear.Text) = "" Or Trim(cmbMake.Text) = "" Or Trim(cmbModel.Text) = "" Then
            MsgBox("Please fill in required fields(in red).")
            booPassValidations = False
            Exit Sub
        Else
            ' The tag is matched untrimmed against every EquipmentMain row, whatever the customer.
            ' The message names a license plate even when the label reads Tag Number.
            strSQL = "select ID, TagNumber from EquipmentMain where TagNumber='" & Replace(txtTagNumber.Text, "'", "''") & "'"
            Try
                Dim objGetData = New renveNix.GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet
                ds = objGetData.ReadData(strSQL)
                If ds.Tables(0).Rows.Count > 0 Then
                    MsgBox("Duplicate License Plate.", MsgBoxStyle.Information)
                    booPassValidations = False
                    Exit Sub
                End If
            Catch ex As Exception
                Dim objError As New renveNix.ErrorLogging
                Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim strMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                objError.LogError(strAppName, strMethodName, ex.Message)
            End Try
        End If
    End Sub

    Private Sub txtMileage_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtMileage.LostFocus
        ' Val reads only the leading number, and Math.Round rounds halves to even, so "12.5" gives
        ' 12, "13.5" gives 14 and "abc" gives 0.
        txtMileage.Text = Math.Round(Val(txtMileage.Text), 0)
    End Sub

    Private Sub txtMileage_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtMileage.TextChanged

    End Sub

    Private Sub CheckAddToEquipmentMakesModels()
        Dim objDBSet As New renveNix.DBGetSetEquipmentMakesModels(PublicVars.PublicConnectionString)
        Dim objDBGet As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)

        ' The pair is matched exactly on both make and model, so a known make with a new model
        ' still gets a row.
        strSQL = "select * from EquipmentMakesModels where Make='" & Replace(cmbMake.Text, "'", "''") & "' and Model='" & Replace(cmbModel.Text, "'", "''") & "'"

        Try
            Dim objGetData = New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)
            ' The pair is written only when no row matched, so the make lists show it next time
            ' the form loads.
            If ds.Tables(0).Rows.Count = 0 Then
                objDBSet.WriteData(objDBGet.GetMainID("EquipmentMakesModels", "Make", PublicVars.PublicLoginID), cmbMake.Text, cmbModel.Text, 5)
            End If
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(strAppName, strMethodName, ex.Message)
        End Try
    End Sub

    Private Sub btnCreateGenericVehicle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCreateGenericVehicle.Click
        Dim objDBSet As New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)
        ' These fields are only filled in here; nothing is stored until Save and Close, which
        ' still runs the required-field and duplicate-tag checks.
        txtTagNumber.Text = objDBSet.GetAndIncrementCurrenGenericEINOrTagNumber(False)
        ' The year is the current year on the local clock.
        txtYear.Text = Now.Year
        cmbMake.Text = "Generic Make"
        cmbModel.Text = "Generic Model"
    End Sub

End Class
