''' <summary>
''' Read-only view of a symptom's detail. On load it takes the symptom name selected in the owning
''' frmMod's ListBox1, looks that name up in SymptomsMain and shows its Detail column.
''' </summary>
Public Class frmViewSymptomDetail

    Private Sub frmViewSymptomDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()

        'set esc button to btnclose
        Me.CancelButton = btnClose

        ReadData()
    End Sub

    Private Sub ReadData()
        ' The form must be shown with an frmMod owner. Otherwise the cast fails or fm is Nothing,
        ' and the exception is raised outside the Try below.
        Dim fm As frmMod = Owner

        Dim strSQL As String = "select ID, Detail from SymptomsMain where SymptomName='" & Replace(fm.ListBox1.Text, "'", "''") & "'"

        Try
            Dim g As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet

            ds = g.ReadData(strSQL)

            ' If several rows share the name, the last one's detail is shown. With no match the
            ' box is left as it was. A null Detail becomes empty through the concatenation.
            For Each dr As DataRow In ds.Tables(0).Rows
                txtDetail.Text = "" & dr.Item("Detail")
            Next


        Catch ex As Exception

            'error logging sub routine
            Dim el As New renveNix.ErrorLogging
            Dim mName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim sName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            el.LogError(mName, sName, ex.Message)

        End Try
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception
            'do nothing
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
