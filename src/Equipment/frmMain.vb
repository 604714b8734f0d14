' Lists equipment records from EquipmentMain in a grid and opens an add or edit dialog picked by
' the application initials. The constructor copies its arguments into shared PublicVars fields,
' and every query and setting on this form reads them from there. Clicking a row stores that row's
' ID in the Public Shared EquipmentID, and EditRecord marks an edit or an add just before a dialog
' opens. After each dialog closes, rows named '*' plus the login ID are deleted and the grid is
' reloaded. For logins other than "admin", a permission check turns Add and Delete on or off.
Option Explicit On
Imports System.Environment
Imports System.Data.SqlClient
Imports renveNix

''' <summary>
'''This is the main form for Equipment management. It is not called directly.
''' With Customers, there is one for multiple Equipment per company. 
''' The "parent" application will have a button that will open this form<br></br>(Equipment)
'''will open this form if there are multiple account for a customer.
'''<para></para>
'''Example of use:<para></para>
'''Dim f As New Equipment.frmMain(cs, ai, ui, cid, et)
'''f.showdialog()
'''<br></br><paramref name="cs">connection string</paramref>This is passed to the classes that will handle the queries
''' <br></br><paramref name="ai">Application Initials</paramref>Used for specific functioning of this code based on parent form
''' <br></br><paramref name="LoginID">LoginID</paramref>Login ID of the logged in user. They are logged in to the parent
''' form. This will be used for security and entering AuditTrail information.
''' <br></br><paramref name="CustomerID">Customer ID</paramref>
''' <br></br><paramref name="EquipmentType">Equipment Type</paramref>Used to filter the manufacturers and categories on the
''' add/edit form.
'''</summary>
'''<remarks>This allows the code used for modifying to be reused. The application initials
'''are used for the specific class names used in the parent form.</remarks>
Public Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Query the grid is reloaded with after every change. Load sets it before the first refill.
    ''' </summary>
    Shared Property DataGridSQL() As String
    ''' <summary>
    ''' Set to "Edit" only by a cell double-click. Nothing on this form clears it.
    ''' </summary>
    Shared Property ButtonClicked() As String
    ''' <summary>
    ''' True on the edit paths (Edit button and both double-click handlers) and False for Add. It is
    ''' always set just before LoadMod.
    ''' </summary>
    Public Shared EditRecord As Boolean
    ''' <summary>
    ''' Reset on Load. Any cell click sets it to True, even when reading the ID fails.
    ''' </summary>
    Shared Property GridClicked() As Boolean
    ''' <summary>
    ''' Shared, so it keeps its value across instances of this form. It holds the hidden column 0
    ''' value of the last clicked row, or 0 when that read failed.
    ''' </summary>
    Public Shared EquipmentID As Integer

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist. The PublicVars must be filled
    ''' before Load, because every query here reads the connection string, login and initials from
    ''' them.
    ''' </summary>
    Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, _
          ByVal classLoginID As String, ByVal classCustomerID As Integer, _
          ByVal classEquipType As Integer)

        InitializeComponent()

        PublicVars.PublicCustomerID = classCustomerID
        PublicVars.PublicEquipTypeEnum = classEquipType
        PublicVars.PublicConnectionString = classConnectionString
        PublicVars.PublicLoginID = classLoginID
        PublicVars.PublicAppInitials = classAppInitials
    End Sub

    ''' <summary>
    ''' Order matters. Placeholder rows are removed before the combo is filled, the permission check
    ''' can override the designer's button states, and form properties come last.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = Me.btnClose
        Dim securityCheck As New renveNix.Security(PublicVars.PublicConnectionString)


        Me.CancelButton = Me.btnClose
        GridClicked = False
        btnEdit.Enabled = False
        ' This must be assigned before DeleteBlankRecords, which reloads the grid with it. As a
        ' result the grid is filled twice during Load.
        DataGridSQL = "select ID, EquipmentName from EquipmentMain order by EquipmentName"

        DeleteBlankRecords()

        Dim timeUtils As New Utils
        timeUtils.PauseTime(0)

        FillDataGrid(DataGridSQL)
        PopulateCombos()

        ' The admin login keeps Add and Delete as set in the designer.
        If PublicVars.PublicLoginID <> "admin" Then
            ValidateSecurity()
        End If
        SetupLabels()
        SetFormProperties()
    End Sub
    ''' <summary>
    ''' Only "vr" changes the caption; any other initials keep the designer's caption.
    ''' </summary>
    Private Sub SetupLabels()
        Select Case PublicVars.PublicAppInitials
            Case "vr"
                Me.Text = "Vehicles"
        End Select
    End Sub

    ''' <summary>
    ''' Deletes rows whose EquipmentName is '*' followed by the login. For example, login ab'c gives
    ''' '*ab''c', because quotes are doubled. RunQuery receives "frmMain:DeleteBlankRecords" as the
    ''' caller name. The grid is then reloaded.
    ''' </summary>
    Public Sub DeleteBlankRecords()
        Dim query As String = "DELETE from EquipmentMain where EquipmentName='*" & Replace(PublicVars.PublicLoginID, "'", "''") & "'"
        Dim sqlRunner As New RunSql(PublicVars.PublicConnectionString)
        sqlRunner.RunQuery(query, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim timeUtils As New Utils
        timeUtils.PauseTime(0)

        FillDataGrid(DataGridSQL)
    End Sub

    ''' <summary>
    ''' The icon comes from a file named after the initials, such as "vr.ico", resolved against the
    ''' working directory. If the file is missing, the error is swallowed and the settings made
    ''' before that line remain.
    ''' </summary>
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Drawing.Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Column 0 is the hidden ID. If there is no current row or the value can't be converted,
    ''' EquipmentID falls to 0 and btnEdit keeps its previous state.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        GridClicked = True
        Try
            EquipmentID = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value
            btnEdit.Enabled = True
        Catch ex As Exception
            EquipmentID = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Uses the ID stored by the CellClick that precedes this event. When no valid ID was read (0),
    ''' no dialog opens.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                           Handles DataGridView1.CellDoubleClick
        If EquipmentID < 1 Then
            Exit Sub
        End If

        ButtonClicked = "Edit"
        EditRecord = True
        LoadMod()
    End Sub
    ''' <summary>
    ''' Clears the visible selection after each rebind, but EquipmentID and btnEdit keep their last
    ''' values.
    ''' </summary>
    Private Sub DataGridView1_DataBindingComplete(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        DataGridView1.ClearSelection()
    End Sub
    ''' <summary>
    ''' Binds the first table of the result. On any error the message is logged with the assembly
    ''' and method names, and the grid keeps its previous data source.
    ''' </summary>
    Public Sub FillDataGrid(ByVal sql As String)
        Try
            Dim dataGetter As New GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = dataGetter.ReadData(sql)

            DataGridView1.DataSource = ds.Tables(0)
            SetupGrid()

            Dim timeUtils As New Utils
            timeUtils.PauseTime(0)
        Catch ex As Exception
            Dim errorLogger As New ErrorLogging
            Dim appName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            errorLogger.LogError(appName, methodName, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Column 0 (ID) is hidden. Columns 2 to 4 are shown only when there are more than four
    ''' columns, so with the two-column query only the name is shown. Errors, such as a result with
    ''' fewer than two columns, are swallowed.
    ''' </summary>
    Private Sub SetupGrid()
        Try
            With DataGridView1
                .Columns.Item(0).Visible = False
                .Columns.Item(1).Visible = True
                If .Columns.Count > 4 Then
                    .Columns.Item(2).Visible = True
                    .Columns.Item(3).Visible = True
                    .Columns.Item(4).Visible = True
                End If
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .ReadOnly = True
            End With
        Catch ex As Exception

        End Try
        
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        EditRecord = False
        LoadMod()
    End Sub
    ''' <summary>
    ''' The dialog is modal, so cleanup and reload run only after it closes. "vr" gets frmModVR; all
    ''' other initials get frmMod.
    ''' </summary>
    Private Sub LoadMod()
        Select Case PublicVars.PublicAppInitials
            Case "vr"
                Dim f As New frmModVR
                f.ShowDialog()
            Case Else
                Dim f As New frmMod
                f.ShowDialog()
        End Select

        ' DeleteBlankRecords already reloads the grid, so the next line reloads it a second time.
        DeleteBlankRecords()
        FillDataGrid(DataGridSQL)
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditRecord = True
        LoadMod()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

    End Sub
    ''' <summary>
    ''' Deletes the row matching the shared EquipmentID, then reloads the grid with DataGridSQL.
    ''' </summary>
    Private Sub DeleteItem()
        Dim query As String = "DELETE FROM EquipmentMain where ID=" & EquipmentID
        Dim sqlRunner As New RunSql(PublicVars.PublicConnectionString)
        sqlRunner.RunQuery(query, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim timeUtils As New Utils
        timeUtils.PauseTime(0)

        FillDataGrid(DataGridSQL)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Adds one VDPair per row to cmbFind. Concatenating with "" turns a DBNull name into an empty
    ''' string. Errors are logged, and the combo keeps whatever items were added before the failure.
    ''' </summary>
    Private Sub PopulateCombos()
        cmbFind.Items.Clear()
        Dim query As String = "select ID, EquipmentName from EquipmentMain order by EquipmentName"

        Try
            Dim dataGetter As New GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = dataGetter.ReadData(query)

            For Each row As DataRow In ds.Tables(0).Rows
                cmbFind.Items.Add(New VDPair(row("ID"), "" & row("EquipmentName")))
            Next
        Catch ex As Exception
            Dim errorLogger As New ErrorLogging
            Dim appName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            errorLogger.LogError(appName, methodName, ex.Message)
        End Try

    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click

    End Sub
    ''' <summary>
    ''' The permission name is always "Vehicles", whatever the application initials. Allowed users
    ''' get both Add and Delete enabled; everyone else gets both disabled.
    ''' </summary>
    Private Sub ValidateSecurity()
        If PublicVars.PublicLoginID <> "admin" Then
            Dim securityCheck As New renveNix.Security(PublicVars.PublicConnectionString)
            If securityCheck.AllowModify("Vehicles", PublicVars.PublicLoginID) Then
                btnAdd.Enabled = True
                btnDelete.Enabled = True
            Else
                btnAdd.Enabled = False
                btnDelete.Enabled = False
            End If
        End If

    End Sub
    Private Sub GetValidateLogin()

    End Sub

    ''' <summary>
    ''' Reads from the table "Settings" plus the initials, for example Settingsvr. With several rows
    ''' the last row's value wins. No rows or an error returns "".
    ''' </summary>
    Private Function GetValidateLoginSetting()
        Dim setting As Object = ""
        Dim query As String = "SELECT ValidateLogin from Settings" & PublicVars.PublicAppInitials

        Try
            Dim dataGetter As New GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = dataGetter.ReadData(query)

            For Each row As DataRow In ds.Tables(0).Rows
                setting = "" & row("ValidateLogin")
            Next
        Catch ex As Exception
            Dim errorLogger As New ErrorLogging
            Dim appName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            errorLogger.LogError(appName, methodName, ex.Message)
        End Try

        Return setting
    End Function

    ''' <summary>
    ''' Acts only when the hit test finds no grid element, such as the empty area below the rows. It
    ''' then opens the edit dialog with the last stored EquipmentID.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        ' Double-clicks on cells and headers are handled by CellDoubleClick.
        Dim clickPoint As Drawing.Point = DataGridView1.PointToClient(Control.MousePosition)
        If DataGridView1.HitTest(clickPoint.X, clickPoint.Y).Type <> DataGridViewHitTestType.None Then
            Exit Sub
        End If
        EditRecord = True
        LoadMod()
    End Sub
End Class
