''' <summary>
''' Form for adding or editing one employee, chosen by the mode flag and ID passed to the
''' constructor. On load it fills the department list, then either copies the stored employee into
''' the controls or, when adding, gets an ID from GetMainID for the later save. Saving first runs
''' PassValidations, which needs first and last names and offers to insert a typed department that
''' is not yet in DepartmentsMain. WriteData then sends the control values, with that ID, to
''' WriteDataPunchClock, and the form closes.
''' </summary>
Public Class frmModPC
    Private Property Edit As Boolean
    Private Property EmployeeID As Integer

    Public Sub New(ByVal edit_1 As Boolean, ByVal employeeID_1 As Integer)
        InitializeComponent()
        Me.Edit = edit_1
        Me.EmployeeID = employeeID_1
    End Sub

    Private Sub frmModPC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Making btnClose the cancel button lets Esc close the form without saving.
        Me.CancelButton = btnClose
        ' Runs in both modes before the mode-specific step, so the department list is filled for
        ' add and edit alike and the loaded department text is kept.
        PopulateCombos()
        If Edit = True Then
            Me.Text = "Edit Employee"
            ReadData()
        Else
            Me.Text = "Add Employee"
            Dim objCommon As renveNix.DBGetSetCommon
            objCommon = New renveNix.DBGetSetCommon(PublicConnectionString)
            ' In add mode the ID comes from GetMainID, using the table, column and login ID shown.
            ' WriteData later writes under this ID.
            EmployeeID = CInt(objCommon.GetMainID("EmployeesMain", "FullName", PublicLoginID))
        End If
    End Sub
    Private Sub PopulateCombos()
        'Department 
        cmbDepartment.Items.Clear()
        'Read data
        Dim myGetData As renveNix.GetData
        Dim myDataSet As DataSet
        Dim mySql As String = "SELECT ID, DepartmentName FROM DepartmentsMain order by DepartmentName"
        Try
            myGetData = New renveNix.GetData(PublicConnectionString)
            myDataSet = New DataSet
            myDataSet = myGetData.ReadData(mySql)
            For Each myRow As DataRow In myDataSet.Tables(0).Rows
                ' Joining with "" turns a null field into empty text, so Val gives 0 for a missing
                ' ID and the name becomes an empty string.
                cmbDepartment.Items.Add(New VDPair(Val("" & myRow.Item("ID")), "" & myRow.Item("DepartmentName")))
            Next
        Catch ex As Exception
            Dim eL As New renveNix.ErrorLogging()
            Dim CN As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim MN As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            eL.LogError(CN, MN, ex.Message)
        End Try
    End Sub
    Private Sub ReadData()
        Dim myDBGetSetEmployees As New renveNix.DBGetSetEmployees(PublicConnectionString)
        myDBGetSetEmployees.GetInfoByID(EmployeeID)
        txtFirstName.Text = myDBGetSetEmployees.FirstName
        txtLastName.Text = myDBGetSetEmployees.LastName
        txtHomePhone.Text = myDBGetSetEmployees.HomePhone
        txtCellPhone.Text = myDBGetSetEmployees.CellPhone
        txtSocialSecurityNumber.Text = myDBGetSetEmployees.SocialSecurityNumber
        txtEmail.Text = myDBGetSetEmployees.Email
        ' The dates are set through Text, so they are read back from the string form of the stored
        ' values.
        dtBirthDate.Text = CStr(myDBGetSetEmployees.BirthDate)
        dtHireDate.Text = CStr(myDBGetSetEmployees.HireDate)
        txtPIN.Text = myDBGetSetEmployees.PIN

        ' The pay boxes hold FormatNumber strings rather than the raw stored numbers.
        txtRegularPay.Text = FormatNumber(myDBGetSetEmployees.RegularPay)
        txtOvertimePay.Text = FormatNumber(myDBGetSetEmployees.OvertimePay)
        txtSalary.Text = FormatNumber(myDBGetSetEmployees.Salary)

        cmbStatus.Text = myDBGetSetEmployees.Status
        ' Setting Text shows the stored department name even when it matches no item in the list.
        cmbDepartment.Text = myDBGetSetEmployees.Department
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' When validation fails the form stays open and no write happens.
        If PassValidations() = True Then
            WriteData()
            Me.Close()
        End If
    End Sub
    Private Function PassValidations() As Boolean
        Dim myReturn As Boolean = True
        ' Checks run in order and stop at the first failure, so only one message is shown per save
        ' attempt.
        If txtFirstName.Text.Trim = String.Empty Then
            myReturn = False
            MsgBox("Invalid First Name.")
        ElseIf txtLastName.Text.Trim = String.Empty Then
            myReturn = False
            MsgBox("Invalid Last Name.")
        Else
            ' An empty department is allowed and skips the lookup, so the name checks decide the
            ' result alone.
            If Trim(cmbDepartment.Text) = "" Then
                Return myReturn
            End If
            'Confirm Department
            'Read data
            Dim myGetData As renveNix.GetData
            Dim myDataSet As DataSet
            ' Single quotes are doubled for the SQL literal, so "Men's Wear" becomes 'Men''s
            ' Wear'.
            Dim mySql As String = "SELECT ID, DepartmentName FROM DepartmentsMain where DepartmentName='" & cmbDepartment.Text.Replace("'", "''") & "' order by DepartmentName"
            Try
                myGetData = New renveNix.GetData(PublicConnectionString)
                myDataSet = New DataSet
                myDataSet = myGetData.ReadData(mySql)
                ' When no row matches, the user is asked. Yes inserts the department and
                ' validation passes. No returns False, so nothing is saved.
                If myDataSet.Tables(0).Rows.Count() < 1 Then
                    Dim myMsg As String = "Add Department '" & cmbDepartment.Text & "'?"
                    Dim myResponse As System.Windows.Forms.DialogResult = MessageBox.Show(myMsg, "", MessageBoxButtons.YesNo)
                    If myResponse.Equals(DialogResult.Yes) Then
                        WriteDepartment(cmbDepartment.Text)
                    Else
                        myReturn = False
                        Return myReturn
                    End If
                End If
            Catch ex As Exception
                Dim eL As New renveNix.ErrorLogging()
                Dim CN As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim MN As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                eL.LogError(CN, MN, ex.Message)
                ' A lookup error is logged and fails validation, which keeps the form open.
                myReturn = False
            End Try
        End If
        Return myReturn
    End Function
    Private Sub WriteDepartment(ByVal DepartmentName As String)
        Dim mySql As String = "Insert into DepartmentsMain ("
        mySql = mySql & "DepartmentName"
        mySql = mySql & ") Values ( "

        ' The value comes from the combo text, not the DepartmentName argument. The only caller
        ' passes that same text.
        mySql = mySql & "'" & cmbDepartment.Text.Replace("'", "''") & "'"

        mySql = mySql & ")"
        Dim myRunSql As New renveNix.RunSql(PublicConnectionString)
        ' The second argument is built as the type and method name, here
        ' "frmModPC:WriteDepartment".
        myRunSql.RunQuery(mySql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    Private Sub WriteData()
        Dim myDBGetSetEmployees As New renveNix.DBGetSetEmployees(PublicConnectionString)
        ' Val reads only the leading numeric part of each pay box, so "12.50" gives 12.5 and empty
        ' text gives 0.
        myDBGetSetEmployees.WriteDataPunchClock( _
                            EmployeeID, _
                            txtFirstName.Text, _
                            txtLastName.Text, _
                            cmbDepartment.Text, _
                            txtHomePhone.Text, _
                            txtCellPhone.Text, _
                            cmbStatus.Text, _
                            txtSocialSecurityNumber.Text, _
                            txtEmail.Text, _
                            Val(txtRegularPay.Text), _
                            Val(txtOvertimePay.Text), _
                            dtBirthDate.Value, _
                            dtHireDate.Value, _
                            txtPIN.Text)

    End Sub
End Class
