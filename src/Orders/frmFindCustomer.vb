Imports renveNix
Imports renveNix.Utils
Imports renveNix.GetData
Imports renveNix.DBGetSetCommon
Imports renveNix.DBGetSetSpecific
Imports renveNix.RunSql
Imports renveNix.ErrorLogging
Imports System.Drawing.Text
Imports System.Data.SqlClient
Imports System.Reflection.MethodBase
''' <summary>
''' This is a search dialog for customers or vehicles. The chosen customer and vehicle IDs are left
''' on its own frmMain instance.
''' </summary>
Public Class frmFindCustomer
    '==================================================================================================
    '=== Filename:         frmFindCustomer()
    '=== Purpose:          Find Customer Form                                       
    '==================================================================================================
    Dim strSQL, strFirstname, strLastName As String
    Public strClientAddFirstName As String
    Public strClientAddLastName As String
    Dim intVehicleID As Integer
    Dim booCreatedCustomer As Boolean
    ''' <summary>
    ''' This is a separate frmMain built from PublicVars each time this form is created. CustomerID,
    ''' EquipmentID and booFoundCustomer are written to this instance.
    ''' </summary>
    Private frmMain As New frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID, PublicVars.PublicOrderType, PublicVars.PublicSoftwareType)

#Region "Form Load etc"
    Private Sub frmFindCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '=======================================================================================
        '=== Procedure:   frmFindCustomer_Load
        '=== Purpose:     Loads form - clears data entry fields and sets form properties
        '=== Calls To:    SetFormProperties, DeleteBlankRecords, PopulateFindCustomer
        '=======================================================================================
        'at form load, cancel button is cancel button
        Me.CancelButton = Me.btnCancel

        SetFormProperties()

        'This prevents the creation of a new vehicle if they don't click Ok.
        booCreatedCustomer = False

        cmbFind.Text = ""
        ' Clear any customer left from an earlier search so an unconfirmed selection is never
        ' reported as found.
        frmMain.booFoundCustomer = False
        frmMain.CustomerID = 0
        intVehicleID = 0

        'Resets form back to default.
        Me.Text = "Find Customer"

        ' This runs before PopulateFindCustomer so this login's leftover "*" rows are gone before
        ' the name list is read.
        DeleteBlankRecords()

        'Populates the customer names list box.
        PopulateFindCustomer()
    End Sub

    Private Sub SetFormProperties()
        '=======================================================================================
        '=== Procedure:   SetFormProperties
        '=== Purpose:     Sets form location and other properties                 
        '=======================================================================================
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle

            'Set icon.  Each project has an icon with its initials.
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")  'sets icon based on initials 
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "Clear, Cancel, Ok buttons, and form closing"
    Private Sub ClearFields()
        cmbFind.Text = ""
        txtCustomerInfo.Text = ""
    End Sub
    Private Sub btnSelectCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectCustomer.Click
        '=======================================================================================
        '=== Procedure:   btnSelectCustomer_Click
        '=== Purpose:     OnClick event handler for Select Customer button.
        '=== Called By:   btnSelectCustomer.Click
        '=== Calls To:    SelectCustomer
        '=======================================================================================
        SelectCustomer()
    End Sub
    Private Sub SelectCustomer()
        '=== Procedure:   SelectCustomer
        '=== Purpose:     Populates OrdersCustomerID with selected customer
        '===              then closes form or brings up select vehicle, equipment, etc			      
        '=== Called By:   btnSelectCustomer_Click, CreateCustomer1
        '=== Calls To:    frmEquipmentQuickAdd
        If PassValidations() = False Then Exit Sub

        ' Only the VIN and plate lookups set intVehicleID. For name or company searches it keeps
        ' the 0 set at load or on a radio change.
        frmMain.EquipmentID = intVehicleID

        frmMain.booFoundCustomer = True
        ' The fields are cleared after the IDs have been copied to frmMain, so clearing does not
        ' lose the selection.
        ClearFields()

        'It creates the customer the second the focus shifts from the
        'combo box.  This new customer is identified by an * in their name.
        'This code detects if you created a name at the find screen.  If you clicked 'Cancel',
        'we delete the * name.  If you clicked 'Ok', then this code displays the
        'QuickAdd screen for you to finish populating the customer information.
        If booCreatedCustomer = True Then
            Dim form As New frmEquipmentQuickAdd
            form.ShowDialog()
        End If
        ' The close happens after the modal quick-add dialog returns, and also when no customer
        ' was created.
        Me.Close()

    End Sub
    Private Function PassValidations() As Boolean
        '========================================================================================
        '=== Procedure:    PassValidations
        '=== Purpose:      Validates necessary fields on a form
        '=== Called By:    SelectCustomer, btnViewCustomerDetail_Click
        '=== Created:      12/26/2011
        '========================================================================================     
        Dim booReturnValue As Boolean = True
     
        'Searches for a valid customer...
     
        'Matching Name
        If radFindByCustomerName.Checked = True Then
            ' This is an exact match on FullName. Quotes are doubled, so "O'Brien" becomes
            ' 'O''Brien' inside the literal.
            strSQL = "select ID, FullName from CustomersMain where FullName = '" & Replace(cmbFind.Text, "'", "''") & "'"
            Try
                Dim GetData As New GetData(PublicVars.PublicConnectionString)
                Dim dsFromData As New DataSet
                dsFromData = GetData.ReadData(strSQL)


                ' If the read throws, the error is logged and booReturnValue is set to False, so
                ' validation fails.
                If dsFromData.Tables(0).Rows.Count < 1 Then
                    booReturnValue = False
                    frmMain.CustomerID = 0
                    MsgBox("Invalid Customer.")
                ElseIf dsFromData.Tables(0).Select("ID=" & frmMain.CustomerID).Length = 0 Then
                    ' A name typed rather than picked from the list leaves the ID unset, so the
                    ' first customer of that name is taken.
                    frmMain.CustomerID = dsFromData.Tables(0).Rows(0)("ID")
                End If
            Catch ex As Exception
                booReturnValue = False
                Dim objErrlog As New ErrorLogging
                Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim Subroutine As String = GetCurrentMethod.Name
                objErrlog.LogError(proc, Subroutine, ex.Message)
            End Try
            'Matching Company
        ElseIf radFindByCompany.Checked = True Then
            ' This is an exact match on CompanyName, the same text the company list shows.
            strSQL = "select ID, CompanyName from CustomersMain where CompanyName = '" & Replace(cmbFind.Text, "'", "''") & "'"
            Try
                Dim GetData As New GetData(PublicVars.PublicConnectionString)
                Dim dsFromData As New DataSet
                dsFromData = GetData.ReadData(strSQL)


                If dsFromData.Tables(0).Rows.Count < 1 Then
                    booReturnValue = False
                    frmMain.CustomerID = 0
                    MsgBox("Invalid Customer.")
                ElseIf dsFromData.Tables(0).Select("ID=" & frmMain.CustomerID).Length = 0 Then
                    frmMain.CustomerID = dsFromData.Tables(0).Rows(0)("ID")
                End If
            Catch ex As Exception
                booReturnValue = False
                Dim objErrlog As New ErrorLogging
                Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim Subroutine As String = GetCurrentMethod.Name
                objErrlog.LogError(proc, Subroutine, ex.Message)
            End Try
            'Matching VIN
        ElseIf radFindByVIN.Checked = True Then
            ' VINs are held in the EIN column of EquipmentMain.
            strSQL = "select ID, EIN, CustomerID from EquipmentMain where EIN = '" & Replace(cmbFind.Text, "'", "''") & "'"
            Try
                Dim GetData As New GetData(PublicVars.PublicConnectionString)
                Dim dsFromData As New DataSet
                dsFromData = GetData.ReadData(strSQL)


                If dsFromData.Tables(0).Rows.Count < 1 Then
                    booReturnValue = False
                    frmMain.CustomerID = 0
                    MsgBox("Invalid Vehicle.")
                ElseIf dsFromData.Tables(0).Select("ID=" & intVehicleID).Length = 0 Then
                    ' A VIN or plate typed rather than picked from the list leaves both IDs unset, so
                    ' the first vehicle with it and its customer are taken.
                    intVehicleID = dsFromData.Tables(0).Rows(0)("ID")
                    frmMain.CustomerID = dsFromData.Tables(0).Rows(0)("CustomerID")
                End If
            Catch ex As Exception
                booReturnValue = False
                Dim objErrlog As New ErrorLogging
                Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim Subroutine As String = GetCurrentMethod.Name
                objErrlog.LogError(proc, Subroutine, ex.Message)
            End Try
        Else
            ' The plate search is the only choice left here, since one of the four radios is
            ' always checked.
            strSQL = "select ID, TagNumber, CustomerID from EquipmentMain where TagNumber = '" & Replace(cmbFind.Text, "'", "''") & "'"
            Try
                Dim GetData As New GetData(PublicVars.PublicConnectionString)
                Dim dsFromData As New DataSet
                dsFromData = GetData.ReadData(strSQL)


                If dsFromData.Tables(0).Rows.Count < 1 Then
                    booReturnValue = False

                    MsgBox("Invalid Vehicle.")
                ElseIf dsFromData.Tables(0).Select("ID=" & intVehicleID).Length = 0 Then
                    intVehicleID = dsFromData.Tables(0).Rows(0)("ID")
                    frmMain.CustomerID = dsFromData.Tables(0).Rows(0)("CustomerID")
                End If
            Catch ex As Exception
                booReturnValue = False
                Dim objErrlog As New ErrorLogging
                Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim Subroutine As String = GetCurrentMethod.Name
                objErrlog.LogError(proc, Subroutine, ex.Message)
            End Try
        End If

        Return booReturnValue

    End Function


#End Region
#Region "Populate ComboBox, and create customer methods"
    Private Sub DeleteBlankRecords()
        'Deletes blank records.
        Dim strYTempSQL As String = "DELETE FROM CustomersMain where FullName='*" & Replace(PublicVars.PublicLoginID, "'", "''") & "'"
        Dim objRunSQL As New RunSql(PublicVars.PublicConnectionString)
        objRunSQL.RunQuery(strYTempSQL, GetCurrentMethod.Name)

        Dim objUtils As New Utils()
        objUtils.PauseTime(0)
    End Sub
    Private Sub radCompany_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radFindByCompany.CheckedChanged
        ' CheckedChanged is raised both for the radio losing the check and for the one gaining it,
        ' so each switch reloads the list twice.
        frmMain.CustomerID = 0
        intVehicleID = 0
        ClearFields()
        PopulateFindCustomer()
    End Sub
    Private Sub radFindByCustomerName_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radFindByCustomerName.CheckedChanged
        frmMain.CustomerID = 0
        intVehicleID = 0
        ClearFields()
        PopulateFindCustomer()
    End Sub
    Private Sub radFindByVIN_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radFindByVIN.CheckedChanged
        frmMain.CustomerID = 0
        intVehicleID = 0
        ClearFields()
        PopulateFindCustomer()
    End Sub
    Private Sub radFindByLicensePlate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radFindByLicensePlate.CheckedChanged
        frmMain.CustomerID = 0
        intVehicleID = 0
        ClearFields()
        PopulateFindCustomer()
    End Sub

    Private Sub PopulateFindCustomer()

        '=== Procedure:   PopulateFindCustomer
        '=== Purpose:     Loads data to the combo box 			      
        '=== Called By:   frmFindCustomer_Load and the radio button CheckedChanged handlers

        '=== first clear the list box
        cmbFind.Text = ""
        ' The list is emptied before each reload so lists from different search types never mix.
        cmbFind.Items.Clear()

        '=== If finding by name, display all customers
        If radFindByCustomerName.Checked = True Then
            ' The list is ordered by SortName, which for customers added here is "first last".
            strSQL = "select ID, FullName, LastName from CustomersMain order by SortName"
            Try
                Dim GetData As New GetData(PublicVars.PublicConnectionString)
                Dim dsFromData As New DataSet
                dsFromData = GetData.ReadData(strSQL)

                For Each dr As DataRow In dsFromData.Tables(0).Rows
                    ' The "" & prefix turns a DBNull column into an empty string, so null names
                    ' still add an item.
                    cmbFind.Items.Add(New VDPair(dr("ID"), "" & dr("FullName")))
                Next
            Catch ex As Exception
                Dim objErrlog As New ErrorLogging
                Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim Subroutine As String = GetCurrentMethod.Name
                objErrlog.LogError(proc, Subroutine, ex.Message)
            End Try
            '=== If finding by company name, display all customers with company names
        ElseIf radFindByCompany.Checked = True Then
            strSQL = "select ID, CompanyName from CustomersMain order by SortName"
            Try
                Dim GetData As New GetData(PublicVars.PublicConnectionString)
                Dim dsFromData As New DataSet
                dsFromData = GetData.ReadData(strSQL)

                For Each dr As DataRow In dsFromData.Tables(0).Rows
                    ' Customers with a blank or whitespace CompanyName are left out of the company
                    ' list.
                    If Trim("" & dr("CompanyName")) <> "" Then
                        cmbFind.Items.Add(New VDPair(dr("ID"), "" & dr("CompanyName")))
                    End If
                Next
            Catch ex As Exception
                Dim objErrlog As New ErrorLogging
                Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim Subroutine As String = GetCurrentMethod.Name
                objErrlog.LogError(proc, Subroutine, ex.Message)
            End Try
            '=== If finding by VIN, display all vehicles
        ElseIf radFindByVIN.Checked = True Then
            strSQL = "select ID, EIN from EquipmentMain order by EIN"
            Try
                Dim GetData As New GetData(PublicVars.PublicConnectionString)
                Dim dsFromData As New DataSet
                dsFromData = GetData.ReadData(strSQL)
                For Each dr As DataRow In dsFromData.Tables(0).Rows
                    cmbFind.Items.Add(New VDPair(dr("ID"), "" & dr("EIN")))
                Next
            Catch ex As Exception
                Dim objErrlog As New ErrorLogging
                Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim Subroutine As String = GetCurrentMethod.Name
                objErrlog.LogError(proc, Subroutine, ex.Message)
            End Try
            '=== If finding by license plate, display all license plates
        ElseIf radFindByLicensePlate.Checked = True Then
            strSQL = "select ID, TagNumber from EquipmentMain order by TagNumber"
            Try
                Dim GetData As New GetData(PublicVars.PublicConnectionString)
                Dim dsFromData As New DataSet
                dsFromData = GetData.ReadData(strSQL)
                For Each dr As DataRow In dsFromData.Tables(0).Rows
                    cmbFind.Items.Add(New VDPair(dr("ID"), "" & dr("TagNumber")))
                Next
            Catch ex As Exception
                Dim objErrlog As New ErrorLogging
                Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim Subroutine As String = GetCurrentMethod.Name
                objErrlog.LogError(proc, Subroutine, ex.Message)
            End Try
        End If
    End Sub
    Private Sub cmbFind_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFind.LostFocus
        '=== Purpose:     Calls procedure to create customer if the typed name or company doesn't exist
        If Trim(cmbFind.Text) = "" Then Exit Sub

        ' Only name and company searches can create a customer; VIN and plate text that matches
        ' nothing is left as typed.
        If radFindByCustomerName.Checked Then
            ParseName()
            ' ParseName must run first because CustomerExists and CreateCustomer1 read
            ' strFirstname and strLastName.
            If CustomerExists(strFirstname, strLastName) = False Then
                CreateCustomer1()
            End If
        ElseIf radFindByCompany.Checked Then
            If CustomerExists("", "", cmbFind.Text) = False Then
                CreateCustomer1()
            End If

        End If
    End Sub
    Private Sub CreateCustomer1()
        Dim DResponse As Windows.Forms.DialogResult
        Dim strYMessageSecondLine As String

        ' The prompt for a name search shows the parsed first and last name joined by a space.
        If radFindByCompany.Checked = False Then
            strYMessageSecondLine = strFirstname & " " & strLastName & " does not exist.  Add as a new customer?"
        Else
            strYMessageSecondLine = cmbFind.Text & " does not exist.  Add as a new customer?"
        End If

        DResponse = MessageBox.Show(strYMessageSecondLine, "", MessageBoxButtons.YesNo)

        ' On Yes the row is filled in and SelectCustomer runs at once. The typed text must still
        ' equal the stored FullName for it to pass validation and close the form.
        If DResponse.Equals(Windows.Forms.DialogResult.Yes) Then
            CreateCustomer2()

            Dim objUtils As New Utils()
            objUtils.PauseTime(0)
            SelectCustomer()
        Else
            'You didn't click yes to add this name, so clear the name
            'from the combo box and try again.
            cmbFind.Text = ""
            Exit Sub
        End If
    End Sub
    Private Sub CreateCustomer2()
        Dim objDBGetSetCommon As New DBGetSetCommon(PublicVars.PublicConnectionString)
        ' The UPDATE below writes every column of the row with this ID. FullName is the column
        ' passed, and the login ID is the value looked up.
        frmMain.CustomerID = CInt(objDBGetSetCommon.GetMainID("CustomersMain", "FullName", PublicVars.PublicLoginID))

        strSQL = "Update CustomersMain SET "
        If radFindByCompany.Checked = False Then
            strSQL = strSQL + "FirstName='" & Replace(strFirstname, "'", "''") & "', "
            strSQL = strSQL + "LastName='" & Replace(strLastName, "'", "''") & "', "
            strSQL = strSQL + "CompanyName='', "
            ' FullName holds the typed text and SortName is built as "first last", so the later
            ' FullName check in PassValidations matches the typed text.
            strSQL = strSQL + "FullName='" & Replace(cmbFind.Text, "'", "''") & "', "
            strSQL = strSQL + "SortName='" & Replace(strFirstname, "'", "''") & " " & Replace(strLastName, "'", "''") & "', "
            strSQL = strSQL + "CompanyNameDefault=0, "
        Else
            strSQL = strSQL + "FirstName='', "
            strSQL = strSQL + "LastName='', "
            strSQL = strSQL + "CompanyName='" & Replace(cmbFind.Text, "'", "''") & "', "
            strSQL = strSQL + "FullName='" & Replace(cmbFind.Text, "'", "''") & "', "
            strSQL = strSQL + "SortName='" & Replace(cmbFind.Text, "'", "''") & "', "
            ' CompanyNameDefault is 1 for company-created customers and 0 for name-created ones.
            strSQL = strSQL + "CompanyNameDefault=1, "
        End If
        ' Every other column is reset to an empty string or zero, so nothing left on the row by
        ' GetMainID carries over.
        strSQL = strSQL + "Street='', "
        strSQL = strSQL + "City='', "
        strSQL = strSQL + "State='', "
        strSQL = strSQL + "PostalCode='',"
        strSQL = strSQL + "HomePhone='', "
        strSQL = strSQL + "PreferredEmployeeID=0, "
        strSQL = strSQL + "WorkPhone='',"
        strSQL = strSQL + "CellPhone='', "
        strSQL = strSQL + "Pager='', "
        strSQL = strSQL + "Comments='', "
        strSQL = strSQL + "BillName='', "
        strSQL = strSQL + "BillStreet='', "
        strSQL = strSQL + "AccountNumber='', "
        strSQL = strSQL + "TaxExemptID='', "
        strSQL = strSQL + "BillCity='', "
        strSQL = strSQL + "BillState='', "
        strSQL = strSQL + "BillPostalCode='', "
        strSQL = strSQL + "BillAttention='', "
        strSQL = strSQL + "PartsMarkup='', "
        strSQL = strSQL + "LaborRate='', "
        strSQL = strSQL + "PartsDiscount=0, "
        strSQL = strSQL + "LaborDiscount=0, "
        strSQL = strSQL + "OtherDiscount=0, "
        strSQL = strSQL + "Terms='', "
        strSQL = strSQL + "TaxExempt=0, "
        strSQL = strSQL + "ContactPhone ='' "
        strSQL = strSQL + "where ID=" & frmMain.CustomerID


        Dim objRunSQL As New RunSql(PublicVars.PublicConnectionString)
        objRunSQL.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' SelectCustomer reads this flag to decide whether to open frmEquipmentQuickAdd.
        booCreatedCustomer = True

    End Sub
    Private Sub ParseName()
        Try
            ' Parse the name into different parts after the customer clicked something.
            Dim strArrayName() As String
            Dim strFullName As String = cmbFind.Text
            strArrayName = strFullName.Split(" ".ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
            ' The last word is the last name and the words before it the first name, so "Mary Ann
            ' Smith" gives Mary Ann and Smith. A single word such as "Smith" is the first name, with
            ' an empty last name.
            strFirstname = String.Join(" ", strArrayName, 0, Math.Max(strArrayName.Length - 1, 1))
            strLastName = If(strArrayName.Length > 1, strArrayName(strArrayName.Length - 1), "")
        Catch ex As Exception

        End Try
    End Sub
    Private Function CustomerExists(ByVal FirstName As String, ByVal LastName As String, Optional ByVal CompanyName As String = "") As Boolean
        '=== Procedure:   CustomerExists
        '=== Purpose:     Returns true or false after test for existence
        '=== Called By:   cmbFind_LostFocus
        Dim blnReturn As Boolean = False
        If radFindByCustomerName.Checked Then
            ' The name check compares the FirstName and LastName columns, while PassValidations
            ' compares FullName. A customer can pass one check and fail the other.
            strSQL = "select ID, FullName from CustomersMain where FirstName = '" & Replace(FirstName, "'", "''") & "' and LastName = '" & Replace(LastName, "'", "''") & "'"
        ElseIf radFindByCompany.Checked Then
            strSQL = "select ID, FullName from CustomersMain where CompanyName = '" & Replace(CompanyName, "'", "''") & "'"
        End If
        Try
            Dim GetData As New GetData(PublicVars.PublicConnectionString)
            Dim dsFromData As New DataSet
            dsFromData = GetData.ReadData(strSQL)

            ' Any returned row sets the result, so duplicate matches still count as existing. If
            ' the read fails, the error is logged and True is returned, so no new customer is
            ' offered.
            For Each dr As DataRow In dsFromData.Tables(0).Rows
                blnReturn = True
            Next
        Catch ex As Exception
            blnReturn = True
            Dim objErrlog As New ErrorLogging
            Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim Subroutine As String = GetCurrentMethod.Name
            objErrlog.LogError(proc, Subroutine, ex.Message)
        End Try
        Return blnReturn
    End Function
#End Region
#Region "Populate Customer Information"
    Private Sub cmbFind_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFind.SelectedIndexChanged
        '=== Purpose:     sets current customer id and populates customer info & current unit info           
        '=== detect some text so you know you've clicked on something
        If Trim(cmbFind.Text) <> "" Then
            If radFindByCustomerName.Checked Then
                ' The VDPair Value holds the ID that PopulateFindCustomer stored with the list
                ' item.
                frmMain.CustomerID = CType(cmbFind.SelectedItem, VDPair).Value
                PopulateCustomerInfoAndGetCustomerID()
            ElseIf radFindByCompany.Checked Then
                frmMain.CustomerID = CType(cmbFind.SelectedItem, VDPair).Value
                PopulateCustomerInfoAndGetCustomerID()
            ElseIf radFindByVIN.Checked Then
                ' VIN and plate lookups use the box text rather than the item ID. If several
                ' vehicles share that text, the last row returned wins.
                PopulateCustomerInfoAndGetCustomerID()
            ElseIf radFindByLicensePlate.Checked Then
                PopulateCustomerInfoAndGetCustomerID()
            End If
        End If
    End Sub
    Private Sub PopulateCustomerInfoAndGetCustomerID()
        '=== Procedure:   PopulateCustomerInfoAndGetCustomerID
        '=== Purpose:     Fills the customer info text box and sets the current customer id
        '===              according to the selected search type            
        '=== Called By:   cmbFind_SelectedIndexChanged
        Dim strYCustomerInfo As String = Nothing
        'Populates the customer info for all name, company, or other searching.
        If radFindByCustomerName.Checked = True Or radFindByCompany.Checked = True Then
            strYCustomerInfo = ""
            strSQL = "select * from CustomersMain where ID=" & CStr(frmMain.CustomerID)

            Try
                Dim GetData As New GetData(PublicVars.PublicConnectionString)
                Dim dsFromData As New DataSet
                dsFromData = GetData.ReadData(strSQL)

                For Each dr As DataRow In dsFromData.Tables(0).Rows
                    strYCustomerInfo = dr("FullName") & vbNewLine
                    strYCustomerInfo += dr("Street") & vbNewLine
                    strYCustomerInfo += dr("City") & ", " & dr("State") & " " & dr("PostalCode") & vbNewLine
                    strYCustomerInfo += dr("ContactPhone")
                    ' CustomerID is reassigned from the row read. If no row matches, the info box
                    ' is left blank.
                    frmMain.CustomerID = dr("ID")
                Next
            Catch ex As Exception
                Dim objErrlog As New ErrorLogging
                Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim Subroutine As String = GetCurrentMethod.Name
                objErrlog.LogError(proc, Subroutine, ex.Message)
            End Try

        End If

        '=== this procedure sets current customer id based on unit selected
        '===	and populates customer info text box 

        '=== If finding by VIN...
        If radFindByVIN.Checked = True Then
            strYCustomerInfo = ""
            strSQL = "select ID, CustomerID from EquipmentMain where EIN='" & Replace(cmbFind.Text, "'", "''") & "'"
            Try
                Dim GetData As New GetData(PublicVars.PublicConnectionString)
                Dim dsFromData As New DataSet
                dsFromData = GetData.ReadData(strSQL)

                For Each dr As DataRow In dsFromData.Tables(0).Rows
                    ' The customer comes from the vehicle's CustomerID column, not from the
                    ' selected list item.
                    frmMain.CustomerID = dr("CustomerID")

                    'now get the subnode and item id
                    intVehicleID = dr("ID")

                    '===	this code pieces together name/address/city/st/zip and puts in displayed txt box
                    '===	grabs an address on this vehicle from parent main vehicle table					
                    Dim strCustomerSQL As String
                    strCustomerSQL = "select * from CustomersMain where ID=" & CStr(frmMain.CustomerID)
                    Try
                        Dim GetData1 As New GetData(PublicVars.PublicConnectionString)
                        Dim dsFromData1 As New DataSet
                        dsFromData1 = GetData1.ReadData(strCustomerSQL)

                        For Each dr1 As DataRow In dsFromData1.Tables(0).Rows
                            strYCustomerInfo = dr1("FullName") & vbNewLine
                            strYCustomerInfo += dr1("Street") & vbNewLine
                            strYCustomerInfo += dr1("City") & ", " & dr1("State") & " " & dr1("PostalCode") & vbNewLine
                            strYCustomerInfo += dr1("ContactPhone")
                        Next
                    Catch ex As Exception
                        Dim objErrlog As New ErrorLogging
                        Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                        Dim Subroutine As String = GetCurrentMethod.Name
                        objErrlog.LogError(proc, Subroutine, ex.Message)
                    End Try

                Next
            Catch ex As Exception
                Dim objErrlog As New ErrorLogging
                Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim Subroutine As String = GetCurrentMethod.Name
                objErrlog.LogError(proc, Subroutine, ex.Message)
            End Try
        End If

        '=== If finding by license plate...
        If radFindByLicensePlate.Checked = True Then
            strYCustomerInfo = ""
            strSQL = "select ID, CustomerID from EquipmentMain where TagNumber='" & Replace(cmbFind.Text, "'", "''") & "'"

            Try
                Dim GetData As New GetData(PublicVars.PublicConnectionString)
                Dim dsFromData As New DataSet
                dsFromData = GetData.ReadData(strSQL)

                For Each dr As DataRow In dsFromData.Tables(0).Rows

                    frmMain.CustomerID = dr("CustomerID")

                    '=== now get the subnode and item id
                    intVehicleID = dr("ID")

                    '===	this code pieces together name/address/city/st/zip and 
                    '===	puts in displayed txt box grabs an address on this vehicle 
                    '===	from parent main vehicle table
                    Dim strCustomerSQL As String
                    strCustomerSQL = "select * from CustomersMain where ID=" & CStr(frmMain.CustomerID)
                    Try
                        Dim GetData1 As New GetData(PublicVars.PublicConnectionString)
                        Dim dsFromData1 As New DataSet
                        dsFromData1 = GetData1.ReadData(strCustomerSQL)

                        For Each dr1 As DataRow In dsFromData1.Tables(0).Rows
                            strYCustomerInfo = dr1("FullName") & vbNewLine
                            strYCustomerInfo += dr1("Street") & vbNewLine
                            strYCustomerInfo += dr1("City") & ", " & dr1("State") & " " & dr1("PostalCode") & vbNewLine
                            strYCustomerInfo += dr1("ContactPhone")
                        Next
                    Catch ex As Exception
                        Dim objErrlog As New ErrorLogging
                        Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                        Dim Subroutine As String = GetCurrentMethod.Name
                        objErrlog.LogError(proc, Subroutine, ex.Message)
                    End Try
                Next
            Catch ex As Exception
                Dim objErrlog As New ErrorLogging
                Dim proc = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim Subroutine As String = GetCurrentMethod.Name
                objErrlog.LogError(proc, Subroutine, ex.Message)
            End Try
        End If
        ' This is "" when no row matched, which clears earlier details from the box.
        txtCustomerInfo.Text = strYCustomerInfo

    End Sub
#End Region

#Region "Button clicks"
    Private Sub btnViewCustomerDetail_Click(sender As System.Object, e As System.EventArgs)
        If PassValidations() = False Then Exit Sub
    End Sub

    Private Sub frmOrdersFindCustomer_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing on close runs for Cancel, Esc and the window close box alike.
        ClearFields()
    End Sub
#End Region

End Class
