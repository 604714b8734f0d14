' Groups small helpers: localized message boxes for disabled features, and shell launches of URLs
' and files that show a message instead of throwing. It also reads a file from the startup folder
' and hands out document numbers from SettingsMain. GetOrderNumber reads the current number and
' then calls IncrementOrderNumber to store the next one.
Imports System.IO

Public Class UtilProcs

    Public Sub ExpressVersion()
        MsgBox(rm.GetString("670"))
    End Sub

    Public Sub LiteVersionPictureDisabled()
        MsgBox(rm.GetString("670"))
    End Sub


    Public Sub ContactTechSupport()
        DisplayURL("http://support.vendor.example")
    End Sub

    Public Sub ShowManual()
        RunExternalProgram("Manual.pdf")
    End Sub

    Public Sub DisplayURL(ByVal URL As String)

        Try
            ' Process.Start passes the string to the shell, which opens it with its default
            ' handler. Any exception becomes a localized message.
            System.Diagnostics.Process.Start(URL)
        Catch
            MsgBox(rm.GetString("672"))
        End Try

    End Sub

    Public Sub RunExternalProgram(ByVal FileName As String)

        Try
            System.Diagnostics.Process.Start(FileName)
        Catch
            MsgBox(rm.GetString("673"))
        End Try

    End Sub

    Public Sub ThisFeatureDisabledInExpressVersion()

        MsgBox(rm.GetString("670"))

    End Sub

    Public Function ConnectToSQLCeDB()
        Dim myResult As Object
        Dim AuthCode As String
        myResult = True

        ' Reads the whole file from the application's own folder.
        AuthCode = File.ReadAllText(Application.StartupPath & "\zoe.frq")
        If AuthCode = True Then myResult = False ' TRIAL VERSION IF CAN READ FILE AND GET INFO

        Return myResult

    End Function
     Public Function GetOrderNumber(ByVal OrderType As String) As Long

        Dim myNumberSettings As New DBGetSet
        Dim myUtils As New UtilProcs
        Dim myNumber As Long

        ' An unrecognized order type skips every branch, returns 0 and writes nothing.
        myNumber = 0

        If OrderType = "Estimate" Then
            myNumber = myNumberSettings.GetNumberSetting("SettingsMain", "CurrentEstimateNumber")
            ' Returns the stored value and saves the next one. For example, a stored 1005 yields
            ' 1005 and leaves 1006 for the next call.
            Call IncrementOrderNumber("CurrentEstimateNumber", myNumber + 1)

        ElseIf OrderType = "Repair Order" Then
            myNumber = myNumberSettings.GetNumberSetting("SettingsMain", "CurrentRepairOrderNumber")
            Call IncrementOrderNumber("CurrentRepairOrderNumber", myNumber + 1)

        ElseIf OrderType = "Invoice" Then
            myNumber = myNumberSettings.GetNumberSetting("SettingsMain", "CurrentInvoiceNumber")
            Call IncrementOrderNumber("CurrentInvoiceNumber", myNumber + 1)

        ElseIf OrderType = "PurchaseOrder" Then
            myNumber = myNumberSettings.GetNumberSetting("SettingsMain", "CurrentPurchaseOrderNumber")
            Call IncrementOrderNumber("CurrentPurchaseOrderNumber", myNumber + 1)

        End If

        Return myNumber

    End Function

     Public Sub IncrementOrderNumber(ByVal FieldName As String, ByVal NewOrderNumber As Integer)

        ' The statement has no WHERE clause, so it sets the column on every row of SettingsMain.
        Dim SQLString As String = "Update SettingsMain SET " & FieldName & " = " & NewOrderNumber
        ' Tags the call with this method's name, obtained through reflection.
        RunSQL(SQLString, "modUtils:" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

End Class
