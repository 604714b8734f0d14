' A dialog for outgoing email settings: it loads them from the database, lets the user edit them,
' and writes them back to the SettingsMain table. The constructor stores the connection string and
' app initials, which later calls use. On Load the fields are cleared, filled by ReadData, and the
' window is styled. Save runs Validations first, and only if that passes does it call WriteData
' and close. The Close button and the Escape key dismiss the form without saving.
Partial Public Class frmEmailSettings
    Inherits System.Windows.Forms.Form

	Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
		MyBase.New()

        'This call is required by the Windows Form Designer.
		InitializeComponent()

        'Add any initialization after the InitializeComponent() call
		ConnectionString = classConnectionString
		AppInitials = classAppInitials

	End Sub

    Private Property ConnectionString() As String
    Private Property AppInitials() As String
    Private Sub frmEmailSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting CancelButton makes the Escape key click btnClose, so Escape closes the form
        ' without saving.
        Me.CancelButton = btnClose
        ClearFields()
        ReadData()
        SetFormProperties()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file name is AppInitials plus ".ico". If loading it throws, the Catch ends
            ' the method, and the properties set above stay in effect.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ReadData()
        Dim clsDBGetSetSettings As New renveNix.DBGetSetSettings(ConnectionString)
        txtEmail.Text = clsDBGetSetSettings.EmailAddress
        txtEmailPassword.Text = clsDBGetSetSettings.EmailPassword
        txtSMTP.Text = clsDBGetSetSettings.SMTPHost
        txtEmailUserName.Text = clsDBGetSetSettings.EmailUserName
        txtEmailOutgoingPortNumber.Text = clsDBGetSetSettings.EmailOutgoingPortNumber
        ' Val reads only the leading number, so empty or non-numeric text gives 0 and the port
        ' falls back to "25". For example, "587abc" gives 587 and is kept as it is.
        If Val(txtEmailOutgoingPortNumber.Text) = 0 Then
            txtEmailOutgoingPortNumber.Text = "25"
        End If
    End Sub


    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If Validations() = True Then
            WriteData()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The user name and port fields are not cleared here; ReadData overwrites them right after
    ''' this on Load.
    ''' </summary>
    Private Sub ClearFields()
        txtEmail.Text = ""
        txtSMTP.Text = ""
        txtEmailPassword.Text = ""
    End Sub
    Private Sub WriteData()
        Dim clsRunSql As renveNix.RunSql
        Dim sql As String = String.Empty
        ' The statement has no WHERE clause, so it sets these columns on every row of
        ' SettingsMain.
        sql = "Update SettingsMain SET "
        ' Single quotes are doubled so each value stays inside its SQL string literal; for
        ' example, a'b is sent as a''b.
        sql = sql & "EmailAddress='" & txtEmail.Text.Replace("'", "''") & "', "
        sql = sql & "SMTPHost='" & txtSMTP.Text.Replace("'", "''") & "', "
        sql = sql & "EmailPassword='" & txtEmailPassword.Text.Replace("'", "''") & "', "
        sql = sql & "EmailUserName='" & txtEmailUserName.Text.Replace("'", "''") & "', "
        ' The port is written as an unquoted number. Val turns "25 " into 25, and the invariant
        ' culture makes any decimal separator a period.
        sql = sql & "EmailOutgoingPortNumber=" & Val(txtEmailOutgoingPortNumber.Text).ToString(Globalization.CultureInfo.InvariantCulture)

        clsRunSql = New renveNix.RunSql(ConnectionString)
        ' The label passed to RunQuery is built by reflection as "frmEmailSettings:WriteData".
        clsRunSql.RunQuery(sql, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & _
                           System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Private Function Validations() As Boolean

        Dim flgOK As Boolean = True

        ' The checks stop at the first failure, so each save attempt shows at most one message.
        ' The port check rejects text whose leading number is 0 or that has no leading number.
        If txtEmail.Text.Trim = "" Then
            flgOK = False
            MsgBox("Invalid Email Address.")
        ElseIf txtEmailPassword.Text.Trim = "" Then
            flgOK = False
            MsgBox("Invalid Email Password.")
        ElseIf txtSMTP.Text.Trim = "" Then
            flgOK = False
            MsgBox("Invalid Outgoing email server.")
        ElseIf txtEmailUserName.Text.Trim = "" Then
            flgOK = False
            MsgBox("Invalid email username.")
            'check port number
        ElseIf Val(txtEmailOutgoingPortNumber.Text) = 0 Then
            flgOK = False
            MsgBox("Invalid email outgoing port number.")
        End If


        Return flgOK

    End Function


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtEmailOutgoingPortNumber_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmailOutgoingPortNumber.LostFocus
        Dim x As Double = Val(txtEmailOutgoingPortNumber.Text)
    End Sub

    Private Sub txtEmailOutgoingPortNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmailOutgoingPortNumber.TextChanged

    End Sub
End Class
