' Lets the user view and change how taxes are configured: either a parts/labor split, or a
' multi-line scheme with one or two tax levels where the second tax applies to items or on top of
' the first tax. On load, settings are read through DBGetSetSettings and shown with rates as
' percentages. Saving runs Validations, which sets the shared booPassValidations flag, and only
' when it passes are the form values passed to TaxProcs.WriteData. Radio CheckedChanged handlers
' enable or disable the controls of the unused scheme or level, and LostFocus handlers normalize
' text boxes as the user leaves them.
Imports renveNix

Public Class frmTaxationSettings
    ''' <summary>
    ''' Set by Validations and read right after by btnSaveAndClose_Click, so it only holds a
    ''' meaningful value between those two calls.
    ''' </summary>
    Dim booPassValidations As Boolean
    Dim strSQL As String

#Region "Form Variables"

    Private _AppInitials As String
    Private _ConnectionString As String

    Private Property AppInitials() As String
        Get
            Return _AppInitials
        End Get
        Set(ByVal value As String)
            _AppInitials = value
        End Set
    End Property

    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' The connection string feeds both the read and the write of settings, and the initials name
    ''' the icon file loaded in SetFormProperties.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ConnectionString = classConnectionString
        AppInitials = classAppInitials

    End Sub

#Region "Form Events"

    Private Sub frmTaxationSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Esc triggers btnClose, which closes without calling WriteData, so nothing is saved.
        Me.CancelButton = btnClose

        ' Starts with the second-level controls disabled; ReadData re-enables them when the stored
        ' settings use two levels.
        Disable2LevelsTaxation()

        ReadData()

        GetMessage()

        SetFormProperties()

    End Sub

#End Region

#Region "Functions and Subroutines"

    Private Sub SetFormProperties()
        Try
            'general form/window properties
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' A relative file name is used, so with initials "AB" the form looks for "AB.ico". Any
            ' exception is swallowed; because the icon is set last, the earlier window properties
            ' are already applied when that happens.
            Me.Icon = New Icon(AppInitials + ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GetMessage()
        Dim msg As String
        msg = "Choose Parts/Labor for US taxation."
        lblMessage.Text = msg
    End Sub

    ''' <summary>
    ''' Fills the controls from stored settings and shows rates multiplied by 100, so a stored
    ''' 0.0725 appears as 7.25. The parts/labor boxes and the multi-line controls are filled in
    ''' exclusive branches, but the tax names are shown in both cases.
    ''' </summary>
    Private Sub ReadData()

        Dim objDBGetSetSettings As DBGetSetSettings
        Dim dblTax1Rate As Double
        Dim dblTax2Rate As Double
        Dim objEnums As New [Enums]

        objDBGetSetSettings = New DBGetSetSettings(ConnectionString)

        dblTax1Rate = objDBGetSetSettings.Tax1Rate
        dblTax2Rate = objDBGetSetSettings.Tax2Rate

        If objDBGetSetSettings.TaxationType = objEnums.TaxationTypes.PartsLabor Then
            ' Setting Checked raises radPartsLabor_CheckedChanged, which switches the enabled
            ' group boxes to match.
            radPartsLabor.Checked = True
            txtPartsTaxRate.Text = dblTax1Rate * 100
            txtLaborTaxRate.Text = dblTax2Rate * 100
        Else
            radMultiLineTaxation.Checked = True
            txtTax1Rate.Text = dblTax1Rate * 100
            txtTax2Rate.Text = dblTax2Rate * 100
            If objDBGetSetSettings.TwoLevelsTaxation = True Then
                Me.rad1LevelTaxation.Checked = False
                Me.rad2LevelsTaxation.Checked = True
                ' Called explicitly after both radios are set because the level CheckedChanged
                ' handlers run on unchecking as well as checking, so the enabled state they leave
                ' behind depends on the order of events.
                Enable2LevelsTaxation()
            Else
                Me.rad1LevelTaxation.Checked = True
                Me.rad2LevelsTaxation.Checked = False
                Disable2LevelsTaxation()
            End If

            If objDBGetSetSettings.SecondTaxApplyOnFirstTax = False Then
                Me.radApplyOnItems.Checked = True
                Me.radApplyOnFirstTax.Checked = False
            Else
                Me.radApplyOnItems.Checked = False
                Me.radApplyOnFirstTax.Checked = True
            End If
        End If

        txtTax1Name.Text = objDBGetSetSettings.Tax1Name
        txtTax2Name.Text = objDBGetSetSettings.Tax2Name

    End Sub

    Private Sub txtTax1Rate_LostFocus()
        txtTax1Rate.Text = Math.Round(Val(txtTax1Rate.Text), 3)
    End Sub

    Private Sub txtTax2Rate_LostFocus()
        txtTax2Rate.Text = Math.Round(Val(txtTax2Rate.Text), 3)
    End Sub

    ''' <summary>
    ''' Converts radio choices to integer flags: IsMultiLine is 1 unless one-level taxation is
    ''' checked, and TaxBasis is 0 for applying on items and 1 for applying on the first tax. Both
    ''' flags are sent in either taxation mode.
    ''' </summary>
    Private Sub WriteData()

        Dim TaxationType As Integer
        Dim IsMultiLine As Integer
        Dim TaxBasis As Integer
        Dim Tax1Name As String
        Dim Tax2Name As String
        Dim Tax1Rate As Double
        Dim Tax2Rate As Double

        ' Defaults used when the user leaves a name blank or only spaces.
        Tax1Name = "Tax1"
        Tax2Name = "Tax2"

        If Not txtTax1Name.Text.Trim = "" Then
            Tax1Name = txtTax1Name.Text
        End If

        If Not txtTax2Name.Text.Trim = "" Then
            Tax2Name = txtTax2Name.Text
        End If

        IsMultiLine = 0
        If Me.rad1LevelTaxation.Checked = True Then
            IsMultiLine = 0
        Else
            IsMultiLine = 1
        End If

        If Me.radApplyOnItems.Checked = True Then
            TaxBasis = 0
        Else
            TaxBasis = 1
        End If

        ' In parts/labor mode, the fixed names PartsTax and LaborTax replace whatever the user
        ' typed, and the rates come from the parts/labor boxes rather than the multi-line ones.
        If Me.radPartsLabor.Checked Then
            TaxationType = Enums.TaxationTypes.PartsLabor
            Tax1Name = "PartsTax"
            Tax2Name = "LaborTax"
            Tax1Rate = ValLocal(txtPartsTaxRate.Text)
            Tax2Rate = ValLocal(txtLaborTaxRate.Text)
        Else
            TaxationType = Enums.TaxationTypes.MultiLine
            Tax1Rate = ValLocal(txtTax1Rate.Text)
            Tax2Rate = ValLocal(txtTax2Rate.Text)
        End If

        Dim objTaxProcs As New renveNix.TaxProcs(ConnectionString)

        objTaxProcs.WriteData(TaxationType, IsMultiLine, TaxBasis, Tax1Name, Tax2Name, Tax1Rate, Tax2Rate)

    End Sub

    Private Sub Enable2LevelsTaxation()
        lblTax2Name.Enabled = True
        txtTax2Name.Enabled = True
        lblTax2Rate2.Enabled = True
        txtTax2Rate.Enabled = True
        lblTax2Rate2.Enabled = True
        radApplyOnItems.Enabled = True
        radApplyOnFirstTax.Enabled = True
    End Sub

    Private Sub Disable2LevelsTaxation()
        lblTax2Name.Enabled = False
        txtTax2Name.Enabled = False
        lblTax2Rate2.Enabled = False
        txtTax2Rate.Enabled = False
        lblTax2Rate2.Enabled = False
        radApplyOnItems.Enabled = False
        radApplyOnFirstTax.Enabled = False
    End Sub

    ''' <summary>
    ''' Stops at the first failure, so only one message is shown. Empty names pass. The limit here
    ''' is 10 characters, while TaxNameLengthCheck warns above 9. A 10-character name therefore
    ''' draws a warning on leaving the box but still saves, and an 11-character name blocks saving.
    ''' </summary>
    Private Sub Validations()

        booPassValidations = True

        If Not txtTax1Name.Text = "" Then
            If Len(txtTax1Name.Text) > 10 Then
                booPassValidations = False
                MsgBox("Tax1 name is too long.")
                Exit Sub
            End If
        End If

        If Not txtTax2Name.Text = "" Then
            If Len(txtTax2Name.Text) > 10 Then
                booPassValidations = False
                MsgBox("Tax2 name is too long.")
                Exit Sub
            End If
        End If

    End Sub

#End Region

#Region "Control Events"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking, so it fires whenever this radio changes state.
    ''' </summary>
    Private Sub rad1LevelTaxation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad1LevelTaxation.CheckedChanged
        Disable2LevelsTaxation()
    End Sub

    Private Sub rad2LevelsTaxation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad2LevelsTaxation.CheckedChanged
        Enable2LevelsTaxation()
    End Sub

    ''' <summary>
    ''' WriteData and Close run only when Validations left the flag True; otherwise the form stays
    ''' open with the user's input intact.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Validations()
        If booPassValidations = True Then
            WriteData()
            Me.Close()
        End If
    End Sub

    Private Sub txtTax1Name_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTax1Name.LostFocus
        ' Trimming here means Validations later measures the name without surrounding spaces, as
        ' long as the box lost focus first.
        Me.txtTax1Name.Text = Trim(txtTax1Name.Text)
        ' Only warns; it does not block saving.
        TaxNameLengthCheck(Me.txtTax1Name.Text)
    End Sub

    Private Sub txtTax2Name_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTax2Name.LostFocus
        Me.txtTax2Name.Text = Trim(txtTax2Name.Text)
        TaxNameLengthCheck(Me.txtTax2Name.Text)
    End Sub

    Private Sub txtTax1Rate_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTax1Rate.LostFocus
        ' Rewrites the box with the parsed value as the user leaves it, so what is saved matches
        ' what is shown.
        Me.txtTax1Rate.Text = ValLocal(Me.txtTax1Rate.Text)
    End Sub

    Private Sub txtTax1Rate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTax1Rate.TextChanged

    End Sub

    Private Sub txtTax2Rate_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTax2Rate.LostFocus
        Me.txtTax2Rate.Text = ValLocal(Me.txtTax2Rate.Text)
    End Sub

    Private Sub txtTax2Rate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTax2Rate.TextChanged

    End Sub

    Private Sub txtTax1Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTax1Name.TextChanged

    End Sub

    Private Sub TaxNameLengthCheck(ByVal TaxName As String)
        If Len(TaxName) > 9 Then
            MsgBox("Tax Name should be less than 9 characters to fit on all forms.")
        End If
    End Sub

    Private Sub txtTax2Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTax2Name.TextChanged

    End Sub

    Private Sub radPartsLabor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPartsLabor.CheckedChanged

        ' Also handles the unchecked case, so switching to multi-line re-enables grpMultiLine and
        ' disables the parts/labor group.
        If Me.radPartsLabor.Checked = True Then
            Me.grpMultiLine.Enabled = False
            Me.grdPartsLabor.Enabled = True
        Else
            Me.grpMultiLine.Enabled = True
            Me.grdPartsLabor.Enabled = False
        End If

    End Sub

    Private Sub radMultiLineTaxation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMultiLineTaxation.CheckedChanged
    End Sub

    Private Sub txtPartsTaxRate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartsTaxRate.LostFocus
        ' Copies the parts rate into the multi-line first-rate box, keeping the two modes showing
        ' the same value if the user switches.
        Me.txtTax1Rate.Text = ValLocal(Me.txtPartsTaxRate.Text)
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartsTaxRate.TextChanged

    End Sub

    Private Sub txtLaborTaxRate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLaborTaxRate.LostFocus
        ' Likewise copies the labor rate into the multi-line second-rate box.
        Me.txtTax2Rate.Text = ValLocal(Me.txtLaborTaxRate.Text)
    End Sub

    Private Sub txtLaborTaxRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLaborTaxRate.TextChanged

    End Sub

#End Region

End Class
