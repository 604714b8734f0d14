''' <summary>
''' Reading numbers typed in the machine's own culture, for the settings forms.
''' </summary>
Module modNumbers

    ''' <summary>
    ''' Val for typed text: the culture's decimal separator is first turned into the period that Val
    ''' reads, so "95,5" gives 95.5 on a comma-decimal machine, as "95.5" does elsewhere.
    ''' </summary>
    Function ValLocal(ByVal Text As String) As Double
        Return Val(Text.Replace(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, "."))
    End Function

End Module
