' Pairs a stored value with display text; ToString returns the text, so list controls show the
' description while holding the value.
Imports System.Security
Imports System.Data.SqlClient

Public Class VDPair
    Public Value As Object
    Public Description As String
    Public Sub New(ByVal NewValue As Object, ByVal NewDescription As String)
        Value = NewValue
        Description = NewDescription
    End Sub
    Public Overrides Function ToString() As String
        ToString = Description
    End Function
End Class
