''' <summary>
''' Lets the user pick a vehicle by tag number or EIN and resolves it to the customer who owns it.
''' On load, it deletes placeholder customer rows for the current login and fills the combo box from
''' EquipmentMain. The combo box is refilled whenever the radio choice changes. Select runs
''' Validations, which sets booPassValidations, and then GetCustomerIDByVehicle, which reads the
''' customer ID for the typed text using strLookupType. A nonzero ID is passed to frmMain and to the
''' owning window's grid, and the form closes; otherwise the form stays open. strSQL is shared
''' scratch space that every query method reassigns.
''' </summary>
Public Class frmFindByTagOrEIN
    Dim strSQL As String
    Dim strFirstname As String
    Dim strLastName As String
    Dim strLookupType As String
    Public strClientAddFirstName As String
    Public strClientAddLastName As String
    Private intVehicleID As Integer
    Private intFoundCustomerID As Integer
    Private booCustomerExists As Boolean
    Private booPassValidations As Boolean
    Private booCreatedCustomer As Boolean
#Region "Form Events"
    Private Sub frmfrmCustomersFindByLicOrVIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        booCreatedCustomer = False
        Me.CancelButton = btnClose

        cmbFind.Text = ""
        ' Tag lookup is the starting mode. It matches the list PopulateFindCustomer builds when
        ' radFindByVIN is unchecked, and the radio handlers keep strLookupType in step after that.
        strLookupType = "TagNumber"
        intVehicleID = 0

        Me.Text = "Find Customer"

        ' Placeholder rows are removed before the list is filled.
        DeleteBlankRecords()
        PopulateFindCustomer()
    End Sub

#End Region
#Region "Methods"
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DeleteBlankRecords()
        ' Removes CustomersMain rows whose FullName is an asterisk followed by the current login
        ' ID. Single quotes in the ID are doubled so they stay inside the SQL literal.
        strSQL = "DELETE FROM CustomersMain where FullName='*" & Replace(PublicLoginID, "'", "''") & "'"
        Dim runsql As New renveNix.RunSql(modPublicVars.PublicConnectionString)
        runsql.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Dim utils As New renveNix.Utils
        utils.PauseTime(0)
    End Sub
    Private Sub PopulateFindCustomer()
        cmbFind.Text = ""
        cmbFind.Items.Clear()
        ' The radio choice decides which EquipmentMain column fills the list, and the list is
        ' sorted by that column.
        If radFindByVIN.Checked = True Then
            strSQL = "select ID, EIN from EquipmentMain order by EIN"
        Else
            strSQL = "select ID, TagNumber from EquipmentMain order by TagNumber"
        End If
        Try
            Dim data As New renveNix.GetData(modPublicVars.PublicConnectionString)
            Dim dsFind As New DataSet
            dsFind = data.ReadData(strSQL)
            For Each dr As DataRow In dsFind.Tables(0).Rows
                If radFindByVIN.Checked = True Then
                    ' Prefixing "" turns a DBNull column into an empty string, so each pair always
                    ' gets text; the pair keeps the equipment row ID alongside it.
                    cmbFind.Items.Add(New VDPair(dr("ID"), "" & dr("EIN")))
                Else
                    cmbFind.Items.Add(New VDPair(dr("ID"), "" & dr("TagNumber")))
                End If
            Next
        Catch ex As Exception
            ' Load failures are logged, not shown, so the list is left empty or only partly
            ' filled.
            Dim EL As New renveNix.ErrorLogging
            Dim appname As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            EL.LogError(appname, sMethod, ex.Message)
        End Try
    End Sub
    Private Sub SelectCustomer()
        ' Reset first so that a rejected or failed lookup never reuses the previous customer.
        intFoundCustomerID = 0
        Call Validations()
        If booPassValidations = False Then
            Exit Sub
        Else
            ' Returns 0 when nothing matches; the form then stays open so the user can try again.
            intFoundCustomerID = GetCustomerIDByVehicle(strLookupType)
            If intFoundCustomerID <> 0 Then
                frmMain.intCustomerID = intFoundCustomerID
                FillCustomersMainListBox()
                ClearFields()
                Me.Close()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sets booPassValidations, which SelectCustomer reads afterward. The flag is cleared only when
    ''' the typed text matches no EquipmentMain row; for example, typing a tag that is not in the
    ''' list returns zero rows and shows "Invalid Vehicle.".
    ''' </summary>
    Private Sub Validations()
        booPassValidations = True
        If radFindByVIN.Checked = True Then
            ' Matches the exact typed text rather than the selected item, so free text typed into
            ' the combo box is checked too.
            strSQL = "select ID, EIN from EquipmentMain where EIN = '" & cmbFind.Text.Replace("'", "''") & "'"
            Try
                Dim data As New renveNix.GetData(modPublicVars.PublicConnectionString)
                Dim dsEquipment As New DataSet
                dsEquipment = data.ReadData(strSQL)
                If dsEquipment.Tables(0).Rows.Count < 1 Then
                    booPassValidations = False
                    MsgBox("Invalid Vehicle.")
                    Exit Sub
                End If
            Catch ex As Exception
                Dim EL As New renveNix.ErrorLogging
                Dim appname As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
                EL.LogError(appname, sMethod, ex.Message)
            End Try
        Else
            strSQL = "select ID, TagNumber from EquipmentMain where TagNumber = '" & cmbFind.Text.Replace("'", "''") & "'"
            Try
                Dim data As New renveNix.GetData(modPublicVars.PublicConnectionString)
                Dim dsEquipment As New DataSet
                dsEquipment = data.ReadData(strSQL)
                If dsEquipment.Tables(0).Rows.Count < 1 Then
                    booPassValidations = False
                    MsgBox("Invalid Vehicle.")
                    Exit Sub
                End If
            Catch ex As Exception
                Dim EL As New renveNix.ErrorLogging
                Dim appname As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
                EL.LogError(appname, sMethod, ex.Message)
            End Try
        End If
    End Sub
    Private Sub ClearFields()
        cmbFind.Text = ""
        ' If the VIN option was checked, this fires the radio handlers, which set strLookupType
        ' and repopulate the list.
        radFindByLicensePlate.Checked = True
    End Sub
    ''' <summary>
    ''' Reads CustomerID for the typed text in the column named by LookupType. If several equipment
    ''' rows match, the last row read wins. Val turns an empty or non-numeric value into 0, which
    ''' counts as not found; for example, a vehicle with no CustomerID returns 0 and shows the
    ''' message.
    ''' </summary>
    Private Function GetCustomerIDByVehicle(ByVal LookupType As String) As Integer
        Dim CustID As Integer = 0
        If LookupType = "TagNumber" Then
            strSQL = "select ID, CustomerID from EquipmentMain where TagNumber = '" & cmbFind.Text.Replace("'", "''") & "'"
        ElseIf LookupType = "EIN" Then
            strSQL = "select ID, CustomerID from EquipmentMain where EIN = '" & cmbFind.Text.Replace("'", "''") & "'"
        End If
        Try
            Dim data As New renveNix.GetData(modPublicVars.PublicConnectionString)
            Dim dsFind As New DataSet
            dsFind = data.ReadData(strSQL)
            For Each dr As DataRow In dsFind.Tables(0).Rows
                CustID = Val("" & dr("CustomerID"))
            Next
        Catch ex As Exception
            Dim EL As New renveNix.ErrorLogging
            Dim appname As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            EL.LogError(appname, sMethod, ex.Message)
        End Try
        ' A failed query also reaches here with 0, so the user sees the not-found message after
        ' the error is logged.
        If CustID = 0 Then
            MsgBox("No Customer found using selected criteria '" & cmbFind.Text & "'")
        End If
        Return CustID
    End Function
#End Region
#Region "Radio Buttons"
    ''' <summary>
    ''' Both radio handlers clear the typed text, so a value from one column is never looked up in
    ''' the other.
    ''' </summary>
    Private Sub radFindByVIN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFindByVIN.CheckedChanged
        cmbFind.Text = ""
        strLookupType = "EIN"
        PopulateFindCustomer()
    End Sub
    Private Sub radFindByLicensePlate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFindByLicensePlate.CheckedChanged
        cmbFind.Text = ""
        strLookupType = "TagNumber"
        PopulateFindCustomer()
    End Sub
#End Region
#Region "Button Events"
    Private Sub btnSelectCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectCustomer.Click
        SelectCustomer()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region
#Region "Combo Boxes"
    Private Sub cmbFind_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFind.SelectedIndexChanged

    End Sub
#End Region
#Region "Populate Listbox"
    Private Sub FillCustomersMainListBox()
        ' The customer window that opened this one shows the found customer.
        Dim frmOwner As frmMain = Owner
        frmOwner.FillDataGrid("select ID, FullName, CompanyName, ContactPhone from CustomersMain where ID=" & intFoundCustomerID)
    End Sub
#End Region
End Class
