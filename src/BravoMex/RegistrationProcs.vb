''' <summary>
''' Holds an encryption helper and a date translator for use by registration routines.
''' </summary>
Public Class RegistrationProcs
    Private NcryptDcrypt As New NcryptDcrypt
    Private TranslateDates As New renveNix.TranslateDates
End Class
