' A settings form for shop materials: it loads the stored name, two percentages and three on/off
' flags through DBGetSetSettings, lets the user edit them, and writes them back with one UPDATE on
' SettingsMain. The constructor stores the connection string and app initials, and every later
' database call uses that connection string. On load the defaults from ClearFields are set first
' and then overwritten by ReadData. Percentages are kept in the database as fractions and shown to
' the user multiplied by 100.
Option Explicit On
Imports renveNix

Imports System.Data.OleDb
Public Class frmShopMaterials
    Private _ConnectionString As String
    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As String)
            _ConnectionString = Value
        End Set
    End Property

    Private _AppInitials As String
    Private Property AppInitials() As String
        Get
            Return _AppInitials
        End Get
        Set(ByVal Value As String)
            _AppInitials = Value
        End Set
    End Property

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ConnectionString = classConnectionString
        AppInitials = classAppInitials

    End Sub

    ''' <summary>
    ''' The order matters: ClearFields must run before ReadData, or the defaults would replace the
    ''' stored values. GetTaxLabels only sets the tax checkbox captions.
    ''' </summary>
    Private Sub frmShopMaterials_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormProperties()
        Me.CancelButton = btnClose
        Call PopulateInstructions()
        Call GetTaxLabels()
        Call ClearFields()
        Call ReadData()
    End Sub
    Private Sub SetFormProperties()


        Try
            With Me
                .StartPosition = FormStartPosition.CenterScreen
                .BackColor = Color.White
                .FormBorderStyle = FormBorderStyle.Sizable
                ' The icon file is named from the app initials. Any failure here is caught and
                ' ignored, so the form still opens without the custom icon.
                .Icon = New System.Drawing.Icon(AppInitials & ".ico")
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PopulateInstructions()
        lblInstructions.Text = "Shop Materials Price will be calculated based on " _
        & "a percentage of the Invoice's total bill before taxes." & vbCrLf & vbCrLf _
        & "Shop Materials Cost will be calculated based on " _
        & "a percentage of the Shop Materials Price."
    End Sub


    Private Sub ReadData()

        Dim objDBGetSetSettings As New DBGetSetSettings(ConnectionString)


        'FIRST TAB ****************
        txtShopMaterialsName.Text = objDBGetSetSettings.ShopMaterialsName
        ' A stored fraction is shown as a percentage. For example, 0.15 is displayed as 15, and
        ' WriteData multiplies by 0.01 to turn it back into 0.15.
        txtShopMaterialsCostPercentage.Text = objDBGetSetSettings.ShopMaterialsCost * 100
        txtShopMaterialsPercentageAmount.Text = objDBGetSetSettings.ShopMaterialsPercentageAmount * 100



        ' A flag only ticks its checkbox when it is not DBNull and is True. In every other case
        ' the checkbox keeps its current state, because ClearFields never resets checkboxes.
        If IsDBNull(objDBGetSetSettings.UseShopMaterials) = False Then
            If objDBGetSetSettings.UseShopMaterials = True Then
                chkUseShopMaterials.Checked = True
            End If
        End If
        If IsDBNull(objDBGetSetSettings.ShopMaterialsTax1) = False Then
            If objDBGetSetSettings.ShopMaterialsTax1 = True Then
                chkTax1.Checked = True
            End If
        End If
        If IsDBNull(objDBGetSetSettings.ShopMaterialsTax2) = False Then
            If objDBGetSetSettings.ShopMaterialsTax2 = True Then
                chkTax2.Checked = True
            End If
        End If


    End Sub

    ''' <summary>
    ''' In the set-amount mode the price and cost percentage fields can be edited, and the
    ''' percentage-of-bill field is locked. The else branch applies the reverse.
    ''' </summary>
    Private Sub radSetAmount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSetAmount.CheckedChanged
        If radSetAmount.Checked = True Then
            txtShopMaterialsPrice.Enabled = True
            txtShopMaterialsCostPercentage.Enabled = True
            txtShopMaterialsPercentageAmount.Enabled = False
        Else
            txtShopMaterialsPrice.Enabled = False
            txtShopMaterialsCostPercentage.Enabled = False
            txtShopMaterialsPercentageAmount.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause. It repeats the same enable rule and tests radSetAmount
    ''' rather than its own radio button.
    ''' </summary>
    Private Sub radPercentageOfBill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If radSetAmount.Checked = True Then
            txtShopMaterialsPrice.Enabled = True
            txtShopMaterialsCostPercentage.Enabled = True
            txtShopMaterialsPercentageAmount.Enabled = False
        Else
            txtShopMaterialsPrice.Enabled = False
            txtShopMaterialsCostPercentage.Enabled = False
            txtShopMaterialsPercentageAmount.Enabled = True
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub


    Private Sub GetTaxLabels()
        Dim objTaxProcs As New TaxProcs(ConnectionString)
        chkTax1.Text = objTaxProcs.Tax1Name
        chkTax2.Text = objTaxProcs.Tax2Name


    End Sub

    ''' <summary>
    ''' Only an empty name fails. A name of spaces passes, and the percentages are not checked here.
    ''' </summary>
    Private Function PassValidations() As Boolean
        PassValidations = True

        If txtShopMaterialsName.Text = "" Then
            PassValidations = False
            MsgBox("Invalid Shop Materials name.")
        End If


    End Function

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click

        ' If validation fails, nothing is saved and the form stays open so the user can correct
        ' the name.
        If PassValidations() = True Then
            Call WriteData()
            Me.Close()

        End If


    End Sub

    Private Sub ClearFields()

        txtShopMaterialsName.Text = ""



        txtShopMaterialsCostPercentage.Text = "0.00"
        txtShopMaterialsPrice.Text = "0.00"

        ' The later ".0" assignment replaces the "0.00" set above, so the cost percentage starts
        ' as ".0".
        txtShopMaterialsPercentageAmount.Text = ".0"
        txtShopMaterialsCostPercentage.Text = ".0"


    End Sub
    Private Sub WriteData()

        ' The checkbox states become 0 or 1 so they can be placed directly into the SQL text.
        Dim ShopMaterialsTax1 As Integer = 0
        Dim ShopMaterialsTax2 As Integer = 0

        Dim UseShopMaterials As Integer = 0

        If chkUseShopMaterials.Checked = True Then
            UseShopMaterials = 1
        End If

        If chkTax1.Checked = True Then
            ShopMaterialsTax1 = 1
        End If

        If chkTax2.Checked = True Then
            ShopMaterialsTax2 = 1
        End If

        Dim sql As String
        Dim objRunsql As RunSql

        ' The statement has no WHERE clause, so it updates every row in SettingsMain.
        sql = "Update SettingsMain SET "
        sql = sql & "UseShopMaterials=" & UseShopMaterials & ","

        ' Single quotes are doubled so the name stays inside the SQL string literal. For example,
        ' Joe's becomes Joe''s.
        sql = sql & "ShopMaterialsName='" & Replace(txtShopMaterialsName.Text, "'", "''") & "',"
        ' InvariantCulture always writes a period as the decimal separator, whatever the user's
        ' locale. For example, an entry of 12.5 is stored as 0.125.
        sql = sql & "ShopMaterialsPercentageAmount=" & (ValLocal(txtShopMaterialsPercentageAmount.Text) * 0.01).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        sql = sql & "ShopMaterialsCostPercentage=" & (ValLocal(txtShopMaterialsCostPercentage.Text) * 0.01).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","

        sql = sql & "ShopMaterialsTax1=" & ShopMaterialsTax1 & ","
        sql = sql & "ShopMaterialsTax2=" & ShopMaterialsTax2 & ""

        objRunsql = New RunSql(ConnectionString)
        ' The second argument names the caller as the form name, a colon, and "WriteData".
        objRunsql.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Private Sub txtShopMaterialsPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShopMaterialsPrice.LostFocus
        Dim objFormattingProcs As New FormattingProcs
        ' Val reads only the leading numeric part of the text, so "12.5abc" gives 12.5 before it
        ' is formatted.
        txtShopMaterialsPrice.Text = objFormattingProcs.FormatNumber2(Val(txtShopMaterialsPrice.Text))

    End Sub

    Private Sub txtShopMaterialsPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShopMaterialsPrice.TextChanged

    End Sub

    Private Sub txtShopMaterialsPercentageAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShopMaterialsPercentageAmount.LostFocus
        ' The value is rounded to two decimals when focus leaves the field. For example, 7.126
        ' becomes 7.13.
        txtShopMaterialsPercentageAmount.Text = Math.Round(ValLocal(txtShopMaterialsPercentageAmount.Text), 2)
    End Sub

    Private Sub txtShopMaterialsPercentageAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShopMaterialsPercentageAmount.TextChanged

    End Sub

    Private Sub chkUseShopMaterials_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseShopMaterials.CheckedChanged
        ' The group box is enabled only while shop materials are turned on. Because ReadData sets
        ' Checked, this handler also runs during load.
        If chkUseShopMaterials.Checked = True Then
            GroupBox1.Enabled = True
        Else
            GroupBox1.Enabled = False
        End If
    End Sub

    Private Sub txtShopMaterialsCostPercentage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShopMaterialsCostPercentage.LostFocus
        ' The cost percentage is rounded to two decimals in the same way as the percentage-of-bill
        ' field.
        txtShopMaterialsCostPercentage.Text = Math.Round(ValLocal(txtShopMaterialsCostPercentage.Text), 2)
    End Sub

    Private Sub txtShopMaterialsCostPercentage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShopMaterialsCostPercentage.TextChanged

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
