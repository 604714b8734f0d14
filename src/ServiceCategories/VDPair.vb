''' <summary>
''' Pairs a stored value with its display text; Value is untyped, so callers cast it back.
''' </summary>
Public Class VDPair
    Public Value As Object
    Public Description As String

    Public Sub New(ByVal NewValue As Object, ByVal NewDescription As String)
        Value = NewValue
        Description = NewDescription
    End Sub

    ' You need to have a ToString() that returns the value from Description
    ' so the combo box can display it.
    Public Overrides Function ToString() As String
        Return Description
    End Function

End Class
