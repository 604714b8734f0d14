Imports renveNix
Partial Public Class frmLineItems
    Inherits System.Windows.Forms.Form

    Private Sub frmLineItems_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path, including Esc, because CancelButton is set to btnClose below.
        Cleanup()
    End Sub

    Private Sub frmLineItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetFormProperties()

        'get info regarding things like whether or not we add non inventoried items to the database
        Dim themainsettings As New DBGetSetSettings(PublicVars.PublicConnectionString)
        ' GetInfo has to run before AutoAddNonInventoriedItems is read a few lines down, or the
        ' flag is taken before the settings are loaded.
        themainsettings.GetInfo()

        btnDelete.Enabled = False

        GetSettings()

        'Do we automatically add non inventoried items to the database?
        booAutoAddNonInventoriedItems = themainsettings.AutoAddNonInventoriedItems

        DataGridView1.ClearSelection()

        ' Pressing Esc clicks btnClose.
        Me.CancelButton = Me.btnClose

        Me.PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

        'set radio buttons to false 
        Me.radParts.Checked = False
        Me.radLabor.Checked = False
        Me.radSubletLabor.Checked = False
        Me.radFuelAndOil.Checked = False
        Me.radMiscItems.Checked = False

        strTechComments = ""

        'turn off order editing
        Orders.frmMain.ItemType = 0

        ClearFields()

        Me.Text = "Line Items"

        GetTotals()

        MakeControlsInvisible()

        'initialize cost
        dblCost = 0
        ' The item code label doubles as a prompt until a line item type is picked.
        Me.lblItemCode.Visible = True
        Me.lblItemCode.Text = "Choose a line item type."


        'detects if user used open order button that was disabled until customer was selected to inset a single customer ID to orders and line items tables
        EnableDisableControls()

        Call GetCustomerInfo()

        Call ValidateSecurity()

        'disable if loginID isn't right
        NonProVersionDisables()

    End Sub

    Private Sub SetFormProperties()

        ' Any failure here is swallowed and the form still opens. Properties set before the
        ' failing line stay applied; the icon file is looked up by app initials, and if that load
        ' fails the default icon remains.
        Try

            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")

        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Only booPartsLaborTaxation is reset on entry. booPartsTaxed and booLaborTaxed are only ever
    ''' set to True here, so a value from an earlier call stays in place.
    ''' </summary>
    Private Sub GetPartsLaborTaxationInfo()

        'This flag tells us if the settingsmain parts/labor taxation from sales taxes screen is
        'checked. If so, we will check if shop checked off tax1(parts) or tax2(labor)
        booPartsLaborTaxation = False
        Dim strQuery As String = String.Empty
        strQuery = "select ID, TaxationType, Tax1Rate, Tax2Rate from SettingsMain"

        Try
            Dim thedata As New GetData(PublicVars.PublicConnectionString)
            Dim thedataset As New DataSet
            thedataset = thedata.ReadData(strQuery)

            Dim therow As DataRow
            ' Every row is checked and none resets the flags, so one matching row is enough to
            ' turn them on.
            For Each therow In thedataset.Tables(0).Rows
                If therow("TaxationType") = "parts/labor" Then
                    booPartsLaborTaxation = True
                    'and check if parts are taxed with Tax1
                    If therow("Tax1Rate") > 0 Then
                        booPartsTaxed = True
                    End If
                    'and check if labor is taxed with Tax2
                    If therow("Tax2Rate") > 0 Then
                        booLaborTaxed = True
                    End If
                End If
            Next

        Catch ex As Exception
            ' On any read or cast error the flags keep whatever was set before the failure, and
            ' the error is only logged.
            Dim therror As New ErrorLogging()
            Dim strMod = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strProc = Reflection.MethodBase.GetCurrentMethod.Name
            therror.LogError(strMod, strProc, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Both combos are disabled first and re-enabled only when booPopulateCategories is True, so
    ''' each call resets them to match the current flag.
    ''' </summary>
    Private Sub SetupCategories()

        Me.cmbCategory.Enabled = False
        Me.cmbSubCategory.Enabled = False


        If booPopulateCategories = True Then

            Me.cmbCategory.Enabled = True
            Me.cmbSubCategory.Enabled = True


        End If

    End Sub


End Class
