''' <summary>
''' Collects a new customer's first and last name or company name, plus a phone number, and saves it
''' as a customer record. The name/company radio choice drives everything else: it sets the
''' TaxExempt flag, picks which text boxes are enabled, decides which fields validation demands, and
''' chooses the sort name. The fields TaxExempt, CompanyNameDefault and SortName are shared state,
''' filled by the radio handler and SetupSortName and read by the save handler. Saving validates,
''' takes an ID from the database layer, writes the record with most columns blank, and passes the
''' ID to frmMainPage1 through a shared field before closing.
''' </summary>
Public Class frmCustomerQuickAdd
    Dim TaxExempt As Boolean
    Dim CompanyNameDefault As Boolean
    Dim SortName As String

    Private Sub frmCustomerQuickAdd_Load(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles MyBase.Load
        ' Pressing Esc runs btnClose, which closes the form without saving.
        Me.CancelButton = btnClose
        TaxExempt = False
        SetFormProperties()
        ' Names typed elsewhere in the application are carried into this form through PublicVars.
        txtFirstName.Text = PublicVars.PublicFirstNameNew
        txtLastName.Text = PublicVars.PublicLastNameNew

    End Sub

#Region " Control Events "

    Private Sub radDefaultToFirstLastName_CheckedChanged(ByVal sender As System.Object, _
                                                            ByVal e As System.EventArgs) _
                                                            Handles radDefaultToFirstLastName.CheckedChanged
        ' The event fires when this button is checked and again when it is unchecked, so TaxExempt
        ' follows the current choice: False for first/last name, True otherwise.
        If radDefaultToFirstLastName.Checked Then
            TaxExempt = False
        Else : TaxExempt = True
        End If
        SetupSortName()
        DisableEnableControls()
    End Sub

#End Region

#Region " Routines "

    Private Sub SetFormProperties()
        ' Any exception here, such as a missing icon file named after PublicAppInitials, is caught
        ' and ignored, so the form still opens with whatever properties were already applied.
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The radio choice sets the first guess, which blank fields can override. With name chosen,
    ''' first "Ann", last "Lee" and company blank, SortName is "Lee Ann". With company chosen but
    ''' blank and those names filled, the ElseIf branch also gives "Lee Ann".
    ''' </summary>
    Private Sub SetupSortName()
        If radDefaultToCompanyName.Checked Then
            SortName = txtCompanyName.Text
            CompanyNameDefault = True
        Else : SortName = txtLastName.Text & " " & txtFirstName.Text
            CompanyNameDefault = False
        End If
        ' Blank checks trim spaces, but the stored values and the "Last First" join keep them
        ' untrimmed.
        If txtFirstName.Text.Trim = "" And txtLastName.Text.Trim = "" Then
            If txtCompanyName.Text.Trim <> "" Then
                SortName = txtCompanyName.Text
            End If
        ElseIf txtCompanyName.Text.Trim = "" AndAlso _
        (txtLastName.Text.Trim <> "" Or txtFirstName.Text.Trim <> "") Then
            SortName = txtLastName.Text & " " & txtFirstName.Text
        End If

    End Sub

    ''' <summary>
    ''' Only the fields that belong to the chosen mode can be edited, matching what PassValidations
    ''' requires.
    ''' </summary>
    Private Sub DisableEnableControls()
        If radDefaultToFirstLastName.Checked Then
            txtFirstName.Enabled = True
            txtLastName.Enabled = True
            txtCompanyName.Enabled = False

        Else
            txtFirstName.Enabled = False
            txtLastName.Enabled = False
            txtCompanyName.Enabled = True
        End If
    End Sub
#End Region

#Region " Button Events "
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' When validation fails, the message has already been shown and the form stays open.
        If PassValidations() = True Then
            Dim frm As New frmMainPage1(PublicVars.PublicConnectionString, _
                                        PublicVars.PublicAppInitials, _
                                        PublicVars.PublicLoginID, _
                                        PublicVars.PublicSoftwareType)

            Dim dbc As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
            Dim db As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)
            Dim MainID As Integer

            ' The ID is fetched before the write so the same value can be handed back to
            ' frmMainPage1 afterwards.
            MainID = dbc.GetMainID("CustomersMain", "FirstName", PublicVars.PublicLoginID)
            ' Editing the text boxes does not refresh the sort name, so it is rebuilt here from
            ' the final text.
            SetupSortName()
            ' The contact phone goes into two separate columns; TaxExempt, SortName and
            ' CompanyNameDefault come from the shared fields.
            db.WriteData(MainID, _
                         txtFirstName.Text, _
                         txtLastName.Text, _
                         txtCompanyName.Text, _
                         String.Empty, _
                         String.Empty, _
                         String.Empty, _
                         String.Empty, _
                         String.Empty, _
                         txtContactPhone.Text, _
                         String.Empty, _
                         String.Empty, _
                         txtContactPhone.Text, _
                         String.Empty, _
                         String.Empty, _
                         0, _
                         String.Empty, _
                         String.Empty, _
                         String.Empty, _
                         String.Empty, _
                         String.Empty, _
                         String.Empty, _
                         String.Empty, _
                         String.Empty, _
                         String.Empty, _
                         String.Empty, _
                         String.Empty, _
                         0, _
                         0, _
                         0, _
                         String.Empty, _
                         TaxExempt, _
                         False, _
                         SortName, _
                         CompanyNameDefault, _
                        String.Empty)

            ' This is set on the class, not on an instance, so the calling page can read the new
            ' customer's ID after this form closes.
            frmMainPage1.intCustomerIDAdd = MainID

            Me.Close()
        End If

    End Sub
    Private Function PassValidations() As Boolean
        Dim blnPassValidations As Boolean

        blnPassValidations = True
        If radDefaultToFirstLastName.Checked Then
            ' Both names are required, but the check is on the exact text, so an entry of only
            ' spaces passes.
            If txtFirstName.Text = String.Empty Or txtLastName.Text = String.Empty Then
                blnPassValidations = False
                MsgBox("Invalid Name.")
            End If
        Else
            If txtCompanyName.Text = String.Empty Then
                blnPassValidations = False
                MsgBox("Invalid Company Name.")
            End If
        End If
        Return blnPassValidations
    End Function


    ''' <summary>
    ''' Closes without writing anything or setting intCustomerIDAdd.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region


End Class
