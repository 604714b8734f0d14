Public Class frmLaborImport
    Private _ConnectionString As String
    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    Private _AppInitials As String
    Private Property AppInitials() As String
        Get
            Return _AppInitials
        End Get
        Set(ByVal value As String)
            _AppInitials = value
        End Set
    End Property


    ''' <summary>
    ''' Stores the connection string and app initials that ReadData, WriteData and the icon lookup
    ''' depend on, so both are set before the Load event can fire.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ConnectionString = classConnectionString
        AppInitials = classAppInitials

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Order matters here: the combo list is filled before ReadData assigns the stored choice, and
    ''' pressing Escape is mapped to btnClose.
    ''' </summary>
    Private Sub frmLaborImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        Me.CancelButton = btnClose
        PopulateCombos()
        ReadData()

    End Sub

    Private Sub ClearFields()
        cmbLaborChoice.Text = ""
        chkTax1.Checked = False
        chkTax2.Checked = False


    End Sub

    Private Sub PopulateCombos()
        cmbLaborChoice.Items.Clear()

        cmbLaborChoice.Items.Add("High")
        cmbLaborChoice.Items.Add("Average")
        cmbLaborChoice.Items.Add("Low")
    End Sub

    ''' <summary>
    ''' Loads the three import settings through DBGetSetSettings. The checkboxes are only ever
    ''' switched on here, never off. The stored choice is shown as combo text even when it is not
    ''' one of the three listed items.
    ''' </summary>
    Private Sub ReadData()
        Dim dbGet As New renveNix.DBGetSetSettings(ConnectionString)

        If dbGet.ImportLaborTax1 = True Then
            chkTax1.Checked = True
        End If

        If dbGet.ImportLaborTax2 = True Then
            chkTax2.Checked = True
        End If

        cmbLaborChoice.Text = dbGet.ImportLaborChoice
    End Sub

    Private Sub SetFormProperties()
        Dim e As Exception

        Try


            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.Sizable
            ' The icon file is found by app initials, relative to the working directory; for
            ' example, initials "AB" give "AB.ico". Any failure is caught below, so the form still
            ' opens.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
            e = ex

        End Try
    End Sub

    ''' <summary>
    ''' Saves and closes only when validation passes; otherwise the form stays open after the
    ''' message.
    ''' </summary>
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If PassValidations() = True Then
            WriteData()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Each checkbox is stored as an integer 1 or 0; for example, Tax1 checked and Tax2 unchecked
    ''' writes ImportLaborTax1=1 and ImportLaborTax2=0.
    ''' </summary>
    Private Sub WriteData()

        Dim Tax1 As Integer = 0
        Dim Tax2 As Integer = 0


        If chkTax1.Checked = True Then Tax1 = 1
        If chkTax2.Checked = True Then Tax2 = 1

        Dim rsql As renveNix.RunSql
        Dim sSql As String = String.Empty

        sSql = "Update SettingsMain SET "
        ' Single quotes are doubled so that a value such as O'Neil stays inside the SQL string
        ' literal.
        sSql = sSql & "ImportLaborChoice='" & cmbLaborChoice.Text.Replace("'", "''") & "', "
        sSql = sSql & "ImportLaborTax1=" & Tax1 & ", "
        sSql = sSql & "ImportLaborTax2=" & Tax2 & " "

        rsql = New renveNix.RunSql(ConnectionString)
        rsql.RunQuery(sSql, "SettingsLaborWriteData")
    End Sub

    Private Function PassValidations() As Boolean
        Dim pass As Boolean = True

        ' The text is trimmed, so a choice of only spaces is rejected, while any non-blank text
        ' passes, including values outside the three listed items.
        If cmbLaborChoice.Text.Trim = "" Then
            pass = False
            MsgBox("Invalid Labor Choice")
        End If

        Return pass
    End Function

    Private Sub btnFindImportFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With New FolderBrowserDialog
            .RootFolder = Environment.SpecialFolder.Desktop
            .SelectedPath = "c:\RT"
            .Description = "Select the Location of the Import File."
            If .ShowDialog = Windows.Forms.DialogResult.OK Then

            End If
        End With

    End Sub

End Class
