''' <summary>
''' A customer lookup dialog that returns its choice to frmMain through intCustomerID and
''' booFoundCustomer, which Load resets to 0 and False. The combo list holds ID and FullName pairs
''' from CustomersMain, and the radio buttons decide whether typed text is treated as a person's
''' name or a company name. When focus leaves the combo, the typed text is checked for an existing
''' match and the user is offered a new record if none exists; picking a list item sets the ID and
''' fills the info box. SelectCustomer checks the combo text against FullName before setting the
''' found flag and closing. The strSQL, strFirstname and strLastName fields are shared, so ParseName
''' must run before CustomerExists or CreateCustomer1 in name mode.
''' </summary>
Public Class frmFindCustomer

    ''' <summary>
    ''' Scratch query text that every query method overwrites before it runs.
    ''' </summary>
    Dim strSQL As String

    ''' <summary>
    ''' Set only by ParseName and read later by the existence check and the create steps.
    ''' </summary>
    Dim strFirstname As String
    Dim strLastName As String

    Private TranslateDates As New renveNix.TranslateDates

    Private Sub frmFindCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetFormProperties()

        Me.CancelButton = btnCancel

        ' Clears any ID left from an earlier use, so a dialog that is cancelled hands back 0.
        frmMain.intCustomerID = 0

        ClearFields()

        PopulateFindCustomer()

        ' Blanked again after the list is filled, so no item shows as chosen when the form opens.
        cmbFind.Text = ""

        frmMain.booFoundCustomer = False

        frmMain.intCustomerID = 0

        Me.Text = "Find Customer"

        ' Deletes CustomersMain rows whose FullName is an asterisk followed by the current login
        ' ID.
        DeleteBlankRecords()

    End Sub
    Private Sub SetFormProperties()

        Try

            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False

            Me.MinimizeBox = False
            Me.BackColor = System.Drawing.Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            ' The icon file name comes from PublicAppInitials. Any failure here is swallowed, so
            ' the form still opens with the settings made above.
            Me.Icon = New Icon(PublicAppInitials & ".ico")

        Catch ex As Exception

        End Try

    End Sub
    Private Sub PopulateFindCustomer()

        cmbFind.Items.Clear()

        ' SortName sets the list order, but only FullName is shown.
        strSQL = "select ID, FullName, LastName from CustomersMain order by SortName"

        Try

            Dim getData As New renveNix.GetData(PublicConnectionString)
            Dim DS As New DataSet
            DS = getData.ReadData(strSQL)

            For Each DR As DataRow In DS.Tables(0).Rows

                ' Concatenating with an empty string turns a DBNull FullName into empty text. The
                ' ID becomes the pair's Value, which the selection handler reads back.
                cmbFind.Items.Add(New VDPair(DR.Item("ID"), "" & DR.Item("FullName")))

            Next

        Catch ex As Exception

            ' A failed read is logged with the assembly and method names, and the list is left
            ' empty or partly filled.
            Dim LogIT As New renveNix.ErrorLogging
            Dim pName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim pmName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Dim ErrMsg As String = ex.Message

            LogIT.LogError(pName, pmName, ErrMsg)

        End Try

    End Sub
    Private Sub cmbFind_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFind.LostFocus

        ' Empty or blank text skips the lookup, so nothing is created from a blank entry.
        If Trim(cmbFind.Text) = "" Then Exit Sub

        If radFindByCustomerName.Checked = True Then

            Call ParseName()

            If CustomerExists(strFirstname, strLastName, "") = False Then

                Call CreateCustomer1()

            End If


        ElseIf radFindByCompany.Checked = True Then

            ' In company mode the whole typed text is matched against CompanyName, with no
            ' splitting.
            If CustomerExists("", "", cmbFind.Text) = False Then

                Call CreateCustomer1()

            End If


        End If

    End Sub
    Private Sub CreateCustomer1()
        Dim MSGContent As String
        If radFindByCompany.Checked = False Then

            MSGContent = strFirstname & " " & strLastName & " does not exist.  Add as a new customer?"

        Else
            ' In company mode the prompt names the typed text rather than the parsed first and
            ' last names.
            MSGContent = cmbFind.Text & " does not exist.  Add as a new customer?"
        End If


        Dim result As DialogResult = MessageBox.Show(MSGContent, "", MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then

            ' After the record is written, SelectCustomer validates the combo text against
            ' FullName, so the new customer is accepted only if its stored FullName matches that
            ' text.
            Call CreateCustomer2()

            Dim utils As New renveNix.Utils
            utils.PauseTime(0)

            Call SelectCustomer()

        Else
            ' Declining clears the text, so the unmatched entry cannot be selected.
            cmbFind.Text = ""
        End If

    End Sub
    Private Sub CreateCustomer2()

        Dim strCompanyName As String

        Dim Bolcompany As Boolean = False

        Dim strFName As String
        Dim strLName As String
        Dim strFullName As String
        Dim strPaymentAcctName As String

        If radFindByCompany.Checked = False Then

            strFName = strFirstname
            strLName = strLastName
            strFullName = strFirstname & " " & strLastName
            strPaymentAcctName = strFirstname & " " & strLastName

            strCompanyName = String.Empty

        Else
            strFName = String.Empty
            strLName = String.Empty
            strFullName = cmbFind.Text

            strPaymentAcctName = cmbFind.Text

            strCompanyName = cmbFind.Text

            Bolcompany = True

        End If


        Dim SetRecord As New renveNix.DBGetSetCustomers(PublicConnectionString)

        Dim getCommon As New renveNix.DBGetSetCommon(PublicConnectionString)

        ' The new ID is fetched and stored on frmMain before WriteData, which is given that same
        ' ID.
        frmMain.intCustomerID = getCommon.GetMainID("CustomersMain", "FullName", PublicLoginID)

        ' Only first name, last name and company are filled in. The other fields get empty
        ' strings, zeros or False.
        SetRecord.WriteData(frmMain.intCustomerID, strFName, strLName, strCompanyName, String.Empty, String.Empty, String.Empty,
        String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, 0, String.Empty,
         String.Empty, String.Empty, String.Empty,
         String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, 0.0, 0.0,
         0.0, String.Empty, False, False, String.Empty, False, String.Empty)


    End Sub
    Private Sub ParseName()

        Dim strSearchName As String
        Dim arrCustomerName() As String

        strSearchName = cmbFind.Text

        ' Splits on spaces and ignores empty parts. The last word is the last name and the words
        ' before it form the first name, so "Mary Ann Smith" gives first name Mary Ann and last
        ' name Smith.
        arrCustomerName = strSearchName.Split(" ".ToCharArray(), StringSplitOptions.RemoveEmptyEntries)

        If arrCustomerName.Length > 1 Then
            strFirstname = String.Join(" ", arrCustomerName, 0, arrCustomerName.Length - 1)
            strLastName = arrCustomerName(arrCustomerName.Length - 1)
        Else
            ' A single word becomes the whole first name with an empty last name, so "Cher" is
            ' looked up as FirstName Cher and LastName empty.
            strFirstname = Trim(strSearchName)
            strLastName = ""
        End If


    End Sub
    ''' <summary>
    ''' Returns True when at least one row matches. If the query fails, the error is logged and the
    ''' result stays False, so the user is offered a new record.
    ''' </summary>
    Private Function CustomerExists(ByVal FirstName As String, ByVal LastName As String, ByVal CompanyName As String)

        CustomerExists = False

        If radFindByCustomerName.Checked Then

            ' Single quotes are doubled so a name such as O'Brien stays inside the SQL string
            ' literal.
            strSQL = "select ID, FullName from CustomersMain where FirstName = '" & _
                        Replace(FirstName, "'", "''") & "' and LastName = '" & Replace(LastName, "'", "''") & "'"

        ElseIf radFindByCompany.Checked Then

            strSQL = "select ID, FullName from CustomersMain where CompanyName = '" & _
                       Replace(CompanyName, "'", "''") & "'"

        End If

        Try

            Dim getData As New renveNix.GetData(PublicConnectionString)
            Dim DS As New DataSet
            DS = getData.ReadData(strSQL)

            For Each DR As DataRow In DS.Tables(0).Rows

                CustomerExists = True

            Next

        Catch ex As Exception

            Dim LogIT As New renveNix.ErrorLogging
            Dim pName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim pmName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Dim ErrMsg As String = ex.Message

            LogIT.LogError(pName, pmName, ErrMsg)

        End Try

    End Function
    Private Sub cmbFind_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFind.SelectedIndexChanged

        ' Typing that changes the index to nothing, or leaves blank text, does not touch the ID.
        If Trim(cmbFind.Text) = "" Then Exit Sub

        If radFindByCustomerName.Checked Then

            ' Both modes take the ID from the selected VDPair. In company mode the info box is
            ' cleared.
            frmMain.intCustomerID = CType(cmbFind.SelectedItem, VDPair).Value

            Call PopulateCustomerInfoAndGetCustomerID()

        ElseIf radFindByCompany.Checked Then

            frmMain.intCustomerID = CType(cmbFind.SelectedItem, VDPair).Value

            Call PopulateCustomerInfoAndGetCustomerID()

        End If

    End Sub
    ''' <summary>
    ''' Works only in name mode, where it builds a four-line block: FullName, Street, "City, State
    ''' PostalCode", then ContactPhone. If no row matches, the box is left empty.
    ''' </summary>
    Private Sub PopulateCustomerInfoAndGetCustomerID()

        Dim strCustomerInfo As String

        strCustomerInfo = ""

        If radFindByCustomerName.Checked Then

            strCustomerInfo = ""

            strSQL = "select * from CustomersMain where ID=" & frmMain.intCustomerID
            Try

                Dim getData As New renveNix.GetData(PublicConnectionString)
                Dim DS As New DataSet
                DS = getData.ReadData(strSQL)

                For Each DR As DataRow In DS.Tables(0).Rows

                    strCustomerInfo = DR.Item("FullName") & vbNewLine
                    strCustomerInfo += DR.Item("Street") & vbNewLine
                    strCustomerInfo += DR.Item("City") & ", " & DR.Item("State") & " " & DR.Item("PostalCode") & vbNewLine
                    strCustomerInfo += DR.Item("ContactPhone")

                    ' The ID is read back from the row, so it ends up equal to the ID that was
                    ' queried.
                    frmMain.intCustomerID = DR.Item("ID")

                Next

            Catch ex As Exception

                Dim LogIT As New renveNix.ErrorLogging
                Dim pName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim pmName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
                Dim ErrMsg As String = ex.Message

                LogIT.LogError(pName, pmName, ErrMsg)

            End Try


        End If

        txtCustomerInfo.Text = strCustomerInfo

    End Sub
    ''' <summary>
    ''' Clearing on close means a reopened instance starts with an empty combo and info box.
    ''' </summary>
    Private Sub frmOrdersFindCustomer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Call ClearFields()

    End Sub
    Private Sub ClearFields()

        cmbFind.Text = ""

        txtCustomerInfo.Text = ""

    End Sub
    Private Sub btnSelectCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectCustomer.Click

        Call SelectCustomer()

    End Sub
    ''' <summary>
    ''' A failed check leaves the dialog open with booFoundCustomer still False.
    ''' </summary>
    Private Sub SelectCustomer()

        Dim pass As Boolean = PassValidations()

        If pass = False Then

            Exit Sub

        Else

            frmMain.intCustomerID = frmMain.intCustomerID

            ' Callers on frmMain read this flag together with intCustomerID after the dialog
            ' closes.
            frmMain.booFoundCustomer = True

            Call ClearFields()

            Me.Close()

        End If

    End Sub
    Private Function PassValidations() As Boolean

        PassValidations = True

        ' Validation matches the typed FullName text. If frmMain.intCustomerID is not one of the
        ' matching rows, the first matching row's ID is used. If the query fails, the result
        ' stays True and the selection goes ahead.
        strSQL = "select ID, FullName from CustomersMain where FullName = '" & Replace(cmbFind.Text, "'", "''") & "'"

        Try

            Dim getData As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = getData.ReadData(strSQL)

            ' If no FullName matches the typed text, the ID is reset to 0 and the dialog stays
            ' open.
            If ds.Tables(0).Rows.Count < 1 Then

                PassValidations = False

                frmMain.intCustomerID = 0

                MsgBox("Invalid Customer")

                Exit Function

            End If

            ' For example, if two customers are named "Mary Smith" with IDs 7 and 12, a chosen ID
            ' of 12 is kept, while a typed entry whose ID is still 0 takes whichever row the
            ' database returns first.
            Dim booIDMatches As Boolean = False
            For Each DR As DataRow In ds.Tables(0).Rows
                If DR.Item("ID") = frmMain.intCustomerID Then booIDMatches = True
            Next
            If Not booIDMatches Then frmMain.intCustomerID = ds.Tables(0).Rows(0).Item("ID")


        Catch ex As Exception

            Dim LogIT As New renveNix.ErrorLogging
            Dim pName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim pmName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Dim ErrMsg As String = ex.Message

            LogIT.LogError(pName, pmName, ErrMsg)

        End Try

    End Function
    Private Sub DeleteBlankRecords()

        ' The login ID has its quotes doubled before it goes into the literal. The statement runs
        ' outside a Try, so its error handling is left to RunQuery.
        strSQL = "DELETE FROM CustomersMain where FullName='*" & Replace(PublicLoginID, "'", "''") & "'"

        Dim runIT As New renveNix.RunSql(PublicConnectionString)
        runIT.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod().Name)

        Dim utils As New renveNix.Utils
        utils.PauseTime(0)

    End Sub

End Class
