Public Class frmTimeClockPayroll
    Dim booPassValidations As Boolean
    Dim booPayPeriodOvertime As Boolean
    Dim intOvertimeHours As Integer
    Dim strSQL As String                                            'SQL statements used and reset in several different routines in this class.
    Private _ConnectionString As String
    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    Public Sub New(ByVal classConnectionString As String)
        InitializeComponent()
        ConnectionString = classConnectionString
    End Sub

    Private Sub frmTimeClockPayroll_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        ' Pressing Esc clicks btnClose, which closes without saving.
        Me.CancelButton = btnClose
        PopulateCombos()
        ReadData()
        radPayPeriodOvertime.Checked = True
    End Sub
    Private Sub SetFormProperties()
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.BackColor = Color.White
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
    End Sub
    ''' <summary>
    ''' Clears first so a second call does not add the four pay period choices twice.
    ''' </summary>
    Private Sub PopulateCombos()
        'this module fills the data for combo boxes
        cmbPayPeriodType.Items.Clear()
        cmbPayPeriodType.Items.Add("Weekly")
        cmbPayPeriodType.Items.Add("Bi-Weekly")
        cmbPayPeriodType.Items.Add("Semi-Monthly")
        cmbPayPeriodType.Items.Add("Monthly")
    End Sub
    Private Sub Validations()
        'Put all validations in here. Validations MUST set booPassValidations=true if they all are passed. Otherwise the Write procedure
        'will not fire off. 
        booPassValidations = True
    End Sub
    Private Sub ReadData()
        Dim sysafenSetting As renveNix.DBGetSetSettings
        Dim allEnums As New renveNix.Enums
        ' RoundingType is stored as a code, not as minutes: 5 means 15 minutes, 10 means 30
        ' minutes, and any other value shows as no rounding.
        sysafenSetting = New renveNix.DBGetSetSettings(ConnectionString)
        'Rounding
        If sysafenSetting.RoundingType = renveNix.Enums.RoundingTypes.Minute15 Then
            radRound15Minutes.Checked = True
        ElseIf sysafenSetting.RoundingType = renveNix.Enums.RoundingTypes.Minute30 Then
            radRound30Minutes.Checked = True
        Else
            radNoRounding.Checked = True
        End If
        'Allow USers to View/Print Hours
        chkAllowViewPrintHours.Checked = sysafenSetting.AllowViewPrintHours
        'Overtime Hours (only pay period overtime is offered) and SSN or PIN
        txtPayPeriodOvertimeHours.Text = Val(sysafenSetting.OvertimeHours)
        If sysafenSetting.UseSSN Then
            radUseSSN.Checked = True
        Else
            radUsePIN.Checked = True
        End If
    End Sub

    Private Sub radPayPeriodOvertime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPayPeriodOvertime.CheckedChanged
        ' This runs when the option is checked and when it is unchecked; either way both hour
        ' boxes are reset to 0, so switching discards typed hours.
        If radPayPeriodOvertime.Checked = True Then
            'let user pick pay period and enter hours
            booPayPeriodOvertime = True
            ' Setting Checked to the value it already has does not raise CheckedChanged again.
            radPayPeriodOvertime.Checked = True
            txtPayPeriodOvertimeHours.Enabled = True
            txtDailyOvertimeHours.Enabled = False
            txtDailyOvertimeHours.Text = 0
            txtPayPeriodOvertimeHours.Text = 0
        Else
            'let user enter hours per day
            booPayPeriodOvertime = False
            txtPayPeriodOvertimeHours.Enabled = False
            txtDailyOvertimeHours.Enabled = True
            txtPayPeriodOvertimeHours.Text = 0
            txtDailyOvertimeHours.Text = 0
        End If
    End Sub

    Private Sub txtPayPeriodOvertimeHours_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayPeriodOvertimeHours.LostFocus
        ' Val keeps only the leading number, so "40abc" becomes "40" and "abc" or blank becomes
        ' "0".
        txtPayPeriodOvertimeHours.Text = Val(txtPayPeriodOvertimeHours.Text)
    End Sub
    Private Sub txtPayPeriodOvertimeHours_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPayPeriodOvertimeHours.TextChanged
    End Sub
    Private Sub txtDailyOvertimeHours_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDailyOvertimeHours.LostFocus
        ' Runs when the box loses focus, so typing is not changed; Val keeps only the leading
        ' number.
        txtDailyOvertimeHours.Text = Val(txtDailyOvertimeHours.Text)
    End Sub
    Private Sub EmployeePINMessage()
        Dim intCount As Integer
        'Check all employees and check to see if any employees have no PIN. 
        If chkRequireEmployeeLogin.Checked = True And radUseSSN.Checked = False Then
            strSQL = "SELECT PIN from EmployeesMain"
            Try
                Dim oNoPINs As New renveNix.GetData(ConnectionString)
                Dim oDS As New DataSet
                oDS = oNoPINs.ReadData(strSQL)

                ' Counts employees whose PIN is blank after trimming. An error while reading ends
                ' the count, but employees already counted are still reported.
                For Each myrow As DataRow In oDS.Tables(0).Rows
                    If Trim(myrow.Item("PIN").ToString()) = "" Then
                        intCount = intCount + 1
                    End If
                Next
            Catch ex As Exception
                MsgBox("Could not check employee PINs: " & ex.Message)
            End Try

            If intCount > 0 Then
                MsgBox(intCount & " Employee(s) with no PIN. Employees with no PIN will not be able to login.")
            End If
        End If
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' Validations must run first because it sets booPassValidations.
        Validations()
        If booPassValidations = True Then
            WriteData()
            Me.Close()
        End If
    End Sub
    Private Sub WriteData()
        Dim allEnums As New renveNix.Enums
        Dim intAllowViewPriHours As Integer
        Dim intUseSSN As Integer

        'Rounding
        Dim intRound As Integer = 0
        If radRound15Minutes.Checked Then
            intRound = renveNix.Enums.RoundingTypes.Minute15  'In DB set to 5  
        ElseIf radRound30Minutes.Checked Then
            intRound = renveNix.Enums.RoundingTypes.Minute30  'In DB set to 10
        End If
        'Overtime Hours
        If radPayPeriodOvertime.Checked Then
            ' Val returns a Double, and assigning it to an Integer rounds half to even: 7.5 gives
            ' 8, 8.5 gives 8.
            intOvertimeHours = Val(txtPayPeriodOvertimeHours.Text)
        Else
            intOvertimeHours = Val(txtDailyOvertimeHours.Text)
        End If
        'Pay Period Overtime
        Dim intPayPeriodOvertime As Integer = 0
        If booPayPeriodOvertime Then
            intPayPeriodOvertime = 1
        End If
        'Use SSN ""checked"" in DB for using SSN, not PIN holds 1 for SSN, 0 = PIN
        Dim intPIN As Integer = 0
        If radUseSSN.Checked Then
            intUseSSN = 1
        Else
            intUseSSN = 0
        End If
        'Allow Users to View/Print Hours
        If chkAllowViewPrintHours.Checked = True Then
            intAllowViewPriHours = 1
        Else
            intAllowViewPriHours = 0
        End If

        'Instantiate class and run the Update SQl 
        Dim oInsert As renveNix.RunSql

        'Assemble the Update sql statement
        Dim sql As String = "Update SettingsMain SET "
        ' There is no WHERE clause, so every row of SettingsMain gets these values. Only integers
        ' built above are joined in.
        sql = sql & "RoundingType=" & intRound & ", "
        ' This comes from booPayPeriodOvertime, which only radPayPeriodOvertime_CheckedChanged
        ' sets, not from the radio button itself.
        sql = sql & "PayPeriodOvertime=" & intPayPeriodOvertime & ", "
        sql = sql & "OvertimeHours=" & intOvertimeHours & ", "
        sql = sql & "AllowViewPrintHours=" & intAllowViewPriHours & ", "
        sql = sql & "UseSSN=" & intUseSSN & ""

        oInsert = New renveNix.RunSql(ConnectionString)
        ' The second argument is "frmTimeClockPayroll:WriteData", the form name and this method's
        ' name.
        oInsert.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
        'Check to see if requiring Employee Login and not all employees have PIN, then display count of Employees w/o PIN 
        EmployeePINMessage()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
