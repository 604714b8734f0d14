''' <summary>
''' Builds a per-user working table named tmpMarketingEmail plus the login ID, fills it from the
''' selection query kept on frmMain, and lists the recipients so the user can remove some and then
''' email the rest. The table is the shared state: the list box, the remove button and the sending
''' loop all read it, and each list entry carries the row ID that removal uses. Load must drop
''' before it creates, and populate before it fills the list. Sending checks the body, subject and
''' settings first. It then sends one plain message per remaining row, reports the count and closes
''' the form.
''' </summary>
Public Class frmEmail
  ''' <summary>
  ''' Load resets this to False, and it becomes True once an entry with a positive ID is selected.
  ''' </summary>
  Private booGridClicked As Boolean
  ''' <summary>
  ''' ID of the most recently selected list entry; the remove handler builds its DELETE from it.
  ''' </summary>
  Private intMarketingEmailID As Integer
  ''' <summary>
  ''' Form-level query text reused by FillListBox, SendEmail and PopulateTable; CreateTable,
  ''' WriteInfo and the remove handler declare their own local strSQL instead.
  ''' </summary>
  Private strSQL As String

  Private Sub frmEmail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Text = "Marketing Email"
    SetFormProperties()
    booGridClicked = False
    Me.CancelButton = btnClose
    Dim objDropTable As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
    ' Dropping any leftover table from an earlier session keeps the CREATE TABLE that follows from
    ' failing on an existing name.
    objDropTable.PublicDropTable("tmpMarketingEmail" & PublicVars.PublicLoginID)
    CreateTable()
    PopulateTable()
    FillListBox()
  End Sub

  Private Sub SetFormProperties()
    Try
      Me.StartPosition = FormStartPosition.CenterScreen
      Me.BackColor = Color.White
      Me.FormBorderStyle = FormBorderStyle.FixedSingle
      ' The icon file is named by the app initials plus .ico; it is set last, so if it is missing
      ' the Catch still leaves the earlier properties applied.
      Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")

    Catch ex As Exception
    End Try
  End Sub

  Private Sub FillListBox()
    Dim lboitem As VDPair
    Dim row As DataRow
    Dim strAppName As String
    Dim strMethodName As String

    Me.ListBox1.Items.Clear()

    strSQL = "select * from tmpMarketingEmail" & PublicVars.PublicLoginID
    Try
      Dim objGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
      Dim ds As New DataSet

      ds = objGetData.ReadData(strSQL)

      ' Each row's ID and FullName go into a VDPair; the selection handler reads the ID back
      ' through Value.
      For Each row In ds.Tables(0).Rows
        lboitem = New VDPair(row.Item("ID"), row.Item("FullName"))
        ListBox1.Items.Add(lboitem)
      Next

    Catch ex As Exception
      ' On failure the error is logged under the assembly and method names, and the list stays as
      ' cleared above.
      Dim objLog As New renveNix.ErrorLogging
      strAppName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
      strMethodName = Reflection.MethodBase.GetCurrentMethod.Name
      objLog.LogError(strAppName, strMethodName, ex.Message)
    End Try

  End Sub

  Private Sub SendEmail()
    Dim intProgress As Integer
    Dim objEmail As New renveNix.EmailProcs(PublicVars.PublicConnectionString)

    ' A failed settings check returns at once, with no count shown and the form left open.
    If objEmail.CheckEmailSettings = False Then Exit Sub

    Dim objGetSet As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)

    objGetSet.GetInfo()

    Dim EmailAddress As String = objGetSet.EmailAddress
    Dim EmailPassword As String = objGetSet.EmailPassword
    Dim SMTPHost As String = objGetSet.SMTPHost

    strSQL = "SELECT * from tmpMarketingEmail" & PublicVars.PublicLoginID

    Try
      Dim row As DataRow
      Dim mail As System.Net.Mail.MailMessage
      Dim smtp As System.Net.Mail.SmtpClient
      Dim objGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
      Dim ds As New DataSet
      ds = objGetData.ReadData(strSQL)

      For Each row In ds.Tables(0).Rows
        mail = New System.Net.Mail.MailMessage
        ' A new client and message are built for every row and disposed after sending, so each
        ' recipient gets a separate message.
        smtp = New System.Net.Mail.SmtpClient(SMTPHost, objGetSet.EmailOutgoingPortNumber)

        Dim basicAuth As New System.Net.NetworkCredential(EmailAddress, EmailPassword)
        smtp.UseDefaultCredentials = False
        smtp.Credentials = basicAuth

        mail.To.Add(New System.Net.Mail.MailAddress("" & row.Item("Email")))
        mail.From = New System.Net.Mail.MailAddress(EmailAddress)
        mail.Subject = txtSubject.Text
        mail.Body = txtBody.Text

        mail.IsBodyHtml = "False"

        smtp.Host = SMTPHost

        smtp.Send(mail)
        mail.Dispose()
        smtp.Dispose()

        ' The count rises only after Send returns, and the Catch sits outside the loop; with 5
        ' rows and a failure on the third, the rest are skipped and the report says 2.
        intProgress = intProgress + 1
      Next
    Catch ex As Exception
      Dim strAppName As String
      Dim strMethodName As String
      Dim objLog As New renveNix.ErrorLogging
      strAppName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
      strMethodName = Reflection.MethodBase.GetCurrentMethod.Name
      objLog.LogError(strAppName, strMethodName, ex.Message)
    End Try

    ' This runs whether or not the loop failed, so the form always closes after an attempted send.
    MsgBox(intProgress & " Message(s) sent.")
    Me.Close()

  End Sub

  Private Sub CreateTable()
    Dim strSQL As String

    strSQL = "CREATE TABLE tmpMarketingEmail" & PublicVars.PublicLoginID & " ("
    ' ID is generated by the database and later serves as the list key and the DELETE target.
    strSQL = strSQL & " [ID] AUTOINCREMENT PRIMARY KEY,"
    strSQL = strSQL & "[FullName] nvarchar(100),"
    strSQL = strSQL & "[Email] nvarchar(50)"
    strSQL = strSQL & ")"

    Dim objSQL As New renveNix.RunSql(PublicVars.PublicConnectionString)
    objSQL.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.Name)

  End Sub

  Private Sub PopulateTable()
    ' The selection query must return FullName and Email columns, since each result row is copied
    ' into the working table through WriteInfo.
    strSQL = frmMain.strMarketingSelectionSQL
    MsgBox(strSQL)

    Try
      Dim objGetData As New renveNix.GetData(PublicVars.PublicConnectionString)
      Dim ds As New DataSet

      ds = objGetData.ReadData(strSQL)

      For Each row As DataRow In ds.Tables(0).Rows
        WriteInfo("" & row.Item("FullName"), _
                  "" & row.Item("Email"))
      Next
    Catch ex As Exception
      Dim strAppName As String
      Dim strMethodName As String
      Dim objLog As New renveNix.ErrorLogging
      strAppName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
      strMethodName = Reflection.MethodBase.GetCurrentMethod.Name
      objLog.LogError(strAppName, strMethodName, ex.Message)
    End Try

    Dim objUtils As New renveNix.Utils
    objUtils.PauseTime(0)

  End Sub

  Private Sub WriteInfo(ByVal FullName As String, ByVal EmailAddress As String)
    Dim strSQL As String

    strSQL = "Insert into tmpMarketingEmail" & PublicVars.PublicLoginID & " ("
    strSQL = strSQL & "FullName,"
    strSQL = strSQL & "Email"
    strSQL = strSQL & ") Values ( "
    ' Single quotes are doubled so a value such as a'b becomes 'a''b' and does not end the SQL
    ' literal.
    strSQL = strSQL & "'" & Replace(FullName, "'", "''") & "',"
    strSQL = strSQL & "'" & Replace(EmailAddress, "'", "''") & "')"

    Dim objSQL As New renveNix.RunSql(PublicVars.PublicConnectionString)
    objSQL.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.Name)
  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  Private Sub btnRemoveCustomerFromList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveCustomerFromList.Click
    Dim strSQL As String

    Dim objResult As DialogResult
    Dim strMessage As String
    strMessage = "Send message(s) to Client(s)?"
    objResult = MessageBox.Show(strMessage, "", MessageBoxButtons.YesNo)

    ' Only Yes deletes the selected row and then reloads the list from the table.
    If objResult.Equals(DialogResult.Yes) Then
      strSQL = "DELETE FROM tmpMarketingEmail" & PublicVars.PublicLoginID & " where ID=" & intMarketingEmailID
      Dim objSQL As New renveNix.RunSql(PublicVars.PublicConnectionString)
      objSQL.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.Name)

      Dim objUtils As New renveNix.Utils
      objUtils.PauseTime(0)
      FillListBox()
    End If

  End Sub

  Private Sub btnSendEMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendEMail.Click
    If PassValidations() = True Then
      Dim strMessage As String
      strMessage = MsgBox("Send message(s) to Customer(s)?", MsgBoxStyle.OkCancel)

      ' Only OK starts sending; Cancel leaves the form open with its text unchanged.
      If strMessage = vbOK Then
        SendEmail()
      End If
    End If

  End Sub

  ''' <summary>
  ''' Checks run in order: body, subject, then the stored email settings. The first failure shows
  ''' its message and returns False without running later checks.
  ''' </summary>
  Function PassValidations() As Boolean
    PassValidations = True

    If Me.txtBody.Text.Trim = String.Empty Then
      PassValidations = False
      MsgBox("Invalid Message Body.")
      Exit Function
    End If

    If Me.txtSubject.Text.Trim = String.Empty Then
      PassValidations = False
      MsgBox("Invalid Message Subject.")
      Exit Function
    End If

    Dim objGet As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
    If objGet.PassEmailSettingsCheck = False Then
      PassValidations = False
      MsgBox("Invalid Email Settings.")
      Exit Function
    End If

  End Function

  Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
    Try
      ' An item that cannot be cast to VDPair throws, and the empty Catch keeps the previous ID.
      intMarketingEmailID = CType(ListBox1.SelectedItem, VDPair).Value
      If intMarketingEmailID > 0 Then

        booGridClicked = True
      End If
    Catch ex As Exception

    End Try
  End Sub

End Class
