''' <summary>
''' Lets a user enter a first and last name and write them onto an existing EmployeesMain row. On
''' load, the ID of that row comes from GetMainID, called with "EmployeesMain", "FullName" and the
''' login ID. Saving validates the names first. It then runs one UPDATE that stores the names and
''' resets the address, contact, schedule, flag and image columns to empty or zero. Finally it asks
''' for the employee sort order to be updated. Closing without saving writes nothing.
''' </summary>
Public Class frmEmployeeQuickAdd

#Region "Admin"

    ''' <summary>
    ''' Set only in the Load handler and used as the WHERE key in WriteData, so saving relies on
    ''' Load having run first.
    ''' </summary>
    Private intEmployeeID As Integer

    Private strSQL As String
    ''' <summary>
    ''' Written by Validations and read right after it by the save handler, which returns early when
    ''' it is False.
    ''' </summary>
    Private booPassValidations As Boolean
#End Region

#Region "Form Load"
    Private Sub frmEmployeeQuickAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Esc now clicks btnClose, which closes the form without saving.
        CancelButton = btnClose

        ClearFields()

        Me.Text = "Add Employee"

        Dim dbGetSetCommon As New renveNix.DBGetSetCommon(PublicConnectionString)
        ' CInt throws if the returned value cannot convert to an integer, and then
        ' SetFormProperties is never reached.
        intEmployeeID = CInt(dbGetSetCommon.GetMainID("EmployeesMain", "FullName", PublicLoginID))
        SetFormProperties()

    End Sub

    Private Sub ClearFields()
        txtFirstName.Text = ""
        txtLastName.Text = ""
    End Sub

    Private Sub SetFormProperties()

        ' Any failure is ignored, such as a missing icon file named PublicAppInitials plus ".ico".
        ' Properties set before the failing line stay applied.
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Close And Save And Close"


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click

        Call Validations()

        If booPassValidations = False Then
            Exit Sub
        End If

        Call WriteData()
        Me.Close()

    End Sub

    Private Sub Validations()
        booPassValidations = True
        ' Trim makes whitespace-only input count as empty, so "  " fails just like "".
        If txtFirstName.Text.Trim = "" Or txtLastName.Text.Trim = "" Then
            booPassValidations = False
            MsgBox("Invalid Name.")
            Exit Sub
        End If
    End Sub

#End Region

    Private Sub WriteData()

        strSQL = "Update EmployeesMain SET "
        ' Single quotes are doubled so they stay inside the SQL literal, e.g. O'Brien becomes
        ' O''Brien.
        strSQL &= "FirstName='" & txtFirstName.Text.Replace("'", "''") & "', "
        strSQL &= "LastName='" & txtLastName.Text.Replace("'", "''") & "', "
        ' Built from the untrimmed fields joined by one space, e.g. "Ann" and "Lee" give "Ann
        ' Lee".
        strSQL &= "FullName='" & txtFirstName.Text.Replace("'", "''") & " " & txtLastName.Text.Replace("'", "''") & "', "

        strSQL &= "Address='', "
        strSQL &= "City='', "
        strSQL &= "State='', "
        strSQL &= "PostalCode='', "
        strSQL &= "Email='', "
        strSQL &= "HomePhone='', "
        strSQL &= "CellPhone='', "
        strSQL &= "XChargeMerchantID='', "
        strSQL &= "IncludeInApptNotebook=True, "
        strSQL &= "EnableOnline=0, "
        strSQL &= "SundayStartTime= '',"
        strSQL &= "SundayEndTime= '',"
        strSQL &= "MondayStartTime= '',"
        strSQL &= "MondayEndTime= '',"
        strSQL &= "TuesdayStartTime= '',"
        strSQL &= "TuesdayEndTime= '',"
        strSQL &= "WednesdayStartTime= '',"
        strSQL &= "WednesdayEndTime= '',"
        strSQL &= "ThursdayStartTime= '',"
        strSQL &= "ThursdayEndTime= '',"
        strSQL &= "FridayStartTime= '',"
        strSQL &= "FridayEndTime= '',"
        strSQL &= "SaturdayStartTime= '',"
        strSQL &= "SaturdayEndTime= '',"
        strSQL &= "SundayWork = 0,"
        strSQL &= "MondayWork = 0,"
        strSQL &= "TuesdayWork = 0,"
        strSQL &= "WednesdayWork = 0,"
        strSQL &= "ThursdayWork = 0,"
        strSQL &= "FridayWork = 0,"
        strSQL &= "SaturdayWork = 0,"
        strSQL &= "ImageName='' "
        strSQL &= "where ID=" & intEmployeeID

        Dim sql2 As New renveNix.RunSql(PublicConnectionString)
        ' The label passed is "frmEmployeeQuickAdd:WriteData", built by reflection so it follows
        ' renames.
        sql2.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod.Name)

        Dim utils As New renveNix.Utils
        utils.PauseTime(1)

        'To make sure the employees appear in the correct Order 
        Dim dbGetsetEmployees As New renveNix.DBGetSetEmployees(PublicConnectionString)
        dbGetsetEmployees.UpdateSortOrder()

    End Sub
End Class
