' Edits the default appointment interval stored in the SettingsMain table. On load, the combo box
' is filled with three interval choices, the stored value is shown as its text, and the form's
' look is set. Picking an item copies its numeric value into intDefaultApptInterval, which
' WriteData later puts into an UPDATE. Saving runs only after PassValidations confirms that the
' text belongs to a selected listed item.
Imports System.Reflection

Public Class frmSchedulingOptions
    Private strSQL As String
    ''' <summary>
    ''' Holds the Value of the last selected combo item and stays 0 until a selection happens.
    ''' </summary>
    Private intDefaultApptInterval As Integer
    Private Property AppInitials As String
    Private Property ConnectionString As String
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmSchedulingOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Escape closes the form without saving.
        Me.CancelButton = Me.btnClose
        ' The items must exist before ReadData sets the combo text, so that the stored interval
        ' can match one of them.
        PopulateCombos()
        ReadData()
        SetFormProperties()
    End Sub
    Private Sub SetFormProperties()
        Try
            With Me
                .StartPosition = FormStartPosition.CenterScreen
                .MaximizeBox = False
                .MinimizeBox = False
                .BackColor = Color.White
                .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                ' The icon file name comes from the app initials, so initials X load X.ico. If the
                ' file cannot be loaded, the empty Catch keeps the default icon.
                .Icon = New Icon(Me.AppInitials + ".ico")
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PopulateCombos()
        Me.cmbDefaultApptInterval.Items.Clear()
        Me.cmbDefaultApptInterval.Items.Add(New VDPair(5, "5 minutes"))
        Me.cmbDefaultApptInterval.Items.Add(New VDPair(15, "15 minutes"))
        Me.cmbDefaultApptInterval.Items.Add(New VDPair(30, "30 minutes"))
    End Sub
    Private Sub ReadData()
        Try
            strSQL = "SELECT * from SettingsMain"
            Dim objCmd As OleDb.OleDbCommand
            Using objConnect As New OleDb.OleDbConnection(Me.ConnectionString)
                objConnect.Open()
                objCmd = New OleDb.OleDbCommand(strSQL, objConnect)
                Using reader As OleDb.OleDbDataReader = objCmd.ExecuteReader

                    If reader.Read Then
                        ' Only the first row is read. A null column becomes "" and Val gives 0, so
                        ' the text reads "0 minutes", matches no item, and the user must choose an
                        ' interval before saving.
                        Me.cmbDefaultApptInterval.Text = Val("" & reader("DefaultApptInterval")) & " minutes"
                    End If
                    reader.Close()
                    objConnect.Close()
                End Using
            End Using
        Catch ex As Exception
            Dim objErr As New renveNix.ErrorLogging
            Dim strClsNm As String = System.Reflection.Assembly.GetExecutingAssembly().GetName.Name
            Dim strMethNm As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objErr.LogError(strClsNm, strMethNm, "" & ex.Message)
        End Try
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If PassValidations() = True Then
            Me.WriteData()
            Me.Close()
        End If
    End Sub

    Private Function PassValidations() As Boolean
        Dim blnPass As Boolean = True
        ' The text must be that of a listed item that is selected.
        If Me.cmbDefaultApptInterval.SelectedIndex < 0 OrElse Me.cmbDefaultApptInterval.Text <> Me.cmbDefaultApptInterval.GetItemText(Me.cmbDefaultApptInterval.SelectedItem) Then
            blnPass = False
            MsgBox("Invalid Appt Interval.")
        End If
        Return blnPass
    End Function
    Private Sub WriteData()
        strSQL = "Update SettingsMain SET "
        ' There is no WHERE clause, so the interval is set on every row of SettingsMain; choosing
        ' 30 minutes gives "Update SettingsMain SET DefaultApptInterval=30 ".
        strSQL = strSQL & "DefaultApptInterval=" & Me.intDefaultApptInterval & " "
        Dim runSql As New renveNix.RunSql(Me.ConnectionString)
        ' The second argument joins class and method names, giving
        ' "frmSchedulingOptions:WriteData".
        runSql.RunQuery(strSQL, "" & MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cmbDefaultApptInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDefaultApptInterval.SelectedIndexChanged
        Try
            ' Takes the Value of the chosen VDPair, such as 15 for the 15-minute item. A failed
            ' cast is swallowed, and the previous value is kept.
            Me.intDefaultApptInterval = CInt((CType(Me.cmbDefaultApptInterval.SelectedItem, VDPair)).Value)
        Catch ex As Exception

        End Try
    End Sub
End Class
