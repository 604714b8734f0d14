' Runs the instant activation screen for purchased software, in two steps: the user first
' validates a purchase email address, then enters a business name and activates. Load restores
' earlier progress: a stored encrypted email (setting XT6) skips the email step, and a stored
' business name is filled in and locked. btnActivate_Click looks up the customer, checks the
' activation count and lock-out flag, then hands the customer ID to ActivateTheApp. ActivateTheApp
' builds an activation code from the app ID, version year, business name and ownership type,
' writes it and logs the success. Closing the form always saves the business name.
Imports System.Text.RegularExpressions

Public Class frmActivationsInstant
  Private strLD1 As String
  Private strLD2 As String
  Private strXT2 As String
  Private intValidationAttempts As Integer
  Private NcryptDcrypt As New renveNix.NcryptDcrypt
  Private FormattingProcs As New renveNix.FormattingProcs

  ''' <summary>
  ''' CInt on the version year throws if the string is not numeric, so the form cannot be built with
  ''' a bad year.
  ''' </summary>
  Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, _
  ByVal classAppEnumID As Integer, ByVal classVersionYear As String)
    MyBase.New()
    InitializeComponent()
    ConnectionString = classConnectionString
    AppInitials = classAppInitials
    AppEnumID = classAppEnumID
    VersionYear = CInt(classVersionYear)
  End Sub
  ''' <summary>
  ''' Runs on every close, even after a failed activation or with an empty box, so whatever text is
  ''' in the business name box overwrites both stored copies.
  ''' </summary>
  Private Sub frmActivationsInstant_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyClass.FormClosing
    'quick protection
    Dim oActivation As New renveNix.ActivationProcs2(ConnectionString)
    oActivation.WriteBusinessName(txtCustomerCode.Text)

    Dim oDBGetSetSettings As New renveNix.DBGetSetSettings(ConnectionString)
    oDBGetSetSettings.WriteBusinessName(txtCustomerCode.Text)

  End Sub

  Private Sub frmActivationsInstant_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.Load
    Me.CancelButton = btnClose

    'setup the screen to allow the user to enter the text into the text boxes.
    grpInstructions.Visible = True
    grpBusinessName.Visible = True
    grpBusinessName.Visible = False
    ClearFields()
    ' The counter starts at 1, not 0, so the limit check in btnValidateEmail_Click allows five
    ' server lookups per session: after the fifth failed lookup the counter is 6.
    intValidationAttempts = 1
    LoadSettings2()

    Dim oDBGetSetSettings As New renveNix.DBGetSetSettings2(ConnectionString)
    ' XT6 holds the encrypted email saved by btnValidateEmail_Click. If it decrypts to text, the
    ' email was validated in an earlier session, so that step is locked and the business name
    ' group is shown.
    txtEmailAddress.Text = NcryptDcrypt.Dcrypt(oDBGetSetSettings.XT6)

    If txtEmailAddress.Text <> String.Empty Then
      txtEmailAddress.Enabled = False
      btnValidateEmail.Enabled = False
      grpBusinessName.Visible = True
    End If

    Dim oActivation As New renveNix.ActivationProcs2(ConnectionString)
    txtCustomerCode.Text = oActivation.GetBusinessName()
    ' Once a business name is stored it is locked, so the name used for the activation code cannot
    ' change between sessions.
    If txtCustomerCode.Text.Trim = String.Empty Then
      txtCustomerCode.Enabled = True
    Else
      txtCustomerCode.Enabled = False
    End If
    PopulateInstructions()

    'Sets the backcolor ton white, fixed singel and no box etc.
    SetFormProperties()
  End Sub
  ''' <summary>
  ''' Errors are swallowed. The icon is set last, so a missing file named from AppInitials plus
  ''' ".ico" in the working directory only leaves the default icon.
  ''' </summary>
  Private Sub SetFormProperties()
    Try
      Me.StartPosition = FormStartPosition.CenterScreen  'puts the screen in the middle
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.BackColor = Color.White
      Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
      Me.Icon = New System.Drawing.Icon(AppInitials & ".ico")
    Catch ex As Exception

    End Try
  End Sub
  Private Sub PopulateInstructions()
    lblMsg.Text = "Use this form to Instantly Activate your Purchased Software." & vbCrLf
    lblMsg.Text &= "Only use this form if you have Purchased this software." & vbCrLf
    lblMsg.Text &= "Do not use this form if you are Demoing this software." & vbCrLf
    lblMsg.Text &= "If you are unable to Instantly Activate, use Manual Activation."
  End Sub
  ''' <summary>
  ''' Caches three settings values from DBGetSetSettings2 into the form's fields.
  ''' </summary>
  Private Sub LoadSettings2()
    Dim ODBGetSetSettings2 As New renveNix.DBGetSetSettings2(ConnectionString)
    strLD1 = ODBGetSetSettings2.LD1
    strLD2 = ODBGetSetSettings2.LD2
    strXT2 = ODBGetSetSettings2.XT2

  End Sub

  '****************************************************************
  '****************************************************************
  '****************************************************************
  '***** Begin Tailor Activation Points for your Calculator *******
  '****************************************************************
  '****************************************************************
  '****************************************************************

  Private FrmConnectionString As String
  Private FrmAppInitials As String
  Private FrmAppEnumID As Integer
  Private FrmVersionYear As Integer
  Private Property ConnectionString() As String
    Get 
      Return FrmConnectionString
    End Get
    Set(ByVal Value As String) 
      FrmConnectionString = Value
    End Set
  End Property
  Private Property AppInitials() As String
    Get
      Return FrmAppInitials
    End Get
    Set(ByVal Value As String)
      FrmAppInitials = Value
    End Set
  End Property
  Private Property AppEnumID() As Integer
    Get
      Return FrmAppEnumID
    End Get
    Set(ByVal Value As Integer)
      FrmAppEnumID = Value
    End Set
  End Property

  Private Property VersionYear() As Integer
    Get
      Return FrmVersionYear
    End Get
    Set(ByVal Value As Integer)
      FrmVersionYear = Value
    End Set
  End Property

  Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
    If txtCustomerCode.Text.Trim = String.Empty Then
      MsgBox("Invalid Business Name.")
      Return
    End If
    ' GetCustomerInfo must run first, because it fills CustomerID and LockOut on this object,
    ' which the next lines read.
    Dim oActRecord As New renveNix.ActivationInstantProcs(ConnectionString)
    oActRecord.GetCustomerInfo(txtEmailAddress.Text, CStr(AppEnumID))

    ' Stops when three or more successful activations are already logged for this customer and
    ' app. For example, a count of 2 still goes through.
    If oActRecord.GetSuccessfulActivations(oActRecord.CustomerID, AppEnumID) > 2 Then
      MsgBox("Too many Instant Activation attempts. Please contact Support.")
      Return
    End If
    If oActRecord.LockOut = True Then
      oActRecord.LockItDown()
    Else
      ActivateTheApp(oActRecord.CustomerID)
    End If
  End Sub
  ''' <summary>
  ''' The ownership type is fetched once and used both to compute the code and to write it, so the
  ''' two always agree. The success is logged only after WriteActivationData returns and the message
  ''' is shown.
  ''' </summary>
  Private Sub ActivateTheApp(ByVal customerID As Integer)
    'create the needed objects
    Dim oSYSAFENTools As New renveNix.ActivationChecks
    Dim oActivationProcs As New renveNix.ApplicationIdentity
    Dim oActLogicRecord As New renveNix.ActivationInstantProcs(ConnectionString)

    Dim intActivationCode As Integer = 0
    Dim strOwnType As String = oSYSAFENTools.PullOnlineOwnType(customerID)
    intActivationCode = oSYSAFENTools.GetActivationCode(AppEnumID, CStr(VersionYear), txtCustomerCode.Text, strOwnType)

    oSYSAFENTools.WriteActivationData(AppEnumID, strOwnType, CStr(intActivationCode), ConnectionString)
    MsgBox("Activation Successful.")
    oActLogicRecord.LogSuccessfullActivation(customerID, AppEnumID)
  End Sub
  Private Sub btnValidateEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidateEmail.Click
    Dim strMsg As String
    ' Blank input and badly formed addresses return before the counter is incremented, so only
    ' server lookups count toward the limit.
    If txtEmailAddress.Text.Trim = String.Empty Then
      MsgBox("Please enter a valid email address.")
      Return
    ElseIf IsValidEmail(txtEmailAddress.Text) = False Then
      MsgBox("Please enter a valid email address.")
      Return
    End If

    intValidationAttempts = intValidationAttempts + 1
    'create the needed objects
    Dim oSYSAFENTools As New renveNix.ActivationInstantProcs(ConnectionString)
    Dim oDBGetSetSettings As New renveNix.DBGetSetSettings2(ConnectionString)
    ' On success the address is stored encrypted under XT6. That is what lets a later Load skip
    ' this step.
    If oSYSAFENTools.ValidPurchaseEmail(txtEmailAddress.Text) = True Then
      grpBusinessName.Enabled = True
      oDBGetSetSettings.WriteItem("XT6", NcryptDcrypt.Ncrypt(txtEmailAddress.Text))
      MsgBox("Purchase Email Address Validated.")
      txtEmailAddress.Enabled = False
      grpBusinessName.Visible = True
    Else
      'display a new message
      MsgBox("This Email Address is not found in our database as a purchase email address." & vbCrLf & _
               "Please enter the email address you used to purchase this software.")
      ' Clears the box after a failed lookup, so the next attempt starts from empty.
      txtEmailAddress.Text = String.Empty
      'If the user has entered the email address more than 5 times we will force it to quit 
      If intValidationAttempts > 5 Then
        strMsg = "Allowed number of attempts this session has been reached." & vbCrLf
        strMsg &= "Click the Close button to continue."
        MsgBox("Allowed number of attempts this session has been reached.")
        ' Disabling both groups ends email validation and activation for this session; Close stays
        ' usable.
        grpEmailAddress.Enabled = False
        grpBusinessName.Enabled = False
      End If
    End If

  End Sub

  Private Sub txtEmailAddress_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmailAddress.LostFocus
    ' Lowercasing matters because IsValidEmail only accepts lowercase letters.
    txtEmailAddress.Text = LCase(txtEmailAddress.Text.Trim)

  End Sub
  Private Sub ClearFields()
    txtEmailAddress.Text = String.Empty
    txtCustomerCode.Text = String.Empty
  End Sub
  Public Function GetHostName() As String
    Dim strHostName As String = ""
    strHostName = System.Net.Dns.GetHostName
    Return strHostName
  End Function
  ''' <summary>
  ''' Returns the first entry in the host's address list, whatever address family it is.
  ''' </summary>
  Private Function GetIPAddresss() As String
    Dim strIPAddress As String
    Dim strHostName As String = GetHostName()

    strIPAddress = ""
    strIPAddress = System.Net.Dns.GetHostEntry(strHostName).AddressList(0).ToString()
    Return strIPAddress
  End Function
  Public Function IsValidEmail(ByVal EmailAddress As String) As Boolean
    Static m_Expression As Regex = _
    New Regex("^[_a-z0-9-]+(.[a-z0-9-]+)@[a-z0-9-]+(.[a-z0-9-]+)*(.[a-z]{2,4})$")
    Return m_Expression.IsMatch(EmailAddress)
  End Function
  Private Sub txtEmailAddress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmailAddress.TextChanged

  End Sub

  Private Sub txtCustomerCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustomerCode.LostFocus
    ' Normalizes the business name on focus loss, so the value passed to GetActivationCode and
    ' saved on close is the formatted text whenever the box has lost focus first.
    Me.txtCustomerCode.Text = CStr(FormattingProcs.FormatBusinessName(txtCustomerCode.Text))
  End Sub
  Private Sub txtCustomerCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustomerCode.TextChanged

  End Sub

End Class
