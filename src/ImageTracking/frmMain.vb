' Lists the image records for one image type and reference ID in a grid and shows the selected
' record's picture. The constructor stores the connection and login context in PublicVars, then
' builds the grid query and fills the grid. Clicking a row stores its ID in ImageID, reads that
' record, and loads its file into the picture box. Add and Edit open frmMod modally and then
' refill the grid from the stored DataGridSQL. The selection, button and query state live in
' Shared fields, so they can be reached without a form instance.
Imports System.Diagnostics
Imports System.Reflection
Imports renveNix
Public Class frmMain

    ''' <summary>
    ''' Shared backing fields hold one value per process, however many frmMain instances exist.
    ''' </summary>
    Private Shared _ImageID As String
    Private Shared _ButtonClicked As String
    Private Shared _GridClicked As Boolean
    Private Shared _DataGridSQL As String

    Public Shared Property ImageID() As String
        Get
            Return _ImageID
        End Get
        Set(ByVal value As String)
            _ImageID = value
        End Set
    End Property

    Public Shared Property ButtonClicked() As String
        Get
            Return _ButtonClicked
        End Get
        Set(ByVal value As String)
            _ButtonClicked = value
        End Set
    End Property

    Public Shared Property GridClicked() As Boolean
        Get
            Return _GridClicked
        End Get
        Set(ByVal value As Boolean)
            _GridClicked = value
        End Set
    End Property

    Public Shared Property DataGridSQL() As String
        Get
            Return _DataGridSQL
        End Get
        Set(ByVal value As String)
            _DataGridSQL = value
        End Set
    End Property

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal loginID As String, ByVal imageType As Integer, ByVal refID As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent call.
        Me.CancelButton = btnClose

        ' PublicVars must be filled before SetFormProperties, which builds the icon file name from
        ' PublicAppInitials.
        PublicVars.PublicConnectionString = connectionString
        PublicVars.PublicLoginID = loginID
        PublicVars.PublicImageType = imageType
        PublicVars.PublicRefID = refID
        PublicVars.PublicAppInitials = appInitials
        SetFormProperties()

        ' With imageType 2 and refID 15 this yields "... where ImageType=2 and RefID=15 order by
        ' ImageTitle". The column order here fixes the indexes used by SetupGrid and CellClick.
        DataGridSQL = "select ID, ImageTitle, RefID, Location, Notes" & " from ImagesMain where ImageType=" & PublicVars.PublicImageType & " and RefID=" & PublicVars.PublicRefID & " order by ImageTitle"
        FillDataGrid(DataGridSQL)
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblMainImage.Visible = False
        LoadTitle()
        ' Runs after LoadTitle, because LoadTitle is what sets PublicAppTitle.
        Me.Text = PublicVars.PublicAppTitle
    End Sub
    Private Sub LoadTitle()
        Dim fv As FileVersionInfo = FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly.Location)
        PublicVars.PublicAppTitle = "Image Tracking ver. " & CStr(fv.FileMajorPart) & "." & CStr(fv.FileBuildPart)
        'Can build version number in AssemblyInfo tab of project properties.
    End Sub
    Private Sub SetFormProperties()
        Try
            'Keeps screen at center
            Me.StartPosition = FormStartPosition.CenterScreen
            'Hides maximize box
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon path is relative, so initials "IT" look for "IT.ico". If loading it throws,
            ' the earlier settings stay applied and the default icon remains.
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub LoadForm(ByVal formToLoad As String)
        Select Case formToLoad
            Case "frmTrackImages"
        End Select
    End Sub

    Private Sub ReadData()
        Dim clsImgInfoGetter As New DBGetSetImages(PublicVars.PublicConnectionString)
        clsImgInfoGetter.GetInfoByID(CInt(ImageID))
        If clsImgInfoGetter.IsMainImage = True Then
            lblMainImage.Visible = True
        Else
            lblMainImage.Visible = False
        End If
        ' An empty Location hides the picture box instead of loading a file.
        GetImage(clsImgInfoGetter.Location)
    End Sub
    Public Sub GetImage(ByVal fileLocation As String)
        If fileLocation = String.Empty Then
            PictureBox1.Visible = False
        Else
            PictureBox1.Visible = True
            ' The previous image is disposed only after the new one is assigned, so the box never
            ' holds a disposed image. If the load fails, the box is cleared and the old image is
            ' still released.
            Dim oldImage As Image = PictureBox1.Image
            Try
                PictureBox1.Image = Image.FromFile(fileLocation)
            Catch
                MsgBox("Invalid Image. Make sure the file location is correct.")
                PictureBox1.Image = Nothing
            End Try
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If

    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        GridClicked = True
        Try
            ' Column 0 is the hidden ID column, so this stores the record ID of the clicked row.
            ImageID = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value()
            ReadData()
            btnEdit.Enabled = True
        Catch ex As Exception
            ' Resetting to 0 makes LoadMod treat the state as having no selection.
            ImageID = 0
        End Try
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        LoadMod()
    End Sub

    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        ' Leaves no row selected after each refill, which matches FillDataGrid clearing the
        ' picture.
        DataGridView1.ClearSelection()
    End Sub

    Sub FillDataGrid(ByVal SQL As String)
        ' Clears the picture and the main-image label first, so a stale image is not shown while
        ' no row is selected.
        GetImage(String.Empty)
        lblMainImage.Visible = False
        Try
            Dim clsget As New GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = clsget.ReadData(SQL)
            DataGridView1.DataSource = ds.Tables(0)
            SetupGrid()
            Dim clsUtil As New Utils
            clsUtil.PauseTime(0)
        Catch ex As Exception
            Dim clsError As New ErrorLogging
            Dim sCurrentProject As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim sCurrentSub As String = MethodBase.GetCurrentMethod().Name
            ' The error is logged with the assembly name, this method's name and the exception
            ' message.
            clsError.LogError(sCurrentProject, sCurrentSub, ex.Message)
        End Try

    End Sub

    Private Sub SetupGrid()
        Try
            With DataGridView1 'setting the grid up
                ' Indexes follow the SELECT order: 0 ID (hidden), 1 ImageTitle, 2 RefID, 3
                ' Location.
                .Columns(0).Visible = False
                .Columns(1).Visible = True
                .Columns(1).Width = 200
                .Columns(2).Visible = True
                .Columns(2).Width = 200
                .Columns(3).Width = 100
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .ReadOnly = True
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        GridClicked = True
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        LoadMod()
    End Sub
    Private Sub LoadMod()
        ' Exits when no valid row has been chosen, for example after a failed click set ImageID to
        ' 0.
        If ImageID < 1 Then Exit Sub
        ' Set before the dialog opens, so the mode is available while frmMod is shown.
        ButtonClicked = "Edit"
        Dim frmx As New frmMod
        frmx.ShowDialog()
        ' Runs only after the modal dialog closes, so the grid reflects any changes made there.
        FillDataGrid(DataGridSQL)
    End Sub


    Sub DeleteBlankRecords()
        ' Matches titles made of "*" followed by the login ID. Single quotes are doubled for the
        ' SQL literal, so a login ID of ab'c gives '*ab''c'.
        Dim SQL As String = "DELETE from ImagesMain" & _
        " where ImageTitle='*" & Replace(PublicVars.PublicLoginID, "'", "''") & "'"

        Dim clsDR As New RunSql(PublicVars.PublicConnectionString)
        ' The query is tagged with the form and method name, for example
        ' "frmMain:DeleteBlankRecords".
        clsDR.RunQuery(SQL, Me.Name & ":" & MethodBase.GetCurrentMethod.Name)
        Dim clsUtil As New Utils
        clsUtil.PauseTime(0)
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ButtonClicked = "Add"
        Dim frmx As New frmMod
        frmx.ShowDialog()
        FillDataGrid(DataGridSQL)
    End Sub

End Class
