' Lets the user choose the invoice layout, stored as an integer in the InvoiceType column of
' SettingsMain. Load applies the window settings, maps Escape to Close, then checks the radio
' button matching the value DBGetSetSettings reports. Save and Close maps the checked radio button
' back to its Enums.EstimateInvoiceReportTypes value and writes it with an UPDATE that has no
' WHERE clause, so every row gets it.
Imports renveNix

Public Class frmInvoice
    Private Property ConnectionString As String
    Private Property AppInitials As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        InitializeComponent()
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
    End Sub

    Private Sub frmInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' SetFormProperties has no Try, so an icon file that cannot be opened throws out of Load
        ' before CancelButton and ReadData run.
        SetFormProperties()
        Me.CancelButton = Me.btnClose
        ReadData()
    End Sub

    Private Sub ReadData()
        Dim enumValues As New Enums
        Dim dbGetSetR As New DBGetSetSettings(ConnectionString)
        ' A stored value matching none of the five cases leaves every radio button as the designer
        ' set it.
        Select Case dbGetSetR.InvoiceType
            Case Enums.EstimateInvoiceReportTypes.Column1
                radInvoiceType1Column.Checked = True
            Case Enums.EstimateInvoiceReportTypes.Column2
                radInvoiceType2Column.Checked = True
            Case Enums.EstimateInvoiceReportTypes.Florida1
                radInvoiceTypeFlorida.Checked = True
            Case Enums.EstimateInvoiceReportTypes.Wide1
                radInvoiceWide1.Checked = True
            Case Enums.EstimateInvoiceReportTypes.California
                radCalifornia.Checked = True
        End Select
    End Sub

    Private Sub SetFormProperties()
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.BackColor = Color.White
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = New Icon(AppInitials & ".ico")
    End Sub

    Private Sub WriteData()
        Dim enumValues As New Enums
        ' If no radio button is checked, 0 is written as the invoice type.
        Dim selectedInvoiceType As Integer = 0
        If radInvoiceType1Column.Checked Then
            selectedInvoiceType = Enums.EstimateInvoiceReportTypes.Column1
        ElseIf radInvoiceType2Column.Checked Then
            selectedInvoiceType = Enums.EstimateInvoiceReportTypes.Column2
        ElseIf radInvoiceWide1.Checked Then
            selectedInvoiceType = Enums.EstimateInvoiceReportTypes.Wide1
        ElseIf radInvoiceTypeFlorida.Checked Then
            selectedInvoiceType = Enums.EstimateInvoiceReportTypes.Florida1
        ElseIf radCalifornia.Checked Then
            selectedInvoiceType = Enums.EstimateInvoiceReportTypes.California
        End If
        Dim strSql As String = "Update SettingsMain SET "
        ' The integer is appended as a bare number, giving for instance Update SettingsMain SET
        ' InvoiceType=2 when the selected member's value is 2.
        strSql &= "InvoiceType=" & selectedInvoiceType
        Dim runSqlC As New RunSql(ConnectionString)
        ' The label passed to RunQuery is the form's Name property joined to the method name,
        ' WriteData.
        runSqlC.RunQuery(strSql, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(sender As Object, e As EventArgs) Handles btnSaveAndClose.Click
        ' The form closes after WriteData returns; closing with btnClose leaves InvoiceType
        ' unchanged.
        WriteData()
        Me.Close()
    End Sub

    Private Sub radInvoiceTypeFlorida_CheckedChanged(sender As Object, e As EventArgs) Handles radInvoiceTypeFlorida.CheckedChanged

    End Sub

    Private Sub radInvoiceType1Column_CheckedChanged(sender As Object, e As EventArgs) Handles radInvoiceType1Column.CheckedChanged

    End Sub

    Private Sub radCalifornia_CheckedChanged(sender As Object, e As EventArgs) Handles radCalifornia.CheckedChanged

    End Sub
End Class
