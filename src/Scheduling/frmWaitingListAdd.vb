' Lets staff add a client to the waiting list by choosing a customer, a labor service and a
' requested employee from three combo boxes filled from the database at load. Each combo's
' SelectedIndexChanged handler copies the chosen item's ID into a class field. Save runs
' Validations first, then WriteData, which builds one INSERT from those ID fields and the customer
' box's text. When focus leaves the customer box, the current customer ID is looked up in
' CustomersMain. The public strSQL field is scratch space that every query method overwrites.
Imports renveNix.modFunctions
Imports renveNix.GetData
Imports renveNix.RunSql

Public Class frmWaitingListAdd

    Private TranslateDates As New renveNix.TranslateDates
    ''' <summary>
    ''' Set by Validations and cleared by the customer Leave handler; the save button writes only
    ''' while it is True.
    ''' </summary>
    Private booPassValidations As Boolean
    ''' <summary>
    ''' Filled by the SelectedIndexChanged handlers and read by WriteData; it keeps the last value
    ''' until another item is selected.
    ''' </summary>
    Private intCustomerID As Integer
    Private intEmployeeID As Integer
    Private intServiceID As Integer
    Public strFirstName As String
    Public strLastName As String
    ''' <summary>
    ''' Public so other code can read the last statement built here; each query method replaces it.
    ''' </summary>
    Public strSQL As String

    Private Sub frmWaitingListAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Makes the Escape key trigger btnClose, so it closes the form the same way the button
        ' does.
        Me.CancelButton = btnClose
        PopulateMessage()
        PopulateCombos()
        SetFormProperties()
    End Sub

#Region "Class procedures"
    ''' <summary>
    ''' The icon is set last, so if the icon file cannot be loaded, the layout settings above are
    ''' already applied and the error is ignored.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file is named from the application's initials plus ".ico" and is looked up
            ' relative to the working directory.
            Me.Icon = New Icon(PublicVars.PublicAppInitials + ".ico")
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Populate procedures"
    ''' <summary>
    ''' Each list has its own Try block, so a failing query is logged and the remaining lists are
    ''' still loaded.
    ''' </summary>
    Private Sub PopulateCombos()
        'note: these combo box names are generic for nearly all CRUD forms
        '-------- populate Customers ------------------------------------------------------
        cmbCustomerName.Items.Clear()
        strSQL = "SELECT ID, FullName, LastName from CustomersMain order by LastName"
        Try
            Dim Data As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim MyDataSet As New DataSet
            MyDataSet = Data.ReadData(strSQL)
            For Each row As DataRow In MyDataSet.Tables(0).Rows
                ' Each entry pairs the row ID with the display name; the selection handlers later
                ' cast the item back to VDPair to get the ID. Prefixing "" turns the column value
                ' into a String.
                cmbCustomerName.Items.Add(New VDPair((row("ID")), "" & row("FullName")))
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' The log entry gets the assembly name and the current method name, here
            ' PopulateCombos.
            objError.LogError(strAppName, strProcName, ex.Message)
        End Try

        '-------- populate Items ------------------------------------------------------
        cmbService.Items.Clear()
        ' Only items whose ItemType is Labor are offered as services.
        strSQL = "SELECT ID, ItemName from ItemsMain where ItemType=" & renveNix.Enums.ItemTypes.Labor & " order by ItemName"
        Try
            Dim Data As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim MyDataSet As New DataSet
            MyDataSet = Data.ReadData(strSQL)
            For Each row As DataRow In MyDataSet.Tables(0).Rows
                cmbService.Items.Add(New VDPair((row("ID")), "" & row("ItemName")))
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(strAppName, strProcName, ex.Message)
        End Try

        '-------- populate Employees ------------------------------------------------------
        cmbRequestedEmployee.Items.Clear()
        strSQL = "SELECT ID, FullName, LastName from EmployeesMain order by LastName"
        Try
            Dim Data As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim MyDataSet As New DataSet
            MyDataSet = Data.ReadData(strSQL)
            For Each row As DataRow In MyDataSet.Tables(0).Rows
                cmbRequestedEmployee.Items.Add(New VDPair((row("ID")), "" & row("FullName")))
            Next
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(strAppName, strProcName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the instruction label shown above the customer box, split over three lines with
    ''' vbCrLf.
    ''' </summary>
    Private Sub PopulateMessage()
        Dim strMsg As String

        strMsg = "Choose a client using the drop-down box below." & vbCrLf
        strMsg = strMsg & "If this is a new client, enter the client's" & vbCrLf
        strMsg = strMsg & "first and last name in the drop-down box."
        lblMsg.Text = strMsg

    End Sub
#End Region

#Region "Save and close"
    ''' <summary>
    ''' Order matters: Validations must set booPassValidations before the check, and the form closes
    ''' only after the insert has run.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Validations()
        If booPassValidations = True Then
            Dim ShowWaitingList As New frmWaitingListMain
            ShowWaitingList.intCustomerID = intCustomerID
            WriteData()
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Builds a literal INSERT. Only the customer name is typed text; its single quotes are
    ''' doubled, so O'Brien is stored through 'O''Brien'. The IDs come from the class fields, and
    ''' Serviced always starts at 0.
    ''' </summary>
    Private Sub WriteData()

        strSQL = "Insert into WaitingListMain ("
        strSQL = strSQL & "DateTimeEntered,"
        strSQL = strSQL & "CustomerID,"
        strSQL = strSQL & "CustomerName,"
        strSQL = strSQL & "EmployeeRequestedID,"
        strSQL = strSQL & "ServiceID,"
        strSQL = strSQL & "Serviced"
        strSQL = strSQL & ") Values ( "
        ' The entry time is the current local time, formatted by TranslateDates and quoted as a
        ' string literal.
        strSQL = strSQL & "'" & TranslateDates.MakeUSDateLongDate(Date.Now) & "',"
        strSQL = strSQL & "" & intCustomerID & ","
        strSQL = strSQL & "'" & Replace(cmbCustomerName.Text, "'", "''") & "',"
        strSQL = strSQL & "" & intEmployeeID & ","
        strSQL = strSQL & "" & intServiceID & ","
        strSQL = strSQL & "0"
        strSQL = strSQL & ")"

        Dim Run As New renveNix.RunSql(PublicVars.PublicConnectionString)
        ' The second argument labels the statement with type and method, e.g.
        ' "frmWaitingListAdd:WriteData".
        Run.RunQuery(strSQL, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub

#End Region

    ''' <summary>
    ''' Resets the flag to True on each call, then stops at the first empty box in the order client,
    ''' service, employee, so only one message is shown. Only the displayed text is checked, not
    ''' whether a list item was selected.
    ''' </summary>
    Private Sub Validations()
        booPassValidations = True

        If cmbCustomerName.Text = "" Then
            booPassValidations = False
            MsgBox("Invalid Client name.", vbInformation)
            Exit Sub
        End If
        If cmbService.Text = "" Then
            booPassValidations = False
            MsgBox("Invalid Service.", vbInformation)
            Exit Sub
        End If
        If cmbRequestedEmployee.Text = "" Then
            booPassValidations = False
            MsgBox("Invalid Employee name.", vbInformation)
            Exit Sub
        End If

    End Sub

    Private Sub cmbCustomerName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomerName.LostFocus
        ' Trims spaces the user typed around the name, so text of only spaces becomes "" and then
        ' fails the client check.
        cmbCustomerName.Text = Trim(cmbCustomerName.Text)
    End Sub
    Private Sub cmbCustomerName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomerName.SelectedIndexChanged
        'get the value of the combobox and make it class wide
        Try
            ' The empty Catch keeps the previous ID if the cast fails, for example when
            ' SelectedItem is Nothing.
            intCustomerID = CType(cmbCustomerName.SelectedItem, VDPair).Value
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Splits the customer text on single spaces; "Ann Lee" gives first name "Ann" and last name
    ''' "Lee".
    ''' </summary>
    Private Sub ParseName()
        Dim arrName As String()
        Dim strName As String = Me.cmbCustomerName.Text
        arrName = strName.Split(" ".ToCharArray)
        strFirstName = arrName(0)
        strLastName = arrName(1)
    End Sub
    Private Sub CreateCustomer()
        Dim ShowQuickAdd As New frmCustomerQuickAdd
        ' ShowDialog is modal, so this returns only after the quick-add form closes.
        ShowQuickAdd.ShowDialog()
    End Sub
    Private Sub cmbRequestedEmployee_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRequestedEmployee.SelectedIndexChanged
        'get the value of the combobox and make it class wide
        Try
            ' Same pattern as the customer box; a failed cast keeps the earlier employee ID.
            intEmployeeID = CType(cmbRequestedEmployee.SelectedItem, VDPair).Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbService_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbService.SelectedIndexChanged
        'get the value of the combobox and make it class wide
        Try
            ' Same pattern; the service ID keeps its earlier value if the cast fails.
            intServiceID = CType(cmbService.SelectedItem, VDPair).Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks whether the ID held in intCustomerID exists in CustomersMain. Any database error is
    ''' logged under this handler's name, and focus moves on as usual.
    ''' </summary>
    Private Sub cmbCustomerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomerName.Leave
        strSQL = "SELECT ID from CustomersMain where ID=" & intCustomerID
        Try
            Dim Data As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = Data.ReadData(strSQL)
            If ds.Tables(0).Rows.Count < 1 Then
                For Each row As DataRow In ds.Tables(0).Rows
                    ParseName()
                    Dim strMsg As String = Me.strFirstName & " " & Me.strLastName & " does not exist.  Add as a new customer?"
                    Dim answer As DialogResult
                    answer = MessageBox.Show(strMsg, "", MessageBoxButtons.YesNo)
                    If answer.Equals(DialogResult.Yes) Then
                        CreateCustomer()
                    Else
                        ' Clearing the flag and the text makes the next save fail the client-name
                        ' check until a name is entered again.
                        booPassValidations = False
                        MsgBox("Please enter/choose another customer name.")
                        Me.cmbCustomerName.Text = ""
                        Exit Sub
                    End If
                Next
            End If
        Catch ex As Exception
            Dim objError As New renveNix.ErrorLogging
            Dim strAppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objError.LogError(strAppName, strProcName, ex.Message)
        End Try
    End Sub

End Class
