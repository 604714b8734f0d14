Imports renveNix

''' <summary>
''' The job pack editor: name, code and notes, and the pack's contents (frmContents). frmMain hands
''' over the mode and the chosen pack in its Shared strButtonClicked and intJobPackID; frmContents
''' reads the pack from intJobPackID here.
''' </summary>
Public Class frmMod
    Public Shared intJobPackID As Integer

    Private Sub frmMod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose

        ' On Add the blank row ('*' and the login, which DeleteBlankRecords removes) gives the new
        ' pack its ID at once, so its contents can be added before the first save.
        If frmMain.strButtonClicked = "Edit" Then
            intJobPackID = frmMain.intJobPackID
            ReadData()
        Else
            Dim DBGetMainID As New DBGetSetCommon(PublicConnectionString)
            intJobPackID = DBGetMainID.GetMainID("JobPacksMain", "JobPackName", PublicLoginID)
            frmMain.intJobPackID = intJobPackID
        End If

        ' As in frmContents: with login validation on, Save follows the JobPacks modify right.
        If PublicValidateLogin Then btnSave.Enabled = New Security(PublicConnectionString).AllowModify("JobPacks", PublicLoginID)
    End Sub

    Private Sub frmMod_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A pack added and never saved keeps its blank name and goes before frmMain refills its list.
        Call New frmMain(PublicConnectionString, PublicAppInitials, PublicLoginID).DeleteBlankRecords()
    End Sub

    Public Sub ReadData()
        Dim JobPack As New DBGetSetJobPacks(PublicConnectionString)
        JobPack.GetInfoByID(intJobPackID)
        txtJobPackName.Text = JobPack.JobPackName
        txtJobPackCode.Text = JobPack.JobPackCode
        txtNotes.Text = JobPack.Notes
    End Sub

    ''' <summary>
    ''' Totals the pack's contents, each item of ItemsMain times its quantity, into JobPacksMain, where
    ''' an order's job pack line reads them: labor hours and labor cost from the labor items (type 10),
    ''' parts cost from the others, and the price and the amounts under each tax from all of them.
    ''' </summary>
    Public Sub GetLaborSums()
        Dim dblLaborHours, dblPrice, dblTax1, dblTax2, dblCostOfLabor, dblCostOfParts As Double
        For Each dr As DataRow In JobPackData("select c.ItemType, c.Quantity, i.EstimatedLaborHours, i.Price, i.Cost, i.Tax1, i.Tax2 from JobPacksContents c, ItemsMain i where i.ID = c.ItemID and c.JobPackMainID = ?", intJobPackID).Rows
            Dim dblQty As Double = Val("" & dr("Quantity"))
            Dim dblPriceQty As Double = Val("" & dr("Price")) * dblQty
            dblPrice += dblPriceQty
            If dr("Tax1") = True Then dblTax1 += dblPriceQty
            If dr("Tax2") = True Then dblTax2 += dblPriceQty
            If Val("" & dr("ItemType")) = Enums.ItemTypes.Labor Then
                dblLaborHours += Val("" & dr("EstimatedLaborHours")) / 60 * dblQty 'stored in minutes
                dblCostOfLabor += Val("" & dr("Cost")) * dblQty
            Else
                dblCostOfParts += Val("" & dr("Cost")) * dblQty
            End If
        Next
        JobPackData("update JobPacksMain set LaborHours = ?, Price = ?, Tax1TaxableAmount = ?, Tax2TaxableAmount = ?, CostOfLabor = ?, CostOfParts = ? where ID = ?", _
                    dblLaborHours, dblPrice, dblTax1, dblTax2, dblCostOfLabor, dblCostOfParts, intJobPackID)
    End Sub

    ''' <summary>
    ''' Runs the SQL with the values as its parameters, in order (each under its own name); a select
    ''' gives its rows.
    ''' </summary>
    Private Function JobPackData(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Try
            Dim cn As New OleDb.OleDbConnection(PublicConnectionString)
            Dim cmd As OleDb.OleDbCommand = cn.CreateCommand
            cmd.CommandText = sql
            For Each value As Object In values
                cmd.Parameters.AddWithValue("p" & cmd.Parameters.Count, value)
            Next
            cn.Open()
            If sql.StartsWith("select") Then
                Dim da As New OleDb.OleDbDataAdapter(cmd)
                da.Fill(dt)
            Else
                cmd.ExecuteNonQuery()
            End If
            cn.Close()
        Catch ex As Exception
            Dim objLogging As New ErrorLogging
            objLogging.LogError(Reflection.Assembly.GetExecutingAssembly.GetName.Name, Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
        Return dt
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Trim(txtJobPackName.Text) = "" Then
            MsgBox("Invalid Job Pack Name.")
            Exit Sub
        End If
        JobPackData("update JobPacksMain set JobPackName = ?, JobPackCode = ?, Notes = ? where ID = ?", _
                    txtJobPackName.Text, txtJobPackCode.Text, txtNotes.Text, intJobPackID)
        GetLaborSums()
        Me.Close()
    End Sub

    Private Sub btnContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContents.Click
        Dim frm As New frmContents
        frm.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
