' Edits the warranty length in months and in mileage/run time, which are stored in SettingsMain.
' On load, both boxes are set to "0" and then filled from DBGetSetSettings. Leaving a box rounds
' its text to a whole number. Save and Close writes both values in one UPDATE and then closes,
' while Close alone discards the edits.
Option Explicit On
Imports renveNix

Public Class frmWarrantyInfo

#Region " Fields, Properties, and Constructors "

    Private Property ConnectionString() As String
    Private Property AppInitials() As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        InitializeComponent()
        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials

    End Sub

#End Region

#Region " Form Events "
    Private Sub frmWarrantyInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetFormProperties()
        Me.CancelButton = Me.btnClose
        ' ClearFields runs before ReadData, so each box holds "0" before the stored value is
        ' assigned.
        ClearFields()
        ReadData()

    End Sub
#End Region

#Region " Private Methods "
    Private Sub SetFormProperties()

        MaximizeBox = False
        MinimizeBox = False
        BackColor = System.Drawing.Color.White
        FormBorderStyle = FormBorderStyle.FixedSingle

    End Sub
    Private Sub ClearFields()

        Me.txtMileage.Text = "0"
        Me.txtMonths.Text = "0"

    End Sub

    Private Sub ReadData()

        Dim _dbGetSet As New DBGetSetSettings(Me.ConnectionString)
        Me.txtMonths.Text = _dbGetSet.WarrantyMonths
        Me.txtMileage.Text = _dbGetSet.WarrantyRunTime

    End Sub

#End Region

#Region " Control Events "
    Private Sub txtMonths_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonths.LostFocus

        ' Val reads only the leading number, so "12.6 mo" becomes 12.6 and rounds to 13, and text
        ' with no leading digits becomes 0. Math.Round rounds halves to the even neighbour, so 2.5
        ' gives 2.
        Me.txtMonths.Text = Math.Round(Val(Me.txtMonths.Text), 0).ToString

    End Sub
    Private Sub txtMonths_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonths.TextChanged

    End Sub

    Private Sub txtMiles_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMileage.LostFocus

        ' This applies the same whole-number rule as the months box, so "1500.4" becomes "1500".
        Me.txtMileage.Text = Math.Round(Val(Me.txtMileage.Text), 0).ToString

    End Sub

    Private Sub txtMiles_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMileage.TextChanged

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click

        WriteData()
        Me.Close()

    End Sub
    Private Sub WriteData()

        Dim strSql As String = "Update SettingsMain set "
        ' Val reduces each box to its leading number, so "24x" writes 24 and an empty box writes
        ' 0. With no WHERE clause, every SettingsMain row gets both values.
        strSql &= "WarrantyMonths=" & Val(Me.txtMonths.Text) & ","     ' 2-Warranty in Months
        strSql &= "WarrantyRunTime=" & Val(Me.txtMileage.Text) & ""     ' 3-Warranty in Miles/KMs

        Dim _RunSql As New RunSql(Me.ConnectionString)
        ' The label passed to RunQuery is the form's Name, a colon and the current method name,
        ' which here is WriteData.
        _RunSql.RunQuery(strSql, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

#End Region

End Class
