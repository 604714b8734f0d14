''' <summary>
''' Picks the estimate or invoice layout and opens it as a modal dialog. The constructor writes the
''' report number, order ID and open flag into the shared PublicVars before any report form is
''' created. It then passes the InvoiceType setting from DBGetSetSettings to
''' GetEstimateInvoiceReport.
''' </summary>
Public Class LoadEstimateInvoice

    Public Sub New(ByVal reportNameEnum As Integer, _
        ByVal orderID As Integer, ByVal openInvoice As Boolean, _
        ByVal classConnectionString As String, ByVal classAppInitials As String)

        Dim clsSet As New renveNix.DBGetSetSettings(classConnectionString)

        'set public vars
        PublicVars.AppInitials = classAppInitials
        PublicVars.PublicReportName = reportNameEnum
        PublicVars.intPublicOrderID = orderID
        PublicVars.booPublicOpenInvoice = openInvoice

        ' The dialog opens from inside the constructor, so New returns only after the report form
        ' is closed.
        GetEstimateInvoiceReport(clsSet.InvoiceType, classConnectionString, classAppInitials)


    End Sub
    Public Sub GetEstimateInvoiceReport(ByVal reportTypeEnum As Integer, _
        ByVal connectionString As String, ByVal appInitials As String)

        Select Case reportTypeEnum
            Case EstimateInvoiceReportTypes.California
                Dim frmInvoiceCalifornia As EstimateInvoiceCalifornia = New EstimateInvoiceCalifornia(connectionString, appInitials)
                frmInvoiceCalifornia.ShowDialog()
            Case EstimateInvoiceReportTypes.Wide1
                Dim frmInvoiceWide1 As EstimateInvoiceWide1 = New EstimateInvoiceWide1(connectionString, appInitials)
                frmInvoiceWide1.ShowDialog()
            ' Any InvoiceType other than California or Wide1 falls back to the standard
            ' EstimateInvoice layout.
            Case Else
                Dim frmEstimateInvoice As EstimateInvoice = New EstimateInvoice(connectionString, appInitials)
                frmEstimateInvoice.ShowDialog()
        End Select

    End Sub
End Class
