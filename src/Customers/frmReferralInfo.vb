''' <summary>
''' Shows and edits the ReferredBy value of the customer selected in frmMain. Loading fills the
''' combo with every distinct ReferredBy already stored in CustomersMain, then puts this customer's
''' current value in its text. Saving writes the combo text back to that customer's row and closes
''' the form.
''' </summary>
Public Class frmReferralInfo

    Private Sub frmReferralInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose

        SetFormProperties()
        PopulateCombos()
        ReadData()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ReadData()
        Dim DB As New renveNix.DBGetSetCustomers(PublicConnectionString)
        DB.GetInfo(frmMain.intCustomerID)

        Me.cmbReferredBy.Text = DB.ReferredBy

    End Sub

    Private Sub PopulateCombos()
        'Get Referred by
        Me.cmbReferredBy.Items.Clear()
        Try
            Dim cmd As OleDb.OleDbCommand
            Dim dr As OleDb.OleDbDataReader
            Dim connection As OleDb.OleDbConnection

            ' DISTINCT returns each referral name once. A null ReferredBy comes back as DBNull and
            ' is added as an item too.
            Dim mySelectCommand As String = "SELECT DISTINCT ReferredBy from CustomersMain order by ReferredBy"
            connection = New OleDb.OleDbConnection(PublicConnectionString)
            Using connection
                connection.Open()

                cmd = New OleDb.OleDbCommand(mySelectCommand, connection)
                dr = cmd.ExecuteReader()

                Using dr
                    While dr.Read()
                        Me.cmbReferredBy.Items.Add((dr("ReferredBy")))
                    End While
                    dr.Close()
                End Using

                connection.Close()
            End Using
        Catch ex As Exception
            Dim EL As New renveNix.ErrorLogging
            EL.LogError(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name,
                        System.Reflection.MethodInfo.GetCurrentMethod.Name,
                        ex.Message)
        End Try

    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' Blank or whitespace-only entries are rejected, but the untrimmed text is what gets
        ' saved.
        If Me.cmbReferredBy.Text.Trim = "" Then
            MsgBox("Please choose or enter a referral name.")
            Exit Sub
        End If

        Dim SQL As String

        ' Single quotes are doubled so they stay inside the SQL string literal, so Kids' Club
        ' becomes Kids'' Club.
        SQL = "Update CustomersMain SET ReferredBy='" & _
        Replace(Me.cmbReferredBy.Text, "'", "''") & "' where ID=" & frmMain.intCustomerID

        Dim RS As New renveNix.RunSql(PublicConnectionString)
        ' The second argument is built from reflection as the class and method name, here
        ' frmReferralInfo:btnSaveAndClose_Click.
        RS.RunQuery(SQL, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

        Me.Close()

    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
