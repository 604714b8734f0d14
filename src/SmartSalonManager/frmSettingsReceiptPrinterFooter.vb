''' <summary>
''' Declares a class that adds no fields, methods or event handlers here.
''' </summary>
Public Class frmSettingsReceiptPrinterFooter
End Class
