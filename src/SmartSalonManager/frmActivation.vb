' Shows a form where the user reads their customer code (the business name) and enters an
' activation code to activate the program. On load it localizes the captions, reads stored
' settings and the business name, then fills in the registration text and shows the customer code
' in message boxes. The Activate button passes both text boxes to
' ActivationProcs.PerformActivation and reports the Boolean result. ActivateProcedure writes the
' encrypted version type, unlock code and business name back to the settings store and closes the
' form. Fields such as strBusName and strCustomerCode carry state from the load steps to the
' handlers.
Partial Public Class frmActivation
    Dim strSQL
    Dim strBusName As String
    Dim strCustomerCode As String
    Dim strEncrKeyCode As String
    Dim strEncrBusName As String
    Dim strTransExpireDate As String
    Dim strLabel1Text As String
    Dim strCDSerialNumber As String
    Public strActivationCode As String
    Public strVersionType As String
    Dim booPassValidation As Boolean
    Dim booFirstRun As Boolean
    Dim booShowBusNameTextBox As Boolean
    Dim strAppType As String
    Dim strInternetActivationCode As String
    Dim strExpireDate As String
    Dim booActivationAttemptsTableWritten As Boolean
    Dim TranslateDates As New renveNix.TranslateDates
    Dim strLD2 As String
    Dim strLD1 As String
    Dim strXT2 As String
    Dim NcryptDcrypt As New renveNix.NcryptDcrypt
    Dim DBGetSet As New DBGetSet
    Dim ActivationProcs As New ActivationProcs


    ''' <summary>
    ''' GetBusinessName must run before strCustomerCode and the text box are set from strBusName,
    ''' because PopulateLblRegInfo and WhatIsMyCustomerCode both read those fields afterwards.
    ''' </summary>
    Private Sub frmActivation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeCulture()
        Me.Text = rm.GetString("482")
        SetUIChanges()
        txtActivationCode.Text = ""
        PopulateInstructions()
        LoadSettings2()
        GetBusinessName()
        ' The customer code box is editable only when no business name was found, so a stored name
        ' cannot be retyped here. This test is exact while the warning below trims, so a name of
        ' only spaces leaves the box locked and still shows message 866.
        If strBusName = "" Then
            txtCustomerCode.Enabled = True
        Else
            txtCustomerCode.Enabled = False
        End If

        If Trim(strBusName) = "" Then
            MsgBox(rm.GetString("866"))
        End If
        strCustomerCode = strBusName
        txtCustomerCode.Text = strBusName
        PopulateLblRegInfo()
        WhatIsMyCustomerCode()
        SetFormProperties()

    End Sub

    Private Sub SetFormProperties()
        ' Loading ss.ico from the working directory throws if the file is missing. The empty Catch
        ' lets the form open anyway, and the properties already set above it stay applied.
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Me.Icon = New Icon("ss.ico")
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub SetUIChanges()
        Me.lblActivationCode.Text = rm.GetString("484")
        Me.lblCustomerCodeBusinessName.Text = rm.GetString("483")
        Me.btnActivate.Text = rm.GetString("485")
        Me.btnClose.Text = rm.GetString("3")
        Me.btnCopyToClipBoard.Text = rm.GetString("486")
        Me.btnWhatIsMyCustomerCode.Text = rm.GetString("487")
    End Sub

    ''' <summary>
    ''' The three values are kept as read, with no decryption here.
    ''' </summary>
    Private Sub LoadSettings2()
        strLD1 = DBGetSet.GetSettings2("LD1")
        strLD2 = DBGetSet.GetSettings2("LD2")
        strXT2 = DBGetSet.GetSettings2("XT2")
    End Sub

    Private Sub PopulateLblRegInfo()
        Dim RegInfo As String
        Dim FileVer As FileVersionInfo
        FileVer = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        ' For file version major 3 and build 120, the first line is resource 460, " 3 ", resource
        ' 911, then "120" with no space before it. The second line is resource 912, a space and
        ' the customer code.
        RegInfo = rm.GetString("460") & " " & FileVer.FileMajorPart & " " & rm.GetString("911") & _
        FileVer.FileBuildPart & vbCrLf
        RegInfo = RegInfo & rm.GetString("912") & " " & strCustomerCode
        FileVer = Nothing
        txtRegInfo.Text = RegInfo
    End Sub

    ''' <summary>
    ''' After trimming and showing message 913, the box text becomes strCustomerCode and the
    ''' registration text is rebuilt so it shows the new code.
    ''' </summary>
    Private Sub txtBusinessName_LostFocus()
        txtCustomerCode.Text = Trim(txtCustomerCode.Text)
        Dim strMessage As String
        strMessage = rm.GetString("913")
        MsgBox(strMessage)
        strCustomerCode = txtCustomerCode.Text
        PopulateLblRegInfo()
    End Sub

    ''' <summary>
    ''' The entered code is normalized: trimmed, every space removed and lowercased, so " Ab 12 "
    ''' becomes "ab12".
    ''' </summary>
    Private Sub txtUnlockCode_LostFocus()
        txtActivationCode.Text = Trim(txtActivationCode.Text)
        txtActivationCode.Text = Replace(txtActivationCode.Text, " ", "") 'remove any spaces
        txtActivationCode.Text = LCase(txtActivationCode.Text)

    End Sub

    Private Sub GetBusinessName()
        ' The encrypted E2 setting wins. The plain SettingsMain BusinessName value is used only
        ' when decrypting E2 gives an empty string. WriteBusNameToDB writes both.
        strBusName = NcryptDcrypt.BusDcrypt(DBGetSet.GetSettings2("E2"))
        If strBusName = "" Then
            strBusName = DBGetSet.GetStringSetting("SettingsMain", "BusinessName")
        End If

    End Sub

    Private Sub GetLocalAppType()
        PublicVars.strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        ' The stored LD2 value is decrypted into strAppType.
        strAppType = NcryptDcrypt.Dcrypt(DBGetSet.GetSettings2("LD2"))
    End Sub

    Private Sub ActivateProcedure(ByVal strActivateProcVar)
        PublicVars.strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        Try
            ' Every value is encrypted with Ncrypt before it is written, and the same argument
            ' goes to LD2 and UC. If any step throws, message 829 appears and the form stays open,
            ' but the writes made before the failure remain.
            DBGetSet.WriteSettings2("LD2", NcryptDcrypt.Ncrypt(strActivateProcVar))
            strVersionType = CType(strActivateProcVar, String)
            DBGetSet.WriteSettings2("UC", NcryptDcrypt.Ncrypt(strActivateProcVar)) 'write Unlock Code 

            DBGetSet.WriteSettings2("XT3", NcryptDcrypt.Ncrypt("empty")) 'clear expiredate key
            WriteBusNameToDB()

            DBGetSet.WriteSettings2("XT4", NcryptDcrypt.Ncrypt(strVersionType))

            ' SetupFormGoodReg runs only when the tools-splash flag is set.
            If PublicVars.booPublicFromToolsSplash = True Then
                ActivationProcs.SetupFormGoodReg()
            End If

            Me.Close()
        Catch ex As Exception
            MsgBox(rm.GetString("829"))
        End Try
    End Sub

    Private Sub WriteBusNameToDB()
        PublicVars.strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        ' The trimmed box text is stored twice, encrypted under E2 and plain under
        ' SettingsMain/BusinessName. These match the two sources GetBusinessName reads.
        strBusName = txtCustomerCode.Text.Trim
        DBGetSet.WriteSettings2("E2", NcryptDcrypt.BusNcrypt(txtCustomerCode.Text.Trim))
        DBGetSet.WriteTextSetting("SettingsMain", "BusinessName", txtCustomerCode.Text.Trim)
    End Sub

    Private Sub PopulateInstructions()
        Dim strMessage = rm.GetString("914") & vbCrLf & vbCrLf

        strMessage = "To Activate:" & vbCrLf & vbCrLf
        strMessage = strMessage & "1. Your Customer Code is CASE SENSITIVE." & vbCrLf
        strMessage = strMessage & "2.  CAREFULLY write down the Customer Code.  Include all characters-even dashes, capitals and spaces-this is all a part of your Customer Code.  **IF THE CUSTOMER CODE YOU GIVE US DOES NOT *EXACTLY* MATCH THE CUSTOMER CODE BELOW, THE ACTIVATION CODE WE GENERATE FOR YOU WILL NOT WORK!**" & vbCrLf
        strMessage = strMessage & "3.  Go to a computer that has internet access and login to http://activations.example" & vbCrLf
        strMessage = strMessage & "4.  In most cases, you will receive your Activation Code immediately.  Once you receive it, enter the Activation Code below." & vbCrLf
        strMessage = strMessage & "5.  Click the Activate button."


        Me.lblInstructions.Text = strMessage
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Dim strMsg As String
        GetLocalAppType()
        ' The form stays open whatever PerformActivation returns. Only its Boolean decides which
        ' message is shown.
        If ActivationProcs.PerformActivation(txtCustomerCode.Text, txtActivationCode.Text) = False Then
            strMsg = "Invalid Activation Code, please re-enter."
            MsgBox(strMsg, MsgBoxStyle.Exclamation)
        Else
            strMsg = "Activation Successful."
            MsgBox(strMsg)
        End If
    End Sub

    Private Sub btnCopyToClipBoard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyToClipBoard.Click
        ' The untrimmed text is copied, so spaces the instructions count as part of the code are
        ' kept. A blank or all-space box copies nothing.
        If txtCustomerCode.Text.Trim <> "" Then
            Clipboard.Clear()
            Clipboard.SetText(txtCustomerCode.Text)
            MsgBox(rm.GetString("935"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")
        End If
    End Sub

    Private Sub btnWhatIsMyCustomerCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWhatIsMyCustomerCode.Click
        WhatIsMyCustomerCode()
    End Sub

    Private Sub WhatIsMyCustomerCode()
        ' strBusName is shown, not the text box, so text typed into the box does not appear here.
        ' The code is shown twice, with warning 921 between the two boxes.
        MsgBox("Your Customer Code is: " & strBusName)
        MsgBox(rm.GetString("921"), MsgBoxStyle.Exclamation, "")
        MsgBox("Again, your Customer Code is: " & strBusName)
    End Sub

    Private Sub txtRegInfo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegInfo.TextChanged

    End Sub
End Class
