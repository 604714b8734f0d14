' Lets the user edit which services belong to one service package: the package ID comes from
' frmLaborPackagesMod, and rows are added to or removed from ServicePackagesContents. Load fills
' the category and service drop-downs, then PopulateGrid rebuilds a per-login temp table of the
' package's services with their names and lists it in ListBox1. Selecting in either cmbService or
' ListBox1 stores the chosen service ID in the shared intServiceID. Add reads that ID after
' Validations passes, and Delete reads it too, so the most recent selection in either control
' decides which service is written or removed. Every change is followed by PopulateGrid so the
' list matches the database.
Imports renveNix.CDBNullhandler

Public Class frmLaborPackagesContents

    ''' <summary>
    ''' Every database method below reuses strSQL as its SQL text, so its value only means something
    ''' right after the line that sets it.
    ''' </summary>
    Dim strButtonClicked As String
    Dim strItemType As String
    Dim strServiceID As String
    Dim strSQL As String
    ''' <summary>
    ''' Set by Validations and read by btnAdd_Click to decide whether WriteData runs.
    ''' </summary>
    Dim booPassValidations As Boolean
    ''' <summary>
    ''' Set when a selection with a positive ID is made in cmbService or ListBox1, and never reset
    ''' afterwards.
    ''' </summary>
    Dim booGridClicked As Boolean
    Dim booLinkedToRecords As Boolean
    Dim booItemAdded As Boolean
    Dim sinPartPrice As Single
    ''' <summary>
    ''' ID of the package being edited, taken from frmLaborPackagesMod on load and written as
    ''' ServicePackageID by WriteData.
    ''' </summary>
    Dim intMainItemID As Integer
    ''' <summary>
    ''' Service ID from the latest selection in cmbService or ListBox1; Validations, WriteData and
    ''' both delete handlers all read it.
    ''' </summary>
    Dim intServiceID As Integer
    Dim intCategoryID As Integer

    Private Sub frmLaborPackagesContents_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'just in case they added items, activate save button on the other form
        Dim objForm As New frmLaborPackagesMod
        ' booItemAdded is checked against True here, so this line only runs when that flag is set.
        If booItemAdded = True Then objForm.btnSave.Enabled = True

    End Sub

    Private Sub frmLaborPackagesContents_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objForm As New frmLaborPackagesMod

        CancelButton = btnClose
        ' Read through the frmLaborPackagesMod type, so that form must set intItemID before this
        ' one loads; later reads of the package ID use this copy, apart from the delete handler,
        ' which reads frmLaborPackagesMod.intItemID again.
        intMainItemID = frmLaborPackagesMod.intItemID    'used when inserting new record
        Me.Text = "Edit Items in Service Package"
        strSQL = "select * from ServicePackagesContents where ServicePackageID =" & frmLaborPackagesMod.intItemID   'used when selecting records from db
        ' Combos are filled before the list; when no ItemType 10 category exists, PopulateCombos
        ' also fills cmbService with every ItemType 10 item.
        PopulateCombos()
        PopulateGrid()
        Call SetFormProperties()

    End Sub

    Private Sub SetFormProperties()
        Try
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            BackColor = Color.White

            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon is loaded from a file named after PublicAppInitials; any error here is
            ' caught and ignored, so a missing file leaves the default icon without stopping the
            ' load.
            Me.Icon = New Icon(PublicVars.PublicAppInitials + ".ico")
        Catch excpt As Exception
        End Try
    End Sub

    Private Sub btnClose_Click() Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub PopulateGrid()
        ' Rebuilds the list from scratch: the table name ends with the login ID, so for login 7 it
        ' is tmpServicePackageItems7 and each login works in its own table. The table is dropped
        ' first so CREATE TABLE does not collide with the one from the previous refresh.
        Dim clsCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        clsCommon.PublicDropTable("tmpServicePackageItems" & PublicVars.PublicLoginID)
        CreateTable()
        PopulateTempTable()
        FillListBox()
    End Sub

    ''' <summary>
    ''' Has no Handles clause; after a Yes answer it deletes the ServicePackagesContents row whose
    ''' ID column equals intServiceID, and it refuses to run until booGridClicked is set.
    ''' </summary>
    Private Sub btnDelete_Click()

        If Not booGridClicked Then
            MsgBox("Please select an item to delete by clicking on it.", MsgBoxStyle.Information)
            Exit Sub
        End If
        strButtonClicked = "Delete"
        Dim strPrompt As String
        Dim result As DialogResult
        strPrompt = ""
        result = MessageBox.Show(strPrompt, "", MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then

            strSQL = "DELETE from ServicePackagesContents where ID=" & intServiceID
            Dim clsMaint As New renveNix.RunSql(PublicVars.PublicConnectionString)
            clsMaint.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

            Dim clsTime As New renveNix.Utils()
            clsTime.PauseTime(0)      'pause to wait for sql to execute

        Else
            Exit Sub
        End If

    End Sub

    Private Sub FillListBox()

        ' Cleared before the query, so if reading fails the error is logged and the list stays
        ' empty.
        ListBox1.Items.Clear()

        Try
            strSQL = "select * from tmpServicePackageItems" & PublicVars.PublicLoginID & " order by ItemName"
            Dim dbConnection As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            Dim dbCommand As OleDb.OleDbCommand
            dbConnection.Open()
            dbCommand = New OleDb.OleDbCommand(strSQL, dbConnection)
            Dim dbRead As OleDb.OleDbDataReader = dbCommand.ExecuteReader()
            While dbRead.Read()
                ' Each entry keeps ItemID as its value and ItemName as its text, so
                ' ListBox1_SelectedIndexChanged can read the service ID back from SelectedItem.
                ListBox1.Items.Add(New VDPair(dbRead("ItemID"), dbRead("ItemName")))

            End While
            dbRead.Close()
            dbConnection.Close()

        Catch excpt As Exception
            Dim objLogFile As New renveNix.ErrorLogging
            Dim strApp As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strClsFunct As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objLogFile.LogError(strApp, strClsFunct, excpt.Message)

        End Try
    End Sub


    ''' <summary>
    ''' Refills cmbService when focus leaves cmbCategory, with only the ItemType 10 items whose
    ''' Category column matches the category's displayed text.
    ''' </summary>
    Private Sub cmbCategory_LostFocus() Handles cmbCategory.LostFocus

        cmbService.Items.Clear()

        Try
            strSQL = "select ID, ItemName from ItemsMain where Category = ? and ItemType=" & 10 & ""
            Dim dbConnection As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            Dim dbCommand As OleDb.OleDbCommand
            dbConnection.Open()
            dbCommand = New OleDb.OleDbCommand(strSQL, dbConnection)
            ' OleDb binds parameters by position, so this value fills the single ? and the name
            ' @Category is not used for matching.
            dbCommand.Parameters.AddWithValue("@Category", cmbCategory.Text)
            Dim dbRead As OleDb.OleDbDataReader = dbCommand.ExecuteReader()
            cmbService.Items.Clear()
            While dbRead.Read()
                cmbService.Items.Add(New VDPair(dbRead("ID"), dbRead("ItemName")))
            End While
            dbRead.Close()
            dbConnection.Close()

        Catch excpt As Exception
            Dim objLogFile As New renveNix.ErrorLogging
            Dim strApp As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strClsFunct As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objLogFile.LogError(strApp, strClsFunct, excpt.Message)


        End Try
    End Sub

    ''' <summary>
    ''' Adds one ServicePackagesContents row pairing the package with the selected service. For
    ''' intMainItemID 5 and intServiceID 12 the text ends with Values ( 5,'12').
    ''' </summary>
    Private Sub WriteData()
        strSQL = "Insert into ServicePackagesContents ("
        strSQL = strSQL & "ServicePackageID,"
        strSQL = strSQL & "ServiceID"
        strSQL = strSQL & ") Values ( "
        strSQL = strSQL & "" & intMainItemID & ","
        strSQL = strSQL & "'" & intServiceID & "')"
        Dim clsMaint As New renveNix.RunSql(PublicVars.PublicConnectionString)
        clsMaint.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Runs three checks in order and stops at the first failure, which leaves booPassValidations
    ''' False: the service text must not be blank, it must match an ItemType 10 item name, and the
    ''' selected service ID must not already be present. A database error inside a check is logged,
    ''' and the check does not fail validation.
    ''' </summary>
    Private Sub Validations()

        booPassValidations = True

        If cmbService.Text = "" Then
            MsgBox("Please choose a Service.", MsgBoxStyle.Information)
            booPassValidations = False
            Exit Sub
        End If

        ' to check valid Service Name
        Try
            strSQL = "select ID, ItemName from ItemsMain where ItemName = ? and ItemType=" & 10 & ""
            Dim dbConnection As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            Dim dbCommand As OleDb.OleDbCommand
            dbConnection.Open()
            dbCommand = New OleDb.OleDbCommand(strSQL, dbConnection)
            ' The typed or chosen text is matched exactly against ItemName, so a name entered by
            ' hand passes when it names an existing ItemType 10 item.
            dbCommand.Parameters.AddWithValue("@ItemName", cmbService.Text)
            Dim dbRead As OleDb.OleDbDataReader = dbCommand.ExecuteReader()
            ' Clears cmbService's drop-down items whether or not the name is found; the typed text
            ' is kept.
            cmbService.Items.Clear()
            If dbRead.Read() = False Then
                MsgBox("Invalid Service Name.", MsgBoxStyle.Information)
                booPassValidations = False
                Exit Sub
            End If
            dbRead.Close()
            dbConnection.Close()

        Catch excpt As Exception
            Dim objLogFile As New renveNix.ErrorLogging
            Dim strApp As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strClsFunct As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objLogFile.LogError(strApp, strClsFunct, excpt.Message)

        End Try

        ' to check duplicate service
        Try
            ' Checks intServiceID, the last selected ID, not the typed text. No ServicePackageID
            ' filter is applied, so the check fails when the service appears in the contents of
            ' any package.
            strSQL = "select ID, ServiceID from ServicePackagesContents where ServiceID = " & intServiceID
            Dim dbConnection As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            Dim dbCommand As OleDb.OleDbCommand
            dbConnection.Open()
            dbCommand = New OleDb.OleDbCommand(strSQL, dbConnection)
            Dim dbRead As OleDb.OleDbDataReader = dbCommand.ExecuteReader()
            cmbService.Items.Clear()
            If dbRead.Read() = True Then
                MsgBox("Duplicate Service.", MsgBoxStyle.Information)
                booPassValidations = False
                Exit Sub
            End If
            dbRead.Close()
            dbConnection.Close()

        Catch excpt As Exception
            Dim objLogFile As New renveNix.ErrorLogging
            Dim strApp As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strClsFunct As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objLogFile.LogError(strApp, strClsFunct, excpt.Message)

        End Try

    End Sub


    Private Sub PopulateCombos()

        ' Used to turn each CategoryID into a display name through GetInfoByID and CategoryName.
        Dim clsItemList As New renveNix.DBGetSetServiceCategories(PublicVars.PublicConnectionString)
        Dim dbConnection As OleDb.OleDbConnection
        Dim dbCommand As OleDb.OleDbCommand

        cmbCategory.Items.Clear()
        Try
            ' Only categories that hold at least one ItemType 10 item are listed.
            strSQL = "SELECT DISTINCT CategoryID FROM ItemsMain where ItemType=" & 10 & ""
            dbConnection = New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            dbConnection.Open()
            dbCommand = New OleDb.OleDbCommand(strSQL, dbConnection)
            Dim dbreader As OleDb.OleDbDataReader = dbCommand.ExecuteReader()
            If dbreader.Read Then
                Do

                    ' Val("" & field) turns a DBNull CategoryID into an empty string and then 0,
                    ' so the lookup gets 0 instead of an exception.
                    clsItemList.GetInfoByID(Val("" & dbreader("CategoryID")))

                    cmbCategory.Items.Add(New VDPair(Val("" & dbreader("CategoryID")), "" & clsItemList.CategoryName))
                Loop While dbreader.Read
            Else

                'get all items 
                cmbService.Items.Clear()
                Try

                    Dim strSQLItems As String = "SELECT ID, ItemName FROM ItemsMain where ItemType=" & 10 & " order by ItemName"
                    ' A second connection is opened because dbreader still holds the first
                    ' connection open until after this branch.
                    Dim dbConnectionItems As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
                    dbConnectionItems.Open()
                    Dim dbCommandItems As New OleDb.OleDbCommand(strSQLItems, dbConnectionItems)
                    Dim dbRead As OleDb.OleDbDataReader = dbCommandItems.ExecuteReader()
                    While dbRead.Read()
                        cmbService.Items.Add(New VDPair(dbRead("ID"), dbRead("ItemName")))

                    End While
                    dbRead.Close()
                    dbConnectionItems.Close()

                Catch excpt As Exception
                    Dim objLogFile As New renveNix.ErrorLogging
                    Dim strApp As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                    Dim strClsFunct As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                    objLogFile.LogError(strApp, strClsFunct, excpt.Message)

                End Try 'get all items
            End If

            dbreader.Close()
            dbConnection.Close()

        Catch excpt As Exception
            Dim objLogFile As New renveNix.ErrorLogging
            Dim strApp As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strClsFunct As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objLogFile.LogError(strApp, strClsFunct, excpt.Message)

        End Try

    End Sub

    ''' <summary>
    ''' When the category text is blank or only spaces, lists items whose ItemType is the text
    ''' 'Services'; otherwise lists ItemType 10 items whose Category matches the category text. Both
    ''' branches sort by ItemName.
    ''' </summary>
    Private Sub PopulateServicesDescription()


        cmbService.Items.Clear()
        If Trim(cmbCategory.Text) = "" Then
            Try
                strSQL = "select ID, ItemName from ItemsMain where ItemType='Services' order by ItemName"
                Dim dbConnection As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
                Dim dbCommand As OleDb.OleDbCommand
                dbConnection.Open()
                dbCommand = New OleDb.OleDbCommand(strSQL, dbConnection)
                Dim dbRead As OleDb.OleDbDataReader = dbCommand.ExecuteReader()
                cmbService.Items.Clear()
                While dbRead.Read()
                    cmbService.Items.Add(New VDPair(dbRead("ID"), dbRead("ItemName")))
                End While
                dbRead.Close()
                dbConnection.Close()

            Catch excpt As Exception
                Dim objLogFile As New renveNix.ErrorLogging
                Dim strApp As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim strClsFunct As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                objLogFile.LogError(strApp, strClsFunct, excpt.Message)

            End Try
        Else 'if a category was selected then fill the services list for that category
            cmbService.Items.Clear()
            Try
                strSQL = "select ID, ItemName from ItemsMain where Category=? and ItemType=" & 10 & " order by ItemName"

                Dim dbConnection As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
                Dim dbCommand As OleDb.OleDbCommand
                dbConnection.Open()
                dbCommand = New OleDb.OleDbCommand(strSQL, dbConnection)
                dbCommand.Parameters.AddWithValue("@Category", cmbCategory.Text)
                Dim dbRead As OleDb.OleDbDataReader = dbCommand.ExecuteReader()
                cmbService.Items.Clear()
                While dbRead.Read()
                    cmbService.Items.Add(New VDPair(dbRead("ID"), dbRead("ItemName")))
                End While
                dbRead.Close()
                dbConnection.Close()

            Catch excpt As Exception
                Dim objLogFile As New renveNix.ErrorLogging
                Dim strApp As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim strClsFunct As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                objLogFile.LogError(strApp, strClsFunct, excpt.Message)

            End Try
        End If
    End Sub

    Private Sub cmbService_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbService.LostFocus
        ' Trims the text so the exact-name check in Validations is not defeated by leading or
        ' trailing spaces.
        cmbService.Text = Trim(cmbService.Text)
    End Sub

    Private Sub cmbService_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbService.SelectedIndexChanged
        ' Overwrites the same intServiceID that ListBox1 selection writes, so Add uses whichever
        ' of the two controls was chosen last.
        intServiceID = CType(cmbService.SelectedItem, VDPair).Value
        If intServiceID > 0 Then booGridClicked = True
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' WriteData runs only after every check passes, and PopulateGrid then rebuilds the temp
        ' table so the new service appears in ListBox1.
        Call Validations()
        If booPassValidations Then
            Call WriteData()
            Call PopulateGrid()
        End If

    End Sub

    Private Sub CreateTable()
        ' Creates the table that PopulateGrid has just dropped: an auto-numbered ID, the service
        ' ID and its name, with names limited to 50 characters.
        strSQL = "CREATE TABLE tmpServicePackageItems" & PublicVars.PublicLoginID & " ("
        strSQL = strSQL & "ID INTEGER IDENTITY(1,1) NOT NULL, "
        strSQL = strSQL & "ItemID int,"
        strSQL = strSQL & "ItemName nvarchar(50))"
        Dim clsMaint As New renveNix.RunSql(PublicVars.PublicConnectionString)
        clsMaint.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    ''' <summary>
    ''' Copies each service in this package into the per-login temp table together with its
    ''' ItemName, so FillListBox can sort and show names without further lookups.
    ''' </summary>
    Private Sub PopulateTempTable()

        Try
            strSQL = "select * from ServicePackagesContents where ServicePackageID= " & intMainItemID
            Dim dbConnection As New OleDb.OleDbConnection(PublicVars.PublicConnectionString)
            Dim dbCommand As OleDb.OleDbCommand
            Dim dbConnectionIn As OleDb.OleDbConnection
            Dim dbCommandIn As OleDb.OleDbCommand
            dbConnection.Open()
            dbCommand = New OleDb.OleDbCommand(strSQL, dbConnection)
            Dim dbRead As OleDb.OleDbDataReader = dbCommand.ExecuteReader()
            Dim strSQLIn As String

            While dbRead.Read()
                ' A new DBGetSetItems is made for each row; GetInfoByID loads the service so its
                ' ItemName can be read.
                Dim clsItemList As New renveNix.DBGetSetItems(PublicVars.PublicConnectionString)
                clsItemList.GetInfoByID(Val("" & dbRead("ServiceID")))

                ' Each insert has its own Try, so a row that fails is logged and the loop carries
                ' on with the next service.
                Try
                    ' A separate connection is needed because dbConnection is busy with the open
                    ' dbRead for the whole loop.
                    dbConnectionIn = New OleDb.OleDbConnection(PublicVars.PublicConnectionString)

                    strSQLIn = "Insert into tmpServicePackageItems" & PublicVars.PublicLoginID & " ("
                    strSQLIn = strSQLIn + "ItemID,"
                    strSQLIn = strSQLIn + "ItemName"
                    strSQLIn = strSQLIn + ") Values ( "
                    ' The service ID is written into the SQL text, while the name is passed as the
                    ' single positional parameter that fills the ? below.
                    strSQLIn += "" & dbRead("ServiceID") & ","
                    strSQLIn = strSQLIn + "?)"

                    dbCommandIn = New OleDb.OleDbCommand(strSQLIn, dbConnectionIn)
                    ' Prefixing "" turns a Nothing ItemName into an empty string before it is
                    ' bound.
                    dbCommandIn.Parameters.AddWithValue("@ItemName", "" & clsItemList.ItemName)
                    dbConnectionIn.Open()
                    dbCommandIn.ExecuteNonQuery()
                    dbConnectionIn.Close()

                Catch excpt As Exception
                    Dim objLogFile As New renveNix.ErrorLogging
                    Dim strApp As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                    Dim strClsFunct As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                    objLogFile.LogError(strApp, strClsFunct, excpt.Message)

                End Try
            End While
            dbRead.Close()
            dbConnection.Close()
        Catch excpt As Exception
            Dim objLogFile As New renveNix.ErrorLogging
            Dim strApp As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strClsFunct As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            objLogFile.LogError(strApp, strClsFunct, excpt.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation using the list's current text, then deletes this package's row or rows
    ''' for intServiceID and rebuilds the list. intServiceID holds the last selection from ListBox1
    ''' or cmbService.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim strPrompt As String
        Dim result As DialogResult
        strPrompt = "Delete Item " & ListBox1.Text & "?" & vbCrLf
        result = MessageBox.Show(strPrompt, "", MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then

            ' The package ID is read from frmLaborPackagesMod here, not from intMainItemID, and
            ' the filter also matches on the service ID, so the same service in other packages is
            ' left alone.
            strSQL = "DELETE from ServicePackagesContents where ServicePackageID=" & frmLaborPackagesMod.intItemID & " and ServiceID = " & intServiceID
            Dim clsMaint As New renveNix.RunSql(PublicVars.PublicConnectionString)
            clsMaint.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

            Dim clsTime As New renveNix.Utils()
            clsTime.PauseTime(0)      'pause to wait for sql to execute

            ' The list is rebuilt only after a confirmed delete; answering No leaves everything as
            ' it was.
            Call PopulateGrid()

        Else
            Exit Sub
        End If

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' When the selection is cleared, for example by Items.Clear in FillListBox, SelectedItem
        ' is Nothing and reading Value throws. The catch exits and keeps the previous
        ' intServiceID.
        Try
            intServiceID = CType(ListBox1.SelectedItem, VDPair).Value
            If intServiceID > 0 Then booGridClicked = True

        Catch excpt As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged
        ' TryCast yields Nothing for an empty selection, so intCategoryID is only changed when a
        ' real category entry is chosen.
        Dim objPair As VDPair = TryCast(cmbCategory.SelectedItem, VDPair)
        If objPair IsNot Nothing Then intCategoryID = objPair.Value
    End Sub
End Class
