Public Class frmNotes

    ''' <summary>
    ''' Shared by ReadData and WriteData; each one rebuilds the whole SQL string before using it.
    ''' </summary>
    Dim strSQL As String

    Private Sub frmNotes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ClearFields runs before ReadData because ReadData only ever sets the checkbox to True,
        ' so the unchecked state must already be in place.
        SetFormProperties()
        Me.CancelButton = Me.btnClose
        ClearFields()
        ReadData()
        ' The admin login skips the rights check, so the save button keeps its designer
        ' default of enabled.
        If PublicLoginID <> "admin" Then
            ValidateSecurity()
        End If

    End Sub

    Private Sub SetFormProperties()
        'default form params

        Try
            With Me
                .StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                .MaximizeBox = False
                .MinimizeBox = False
                .BackColor = System.Drawing.Color.White
                .FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                ' The icon is set last, so if the file named from PublicAppInitials plus ".ico"
                ' cannot be loaded, the error is swallowed and only the icon is lost.
                .Icon = New Icon(PublicAppInitials & ".ico")
            End With
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ClearFields()
        Me.chkPrintNotes.Checked = False
        Me.txtNotes.Text = ""
    End Sub

    Private Sub ValidateSecurity()

        Dim mysec As New renveNix.Security(PublicConnectionString)

        ' Save stays enabled only when the current order type matches a screen the user may
        ' modify; any other order type disables it.
        If PublicOrderType = renveNix.Enums.OrderTypes.Estimate And mysec.AllowModify("Estimates", PublicLoginID) Then
            Me.btnSaveAndClose.Enabled = True
        ElseIf PublicOrderType = renveNix.Enums.OrderTypes.Invoice And mysec.AllowModify("Invoices", PublicLoginID) Then
            Me.btnSaveAndClose.Enabled = True
        Else
            Me.btnSaveAndClose.Enabled = False
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'cleanup and close
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click

        ' An empty box ends the save without touching the database.
        If Me.txtNotes.Text = "" Then
            MsgBox("No notes entered.")
            Exit Sub
        End If

        WriteData()
        Dim frm As New frmMod
        ' Hands the saved text to frmMod so that form can show the notes without reading them
        ' back.
        frmMod.Notes = Me.txtNotes.Text
        Me.Close()

    End Sub

    Private Sub WriteData()

        ' The checkbox is stored as 1 or 0.
        Dim iPrintNotes As Integer = 0

        If Me.chkPrintNotes.Checked = True Then
            iPrintNotes = 1
        End If

        strSQL = "Update OrdersMain SET "
        strSQL = strSQL & "PrintNotes=" & iPrintNotes & ","
        ' Single quotes are doubled so that notes such as it's become it''s and do not end the SQL
        ' literal.
        strSQL = strSQL & "Notes='" & Replace(Me.txtNotes.Text, "'", "''") & "'"
        strSQL = strSQL & "where ID=" & frmMain.intOrderID

        Dim sysafen As New renveNix.RunSql(PublicConnectionString)
        sysafen.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

    Private Sub ReadData()

        strSQL = "select Notes, PrintNotes from OrdersMain where ID =" & frmMain.intOrderID

        Try

            Dim sysafen As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = sysafen.ReadData(strSQL)

            ' If more than one row came back, the values from the last row would remain in the
            ' fields.
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Prefixing with an empty string turns a DBNull Notes value into an empty string.
                Me.txtNotes.Text = "" & dr("Notes")
                If Not IsDBNull(dr("PrintNotes")) Then
                    If dr("PrintNotes") = True Then
                        Me.chkPrintNotes.Checked = True
                    End If
                End If
            Next


        Catch ex As Exception
            ' Load errors are only logged, so the form opens with the cleared fields.
            Dim myAsm, MyType As String
            Dim sysafenEL As New renveNix.ErrorLogging
            myAsm = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            MyType = Reflection.MethodBase.GetCurrentMethod.Name
            sysafenEL.LogError(myAsm, MyType, ex.Message)
        End Try

    End Sub

    Private Sub txtNotes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.LostFocus
        ' Trimming also turns whitespace-only notes into an empty string, which the save check
        ' then rejects.
        Me.txtNotes.Text = Trim(Me.txtNotes.Text)

    End Sub
    Private Sub txtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged

    End Sub
End Class
