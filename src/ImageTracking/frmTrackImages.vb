' Lets a user keep a list of image files tied to one image type and reference ID, stored in the
' ImagesMain table. The constructor copies its arguments into the shared PublicVars, and every
' later database call reads them from there. Load clears placeholder rows and fills the grid.
' Clicking a row loads that record into the edit fields and the picture preview; Save writes the
' fields back, refreshes the grid and hides the edit fields again. AddingARecord and ImageID carry
' the current edit state between these handlers.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data
Imports renveNix

Public Class frmTrackImages

    Dim GridClicked As Boolean
    ''' <summary>
    ''' When True, AddEnableDisables shows the edit labels, text boxes, Find button and main-image
    ''' check box; when False it hides them.
    ''' </summary>
    Dim AddingARecord As Boolean
    Dim strDataGridSQL As String
    ''' <summary>
    ''' Key of the record being edited, passed to WriteData; 0 means no row is selected.
    ''' </summary>
    Dim ImageID As Integer

    Public Sub New(ByVal connectionString As String, _
                   ByVal loginID As String, _
                   ByVal imageType As Integer, _
                   ByVal refID As Integer)
        ' Required by the Windows Form Designer
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        'get and set form properties
        PublicVars.PublicConnectionString = connectionString
        ' These shared values must be set here, before Load runs, because GetArguments,
        ' DeleteBlankRecords and the grid query all read them.
        PublicVars.PublicLoginID = loginID
        PublicVars.PublicImageType = imageType
        PublicVars.PublicRefID = refID
    End Sub

    Private Sub frmTrackImages_FormClosing(ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub


    Private Sub frmTrackImages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetArguments()
        GetTitle()
        AddingARecord = False
        Me.CancelButton = Me.btnClose
        SetFormProperties()
        GridClicked = False
        ' Removes leftover rows whose title is an asterisk followed by this login ID before the
        ' grid is filled, so they are not listed.
        DeleteBlankRecords()

        Dim objUtils As New renveNix.Utils()
        objUtils.PauseTime(0)

        ' The image type and reference ID are joined into the query as numbers, e.g. type 3 and
        ' ref 12 give "where ImageType=3 and RefID=12". The query is kept in a field so Save can
        ' reload the same list.
        strDataGridSQL = "select ID, ImageTitle, RefID, Location, Notes from ImagesMain " & _
                            "where ImageType=" & PublicVars.PublicImageType & " and RefID=" & _
                            PublicVars.PublicRefID & " order by ImageTitle"
        FillDataGrid(strDataGridSQL)
        AddEnableDisables()

        Me.Text = PublicVars.PublicAppTitle

    End Sub

    Private Sub GetTitle()
        'uses global variable for app title in PublicVars Class
        Dim myVersion As System.Diagnostics.FileVersionInfo
        myVersion = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        PublicVars.PublicAppTitle = "Pictures ver. " & myVersion.FileMajorPart & "." & myVersion.FileBuildPart
        myVersion = Nothing

    End Sub

    Private Sub SetFormProperties()
        'set form properties
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White()
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The relative file name resolves against the working directory, e.g. initials "ab"
            ' load "ab.ico"; any failure is swallowed, so the form keeps its default icon.
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub


    Private Sub FillDataGrid(ByVal sql As String)
        'get the data for the datagrid

        Dim dbReadData As GetData
        Dim dsMain As DataSet
        Dim objUtils As renveNix.Utils

        Try
            dbReadData = New GetData(PublicVars.PublicConnectionString)
            dsMain = New DataSet
            dsMain = dbReadData.ReadData(sql)
            ' The grid binds to the first table returned by the query. If this throws, the error
            ' is logged with the assembly and method name, and the grid keeps its previous
            ' contents.
            DataGridView1.DataSource = dsMain.Tables(0)
            SetupGrid()
            objUtils = New renveNix.Utils
            objUtils.PauseTime(0)
        Catch ex As Exception
            Dim errLogging As New renveNix.ErrorLogging
            Dim strErrorSource As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strErrorMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            errLogging.LogError(strErrorSource, strErrorMethodName, ex.Message)
        End Try

    End Sub

    Private Sub SetupGrid()
        'set up the grid 

        Try
            With DataGridView1
                ' Column indexes follow the select list order ID, ImageTitle, RefID, Location,
                ' Notes. The ID column is hidden but still read by the CellClick handler. If there
                ' are fewer columns, the exception is swallowed.
                .Columns(0).Visible = False
                .Columns(1).Visible = True
                .Columns(1).Width = 200
                .Columns(2).Visible = True
                .Columns(2).Width = 200
                .Columns(3).Width = 100
                .Columns(4).Visible = True
                .Columns(4).Visible = True
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .ReadOnly = True
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ReadData()
        'read data for a single row
        Dim thisData As DBGetSetImages

        thisData = New DBGetSetImages(PublicVars.PublicConnectionString)
        thisData.GetInfoByID(ImageID)
        Me.txtImageTitle.Text = thisData.ImageTitle
        Me.txtLocation.Text = thisData.Location
        Me.txtNotes.Text = thisData.Notes
        Me.chkMainImage.Checked = thisData.IsMainImage
        ' The preview is loaded from the stored location text, so a record whose file has moved
        ' shows the invalid-image message.
        GetImage(Me.txtLocation.Text)

    End Sub

    Private Sub GetImage(ByVal fileLocation As String)

        Me.PictureBox1.Visible = True
        Try
            Dim oldImage As Image = Me.PictureBox1.Image
            ' The old image is disposed only after the new one is assigned, so the PictureBox
            ' never shows a disposed image. FromFile keeps the file open until that image is
            ' disposed.
            Me.PictureBox1.Image = System.Drawing.Bitmap.FromFile(fileLocation)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        Catch

            MsgBox("Invalid Image. Make sure the file location is correct.")
            ' A bad path or an unreadable file shows a message and leaves the preview empty.
            Me.PictureBox1.Image = Nothing

        End Try

    End Sub

    Public Sub DeleteBlankRecords()

        ' Single quotes in the login ID are doubled so the literal stays intact, e.g. ab'c becomes
        ' '*ab''c'.
        Dim strSQL As String = "DELETE FROM ImagesMain where ImageTitle='*" & Replace(PublicVars.PublicLoginID, "'", "''") & "'"
        Dim dbUpdateData As New renveNix.RunSql(PublicVars.PublicConnectionString)
        dbUpdateData.RunQuery(strSQL, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Dim objUtils As New renveNix.Utils
        objUtils.PauseTime(0)

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'save the data
        If PassValidations() = True Then
            WriteData()
            FillDataGrid(strDataGridSQL)
            MsgBox("Picture saved.")
            ClearFields()
            ' Resetting ImageID to 0 and AddingARecord to False after the reload returns the form
            ' to its browsing state with the edit fields hidden.
            ImageID = 0
            AddingARecord = False
            AddEnableDisables()
        End If

    End Sub

    Private Sub WriteData()

        Dim thisData As DBGetSetImages

        thisData = New DBGetSetImages(PublicVars.PublicConnectionString())
        ' CBool of the CheckState gives False only for Unchecked (0); Checked (1) and
        ' Indeterminate (2) both give True.
        thisData.WriteData(ImageID, _
                            CStr(PublicVars.PublicImageType), _
                            PublicVars.PublicRefID, _
                            txtLocation.Text, _
                            txtImageTitle.Text, _
                            txtNotes.Text, _
                            CBool(chkMainImage.CheckState))

    End Sub

    Private Function PassValidations() As Boolean
        'check for invalid data

        Dim myRetVal As Boolean = True

        ' Checks stop at the first failure, so only one message appears even when both the title
        ' and the location are blank.
        If Me.txtImageTitle.Text.Trim = String.Empty Then
            myRetVal = False
            MsgBox("Invalid Image Title.")
        ElseIf Me.txtLocation.Text.Trim = String.Empty Then
            myRetVal = False
            MsgBox("Invalid Image Location.")
        End If

        Return myRetVal

    End Function
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, _
                                        ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                        Handles DataGridView1.CellClick

        'selected a row in the datagrid; get data for that row
        AddingARecord = False
        GridClicked = True

        Try
            ' Takes the hidden ID from column 0 of the current row. If there is no current row,
            ' the value will not convert, or ReadData throws, the catch sets ImageID back to 0.
            ImageID = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value
            ReadData()
        Catch ex As Exception
            ImageID = 0
        End Try

        ' The edit fields are shown only when a real record was loaded. A click that fails leaves
        ' them hidden.
        If ImageID > 0 Then
            AddingARecord = True
        End If
        AddEnableDisables()

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub


    Private Sub btnAddImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddImage.Click
        AddingARecord = True
        AddEnableDisables()
        Dim objGetSet As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        ' Gets the ID to use for the new record from the ImagesMain title column and the login ID,
        ' so the next Save writes to that ID.
        ImageID = objGetSet.GetMainID("ImagesMain", "ImageTitle", PublicVars.PublicLoginID)

    End Sub

    Private Sub AddEnableDisables()

        'turn_off/on unnecessary fields
        If AddingARecord = True Then
            Me.lblTitle.Visible = True
            Me.lblLocation.Visible = True
            Me.lblNotes.Visible = True
            Me.txtImageTitle.Visible = True
            Me.txtLocation.Visible = True
            Me.txtNotes.Visible = True
            Me.btnFind.Visible = True
            Me.chkMainImage.Visible = True
        Else
            Me.lblTitle.Visible = False
            Me.lblLocation.Visible = False
            Me.lblNotes.Visible = False
            Me.txtImageTitle.Visible = False
            Me.txtLocation.Visible = False
            Me.txtNotes.Visible = False
            Me.btnFind.Visible = False
            Me.chkMainImage.Visible = False
        End If

    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        'shows the MS File Explorer Dialog

        Dim OpenFileDialog As New OpenFileDialog
        Dim strImageName As String = ""

        With OpenFileDialog
            .Filter = "Supported Images|*.jpg;*.bmp;*.png|Bitmap Images|*.bmp|JPEG Images|*.jpg|PNG Images|*.png|All Files|*.*"
            .Title = "Select Image to Open"
            .Multiselect = True
            .CheckFileExists = True
            .InitialDirectory = Directory.GetCurrentDirectory()
            .ShowDialog()
            ' FileName is an empty string when the dialog is cancelled, which the check below uses
            ' to skip the preview. With Multiselect on, only the first selected file is used.
            txtLocation.Text = OpenFileDialog.FileName
            .Dispose()
        End With

        If txtLocation.Text <> String.Empty Then
            GetImage(txtLocation.Text)
        End If

    End Sub

    Private Sub GetArguments()

        Dim objGetSet As New ModuleArguments(PublicVars.PublicConnectionString, PublicVars.PublicLoginID)
        objGetSet.GetModuleArguments()

    End Sub

    Private Sub GetArgumentsTesting()

        PublicVars.PublicAppInitials = "vr"
        PublicVars.PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & _
                                                "C:\SYSAFENApps\db\" & PublicVars.PublicAppInitials & _
                                                 "\SYSAFENApps.accdb;" & "Persist Security Info=False;"

        PublicVars.PublicLoginID = "melraVio"

    End Sub

    Private Sub ClearFields()
        Me.txtImageTitle.Text = String.Empty
        Me.txtLocation.Text = String.Empty
        Me.txtNotes.Text = String.Empty
        Me.chkMainImage.Checked = False
        Me.PictureBox1.Image = Nothing
    End Sub

    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        ' Clears the selection the grid makes by default after every bind, so no row looks
        ' selected until the user clicks one.
        DataGridView1.ClearSelection()
    End Sub
End Class
