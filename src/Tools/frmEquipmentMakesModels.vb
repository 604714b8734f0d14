''' <summary>
''' Lists, adds and deletes make/model rows of the EquipmentMakesModels table, using the OleDb
''' connection string given to the constructor. Loading styles the form, deletes rows whose Make is
''' "*" followed by the login ID, and binds the table to the grid. Adding checks both text boxes,
''' gets an ID from GetMainID keyed on the login ID and writes the row. A grid click stores the
''' current row's hidden ID in intCurrentRowDBID, and the delete button acts on that value. Adding,
''' deleting and the defaults update each end with FillDataGrid so the grid shows the table as it
''' now stands.
''' </summary>
Public Class frmEquipmentMakesModels

    Public intMakeModelID As Integer
    ''' <summary>
    ''' Holds the database ID of the grid row last clicked, read from hidden column 0. It is 0 when
    ''' that read fails, and the delete button treats 0 as no selection.
    ''' </summary>
    Public intCurrentRowDBID As Integer
    Public strSubletName, strButtonClicked As String
    Private booGridClicked As Boolean
    Private booPassValidations As Boolean
    Public strSQL As String

    Private Property ConnectionString() As String
    Private Property AppInitials() As String

    ''' <summary>
    ''' Stores the connection string, which every query here uses, and the app initials, which pick
    ''' the icon file and the default sort order. Both are set before Load runs.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ConnectionString = classConnectionString
        AppInitials = classAppInitials

    End Sub

    Private Sub frmEquipmentMakesModels_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmEquipmentMakesModels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetFormProperties()
        ' Clears the "*"+login rows before the grid is first shown. DeleteBlankRecords reloads the
        ' grid itself.
        DeleteBlankRecords()
        Me.Text = "Vehicle Makes and Models"

        Me.CancelButton = btnClose
        booGridClicked = False

        Dim objUtils As New renveNix.Utils()
        objUtils.PauseTime(0)
        strSQL = "select ID, VehicleMake from EquipmentMakesModels order by Make"
        FillDataGrid()

    End Sub

    ''' <summary>
    ''' Settings before the icon line are applied first. Any failure, such as a missing icon file,
    ''' is swallowed so the form still opens. For example, initials "sa" load "sa.ico" from the
    ''' working directory.
    ''' </summary>
    Private Sub SetFormProperties()

        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New Drawing.Icon(AppInitials + ".ico")
        Catch ex As Exception
            'error not used
        End Try

    End Sub

    Public Sub DeleteBlankRecords()

        ' Single quotes in the login ID are doubled so the ID stays inside the SQL string literal.
        strSQL = "DELETE FROM EquipmentMakesModels where Make='*" + Replace(PublicVars.PublicLoginID, "'", "''") + "'"
        Dim objRunSql As New renveNix.RunSql(ConnectionString)
        objRunSql.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim objUtils As New renveNix.Utils()
        objUtils.PauseTime(0)

        FillDataGrid()

    End Sub

    ''' <summary>
    ''' The grid is bound to the first table of the DataSet, with columns ID, Make, Model in that
    ''' order, which SetupGrid depends on. On an exception the error is logged with the assembly and
    ''' method names, and the grid keeps its previous contents.
    ''' </summary>
    Private Sub FillDataGrid()

        Dim objUtils As New renveNix.Utils()

        Try
            objUtils.PauseTime(1)
            Dim mycn As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnectionString)
            Dim mycom As OleDb.OleDbCommand = mycn.CreateCommand
            mycom.CommandType = CommandType.Text
            mycom.CommandText = "select ID, Make, Model from EquipmentMakesModels order by Make"

            Dim myDataAdapter As New OleDb.OleDbDataAdapter(mycom)
            Dim myds As New DataSet
            mycn.Open()
            myDataAdapter.Fill(myds)
            mycn.Close()
            DataGridView1.DataSource = myds.Tables(0)

            SetupGrid()
            objUtils.PauseTime(0)

        Catch ex As Exception
            Dim objErr As New renveNix.ErrorLogging
            objErr.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' The row is written only when Validations leaves booPassValidations True. The boxes are then
    ''' cleared and the grid is reloaded.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Validations()
        If booPassValidations = True Then
            WriteData()
            ClearFields()
            FillDataGrid()
            MsgBox("Vehicle Added.")
        End If

    End Sub

    Private Sub Validations()

        ' The flag is reset on each call, so an earlier failure does not block a later valid
        ' entry.
        booPassValidations = True
        ' Checks stop at the first empty field after trimming. If Make is "   ", only the make
        ' message appears and Model is not checked.
        If Trim(txtMake.Text) = "" Then
            booPassValidations = False
            MsgBox("Invalid Vehicle Make.", vbInformation)
            Exit Sub
        End If

        If Trim(txtModel.Text) = "" Then
            booPassValidations = False
            MsgBox("Invalid Vehicle Model.", vbInformation)
            Exit Sub
        End If

    End Sub

    Private Sub WriteData()

        Dim intEquipmentMakesModelsID As Integer
        Dim intDefaultSortOrderWhenAdded As Integer = 0
        ' "sa" gives sort order 5, "se" gives 10, and any other initials leave 0.
        Select Case AppInitials
            Case "sa"
                intDefaultSortOrderWhenAdded = 5
            Case "se"
                intDefaultSortOrderWhenAdded = 10
        End Select
        Dim myDBLoad As New renveNix.DBGetSetCommon(ConnectionString)
        intEquipmentMakesModelsID = myDBLoad.GetMainID("EquipmentMakesModels", "Make", PublicVars.PublicLoginID)

        Dim myDB As New renveNix.DBGetSetEquipmentMakesModels(ConnectionString)
        ' Make and Model are passed as typed, without trimming.
        myDB.WriteData(intEquipmentMakesModelsID, txtMake.Text, txtModel.Text, intDefaultSortOrderWhenAdded)

        Dim objUtils As New renveNix.Utils()
        objUtils.PauseTime(0)

    End Sub

    Private Sub ClearFields()
        txtMake.Text = ""
        txtModel.Text = ""
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim iResponse As Windows.Forms.DialogResult
        Dim strScreen As String

        strScreen = "Delete this item?" + vbCrLf
        iResponse = MessageBox.Show(strScreen, "", MessageBoxButtons.YesNo)
        If iResponse.Equals(DialogResult.Yes) Then
            ' The question is asked before the ID is checked, so answering Yes with no row clicked
            ' deletes nothing.
            If intCurrentRowDBID = 0 Then
                Exit Sub
            End If
            strSQL = "DELETE FROM EquipmentMakesModels where ID=" & intCurrentRowDBID
            Dim objRunSql As New renveNix.RunSql(ConnectionString)
            objRunSql.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().Name)
            FillDataGrid()
        End If

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        Dim intCurrentRow As Integer
        Try
            ' If there is no current row, or the cell value cannot convert to Integer, the Catch
            ' sets the ID to 0.
            intCurrentRow = DataGridView1.CurrentRow.Index
            intCurrentRowDBID = DataGridView1.Item(0, intCurrentRow).Value
        Catch ex As Exception
            intCurrentRowDBID = 0
        End Try

    End Sub


    ''' <summary>
    ''' Repeats the CellClick logic, so a click on cell content also updates the selected ID.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        Dim intCurrentRow As Integer
        Try
            intCurrentRow = DataGridView1.CurrentRow.Index
            intCurrentRowDBID = DataGridView1.Item(0, intCurrentRow).Value
        Catch ex As Exception
            intCurrentRowDBID = 0
        End Try

    End Sub

    Private Sub SetupGrid()
        Dim myDV As DataGridView
        myDV = DataGridView1
        ' The ID column is hidden but kept, because the click handlers read it at index 0.
        myDV.Columns(0).Visible = False
        myDV.Columns(1).Visible = True
        myDV.Columns(1).Width = 100
        myDV.Columns(2).Visible = True
        myDV.Columns(2).Width = 100
        ' Full-row, single, read-only selection means each click identifies exactly one row to
        ' delete.
        myDV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        myDV.MultiSelect = False
        myDV.ReadOnly = True
        myDV = Nothing

    End Sub

    Private Sub btnUpdateMakesModels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateMakesModels.Click

        Dim objCreateEquipment As New renveNix.CreateEquipment(ConnectionString)
        Dim iResponse As Windows.Forms.DialogResult
        Dim strScreen As String

        strScreen = "Update Makes/Models to Include all Default Vehicles?" + vbCrLf + "(will not remove any custom vehicles)" + vbCrLf
        iResponse = MessageBox.Show(strScreen, "", MessageBoxButtons.YesNo)
        If iResponse.Equals(DialogResult.Yes) Then
            MsgBox("This update may take several seconds.")
            Dim myEnums As renveNix.Enums
            Dim objUtils As New renveNix.Utils()
            objUtils.PauseTime(0)
            Me.btnUpdateMakesModels.Cursor = Cursors.WaitCursor
            myEnums = New renveNix.Enums()
            ' Always passes the Salon application name, whatever AppInitials holds. The wait
            ' cursor is shown only over the button while this call runs.
            objCreateEquipment.CreateEquipmentMakesAndModels(myEnums.ApplicationName.Salon)
            Me.btnUpdateMakesModels.Cursor = Cursors.Default
            MsgBox("Update is complete.")
            FillDataGrid()
        End If

    End Sub

End Class
