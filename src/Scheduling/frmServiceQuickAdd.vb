' Adds a labor item from a small form: code, name, price and a duration in minutes. On load it
' clears the inputs, gets an item ID through GetMainID, sets the duration to 15 and fills the
' duration choices. Saving first runs Validations, which sets booPassValidations. If that passes
' it writes the item, pauses, calls PopulateServices on every open frmEdit and closes. Changing
' the duration updates the hours label and copies the minutes to frmMainPage1.intDurationAdd.
Imports renveNix
Public Class frmServiceQuickAdd

    'Vars
    Private intItemID As Integer
    Private strSQL As String
    Private booPassValidations As Boolean


    Private Sub frmServiceQuickAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CancelButton = btnClose
        ClearFields()
        Me.Text = "Add Service"
        Dim dbCommon As New DBGetSetCommon(PublicVars.PublicConnectionString)
        ' The ID is fetched once here and reused by WriteData on save.
        intItemID = dbCommon.GetMainID("ItemsMain", "ItemName", PublicVars.PublicLoginID)
        cmbDuration.Text = 15
        ' The label is set directly because the combo has no items yet, so no selection event
        ' runs; 15 / 60 shows "Length:0.25 hrs".
        lblTotalDuration.Text = "Length:" & Val(cmbDuration.Text) / 60 & " hrs"
        PopulateDuration()
        SetFormProperties()

    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' A missing icon file throws here; the empty Catch keeps the properties already set
            ' above.
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ClearFields()
        txtItemCode.Text = ""
        txtItemName.Text = ""
        txtPrice.Text = ""
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' Validations must run first because it sets the flag tested next.
        Validations()
        If booPassValidations Then
            WriteData()
            Dim utils As New Utils()
            utils.PauseTime(2)
            For Each openForm As Form In Application.OpenForms
                If TypeOf openForm Is frmEdit Then DirectCast(openForm, frmEdit).PopulateServices()
            Next
            Me.Close()
        End If
    End Sub

    Private Sub Validations()
        ' The flag is reset on each save; the first failing check shows its message and exits, so
        ' the item code is checked before the name.
        booPassValidations = True
        If txtItemCode.Text.Trim = "" Then
            booPassValidations = False
            MsgBox("Invalid Item Code.")
            Exit Sub
        End If
        If txtItemName.Text.Trim = "" Then
            booPassValidations = False
            MsgBox("Invalid Item Name.")
            Exit Sub
        End If
    End Sub

    'Database
    Private Sub WriteData()
        Dim dbCommon As New DBGetSetCommon(PublicVars.PublicConnectionString)
        Dim dbItems As New DBGetSetItems(PublicVars.PublicConnectionString)
        'Tier 1
        dbItems.WriteLaborItem(Enums.ItemTypes.Labor, intItemID, txtItemCode.Text, String.Empty, String.Empty, txtItemName.Text, cmbDuration.Text, 0, False, False, Val(txtPrice.Text), 0, String.Empty)
    End Sub

    Private Sub txtPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.LostFocus
        Dim formatProcs As New FormattingProcs()
        ' Val reads only the leading number, so "12.5abc" becomes 12.5 before formatting.
        txtPrice.Text = formatProcs.FormatNumber2(Val(txtPrice.Text))
    End Sub

    Private Sub txtPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrice.TextChanged

    End Sub

    Private Sub cmbDuration_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDuration.SelectedIndexChanged
        lblTotalDuration.Text = "Length:" & Val(cmbDuration.Text) / 60 & " hrs"
        ' Picking 90 shows "Length:1.5 hrs" and stores 90.
        frmMainPage1.intDurationAdd = Val(cmbDuration.Text)
    End Sub

    Private Sub PopulateDuration()
        cmbDuration.Items.Clear()
        ' Adds 16 choices, 15 through 240 minutes.
        For i = 15 To 240 Step 15
            cmbDuration.Items.Add(i)
        Next i
    End Sub

End Class
