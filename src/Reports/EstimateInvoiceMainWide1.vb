''' <summary>
''' Declares the class; this declaration holds no fields, methods or state.
''' </summary>
Public Class EstimateInvoiceMainWide1

End Class
