' Handles the dialog for adding or editing one service category, with a name and a color. On load,
' the strButtonClicked value of the frmMain instance created in this form's field initializer
' selects the mode. Edit copies that instance's category ID and reads the stored name and color.
' Otherwise, a new ID is reserved through GetMainID. Save runs Validations, then WriteData, then
' closes. Closing always tells frmMain to delete blank records and reload its category list.
#Region "Imports directives"
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Reflection
Imports renveNix
#End Region

Public Class frmMod

#Region "declarations"
    Public intCategoryID As Integer
    Public intColor As Integer
    Private booPassValidations As Boolean
    Private strSQL As String
    Private intPreferredEmployee As Integer
    ''' <summary>
    ''' Created when this form is constructed, from the shared connection string, initials and login
    ''' ID. Load, ReadData and Validations read its strButtonClicked and intCategoryID.
    ''' </summary>
    Private frmMain As New frmMain(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, PublicVars.PublicLoginID)
#End Region

    Private Sub frmMod_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including Esc or btnClose without saving. Blank records are removed
        ' before the list is refilled.
        frmMain.DeleteBlankRecords()
        frmMain.strSQL = "select ID, CategoryName from ServiceCategoriesMain order by CategoryName"
        frmMain.FillListBox()
    End Sub
    Private Sub frmMod_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets Esc close the form through btnClose.
        CancelButton = btnClose

        If frmMain.strButtonClicked = "Edit" Then
            Me.Text = "Edit Service Category"
            intCategoryID = frmMain.intCategoryID
            ReadData()
        Else
            Me.Text = "Add Service Category"
            Dim GetMainID As DBGetSetCommon = New DBGetSetCommon(PublicConnectionString)
            ' The ID reserved here is the one WriteData later writes the new category under.
            intCategoryID = GetMainID.GetMainID("ServiceCategoriesMain", "CategoryName", PublicLoginID)
        End If
        SetFormProperties()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon file name is the app initials plus ".ico", so "sa.ico" by default. Any
            ' failure here is swallowed, so the form still opens.
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ReadData()
        Dim ReadDBInfo As DBGetSetServiceCategories = New DBGetSetServiceCategories(PublicConnectionString)
        ' Uses frmMain.intCategoryID, which Load has just copied into intCategoryID.
        ReadDBInfo.GetInfoByID(frmMain.intCategoryID)
        strSQL = "SELECT * from ServiceCategoriesMain where ID=" & frmMain.intCategoryID
        txtCategoryName.Text = ReadDBInfo.CategoryName
        ' Keeping the stored ARGB value means a save without picking a new color writes the same
        ' color back.
        intColor = ReadDBInfo.Color
        PictureBox1.BackColor = System.Drawing.Color.FromArgb(ReadDBInfo.Color)
    End Sub
    Private Sub btnShowSavedColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strSQL = "select ID, Color from ServiceCategoriesMain where ID =" & intCategoryID
        Dim sdr As GetData
        Dim ds As DataSet
        Dim dr As DataRow
        Try
            sdr = New GetData(PublicVars.PublicConnectionString)
            ds = New DataSet
            ds = sdr.ReadData(strSQL)
            For Each dr In ds.Tables(0).Rows
                ' Only a positive stored value is drawn. Zero or negative shows white.
                If dr.Item("Color") > 0 Then
                    PictureBox1.BackColor = System.Drawing.Color.FromArgb(dr.Item("Color"))
                Else
                    PictureBox1.BackColor = Color.White
                End If
            Next
        Catch ex As Exception
            ' Errors are logged with the assembly name and the current method name rather than
            ' shown to the user.
            Dim logerror As New ErrorLogging
            Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            logerror.LogError(strAssemblyName, strMethod, ex.Message)
        End Try
    End Sub
    Private Sub btnChooseNewColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseNewColor.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            ' ToArgb packs alpha, red, green and blue into one Integer. FromArgb unpacks it for
            ' the preview box.
            intColor = ColorDialog1.Color.ToArgb
            PictureBox1.BackColor = Color.FromArgb(intColor)
        End If


    End Sub
    Private Sub btnSaveAndCLose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndCLose.Click
        Validations()
        ' A failed validation leaves the form open with its edits intact.
        If booPassValidations = False Then Exit Sub
        WriteData()
        Me.Close()
    End Sub
    Private Sub Validations()
        ' Starts as passing. In Edit mode nothing else runs, so an edit always saves.
        booPassValidations = True

        ' only need to check duplicates when adding a new one and not when editing an existing one
        If frmMain.strButtonClicked = "Add" Then

            ' Single quotes are doubled for the SQL literal, so "Men's Cuts" becomes 'Men''s
            ' Cuts'.
            strSQL = "select ID, CategoryName from ServiceCategoriesMain where CategoryName='" & Replace(txtCategoryName.Text, "'", "''") & "'"
            Dim sdr As GetData
            Dim ds As DataSet
            Dim dr As DataRow
            Try
                sdr = New GetData(PublicConnectionString)
                ds = New DataSet
                ds = sdr.ReadData(strSQL)
                ' Any returned row means the name already exists, so the first row fails
                ' validation.
                For Each dr In ds.Tables(0).Rows
                    booPassValidations = False
                    MsgBox("Invalid Category")
                    Exit Sub
                Next
            Catch ex As Exception
                Dim logerror As New ErrorLogging
                Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                logerror.LogError(strAssemblyName, strMethod, ex.Message)
            End Try
        End If
    End Sub
    Private Sub WriteData()
        Dim WriteDBInfo As DBGetSetServiceCategories = New DBGetSetServiceCategories(PublicConnectionString)
        ' The category row is written first. Appointments are then recolored with the same ID and
        ' color.
        WriteDBInfo.WriteData(intCategoryID, txtCategoryName.Text, intColor, PublicConnectionString)
        Dim Utils2 As renveNix.Utils = New renveNix.Utils
        Utils2.PauseTime(0)

        Dim GetSetItems As renveNix.DBGetSetItems = New renveNix.DBGetSetItems(PublicConnectionString)
        GetSetItems.UpdateAppointmentColors(intCategoryID, intColor, PublicConnectionString)
    End Sub
End Class
