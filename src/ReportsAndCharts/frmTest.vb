''' <summary>
''' On load it fills the invoice main and parts tables into the dataset, then refreshes the report
''' viewer to render them.
''' </summary>
Public Class frmTest

    Private Sub frmTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.rptInvoiceAllMainTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptInvoiceAllMain)
        Me.rptInvoiceAllPartsTableAdapter.Fill(Me.SYSAFENAppsDataSet.rptInvoiceAllParts)

        Me.ReportViewer1.RefreshReport()

    End Sub
End Class
