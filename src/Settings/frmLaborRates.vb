' Edits five labor rate slots, each a name and an hourly amount. On load the form fills the text
' boxes from the stored settings, keeps a copy of the names, and for software types 10 and 15
' leaves only slot 1 editable. Save and Close writes all ten values to SettingsMain, then compares
' the new names with the copies to rename the LaborRate on matching rows in CustomersMain. Leaving
' an amount box reformats its text, and Close or Escape exits without writing.
Imports renveNix

Public Class frmLaborRates
    Inherits System.Windows.Forms.Form

    Private Property ConnectionString() As String
    Private Property AppInitials() As String
    Private Property SoftwareType() As Integer

    ''' <summary>
    ''' The names as loaded by ReadData; CheckIfChangedLaborRates compares them with the text boxes
    ''' to decide which slots were renamed.
    ''' </summary>
    Private Property LaborRateName1 As String
    Private Property LaborRateName2 As String
    Private Property LaborRateName3 As String
    Private Property LaborRateName4 As String
    Private Property LaborRateName5 As String

    ''' <summary>
    ''' InitializeComponent runs before the fields are set, and the Load handler uses these values
    ''' later, so they must be in place before the form is shown.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, _
                   ByVal classAppInitials As String, _
                   ByVal classSoftwareType As Integer)

        MyBase.New()
        MyClass.InitializeComponent()

        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials
        Me.SoftwareType = classSoftwareType

    End Sub

    Private Sub frmLaborRates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Escape triggers btnClose, which closes without saving.
        Me.CancelButton = Me.btnClose
        Me.ReadData()
        ' ReadData runs before SoftwareTypeDisables, so disabled boxes still show their stored
        ' values.
        Me.SetFormProperties()
        Me.SoftwareTypeDisables()

    End Sub

    ''''''''''''''''''''''''''''''''''
    'Form Subs
    ''''''''''''''''''''''''''''''''''
    Private Sub SetFormProperties()

        ' Everything sits in one Try, so if the icon file cannot be loaded the exception is
        ' dropped; the form settings above it are already applied and the form keeps its default
        ' icon.
        Try

            '' Set the form parameters.
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False

            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            '' Set the icon for the form.
            Me.Icon = New Icon(Me.AppInitials & ".ico")

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each name goes to both its text box and its private field from the same settings object, so
    ''' the rename baseline matches what the user first sees.
    ''' </summary>
    Private Sub ReadData()

        Dim settingsClass As New DBGetSetSettings(Me.ConnectionString)

        Me.txtLaborRate1Name.Text = settingsClass.LaborRate1Name
        Me.txtLaborRate2Name.Text = settingsClass.LaborRate2Name
        Me.txtLaborRate3Name.Text = settingsClass.LaborRate3Name
        Me.txtLaborRate4Name.Text = settingsClass.LaborRate4Name
        Me.txtLaborRate5Name.Text = settingsClass.LaborRate5Name

        Me.LaborRateName1 = settingsClass.LaborRate1Name
        Me.LaborRateName2 = settingsClass.LaborRate2Name
        Me.LaborRateName3 = settingsClass.LaborRate3Name
        Me.LaborRateName4 = settingsClass.LaborRate4Name
        Me.LaborRateName5 = settingsClass.LaborRate5Name

        Me.txtLaborRate1PerHourAmt.Text = settingsClass.LaborRate1PerHourAmt
        Me.txtLaborRate2PerHourAmt.Text = settingsClass.LaborRate2PerHourAmt
        Me.txtLaborRate3PerHourAmt.Text = settingsClass.LaborRate3PerHourAmt
        Me.txtLaborRate4PerHourAmt.Text = settingsClass.LaborRate4PerHourAmt
        Me.txtLaborRate5PerHourAmt.Text = settingsClass.LaborRate5PerHourAmt

    End Sub


    ''''''''''''''''''''''''''''''''''
    'Write Data
    ''''''''''''''''''''''''''''''''''
    Private Sub btnSaveAndClose_Click(sender As Object, e As EventArgs) Handles btnSaveAndClose.Click

        ' PassValidations returns True as the code stands, so every click saves and then closes.
        If Me.PassValidations = True Then

            ''Write Data
            Me.WriteData()

            ''Close the form.
            Me.Close()

        End If

    End Sub

    Private Sub WriteData()

        Dim runSqlClass As RunSql
        Dim sqlString As String = String.Empty

        ' The UPDATE has no WHERE clause, so it sets these columns on every row of SettingsMain.
        sqlString = "Update SettingsMain SET "

        ' Single quotes are doubled so a name such as O'Neil becomes the literal 'O''Neil'.
        sqlString &= "LaborRate1Name='" & Me.txtLaborRate1Name.Text.Replace("'", "''") & "', "
        sqlString &= "LaborRate2Name='" & Me.txtLaborRate2Name.Text.Replace("'", "''") & "', "
        sqlString &= "LaborRate3Name='" & Me.txtLaborRate3Name.Text.Replace("'", "''") & "', "
        sqlString &= "LaborRate4Name='" & Me.txtLaborRate4Name.Text.Replace("'", "''") & "', "
        sqlString &= "LaborRate5Name='" & Me.txtLaborRate5Name.Text.Replace("'", "''") & "', "

        ' Val reads only the leading number, with a period as decimal point, so the culture's
        ' decimal separator is turned into one first: "12.50/hr" saves 12.5, and blank or "abc"
        ' saves 0.
        sqlString &= "LaborRate1PerHourAmt=" & ValLocal(Me.txtLaborRate1PerHourAmt.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sqlString &= "LaborRate2PerHourAmt=" & ValLocal(Me.txtLaborRate2PerHourAmt.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sqlString &= "LaborRate3PerHourAmt=" & ValLocal(Me.txtLaborRate3PerHourAmt.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sqlString &= "LaborRate4PerHourAmt=" & ValLocal(Me.txtLaborRate4PerHourAmt.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        ' Only the last column ends in a space, not a comma, because it closes the SET list.
        sqlString &= "LaborRate5PerHourAmt=" & ValLocal(Me.txtLaborRate5PerHourAmt.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " "

        ' The settings row is written first; renaming on customers follows as separate queries,
        ' each passing a "frmLaborRates:MethodName" label to RunQuery.
        runSqlClass = New RunSql(Me.ConnectionString)
        runSqlClass.RunQuery(sqlString,
                             System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' Must follow the settings update and read the text boxes before the form closes, since
        ' the fields still hold the loaded names.
        Me.CheckIfChangedLaborRates()

    End Sub

    Private Sub ChangeCustomerLaborRates(ByVal newLaborRateName As String, _
                                         ByVal oldLaborRateName As String)
        Dim runSqlClass As RunSql
        Dim sqlString As String

        ' Every customer whose LaborRate equals the old name gets the new one, with quotes doubled
        ' in both names.
        sqlString = "Update CustomersMain SET LaborRate='" & newLaborRateName.Replace("'", "''") & "' " & _
                    "where LaborRate='" & oldLaborRateName.Replace("'", "''") & "'"

        runSqlClass = New RunSql(Me.ConnectionString)
        runSqlClass.RunQuery(sqlString,
                             System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub


    ''''''''''''''''''''''''''''''''''
    'Validation and Close Form
    ''''''''''''''''''''''''''''''''''
    Private Function PassValidations() As Boolean

        Return True

    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub SoftwareTypeDisables()

        ' Disabled boxes keep their loaded text, and WriteData reads all ten boxes whatever their
        ' Enabled state, so slots 2 to 5 are written back unchanged.
        If Me.SoftwareType = 10 Or _
            Me.SoftwareType = 15 Then

            Me.txtLaborRate2Name.Enabled = False
            Me.txtLaborRate3Name.Enabled = False
            Me.txtLaborRate4Name.Enabled = False
            Me.txtLaborRate5Name.Enabled = False

            Me.txtLaborRate2PerHourAmt.Enabled = False
            Me.txtLaborRate3PerHourAmt.Enabled = False
            Me.txtLaborRate4PerHourAmt.Enabled = False
            Me.txtLaborRate5PerHourAmt.Enabled = False

        End If

    End Sub

    ''''''''''''''''''''''''''
    'Formatting
    ''''''''''''''''''''''''''
    Private Sub txtLaborRate1PerHourAmt_Leave(sender As Object, e As EventArgs) Handles txtLaborRate1PerHourAmt.Leave

        ' Replaces the typed text with what FormatNumber2 makes of the ValLocal value; each amount
        ' box has an identical handler.
        Dim formatClass As New FormattingProcs
        Me.txtLaborRate1PerHourAmt.Text = formatClass.FormatNumber2(ValLocal(Me.txtLaborRate1PerHourAmt.Text))

    End Sub

    Private Sub txtLaborRate2PerHourAmt_Leave(sender As Object, e As EventArgs) Handles txtLaborRate2PerHourAmt.Leave

        Dim formatClass As New FormattingProcs
        Me.txtLaborRate2PerHourAmt.Text = formatClass.FormatNumber2(ValLocal(Me.txtLaborRate2PerHourAmt.Text))

    End Sub

    Private Sub txtLaborRate3PerHourAmt_Leave(sender As Object, e As EventArgs) Handles txtLaborRate3PerHourAmt.Leave

        Dim formatClass As New FormattingProcs
        Me.txtLaborRate3PerHourAmt.Text = formatClass.FormatNumber2(ValLocal(Me.txtLaborRate3PerHourAmt.Text))

    End Sub

    Private Sub txtLaborRate4PerHourAmt_Leave(sender As Object, e As EventArgs) Handles txtLaborRate4PerHourAmt.Leave

        Dim formatClass As New FormattingProcs
        Me.txtLaborRate4PerHourAmt.Text = formatClass.FormatNumber2(ValLocal(Me.txtLaborRate4PerHourAmt.Text))

    End Sub

    Private Sub txtLaborRate5PerHourAmt_Leave(sender As Object, e As EventArgs) Handles txtLaborRate5PerHourAmt.Leave

        Dim formatClass As New FormattingProcs
        Me.txtLaborRate5PerHourAmt.Text = formatClass.FormatNumber2(ValLocal(Me.txtLaborRate5PerHourAmt.Text))

    End Sub

    ''' <summary>
    ''' Renames run in two passes: each renamed slot first moves its customers to a temporary name,
    ''' then from that temporary name to the new name, so names swapped between slots keep their
    ''' customers apart. A name cleared to empty gives its customers an empty LaborRate.
    ''' </summary>
    Private Sub CheckIfChangedLaborRates()

        ' Pass one: with slot 1 "Shop" and slot 2 "Field" swapped, "Shop" customers move to
        ' ChrW(1)&"1" and "Field" customers to ChrW(1)&"2". A slot whose old name was empty is
        ' skipped, since there are no customers to match on it.
        If Me.LaborRateName1 <> Me.txtLaborRate1Name.Text And Me.LaborRateName1 <> "" Then
            Me.ChangeCustomerLaborRates(ChrW(1) & "1", Me.LaborRateName1)
        End If

        If Me.LaborRateName2 <> Me.txtLaborRate2Name.Text And Me.LaborRateName2 <> "" Then
            Me.ChangeCustomerLaborRates(ChrW(1) & "2", Me.LaborRateName2)
        End If

        If Me.LaborRateName3 <> Me.txtLaborRate3Name.Text And Me.LaborRateName3 <> "" Then
            Me.ChangeCustomerLaborRates(ChrW(1) & "3", Me.LaborRateName3)
        End If

        If Me.LaborRateName4 <> Me.txtLaborRate4Name.Text And Me.LaborRateName4 <> "" Then
            Me.ChangeCustomerLaborRates(ChrW(1) & "4", Me.LaborRateName4)
        End If

        If Me.LaborRateName5 <> Me.txtLaborRate5Name.Text And Me.LaborRateName5 <> "" Then
            Me.ChangeCustomerLaborRates(ChrW(1) & "5", Me.LaborRateName5)
        End If

        ' Pass two: the ChrW(1)&"1" customers become "Field" and ChrW(1)&"2" become "Shop". A
        ' direct rename of "Shop" to "Field" would merge both groups, and the next rename would
        ' then move them all to "Shop". When the old name was empty, this pass matches only rows
        ' already holding the temporary name.
        If Me.LaborRateName1 <> Me.txtLaborRate1Name.Text Then
            Me.ChangeCustomerLaborRates(Me.txtLaborRate1Name.Text, ChrW(1) & "1")
        End If

        If Me.LaborRateName2 <> Me.txtLaborRate2Name.Text Then
            Me.ChangeCustomerLaborRates(Me.txtLaborRate2Name.Text, ChrW(1) & "2")
        End If

        If Me.LaborRateName3 <> Me.txtLaborRate3Name.Text Then
            Me.ChangeCustomerLaborRates(Me.txtLaborRate3Name.Text, ChrW(1) & "3")
        End If

        If Me.LaborRateName4 <> Me.txtLaborRate4Name.Text Then
            Me.ChangeCustomerLaborRates(Me.txtLaborRate4Name.Text, ChrW(1) & "4")
        End If

        If Me.LaborRateName5 <> Me.txtLaborRate5Name.Text Then
            Me.ChangeCustomerLaborRates(Me.txtLaborRate5Name.Text, ChrW(1) & "5")
        End If

    End Sub

End Class
