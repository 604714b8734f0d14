' Converts date strings between the day, month and year order of the user's short-date setting and
' fixed layouts. Each of the three order checks rereads the sShortDate value under
' HKEY_CURRENT_USER\Control Panel\International and compares it, lowercased, against four slash
' patterns. Each Make method tries day-month-year, then year-month-day, then month-day-year, and
' uses the first that matches. It splits the text on a space and then on "/", turns the parts into
' integers with Val, and joins them again. The MakeNonUS methods then parse that text with CDate
' under the current culture and format it with a fixed pattern, so the registry order and the
' culture must agree.
Imports Microsoft.VisualBasic
Imports System.Globalization

Public Class TranslateDates

    ''' <summary>
    ''' Compares the culture name, which is what CultureInfo.ToString yields, so only exactly
    ''' "en-US" gives True.
    ''' </summary>
    Public Function USRegionalDate() As Boolean
        Dim returnValue As Boolean = True
        If CultureInfo.CurrentCulture.ToString <> "en-US" Then returnValue = False
        Return returnValue
    End Function

    ''' <summary>
    ''' Region is never read; only the registry value decides. The comparison is lowercased, so
    ''' "dd/MM/yyyy" matches, but a "." or "-" separator gives False. So does a missing value.
    ''' </summary>
    Public Function IsDayMonthYear(ByVal Region As Object) As Boolean
        Dim ShortDatePattern As String
        Dim returnValue As Boolean = False
        ShortDatePattern = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", Nothing)
        If LCase(ShortDatePattern) = "dd/mm/yyyy" Or LCase(ShortDatePattern) = "d/mm/yyyy" Or LCase(ShortDatePattern) = "d/m/yyyy" Or LCase(ShortDatePattern) = "dd/m/yyyy" Then
            returnValue = True
        End If
        Return returnValue
    End Function

    Public Function IsYearMonthDay() As Boolean
        Dim RegValue As String
        Dim returnValue As Boolean = False
        RegValue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", Nothing)
        ' Same test as IsDayMonthYear, but for year-first patterns.
        If LCase(RegValue) = "yyyy/mm/dd" Or LCase(RegValue) = "yyyy/m/d" Or LCase(RegValue) = "yyyy/m/dd" Or LCase(RegValue) = "yyyy/mm/d" Then
            returnValue = True
        End If
        Return returnValue
    End Function

    Private Function IsMonthDayYear() As Boolean
        Dim ShortDate As String
        Dim returnValue As Boolean = False
        ShortDate = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", Nothing)
        If LCase(ShortDate) = "mm/dd/yyyy" Or LCase(ShortDate) = "m/d/yyyy" Or LCase(ShortDate) = "m/dd/yyyy" Or LCase(ShortDate) = "mm/d/yyyy" Then
            returnValue = True
        End If
        Return returnValue
    End Function

    ''' <summary>
    ''' The date is the text before the first space, split on "/"; any time part is dropped. Because
    ''' the result is always built from the three integers, a short input such as "25/12" gives
    ''' "12/25/0", and with no matching order it gives "0/0/0". A Nothing input throws before any
    ''' Try.
    ''' </summary>
    Public Function MakeUSDate(ByVal DateToChange As String) As String
        Dim RDBMonth As Integer
        Dim RDBDay As Integer
        Dim RDBYear As Integer
        Dim returnValue As String = DateToChange
        Dim CurrentRegion As String = CultureInfo.CurrentCulture.ToString
        Dim DateTimeParts As String() = DateToChange.Split(" ".ToCharArray())
        Dim DateParts As String() = DateTimeParts(0).Split("/".ToCharArray())
        If IsDayMonthYear(DateToChange) Then 'Fix for non-us date
            Try
                ' Day-first example: "25/12/2023" sets these to 25, 12 and 2023, and the result is
                ' "12/25/2023".
                RDBMonth = Val("" & DateParts(0))
                RDBDay = Val("" & DateParts(1))
                RDBYear = Val("" & DateParts(2))
            Catch ex As Exception
                returnValue = DateToChange
            End Try
        ElseIf IsYearMonthDay() Then
            Try
                ' Example: "2023/05/07" gives Year 2023, Day 5 and Month 7, and the result is
                ' "5/7/2023".
                RDBYear = Val("" & DateParts(0))
                RDBDay = Val("" & DateParts(1))
                RDBMonth = Val("" & DateParts(2))
            Catch ex As Exception
                returnValue = DateToChange
            End Try
        ElseIf IsMonthDayYear() Then
            Try
                ' Val drops leading zeros, so "01/02/2023" comes back as "1/2/2023", in the same
                ' order.
                RDBDay = Val("" & DateParts(0))
                RDBMonth = Val("" & DateParts(1))
                RDBYear = Val("" & DateParts(2))
            Catch ex As Exception
                returnValue = DateToChange
            End Try
        End If
        returnValue = RDBDay & "/" & RDBMonth & "/" & RDBYear
        Return returnValue
    End Function

    ''' <summary>
    ''' Works like MakeUSDate but appends the second space-separated token. Example: "25/12/2023
    ''' 10:30:00" under a day-first setting gives "12/25/2023 10:30:00".
    ''' </summary>
    Public Function MakeUSDateLongDate(ByVal DateToChange As String) As String
        Dim RDBMonth As Integer
        Dim RDBDay As Integer
        Dim RDBYear As Integer
        Dim returnValue As String = DateToChange
        Dim CurrentRegion As String = CultureInfo.CurrentCulture.ToString
        Dim DateString As String = DateToChange
        Dim DateTimeParts As String() = DateString.Split(" ".ToCharArray())
        Dim DateParts As String() = DateTimeParts(0).Split("/".ToCharArray())
        DateString = DateToChange
        DateTimeParts = DateString.Split(" ".ToCharArray())
        DateParts = DateTimeParts(0).Split("/".ToCharArray())
        If IsDayMonthYear(CurrentRegion) Then 'Fix for non-us
            Try
                RDBMonth = Val("" & DateParts(0))
                RDBDay = Val("" & DateParts(1))
                RDBYear = Val("" & DateParts(2))
                If InStr(DateString, ".") > 0 Then
                    DateTimeParts(2) = Replace(DateTimeParts(2), ".", "")
                    DateTimeParts(2) = UCase(DateTimeParts(2))
                End If
            Catch ex As Exception
                returnValue = DateToChange
            End Try
        ElseIf IsYearMonthDay() Then
            Try
                RDBYear = Val("" & DateParts(0))
                RDBDay = Val("" & DateParts(1))
                RDBMonth = Val("" & DateParts(2))
                If InStr(DateString, ".") > 0 Then
                    DateTimeParts(2) = Replace(DateTimeParts(2), ".", "")
                    DateTimeParts(2) = UCase(DateTimeParts(2))
                End If
            Catch ex As Exception
                returnValue = DateToChange
            End Try
        ElseIf IsMonthDayYear() Then
            Try
                RDBDay = Val("" & DateParts(0))
                RDBMonth = Val("" & DateParts(1))
                RDBYear = Val("" & DateParts(2))
                If InStr(DateString, ".") > 0 Then
                    DateTimeParts(2) = Replace(DateTimeParts(2), ".", "")
                    DateTimeParts(2) = UCase(DateTimeParts(2))
                End If
            Catch ex As Exception
                returnValue = DateToChange
            End Try
        End If
        ' DateTimeParts(1) is read outside any Try, so input with no space raises
        ' IndexOutOfRangeException to the caller.
        returnValue = RDBDay & "/" & RDBMonth & "/" & RDBYear & " " & DateTimeParts(1)
        Return returnValue
    End Function


    ''' <summary>
    ''' The whole input is split on "/" with no time removed, so it expects date-only text. Each
    ''' branch writes the parts in the registry order, then CDate reads them under the current
    ''' culture. With no matching order, the input goes to CDate unchanged. Text that cannot be
    ''' parsed throws InvalidCastException there, outside the Try blocks.
    ''' </summary>
    Public Function MakeNonUSDate(ByVal DateToChange As String) As String
        Dim RDBMonth As Integer
        Dim RDBDay As Integer
        Dim RDBYear As Integer
        Dim returnValue As String = DateToChange
        Dim CurrentRegion As String = CultureInfo.CurrentCulture.ToString
        Dim DateParts As String() = DateToChange.Split("/".ToCharArray())
        If IsDayMonthYear(CurrentRegion) Then 'Fix for non-us date
            Try
                RDBMonth = Val("" & DateParts(0))
                RDBDay = Val("" & DateParts(1))
                RDBYear = Val("" & DateParts(2))
                ' Day-first example: "25/12/2023" comes back as "25/12/2023", and CDate under a
                ' day-first culture reads 25 December.
                returnValue = RDBMonth & "/" & RDBDay & "/" & RDBYear
            Catch ex As Exception
                returnValue = DateToChange
            End Try
        ElseIf IsYearMonthDay() Then
            Try
                RDBYear = Val("" & DateParts(0))
                RDBDay = Val("" & DateParts(1))
                RDBMonth = Val("" & DateParts(2))
                ' Example: "2023/05/07" becomes "7/5/2023" before CDate parses it.
                returnValue = RDBMonth & "/" & RDBDay & "/" & RDBYear
            Catch ex As Exception
                returnValue = DateToChange
            End Try
        ElseIf IsMonthDayYear() Then
            Try
                DateParts = DateToChange.Split("/".ToCharArray())
                RDBDay = Val("" & DateParts(0))
                RDBMonth = Val("" & DateParts(1))
                RDBYear = Val("" & DateParts(2))
                returnValue = RDBDay & "/" & RDBMonth & "/" & RDBYear
            Catch ex As Exception
                returnValue = DateToChange
            End Try
        End If
        ' In a custom format, "/" is the culture's date separator and MMM its abbreviated month
        ' name. For example, 25 December gives "25/Dec/2023 00:00:00" under an English culture
        ' with a "/" separator.
        returnValue = CDate(returnValue).ToString("dd/MMM/yyyy HH:mm:ss")
        Return returnValue
    End Function


    ''' <summary>
    ''' Output is always year-first, "yyyy/MM/dd HH:mm:ss". For example, "25/12/2023 10:30:00" under
    ''' en-GB gives "2023/12/25 10:30:00".
    ''' </summary>
    Public Function MakeNonUSDateLongDate(ByVal DateToChange As String) As String
        Dim RDBMonth As Integer
        Dim RDBDay As Integer
        Dim RDBYear As Integer
        Dim returnValue As String = DateToChange
        Dim CurrentRegion As String = CultureInfo.CurrentCulture.ToString
        Dim DateTimeParts As String() = DateToChange.Split(" ".ToCharArray())
        Dim DateParts As String() = DateTimeParts(0).Split("/".ToCharArray())
        If IsDayMonthYear(CurrentRegion) Then 'Fix for non-us
            Try
                RDBMonth = Val("" & DateParts(0))
                RDBDay = Val("" & DateParts(1))
                RDBYear = Val("" & DateParts(2))
                ' Other day-first cultures also append a third token, such as an AM/PM marker.
                ' Input without one fails inside the Try, and the original text then goes to
                ' CDate.
                If CurrentRegion = "en-GB" Then
                    returnValue = RDBMonth & "/" & RDBDay & "/" & RDBYear & " " & DateTimeParts(1)
                Else
                    returnValue = RDBMonth & "/" & RDBDay & "/" & RDBYear & " " & DateTimeParts(1) & " " & DateTimeParts(2)
                End If
            Catch ex As Exception
                returnValue = DateToChange
            End Try
        ElseIf IsYearMonthDay() Then
            Try
                RDBYear = Val("" & DateParts(0))
                RDBDay = Val("" & DateParts(1))
                RDBMonth = Val("" & DateParts(2))
                ' No time token is carried here, so the result ends in 00:00:00.
                returnValue = RDBMonth & "/" & RDBDay & "/" & RDBYear
            Catch ex As Exception
                returnValue = DateToChange
            End Try
        ElseIf IsMonthDayYear() Then
            Try
                RDBDay = Val("" & DateParts(0))
                RDBMonth = Val("" & DateParts(1))
                RDBYear = Val("" & DateParts(2))
                returnValue = RDBMonth & "/" & RDBDay & "/" & RDBYear & " " & DateTimeParts(1)
                ' This second assignment replaces the one above it. So "12/25/2023 10:30:00"
                ' becomes "12/25/2023" and then "2023/12/25 00:00:00".
                returnValue = RDBDay & "/" & RDBMonth & "/" & RDBYear
            Catch ex As Exception
                returnValue = DateToChange
            End Try
        End If
        returnValue = CDate(returnValue).ToString("yyyy/MM/dd HH:mm:ss")
        Return returnValue
    End Function

    Public Function FormatDate2(ByVal DateToFormat As Date) As String
        Dim returnValue As String
        ' HH is 24-hour. Under an English culture, 25 Dec 2023 14:05 gives "25/Dec/2023 14:05:00".
        returnValue = DateToFormat.ToString("dd/MMM/yyyy HH:mm:ss")
        Return returnValue
    End Function

    ''' <summary>
    ''' Returns the text before the first space, or the whole string if it has none. For Nothing,
    ''' the Split failure is caught and Nothing is returned.
    ''' </summary>
    Public Function GetShortDate(ByVal DateToParse As String) As String
        Dim ShortDate As String
        ShortDate = DateToParse
        Try
            Dim arrayDate As String() = ShortDate.Split(" ".ToCharArray())
            ShortDate = arrayDate(0)
        Catch ex As Exception
        End Try
        Return ShortDate
    End Function

End Class
