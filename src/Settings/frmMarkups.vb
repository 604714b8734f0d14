''' <summary>
''' Lets the user edit the five parts-markup names, the auto-markup setting for non-inventoried
''' parts and the markup type, all read from and written back to SettingsMain. On load, ReadData
''' fills the controls and keeps the loaded names as a baseline. Save and Close writes the settings
''' with one UPDATE, then compares each slot's text against that baseline and moves customers whose
''' PartsMarkup held a renamed name onto the new name. Close and Esc leave without writing anything.
''' </summary>
Public Class frmMarkups

    Private Property ConnectionString() As String
    Private Property AppInitials() As String
    Private Property SoftwareType() As Integer

    ''' <summary>
    ''' Names as loaded by ReadData. CheckIfChangedMarkups compares the text boxes with these to
    ''' find renamed slots, so they must not be updated before that comparison runs.
    ''' </summary>
    Private Property MarkupName1() As String
    Private Property MarkupName2() As String
    Private Property MarkupName3() As String
    Private Property MarkupName4() As String
    Private Property MarkupName5() As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classSoftwareType As Integer)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials
        Me.SoftwareType = classSoftwareType


    End Sub

    Private Sub frmMarkups_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Esc now triggers btnClose, which closes without saving.
        Me.CancelButton = Me.btnClose
        ReadData()
        SetFormProperties()
        SoftwareTypeDisables()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            ' The icon file name is the app initials plus ".ico". If loading it throws, the
            ' exception is caught, the form keeps its current icon and the settings above stay
            ' applied.
            Me.Icon = New Icon((Me.AppInitials + ".ico"))


        Catch ex As Exception

        End Try
    End Sub

    Private Sub ReadData()
        ' Every value below comes from this one settings object, so the text boxes and the
        ' baseline names start out identical.
        Dim clsDBQuery As New renveNix.DBGetSetSettings(Me.ConnectionString)

        Me.txtMarkup1Name.Text = clsDBQuery.Markup1Name
        Me.txtMarkup2Name.Text = clsDBQuery.Markup2Name
        Me.txtMarkup3Name.Text = clsDBQuery.Markup3Name
        Me.txtMarkup4Name.Text = clsDBQuery.Markup4Name
        Me.txtMarkup5Name.Text = clsDBQuery.Markup5Name

        Me.MarkupName1 = clsDBQuery.Markup1Name
        Me.MarkupName2 = clsDBQuery.Markup2Name
        Me.MarkupName3 = clsDBQuery.Markup3Name
        Me.MarkupName4 = clsDBQuery.Markup4Name
        Me.MarkupName5 = clsDBQuery.Markup5Name

        ' The percentage is stored as a fraction and shown multiplied by 100. For example, a
        ' stored 0.25 shows as 25, and WriteData divides it back.
        Me.txtAutoMarkupNonInventoriedPartsMarkupPercentage.Text = (clsDBQuery.AutoMarkupNonInventoriedPartsMarkupPercentage * 100)

        ' Only a non-null true value ticks the box. A null or false value leaves the checkbox as
        ' the designer set it.
        If Not IsDBNull(clsDBQuery.AutoMarkupNonInventoriedParts) Then
            If clsDBQuery.AutoMarkupNonInventoriedParts Then
                Me.chkAutoMarkupNonInventoriedParts.Checked = True
            End If
        End If

        ' Any markup type other than Percentage, not just ActualPrice, selects the Actual Price
        ' option.
        If clsDBQuery.MarkupType = renveNix.Enums.MarkupTypes.Percentage Then
            Me.radMarkupTypePercentage.Checked = True
        Else
            Me.radMarkupTypeActualPrice.Checked = True
        End If



    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If PassValidations() Then
            WriteData()
            Me.Close()
        End If

    End Sub

    Private Sub WriteData()

        Dim clsRunSql As renveNix.RunSql

        Dim intAutoMarkupNonInventoriedParts As Integer
        Dim intMarkupType As Integer

        ' The checkbox is written into the SQL text as 1 or 0.
        If Me.chkAutoMarkupNonInventoriedParts.Checked Then
            intAutoMarkupNonInventoriedParts = 1
        Else
            intAutoMarkupNonInventoriedParts = 0
        End If

        If Me.radMarkupTypePercentage.Checked Then
            intMarkupType = renveNix.Enums.MarkupTypes.Percentage
        Else
            intMarkupType = renveNix.Enums.MarkupTypes.ActualPrice
        End If

        Dim strSql As String = String.Empty

        ' One UPDATE with no WHERE clause sets these columns on every SettingsMain row.
        strSql = "Update SettingsMain SET "

        ' Single quotes are doubled so that a name such as Joe's stays inside its SQL string
        ' literal.
        strSql = strSql & "Markup1Name='" & Replace(Me.txtMarkup1Name.Text, "'", "''") & "',"

        strSql = strSql & "Markup2Name='" & Replace(Me.txtMarkup2Name.Text, "'", "''") & "',"

        strSql = strSql & "Markup3Name='" & Replace(Me.txtMarkup3Name.Text, "'", "''") & "',"

        strSql = strSql & "Markup4Name='" & Replace(Me.txtMarkup4Name.Text, "'", "''") & "',"

        strSql = strSql & "Markup5Name='" & Replace(Me.txtMarkup5Name.Text, "'", "''") & "',"


        strSql = strSql & "AutoMarkupNonInventoriedParts=" & intAutoMarkupNonInventoriedParts & ","

        ' This reverses ReadData's scaling, so a typed 12.5 becomes 0.125. InvariantCulture keeps
        ' a period as the decimal separator whatever the user's locale.
        strSql = strSql & "AutoMarkupNonInventoriedPartsMarkupPercentage=" & (ValLocal(Me.txtAutoMarkupNonInventoriedPartsMarkupPercentage.Text) * 0.01).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","

        strSql = strSql & "MarkupType=" & intMarkupType

        clsRunSql = New renveNix.RunSql(Me.ConnectionString)
        ' The second argument tags the query with "frmMarkups:WriteData", built by reflection from
        ' the class and method names.
        clsRunSql.RunQuery(strSql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)


        ' Customers are renamed only after the new names are saved, and only for slots whose text
        ' differs from the loaded baseline.
        CheckIfChangedMarkups()
    End Sub

    ''' <summary>
    ''' Rewrites the PartsMarkup of every customer whose value exactly equals oldMarkupName. If no
    ''' customer matches, nothing changes.
    ''' </summary>
    Private Sub ChangeCustomerDefaultMarkups(ByVal oldMarkupName As String, ByVal newMarkupName As String)
        Dim clsRunSql As renveNix.RunSql
        Dim strSql As String = "Update CustomersMain SET PartsMarkup='" & Replace(newMarkupName, "'", "''") & "' where PartsMarkup='" & Replace(oldMarkupName, "'", "''") & "'"

        clsRunSql = New renveNix.RunSql(Me.ConnectionString)
        clsRunSql.RunQuery(strSql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

    Private Function PassValidations() As Boolean
        Return True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub SoftwareTypeDisables()
        ' For software type 10 or 15, only the first markup name stays editable and the
        ' auto-markup checkbox is locked. The values loaded into the disabled controls are still
        ' written back on save.
        If Me.SoftwareType = 10 Or Me.SoftwareType = 15 Then
            Me.txtMarkup2Name.Enabled = False
            Me.txtMarkup3Name.Enabled = False
            Me.txtMarkup4Name.Enabled = False
            Me.txtMarkup5Name.Enabled = False

            Me.chkAutoMarkupNonInventoriedParts.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Renames run in two passes, as in frmLaborRates: each renamed slot first moves its customers
    ''' to a temporary name, then from that temporary name to the new name, so names swapped
    ''' between slots keep their customers apart.
    ''' </summary>
    Private Sub CheckIfChangedMarkups()
        ' Example: slot 1 "Retail" and slot 2 "Trade" are swapped. Pass one moves Retail customers
        ' to ChrW(1)&"1" and Trade customers to ChrW(1)&"2", and pass two moves those to "Trade"
        ' and "Retail". A slot whose old name was empty is skipped here, so customers with an
        ' empty PartsMarkup are not moved.
        If Not Me.MarkupName1 = Me.txtMarkup1Name.Text And Me.MarkupName1 <> "" Then
            ChangeCustomerDefaultMarkups(Me.MarkupName1, ChrW(1) & "1")
        End If

        If Not Me.MarkupName2 = Me.txtMarkup2Name.Text And Me.MarkupName2 <> "" Then
            ChangeCustomerDefaultMarkups(Me.MarkupName2, ChrW(1) & "2")
        End If

        If Not Me.MarkupName3 = Me.txtMarkup3Name.Text And Me.MarkupName3 <> "" Then
            ChangeCustomerDefaultMarkups(Me.MarkupName3, ChrW(1) & "3")
        End If

        If Not Me.MarkupName4 = Me.txtMarkup4Name.Text And Me.MarkupName4 <> "" Then
            ChangeCustomerDefaultMarkups(Me.MarkupName4, ChrW(1) & "4")
        End If

        If Not Me.MarkupName5 = Me.txtMarkup5Name.Text And Me.MarkupName5 <> "" Then
            ChangeCustomerDefaultMarkups(Me.MarkupName5, ChrW(1) & "5")
        End If

        ' The second pass runs for every changed slot, even one whose old name was empty. In that
        ' case no customer holds the temporary name, so the update changes nothing. Clearing a
        ' name moves its customers to an empty PartsMarkup.
        If Not Me.MarkupName1 = Me.txtMarkup1Name.Text Then
            ChangeCustomerDefaultMarkups(ChrW(1) & "1", Me.txtMarkup1Name.Text)
        End If

        If Not Me.MarkupName2 = Me.txtMarkup2Name.Text Then
            ChangeCustomerDefaultMarkups(ChrW(1) & "2", Me.txtMarkup2Name.Text)
        End If

        If Not Me.MarkupName3 = Me.txtMarkup3Name.Text Then
            ChangeCustomerDefaultMarkups(ChrW(1) & "3", Me.txtMarkup3Name.Text)
        End If

        If Not Me.MarkupName4 = Me.txtMarkup4Name.Text Then
            ChangeCustomerDefaultMarkups(ChrW(1) & "4", Me.txtMarkup4Name.Text)
        End If

        If Not Me.MarkupName5 = Me.txtMarkup5Name.Text Then
            ChangeCustomerDefaultMarkups(ChrW(1) & "5", Me.txtMarkup5Name.Text)
        End If
    End Sub


    Private Sub txtAutoMarkupNonInventoriedPartsMarkupPercentage_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAutoMarkupNonInventoriedPartsMarkupPercentage.Leave
        ' Runs when focus leaves the box and replaces the text with the ValLocal result, which is
        ' the same function WriteData applies when saving.
        Me.txtAutoMarkupNonInventoriedPartsMarkupPercentage.Text = ValLocal(Me.txtAutoMarkupNonInventoriedPartsMarkupPercentage.Text)
    End Sub
End Class
