' Runs a manual software activation dialog that shows a customer code and checks a typed
' activation code against it. On load, the customer code comes from the decrypted E2 setting or
' the business-name setting, and the box is locked once a value exists. Leaving the customer code
' box saves the trimmed value through two settings classes. Activate validates both codes and, on
' success, records an ownership type and the code.
Option Explicit On
Option Strict On

Public Class frmActivationsManual

	Private strEncrBusName As String
	Private TranslateDates As New renveNix.TranslateDates
	Private NcryptDcrypt As New renveNix.NcryptDcrypt

	Private Property ConnectionString As String
	Private Property AppInitials As String
	Private Property VersionYear As String
	Private Property AppEnumID As Integer

	''' <summary>
	''' The settings and activation calls below read the connection string, initials, version year
	''' and enumerated ID kept here.
	''' </summary>
	Sub New(classConnectionString As String, classAppInitials As String, classVersionYear As String, classAppEnumID As Integer)
		InitializeComponent()
		ConnectionString = classConnectionString
		AppInitials = classAppInitials
		VersionYear = classVersionYear
		AppEnumID = classAppEnumID
	End Sub

	Private Sub frmActivationsManual_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

		txtActivationCode.Text = String.Empty

		PopulateInstructions()
		GetBusinessName()

		' With no stored code, the box stays editable. With a code found, it is disabled, and a
		' disabled box cannot take focus, so its LostFocus save no longer runs.
		If txtCustomerCode.Text.Trim = String.Empty Then
			txtCustomerCode.Enabled = True
			MsgBox("Please enter your Business Name.")
		Else
			txtCustomerCode.Enabled = False
		End If

		SetFormProperties()

		' Repeats the customer code in message boxes only when one was found.
		If txtCustomerCode.Text.Trim <> String.Empty Then
			WhatIsMyCustomerCode()
		End If

	End Sub

	Private Sub SetFormProperties()
		Try
			StartPosition = FormStartPosition.CenterScreen
			MaximizeBox = False
			MinimizeBox = False
			BackColor = Color.White
			FormBorderStyle = FormBorderStyle.FixedSingle
			' The icon file name is built from the initials and resolved against the working
			' directory. A missing file throws, the exception is swallowed, and the properties set
			' above stay applied.
			Icon = New Icon(AppInitials & ".ico")
		Catch ex As Exception
		End Try
	End Sub

	Private Sub txtBusinessName_LostFocus()
		txtCustomerCode.Text = Trim(txtCustomerCode.Text)

		Dim s As String = "Make sure you have entered your correct Business Name!! Once the Business Name is set, it cannot be changed!!"

		MsgBox(s)
	End Sub

	Private Sub txtUnlockCode_LostFocus()
		txtActivationCode.Text = Trim(txtActivationCode.Text)
		txtActivationCode.Text = Replace(txtActivationCode.Text, " ", "")
		txtActivationCode.Text = LCase(txtActivationCode.Text)
	End Sub

	Private Sub GetBusinessName()

		Dim classDBGetSetSettings As New renveNix.DBGetSetSettings(ConnectionString)
		Dim classDBGetSetSettings2 As New renveNix.DBGetSetSettings2(ConnectionString)

		' Prefers the decrypted E2 value. When that is an empty string, the business name setting
		' is used instead and written under E2.
		txtCustomerCode.Text = NcryptDcrypt.BusDcrypt(classDBGetSetSettings2.E2)
		If txtCustomerCode.Text = String.Empty Then
			txtCustomerCode.Text = classDBGetSetSettings.BusinessName
			classDBGetSetSettings2.WriteItem("E2", txtCustomerCode.Text)
		End If

	End Sub

	Private Sub PopulateInstructions()
		Dim s As String = "Once you have purchased your software, you are required to Register/Activate it." & vbCrLf & vbCrLf

		s = "To Activate:" & vbCrLf & vbCrLf
		s = s & "1. Your Customer Code is CASE SENSITIVE." & vbCrLf
		s = s & "2.  CAREFULLY write down the Customer Code.  Include all characters-even dashes, capitals and spaces-this is all a part of your Customer Code." & vbCrLf
		s = s & "**IF THE CUSTOMER CODE YOU GIVE US DOES NOT *EXACTLY* MATCH THE CUSTOMER CODE BELOW, THE ACTIVATION CODE WE GENERATE FOR YOU WILL NOT WORK!**" & vbCrLf
		s = s & "3.  Go to a computer that has internet access and login to http://activations.vendor.example" & vbCrLf
		s = s & "4.  In most cases, you will receive your Activation Code immediately.  Once you receive it, enter the Activation Code below." & vbCrLf
		s = s & "5.  Click the Activate button."

		lblInstructions.Text = s
	End Sub

	Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click

		Dim classActivation As New renveNix.ActivationChecks()
		Dim classApplicationIdentifier As New renveNix.ApplicationIdentity

		Dim classSetSetting2 As New renveNix.DBGetSetSettings2(ConnectionString)

		' Val reads the text as a number. It skips spaces and stops at the first non-numeric
		' character, so "0012 34" becomes "1234" and "12a3" becomes "12".
		If classActivation.IsValidActivationCode(AppEnumID,
												 VersionYear,
												 txtCustomerCode.Text,
												 CStr(Val(txtActivationCode.Text))) = True Then
			' Validation used the enumerated ID, while the ownership lookup and the stored record
			' use an ID derived from the initials.
			Dim appID As Integer = classApplicationIdentifier.AppInitialsToAppID(AppInitials)
			Dim ownType As String = classActivation.GetOwnType(appID,
															   VersionYear,
															   txtCustomerCode.Text,
															   CStr(Val(txtActivationCode.Text)))
			' Stores the activation text as typed and trimmed, not its numeric form.
			classActivation.WriteActivationData(appID, ownType, txtActivationCode.Text, ConnectionString)

			MsgBox("Activation Successful.")
		Else
			MsgBox("Invalid Activation Code, please re-enter.")
		End If

	End Sub

	Private Sub btnCopyToClipBoard_Click(sender As System.Object, e As System.EventArgs) Handles btnCopyToClipBoard.Click
		' Blank or whitespace codes do nothing, which also keeps SetText from receiving an empty
		' string, which it rejects.
		If txtCustomerCode.Text.Trim = String.Empty Then
		Else
			Clipboard.Clear()
			Clipboard.SetText(txtCustomerCode.Text)
			Dim s As String = "Customer Code copied to clipboard."
			MsgBox(s)
		End If

	End Sub

	Private Sub btnWhatIsMyCustomerCode_Click(sender As System.Object, e As System.EventArgs) Handles btnWhatIsMyCustomerCode.Click
		WhatIsMyCustomerCode()
	End Sub

	''' <summary>
	''' Shows three modal boxes in turn, with the code before and after the warning.
	''' </summary>
	Private Sub WhatIsMyCustomerCode()
		Dim s As String = "Your Customer Code is: " & txtCustomerCode.Text
		MsgBox(s)

		s = "In order to receive the correct Activation code you must provide us with the correct Customer Code. " & _
			"You will be unable to activate the software if you do not send us the correct Customer Code."
		MsgBox(s)

		s = "Again, your Customer Code is: " & txtCustomerCode.Text
		MsgBox(s)

	End Sub

	Private Sub txtRegInfo_TextChanged(sender As System.Object, e As System.EventArgs)
	End Sub

	Private Sub txtCustomerCode_LostFocus(sender As Object, e As EventArgs) Handles txtCustomerCode.LostFocus

		' Trimming first keeps outer spaces out of both stored copies, which are rewritten on
		' every focus loss.
		txtCustomerCode.Text = txtCustomerCode.Text.Trim

		Dim classSetSetting As New renveNix.DBGetSetSettings(ConnectionString)
		classSetSetting.WriteBusinessName(txtCustomerCode.Text)

		Dim classActivation As New renveNix.ActivationProcs2(ConnectionString)
		classActivation.WriteBusinessName(txtCustomerCode.Text)

	End Sub

	Private Sub txtActivationCode_LostFocus(sender As Object, e As EventArgs) Handles txtActivationCode.LostFocus

		' Only outer spaces are removed. Inner spaces stay, but Val skips them during activation.
		txtActivationCode.Text = txtActivationCode.Text.Trim

	End Sub

	Private Sub txtActivationCode_TextChanged(sender As Object, e As EventArgs) Handles txtActivationCode.TextChanged

	End Sub

	Private Sub txtCustomerCode_TextChanged(sender As Object, e As EventArgs) Handles txtCustomerCode.TextChanged

	End Sub

End Class
