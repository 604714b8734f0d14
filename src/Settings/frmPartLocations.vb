''' <summary>
''' A dialog for editing ten part location settings. On load, ReadData fills ten text boxes from a
''' settings object built from the stored connection string, and SetFormProperties then styles the
''' window. Save checks PassValidations, then WriteData turns all ten boxes into one UPDATE
''' statement, runs it and closes the form. Close or Escape shuts the form without writing. The
''' connection string, app initials and software type are given to the constructor and held in
''' private properties for the other methods to use.
''' </summary>
Public Class frmPartLocations
    Dim _ConnectionString As String
    Dim _AppInitials As String
    Dim _SoftwareType As String

#Region " Properties "

    Private Property ConnectionString() As String
        Get
            Return (Me._ConnectionString)
        End Get
        Set(ByVal Value As String)
            Me._ConnectionString = Value
        End Set
    End Property

    Private Property AppInitials() As String
        Get
            Return (Me._AppInitials)
        End Get
        Set(ByVal Value As String)
            Me._AppInitials = Value
        End Set
    End Property

    Private Property SoftwareType() As String
        Get
            Return (Me._SoftwareType)
        End Get
        Set(ByVal Value As String)
            Me._SoftwareType = Value
        End Set
    End Property

#End Region

#Region " Public Sub New "

    Public Sub New(ByVal classConnectionString As String, _
        ByVal classAppInitials As String, ByVal classSoftwareType As Integer)
        MyBase.New()

        InitializeComponent()

        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials
        ' The software type is kept as text, so 10 becomes "10", and SoftwareTypeDisables compares
        ' it with numbers again.
        Me.SoftwareType = CStr(classSoftwareType)

    End Sub

#End Region

#Region " Form Events "

    Private Sub frmPartLocations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Escape now raises btnClose's click, so it closes the form without saving.
        Me.CancelButton = btnClose

        Me.ReadData()
        Me.SetFormProperties()
    End Sub

#End Region

#Region " Form Properties "

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon is loaded from a relative file name built from the initials, so "AB" gives
            ' "AB.ico". Because this step is last, a failure leaves the earlier settings in place,
            ' and the exception is ignored.
            Me.Icon = New Icon(Me.AppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Read Data "

    Private Sub ReadData()
        ' The settings object reads from the given connection, and each PartLoc value goes into
        ' the text box with the same number, 1 through 10.
        Dim [GetSetSettings] As New renveNix.DBGetSetSettings(Me.ConnectionString)

        Me.txtPartLoc1.Text = GetSetSettings.PartLoc1
        Me.txtPartLoc2.Text = GetSetSettings.PartLoc2
        Me.txtPartLoc3.Text = GetSetSettings.PartLoc3
        Me.txtPartLoc4.Text = GetSetSettings.PartLoc4
        Me.txtPartLoc5.Text = GetSetSettings.PartLoc5
        Me.txtPartLoc6.Text = GetSetSettings.PartLoc6
        Me.txtPartLoc7.Text = GetSetSettings.PartLoc7
        Me.txtPartLoc8.Text = GetSetSettings.PartLoc8
        Me.txtPartLoc9.Text = GetSetSettings.PartLoc9
        Me.txtPartLoc10.Text = GetSetSettings.PartLoc10
    End Sub

#End Region

#Region " Write Data "

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click

        ' The data is written and the form closed only when validation passes. Otherwise the form
        ' stays open with its edits.
        If Me.PassValidations = True Then
            Me.WriteData()
            Me.Close()
        End If
    End Sub

    Private Sub WriteData()
        Dim [strSQL] As String = String.Empty

        ' The statement has no WHERE clause, so it sets the ten columns on every row of
        ' SettingsMain.
        strSQL = "Update SettingsMain SET "
        ' Each single quote is doubled so the text stays inside the SQL literal: Bin 'A' is
        ' written as 'Bin ''A'''.
        strSQL += "PartLoc1='" & Me.txtPartLoc1.Text.Replace("'", "''") & "', "
        strSQL += "PartLoc2='" & Me.txtPartLoc2.Text.Replace("'", "''") & "', "
        strSQL += "PartLoc3='" & Me.txtPartLoc3.Text.Replace("'", "''") & "', "
        strSQL += "PartLoc4='" & Me.txtPartLoc4.Text.Replace("'", "''") & "', "
        strSQL += "PartLoc5='" & Me.txtPartLoc5.Text.Replace("'", "''") & "', "
        strSQL += "PartLoc6='" & Me.txtPartLoc6.Text.Replace("'", "''") & "', "
        strSQL += "PartLoc7='" & Me.txtPartLoc7.Text.Replace("'", "''") & "', "
        strSQL += "PartLoc8='" & Me.txtPartLoc8.Text.Replace("'", "''") & "', "
        strSQL += "PartLoc9='" & Me.txtPartLoc9.Text.Replace("'", "''") & "', "
        ' The last assignment ends with a space instead of a comma, so the SET list ends cleanly.
        strSQL += "PartLoc10='" & Me.txtPartLoc10.Text.Replace("'", "''") & "' "

        Dim [RS] As New renveNix.RunSql(Me.ConnectionString)
        ' The second argument evaluates to "frmPartLocations:WriteData" through reflection on this
        ' method.
        RS.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

#End Region

#Region " Pass Validations "

    Private Function PassValidations() As Boolean
        ' This returns True for any input, so Save always writes and closes.
        Return True
    End Function

#End Region

#Region " Close Form "

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region " SoftwareTypeDisables "

    Private Sub SoftwareTypeDisables()

        ' The string SoftwareType is converted for the numeric comparison. For 10 or 15, only the
        ' first location stays editable.
        If Me.SoftwareType = 10 Or Me.SoftwareType = 15 Then
            Me.txtPartLoc2.Enabled = False
            Me.txtPartLoc3.Enabled = False
            Me.txtPartLoc4.Enabled = False
            Me.txtPartLoc5.Enabled = False
            Me.txtPartLoc6.Enabled = False
            Me.txtPartLoc7.Enabled = False
            Me.txtPartLoc8.Enabled = False
            Me.txtPartLoc9.Enabled = False
            Me.txtPartLoc10.Enabled = False
        End If


    End Sub

#End Region

End Class
