' Lets the user pick a service category from a combo box and list the items of the item type
' PublicCategoryReferenceItemType that belong to it. Loading the form clears the controls, fills
' the combo from ServiceCategoriesMain and then sets window properties. Choosing a category only
' stores its ID in intCategoryID; the list refreshes when the display button is clicked, and
' FillListBox builds its query from that stored ID. Query failures are passed to ErrorLogging
' instead of being shown to the user.
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Reflection 'for error logger
Imports renveNix

Public Class frmCategoryReference
    Private strSQL As String
    ''' <summary>
    ''' Stays 0 until a category is selected, so clicking display first runs the query with
    ''' CategoryID=0.
    ''' </summary>
    Private intCategoryID As Integer

    Private Sub frmCategoryReference_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.CancelButton = btnClose
        ClearFields()
        PopulateCombos()
        SetFormProperties()
    End Sub

    Private Sub ClearFields()
        cmbCategory.Text = ""
        ListBox1.Items.Clear()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' Any failure here, such as a missing icon file, is swallowed, but the properties set
            ' above stay applied.
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FillListBox()
        ListBox1.Items.Clear()
        ' Both values are joined straight into the SQL text; intCategoryID is an Integer.
        strSQL = "select ID, ItemName from ItemsMain where ItemType=" & PublicCategoryReferenceItemType & " and CategoryID=" & intCategoryID & " order by ItemName"
        Try
            Dim gd As New GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = gd.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Concatenating with "" turns a null ItemName into an empty string, so CStr does
                ' not throw.
                ListBox1.Items.Add(New VDPair(dr("ID"), "" & dr("ItemName")))
            Next
        Catch ex As Exception
            Dim el As New ErrorLogging
            Dim strAppName As String = (System.Reflection.Assembly.GetExecutingAssembly().GetName().Name)
            ' GetCurrentMethod runs inside FillListBox, so that name is what gets logged.
            Dim strMethodName As String = (System.Reflection.MethodBase.GetCurrentMethod().Name)
            el.LogError(strAppName, strMethodName, ex.Message)
        End Try
    End Sub

    Private Sub btnDisplayServices_Click(sender As Object, e As EventArgs) Handles btnDisplayServices.Click
        FillListBox()
    End Sub

    Private Sub PopulateCombos()
        cmbCategory.Items.Clear()

        strSQL = "SELECT ID, CategoryName " & _
                "FROM ServiceCategoriesMain order by CategoryName"

        Try
            Dim gd As New GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = gd.ReadData(strSQL)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' The same empty-string concatenation keeps a null CategoryName from throwing.
                cmbCategory.Items.Add(New VDPair(dr("ID"), "" & dr("CategoryName")))
            Next
        Catch ex As Exception
            Dim el As New ErrorLogging
            Dim strAppName As String = (System.Reflection.Assembly.GetExecutingAssembly().GetName().Name)
            Dim strMethodName As String = (System.Reflection.MethodBase.GetCurrentMethod().Name)
            el.LogError(strAppName, strMethodName, ex.Message)
        End Try
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategory.SelectedIndexChanged
        Try
            ' If no item is selected, reading Value throws; the empty Catch keeps the previous ID.
            intCategoryID = CInt(CType(cmbCategory.SelectedItem, VDPair).Value)
            If intCategoryID > 0 Then
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
