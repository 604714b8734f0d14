''' <summary>
''' Holds a value alongside a display description; ToString returns the description, so list
''' controls show the text.
''' </summary>
Public Class VDPair
    Public Value As Object
    Public Description As String

    Public Sub New(ByVal NewValue As Object, ByVal NewDescription As String)
        Value = NewValue
        Description = NewDescription
    End Sub

    Public Overrides Function ToString() As String
        Return Description
    End Function
End Class
