''' <summary>
''' Holds independent string and number helpers for display text and query values. They strip
''' unwanted characters, format a number to two decimals, wrap a value in single quotes with inner
''' apostrophes doubled, and fill message templates by swapping fixed tokens for caller-supplied
''' values. The methods share no state and need no particular call order.
''' </summary>
Public Class FormattingProcs
    ''' <summary>
    ''' Removes apostrophes and ampersands, then trims only the ends, so " Joe's &amp; Co " becomes
    ''' "Joes  Co" with the inner double space kept.
    ''' </summary>
    Public Function FormatBusinessName(ByVal BusinessName As String)
        BusinessName = Replace(BusinessName, "'", "")
        BusinessName = Replace(BusinessName, "&", "")
        Return BusinessName.Trim
    End Function
    ''' <summary>
    ''' Only the characters listed below are removed; letters, digits, spaces, hyphens, underscores
    ''' and double quotes pass through unchanged.
    ''' </summary>
    Public Function RemoveNonAlpha(ByVal Data As String)
        'remove punctuation and symbol characters from string
        Dim placeholder
        placeholder = Data
        placeholder = Replace(placeholder, ",", "")
        placeholder = Replace(placeholder, ".", "")
        placeholder = Replace(placeholder, "<", "")
        placeholder = Replace(placeholder, ">", "")
        placeholder = Replace(placeholder, "?", "")
        placeholder = Replace(placeholder, "/", "")
        placeholder = Replace(placeholder, ";", "")
        placeholder = Replace(placeholder, ":", "")
        placeholder = Replace(placeholder, "'", "")
        placeholder = Replace(placeholder, "{", "")
        placeholder = Replace(placeholder, "[", "")
        placeholder = Replace(placeholder, "]", "")
        placeholder = Replace(placeholder, "}", "")
        placeholder = Replace(placeholder, "|", "")
        placeholder = Replace(placeholder, "\", "")
        placeholder = Replace(placeholder, "=", "")
        placeholder = Replace(placeholder, "+", "")
        placeholder = Replace(placeholder, "`", "")
        placeholder = Replace(placeholder, "~", "")
        placeholder = Replace(placeholder, "!", "")
        placeholder = Replace(placeholder, "@", "")
        placeholder = Replace(placeholder, "#", "")
        placeholder = Replace(placeholder, "$", "")
        placeholder = Replace(placeholder, "%", "")
        placeholder = Replace(placeholder, "^", "")
        placeholder = Replace(placeholder, "&", "")
        placeholder = Replace(placeholder, "*", "")
        placeholder = Replace(placeholder, "(", "")
        placeholder = Replace(placeholder, ")", "")

        Return placeholder
    End Function
    Public Function FormatNumber2(ByVal Number As Double)
        Dim tempnumber As Object = 0
        Try
            ' Two decimals, a leading zero, a minus sign rather than parentheses, and no digit
            ' grouping: 1234.5 gives "1234.50" and -0.5 gives "-0.50".
            tempnumber = FormatNumber(Number, 2, TriState.True, TriState.False, TriState.False)
        Catch ex As Exception
            ' On failure the error is logged under the assembly and method names, and the function
            ' returns the numeric 0 set above instead of a string.
            Dim objError As New ErrorLogging
            Dim AppName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            objError.LogError(AppName, MethodName, ex.Message)
        End Try
        Return tempnumber
    End Function
    Public Function QuoteString(ByVal Value As String) As String
        QuoteString = Value
        ' Blank or whitespace-only input comes back as-is, without quotes; otherwise "O'Neil"
        ' becomes "'O''Neil'".
        If QuoteString.Trim <> "" Then
            QuoteString = "'" & Replace(Value, "'", "''") & "'"
        End If
    End Function
    Public Function FormatForOrderReport(ByVal textToFormat As String) As String
        FormatForOrderReport = textToFormat
        ' Turns Nothing into an empty string so callers always receive a string.
        If String.IsNullOrEmpty(FormatForOrderReport) Then
            FormatForOrderReport = ""
        End If
    End Function
    Public Function WildCardReplacement(ByVal value As String, ByVal dateToReplace As String, ByVal time As String, ByVal customer As String, ByVal employee As String, ByVal service As String, ByVal phone As String, ByVal email As String) As String
        WildCardReplacement = value
        ' Tokens are replaced in this order with case-sensitive matching, so a date value
        ' containing "<**phone**>" is itself replaced later; a Nothing value removes its token.
        WildCardReplacement = WildCardReplacement.Replace("<**date**>", dateToReplace)
        WildCardReplacement = WildCardReplacement.Replace("<**time**>", time)
        WildCardReplacement = WildCardReplacement.Replace("<**customer**>", customer)
        WildCardReplacement = WildCardReplacement.Replace("<**employee**>", employee)
        WildCardReplacement = WildCardReplacement.Replace("<**service**>", service)
        WildCardReplacement = WildCardReplacement.Replace("<**phone**>", phone)
        WildCardReplacement = WildCardReplacement.Replace("<**email**>", email)
    End Function

End Class
