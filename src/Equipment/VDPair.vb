Public Class VDPair 'value-description pair here to use as list items so that 2 columns can be displayed in list, also to get the value directly out of the list
    Public Value As Object
    Public Description As String

    Sub New(ByVal NewValue As Object, ByVal NewDescription As String)
        Value = NewValue
        Description = NewDescription
    End Sub

    ''' <summary>
    ''' List controls display ToString, so users see Description while the selected item still
    ''' carries Value.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Description
    End Function

End Class
