' A marketing selection form that lets a user choose a set of customers (all of them, by city,
' state or postal code, or one by name) and an output type (mailing labels, postcards or group
' email). At load it fills the filter combos with distinct values from CustomersMain. Picking a
' value in one filter clears the others, rebuilds the shared strMarketingSelectionSQL through
' BuildMarketingSelectionSQL and shows the matching row count. Leaving a combo checks that its
' typed text exists in the table. The print button runs Validations first, and then either opens
' frmEmail or sets booFromfrmMain for labels.
Imports renveNix

Public Class frmMain

    ''' <summary>
    ''' Holds "labels", "postcards" or "email", set by the three radio handlers; Validations and
    ''' PopulateSelect1ClientCombo branch on it.
    ''' </summary>
    Dim strPrintType As String
    Dim strSearchSQL As String
    ''' <summary>
    ''' Pass flags start True on each run of their validation routine and drop to False at the first
    ''' failed check; a check that throws is only logged, so the flag stays True.
    ''' </summary>
    Dim booPassValidateSelection As Boolean
    Dim booPassValidations As Boolean
    Public strButtonClicked As String
    Public booFromfrmMain As Boolean
    ''' <summary>
    ''' Values written here are "city", "state", "postalcode", "postal code", "select1customer" and
    ''' "select all"; ValidateSelection only runs a query for "city", "state" and "postalcode", so
    ''' any other value passes with no lookup.
    ''' </summary>
    Public strSelectionType As String
    ''' <summary>
    ''' Used by ValidateSelection and Validations; PopulateCombos and PopulateSelect1ClientCombo
    ''' declare a local strSQL that shadows this field.
    ''' </summary>
    Public strSQL As String
    ''' <summary>
    ''' Shared, so one value serves every instance of the form; it holds the last query built by
    ''' BuildMarketingSelectionSQL and is used for the count label and the "No Customers Selected"
    ''' check.
    ''' </summary>
    Public Shared strMarketingSelectionSQL As String
    ''' <summary>The culture whose resource file modLanguage loads.</summary>
    Public Shared strCulture As String

    ''' <summary>
    ''' The connection string is stored before InitializeComponent, so it is already set while
    ''' designer code runs; the login ID and app initials stored afterwards feed the icon file name
    ''' and the per-login table name.
    ''' </summary>
    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String)

        PublicVars.PublicConnectionString = connectionString

        ' This call is required by the designer.
        InitializeComponent()

        PublicVars.PublicConnectionString = connectionString
        PublicVars.PublicLoginID = loginID
        PublicVars.PublicAppInitials = appInitials

    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    ''' <summary>
    ''' The order matters: properties first, then the default output type, then clearing texts, and
    ''' the combo item lists are filled last.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetFormProperties()
        ' Setting Checked raises CheckedChanged when the state actually changes, which sets
        ' strPrintType to "labels" and disables the postcard controls.
        radMailingLabels.Checked = True
        btnPrint.Text = "Print Labels"
        Me.CancelButton = btnClose
        ClearFields()
        chkSelectAll.Checked = False
        ScreenRes()
        PopulateCombos()

    End Sub

    ''' <summary>
    ''' Position, colour and border are applied before the icon, so if the icon file (app initials +
    ''' ".ico", resolved against the working directory) cannot be loaded, the exception is swallowed
    ''' and only the icon is left at its default.
    ''' </summary>
    Private Sub SetFormProperties()

        Try
            With Me
                Me.StartPosition = FormStartPosition.CenterScreen
                .BackColor = Color.White
                .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                .Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
            End With
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ScreenRes()

    End Sub

    ''' <summary>
    ''' Each of the four lookups has its own Try block, so a failed query logs an error with the
    ''' assembly and method name and the remaining combos are still filled. Items are appended, and
    ''' only the single-customer combo is cleared first, so a second call would add duplicate city,
    ''' postal code and state entries.
    ''' </summary>
    Private Sub PopulateCombos()

        Dim strSQL As String

        '================= Populate Cities Combo ========================
        strSQL = "select DISTINCT City from CustomersMain order by City"
        Try
            Dim objGetData As New GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            Dim dr As DataRow

            'Read data
            ds = objGetData.ReadData(strSQL)

            For Each dr In ds.Tables(0).Rows
                ' Concatenating with "" turns a DBNull city into an empty string instead of
                ' raising an exception.
                cmbCity.Items.Add("" & dr("City"))
            Next

        Catch ex As Exception

            Dim strProject As String
            Dim strMethod As String
            Dim objError = New ErrorLogging

            strProject = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strMethod = System.Reflection.MethodBase.GetCurrentMethod.Name

            objError.LogError(strProject, strMethod, ex.Message)

        End Try

        '================= Populate Postal Code Combo ======================
        strSQL = "select DISTINCT PostalCode from CustomersMain order by PostalCode"
        Try
            Dim objGetData As New GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            Dim dr As DataRow

            'Read data
            ds = objGetData.ReadData(strSQL)

            For Each dr In ds.Tables(0).Rows
                cmbPostalCode.Items.Add("" & dr("PostalCode"))
            Next

        Catch ex As Exception

            Dim strProject As String
            Dim strMethod As String
            Dim objError = New ErrorLogging

            strProject = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strMethod = System.Reflection.MethodBase.GetCurrentMethod.Name

            objError.LogError(strProject, strMethod, ex.Message)

        End Try

        '================= Populate State Combo ======================
        strSQL = "select DISTINCT State from CustomersMain order by State"
        Try
            Dim objGetData As New GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            Dim dr As DataRow

            'Read data
            ds = objGetData.ReadData(strSQL)

            For Each dr In ds.Tables(0).Rows
                cmbState.Items.Add("" & dr("State"))
            Next

        Catch ex As Exception

            Dim strProject As String
            Dim strMethod As String
            Dim objError = New ErrorLogging

            strProject = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strMethod = System.Reflection.MethodBase.GetCurrentMethod.Name

            objError.LogError(strProject, strMethod, ex.Message)

        End Try

        '================= Populate Select 1 Customer Combo ======================
        cmbSelect1Customer.Items.Clear()
        ' Rows are ordered by SortName, but only FullName is shown, so later lookups identify the
        ' chosen customer by FullName alone.
        strSQL = "select ID, FullName, LastName from CustomersMain order by SortName"
        Try
            Dim objGetData As New GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            Dim dr As DataRow

            'Read data
            ds = objGetData.ReadData(strSQL)

            For Each dr In ds.Tables(0).Rows
                cmbSelect1Customer.Items.Add("" & dr("FullName"))
            Next

        Catch ex As Exception

            Dim strProject As String
            Dim strMethod As String
            Dim objError = New ErrorLogging

            strProject = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strMethod = System.Reflection.MethodBase.GetCurrentMethod.Name

            objError.LogError(strProject, strMethod, ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Checks that the text in the active filter combo, which the user may have typed freely,
    ''' matches at least one customer row. Embedded quotes are doubled before the value is placed in
    ''' the SQL literal; for example, the city St. John's becomes 'St. John''s'. On a zero-row
    ''' result it shows a message and exits with the flag False.
    ''' </summary>
    Private Sub ValidateSelection()

        booPassValidateSelection = True

        If strSelectionType = "city" Then
            strSQL = "select ID from CustomersMain where City='" & Replace(cmbCity.Text, "'", "''") & "'"
            Try
                Dim objGetData As New GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet

                'Read data
                ds = objGetData.ReadData(strSQL)

                If ds.Tables(0).Rows.Count < 1 Then
                    booPassValidateSelection = False
                    MsgBox("Invalid City.")

                    Exit Sub
                End If

            Catch ex As Exception

                Dim strProject As String
                Dim strMethod As String
                Dim objError = New ErrorLogging

                strProject = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                strMethod = System.Reflection.MethodBase.GetCurrentMethod.Name

                objError.LogError(strProject, strMethod, ex.Message)

            End Try
        ElseIf strSelectionType = "state" Then
            strSQL = "select ID from CustomersMain where State='" & Replace(cmbState.Text, "'", "''") & "'"
            Try
                Dim objGetData As New GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet

                'Read data
                ds = objGetData.ReadData(strSQL)

                If ds.Tables(0).Rows.Count < 1 Then
                    booPassValidateSelection = False
                    MsgBox("Invalid State.")

                    Exit Sub
                End If

            Catch ex As Exception

                Dim strProject As String
                Dim strMethod As String
                Dim objError = New ErrorLogging

                strProject = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                strMethod = System.Reflection.MethodBase.GetCurrentMethod.Name

                objError.LogError(strProject, strMethod, ex.Message)

            End Try
        ElseIf strSelectionType = "postalcode" Then
            strSQL = "select ID from CustomersMain where PostalCode='" & Replace(cmbPostalCode.Text, "'", "''") & "'"
            Try
                Dim objGetData As New GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet

                'Read data
                ds = objGetData.ReadData(strSQL)

                If ds.Tables(0).Rows.Count < 1 Then
                    booPassValidateSelection = False
                    MsgBox("Invalid Postal Code.")

                    Exit Sub
                End If

            Catch ex As Exception

                Dim strProject As String
                Dim strMethod As String
                Dim objError = New ErrorLogging

                strProject = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                strMethod = System.Reflection.MethodBase.GetCurrentMethod.Name

                objError.LogError(strProject, strMethod, ex.Message)

            End Try
        End If

    End Sub

    Private Sub MSHFlexGrid1_Click()

    End Sub

    ''' <summary>
    ''' Two independent checks: a postcard name lookup, only when the output type is postcards, and,
    ''' when a single customer is named, a non-empty selection followed by a name lookup. The first
    ''' failure shows one message and exits, so the user never sees more than one message per click.
    ''' </summary>
    Private Sub Validations()

        booPassValidations = True

        If strPrintType = "postcards" Then
            strSQL = "select * from PostCards where PostCardName = '" & Replace(Me.cmbPostCard.Text, "'", "''") & "'"
            Try
                Dim objGetData As New GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet

                'Read data
                ds = objGetData.ReadData(strSQL)

                If ds.Tables(0).Rows.Count < 1 Then
                    booPassValidations = False
                    MsgBox("Invalid Post Card Name.")

                    Exit Sub
                End If

            Catch ex As Exception

                Dim strProject As String
                Dim strMethod As String
                Dim objError = New ErrorLogging

                strProject = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                strMethod = System.Reflection.MethodBase.GetCurrentMethod.Name

                objError.LogError(strProject, strMethod, ex.Message)

            End Try
        End If

        ' Trim means a whitespace-only entry skips both customer checks, although
        ' BuildMarketingSelectionSQL compares the untrimmed text.
        If Not Trim(cmbSelect1Customer.Text) = "" Then
            Dim objDBGet As New DBGetSetCommon(PublicVars.PublicConnectionString)
            ' Counts rows for whatever query BuildMarketingSelectionSQL produced last, not for the
            ' current text of the combo.
            If objDBGet.GetRecordCount(strMarketingSelectionSQL) < 1 Then
                booPassValidations = False
                MsgBox("No Customers Selected.")

                Exit Sub
            End If

            strSQL = "select FullName from CustomersMain where FullName = '" & Replace(Me.cmbSelect1Customer.Text, "'", "''") & "'"
            Try
                Dim objGetData As New GetData(PublicVars.PublicConnectionString)
                Dim ds As New DataSet

                'Read data
                ds = objGetData.ReadData(strSQL)

                If ds.Tables(0).Rows.Count < 1 Then
                    booPassValidations = False
                    MsgBox("Invalid Customer Name.")

                    Exit Sub
                End If

            Catch ex As Exception

                Dim strProject As String
                Dim strMethod As String
                Dim objError = New ErrorLogging

                strProject = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                strMethod = System.Reflection.MethodBase.GetCurrentMethod.Name

                objError.LogError(strProject, strMethod, ex.Message)

            End Try
        End If


    End Sub

    Private Sub ValidateLogin()

    End Sub

    ''' <summary>
    ''' Rebuilds the single-customer list for the current output type; when the type is email,
    ''' customers whose Email is empty are left out, and so are those whose Email is NULL, because
    ''' NULL &lt;&gt; '' is not true in SQL.
    ''' </summary>
    Private Sub PopulateSelect1ClientCombo()

        Dim strSQL As String

        cmbSelect1Customer.Items.Clear()

        If strPrintType = "email" Then
            strSQL = "select ID, FullName, LastName, Email from CustomersMain where Email <> '' order by SortName"
        Else
            strSQL = "select ID, FullName, LastName from CustomersMain order by SortName"
        End If
        Try
            Dim objGetData As New GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            Dim dr As DataRow
            'Read data
            ds = objGetData.ReadData(strSQL)

            For Each dr In ds.Tables(0).Rows
                cmbSelect1Customer.Items.Add("" & dr("FullName"))
            Next
        Catch ex As Exception

            Dim strProject As String
            Dim strMethod As String
            Dim objError = New ErrorLogging

            strProject = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strMethod = System.Reflection.MethodBase.GetCurrentMethod.Name

            objError.LogError(strProject, strMethod, ex.Message)

        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Validation runs before any action; if it fails, neither branch below runs.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim frmM As frmEmail


        Validations()

        If Not booPassValidations Then
            Exit Sub
        End If

        If radGroupEmail.Checked Then
            ' Each click that passes creates and shows a new, non-modal frmEmail.
            frmM = New frmEmail
            frmM.Show()
        ElseIf radMailingLabels.Checked Then
            booFromfrmMain = True
        End If

    End Sub

    ''' <summary>
    ''' Clearing the combo texts here can raise their SelectedIndexChanged events, and the
    ''' String.Empty guards at the top of those handlers stop them from rebuilding the query or
    ''' unchecking this box. With the box checked, BuildMarketingSelectionSQL gives "select * from
    ''' CustomersMain", so the label shows the total customer count.
    ''' </summary>
    Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged

        If chkSelectAll.Checked Then
            strSelectionType = "select all"
            cmbCity.Text = ""
            cmbState.Text = ""
            cmbPostalCode.Text = ""
            cmbSelect1Customer.Text = ""

            If Me.chkSelectAll.Checked = True Then
                Dim objDBGet As New DBGetSetCommon(PublicVars.PublicConnectionString)
                BuildMarketingSelectionSQL()
                lblCustomersSelected.Text = objDBGet.GetRecordCount(strMarketingSelectionSQL) & " Customer(s) selected."
            ElseIf Me.chkSelectAll.Checked = False Then
                strMarketingSelectionSQL = "0 Customer(s) selected."
            End If
        End If

    End Sub

    ''' <summary>
    ''' The LostFocus handlers set the selection type first, because ValidateSelection picks its
    ''' query from strSelectionType.
    ''' </summary>
    Private Sub cmbCity_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCity.LostFocus

        strSelectionType = "city"
        ValidateSelection()

    End Sub

    ''' <summary>
    ''' The empty-text guard stops a cascade when another handler clears this combo. The other
    ''' filters are cleared so that BuildMarketingSelectionSQL sees only the city, and the Select
    ''' All box is unchecked, which runs that handler with nothing to do.
    ''' </summary>
    Private Sub cmbCity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCity.SelectedIndexChanged

        If cmbCity.Text = String.Empty Then Exit Sub

        cmbState.Text = ""
        cmbPostalCode.Text = ""
        cmbSelect1Customer.Text = ""
        chkSelectAll.Checked = False
        strSelectionType = "city"
        BuildMarketingSelectionSQL()

        Dim objDBGet As New DBGetSetCommon(PublicVars.PublicConnectionString)
        lblCustomersSelected.Text = objDBGet.GetRecordCount(strMarketingSelectionSQL) & " Customer(s) selected."

    End Sub

    Private Sub cmbMarketingCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Note: Not using this

    End Sub

    Private Sub cmbPostalCode_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPostalCode.LostFocus

        strSelectionType = "postalcode"
        ValidateSelection()

    End Sub

    ''' <summary>
    ''' Here the type is set to "postal code" with a space, while the LostFocus handler sets
    ''' "postalcode".
    ''' </summary>
    Private Sub cmbPostalCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPostalCode.SelectedIndexChanged

        If cmbPostalCode.Text = String.Empty Then Exit Sub

        strSelectionType = "postal code"
        cmbState.Text = ""
        cmbCity.Text = ""
        cmbSelect1Customer.Text = ""
        chkSelectAll.Checked = False

        BuildMarketingSelectionSQL()

        Dim objDBGet As New DBGetSetCommon(PublicVars.PublicConnectionString)
        lblCustomersSelected.Text = objDBGet.GetRecordCount(strMarketingSelectionSQL) & " Customer(s) selected."

    End Sub

    Private Sub cmbSelect1Customer_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSelect1Customer.LostFocus

        strSelectionType = "select1customer"
        ValidateSelection()

    End Sub

    ''' <summary>
    ''' BuildMarketingSelectionSQL checks the single customer before city, state and postal code, so
    ''' the count reflects this customer alone whatever the other combos still hold.
    ''' </summary>
    Private Sub cmbSelect1Customer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSelect1Customer.SelectedIndexChanged

        If cmbSelect1Customer.Text = String.Empty Then Exit Sub

        strSelectionType = "select1customer"
        cmbCity.Text = ""
        cmbPostalCode.Text = ""
        chkSelectAll.Checked = False

        BuildMarketingSelectionSQL()

        Dim objDBGet As New DBGetSetCommon(PublicVars.PublicConnectionString)

        lblCustomersSelected.Text = objDBGet.GetRecordCount(strMarketingSelectionSQL) & " Customer(s) selected."

    End Sub

    Private Sub cmbState_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState.LostFocus

        strSelectionType = "state"
        ValidateSelection()

    End Sub

    Private Sub cmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState.SelectedIndexChanged

        If cmbState.Text = String.Empty Then Exit Sub

        strSelectionType = "state"
        cmbCity.Text = ""
        cmbPostalCode.Text = ""
        cmbSelect1Customer.Text = ""
        chkSelectAll.Checked = False

        BuildMarketingSelectionSQL()

        Dim objDBGet As New DBGetSetCommon(PublicVars.PublicConnectionString)
        lblCustomersSelected.Text = objDBGet.GetRecordCount(strMarketingSelectionSQL) & " Customer(s) selected."

    End Sub


    ''' <summary>
    ''' Switching to email unchecks Select All, disables the postcard controls and reloads the
    ''' customer list with only customers that have an email address.
    ''' </summary>
    Private Sub radGroupEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radGroupEmail.CheckedChanged


        If radGroupEmail.Checked Then
            strPrintType = "email"
            btnPrint.Text = "Send Email"
            chkSelectAll.Checked = False
            If radGroupEmail.Checked Then
                lblPostalCode.Enabled = False
                cmbPostCard.Enabled = False
                lblPostCardName.Enabled = False
            End If

            Label2.Visible = True

            PopulateSelect1ClientCombo()
        End If

    End Sub

    ''' <summary>
    ''' Resets the selection label text and the customer name, and disables the postcard name
    ''' controls, which only the postcards type uses.
    ''' </summary>
    Private Sub radMailingLabels_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMailingLabels.CheckedChanged

        If radMailingLabels.Checked Then
            cmbSelect1Customer.Text = ""
            btnPrint.Text = "Print Labels"
            lblCustomersSelected.Text = "0 Customers Selected"
            If radMailingLabels.Checked Then
                strPrintType = "labels"
                lblPostalCode.Enabled = False
                cmbPostCard.Enabled = False
                lblPostCardName.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enables the postcard name combo; Validations checks its text against PostCards.PostCardName
    ''' only while this type is selected.
    ''' </summary>
    Private Sub radPostCards_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPostCards.CheckedChanged

        If radPostCards.Checked Then
            cmbSelect1Customer.Text = ""
            lblCustomersSelected.Text = "0 Customers Selected"
            strPrintType = "postcards"
            lblPostalCode.Enabled = True
            lblPostCardName.Enabled = True
            cmbPostCard.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' The table name ends with the login ID, so each login gets its own selection table; the
    ''' method name is passed along with the statement to RunQuery.
    ''' </summary>
    Private Sub CreateTable()

        Dim strSQL As String
        strSQL = "CREATE TABLE tmpMarketingSelection" & PublicVars.PublicLoginID & " ("
        strSQL &= "[ID] INTEGER IDENTITY(1,1) NOT NULL,"
        strSQL &= "[FullName] nvarchar(100),"
        strSQL &= "[Email] nvarchar(50)"
        Dim objRunSQL As New RunSql(PublicVars.PublicConnectionString)
        objRunSQL.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

    ''' <summary>
    ''' Clears only the displayed texts and the Select All box; the combo item lists are kept.
    ''' </summary>
    Private Sub ClearFields()
        cmbCity.Text = ""
        cmbState.Text = ""
        cmbPostalCode.Text = ""
        cmbSelect1Customer.Text = ""
        cmbPostCard.Text = ""
        chkSelectAll.Checked = False

    End Sub

    ''' <summary>
    ''' Precedence is: Select All, then single customer, then city (only when state and postal code
    ''' are both empty), then state, then postal code. For example, with City "Springfield" and
    ''' State "Ohio" both filled, the city branch is skipped and the query becomes "select * from
    ''' CustomersMain where State='Ohio'". If nothing is selected, the shared query stays empty.
    ''' </summary>
    Private Sub BuildMarketingSelectionSQL()

        strMarketingSelectionSQL = String.Empty
        Dim strWhere As String = String.Empty

        If chkSelectAll.Checked Then
            strMarketingSelectionSQL = "select * from CustomersMain"
        ElseIf cmbSelect1Customer.Text <> String.Empty Then
            strMarketingSelectionSQL = "select * from CustomersMain where FullName='" & Replace(cmbSelect1Customer.Text, "'", "''") & "'"
        ElseIf cmbCity.Text <> String.Empty Or cmbState.Text <> String.Empty Or cmbPostalCode.Text <> String.Empty Then
            ' And and Or here do not short-circuit, but each operand is a plain Text read, so
            ' evaluating all of them has no side effects.
            If cmbCity.Text <> String.Empty And cmbState.Text = String.Empty And cmbPostalCode.Text = String.Empty Then
                strWhere = " where City='" & Replace(cmbCity.Text, "'", "''") & "'"
            Else
                If cmbState.Text <> String.Empty Then
                    strWhere = " where State='" & Replace(cmbState.Text, "'", "''") & "'"
                ElseIf cmbPostalCode.Text <> String.Empty Then
                    strWhere = " where PostalCode='" & Replace(cmbPostalCode.Text, "'", "''") & "'"
                End If
            End If
            strMarketingSelectionSQL = "select * from CustomersMain" & strWhere
        End If

    End Sub

End Class
