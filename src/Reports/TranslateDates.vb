Imports Microsoft.Win32
Imports System.Threading

''' <summary>
''' Date order is decided by the short-date pattern in the registry value sShortDate under HKCU
''' Control Panel\International, not by the thread culture.
''' </summary>
Public Class TranslateDates
    Public Function USRegionalDate() As Boolean
        USRegionalDate = True
        ' True only when the culture name is exactly "en-US"; "en-GB" or "es-US" give False.
        Dim strCulture As String = Thread.CurrentThread.CurrentCulture().ToString()
        If strCulture <> "en-US" Then
            USRegionalDate = False
        End If
    End Function
    ''' <summary>
    ''' Region is not read. The match ignores case and accepts only these four slash forms with a
    ''' four-digit year, so "dd.MM.yyyy" or "dd/MM/yy" give False, as does a missing value.
    ''' </summary>
    Public Function IsDayMonthYear(ByVal Region As Object) As Boolean
        IsDayMonthYear = False
        Dim strShortdate As String
        strShortdate = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", Nothing)
        If LCase(strShortdate) = "dd/mm/yyyy" Or LCase(strShortdate) = "d/mm/yyyy" Or LCase(strShortdate) = "d/m/yyyy" Or LCase(strShortdate) = "dd/m/yyyy" Then
            IsDayMonthYear = True
        End If
    End Function
    Public Function IsYearMonthDay() As Boolean
        IsYearMonthDay = False
        Dim strShortdate As String
        strShortdate = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", Nothing)
        If LCase(strShortdate) = "yyyy/mm/dd" Or LCase(strShortdate) = "yyyy/m/d" Or LCase(strShortdate) = "yyyy/m/dd" Or LCase(strShortdate) = "yyyy/mm/d" Then
            IsYearMonthDay = True
        End If
    End Function
    Private Function IsMonthDayYear() As Boolean
        IsMonthDayYear = False
        Dim strShortdate As String
        strShortdate = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", Nothing)
        If LCase(strShortdate) = "mm/dd/yyyy" Or LCase(strShortdate) = "m/d/yyyy" Or LCase(strShortdate) = "m/dd/yyyy" Or LCase(strShortdate) = "mm/d/yyyy" Then
            IsMonthDayYear = True
        End If
    End Function
    ''' <summary>
    ''' Returns M/D/YYYY without leading zeros because each part passes through Integer. With
    ''' pattern dd/MM/yyyy, "05/03/2024" becomes "3/5/2024"; with yyyy/MM/dd, "2024/03/05" does too.
    ''' If no pattern matches or a part is missing or not numeric, the input comes back unchanged.
    ''' </summary>
    Public Function MakeUSDate(ByVal DateToChange As String) As String
        Dim arrOut() As String          'Array to hold split Date
        Dim intDay As Integer           'Day Value Holder
        Dim intMonth As Integer         'Month Value Holder
        Dim intYear As Integer          'Year Value Holder
        MakeUSDate = DateToChange       'Assume failure, return orginal date

        'Check position of the days in our current date. Put DateValues() in our array using "/" as a delimiter.
        Dim Culture As String = Thread.CurrentThread.CurrentCulture().ToString
        Dim strDate As String = DateToChange
        arrOut = strDate.Split("/".ToCharArray)

        ' The three checks cannot overlap, since each accepts a different set of exact patterns.
        If IsDayMonthYear(DateToChange) Then                                  'Change to US Date, region is DD\MM\YYYY
            Try
                intDay = arrOut(0)
                intMonth = arrOut(1)
                intYear = arrOut(2)
                MakeUSDate = intMonth & "/" & intDay & "/" & intYear
            Catch ex As Exception
                MakeUSDate = DateToChange
            End Try
        ElseIf IsYearMonthDay() Then                                       'Change to US Date, region is YYYY\MM\DD
            Try
                intYear = arrOut(0)
                intMonth = arrOut(1)
                intDay = arrOut(2)
                MakeUSDate = intMonth & "/" & intDay & "/" & intYear
            Catch ex As Exception
                MakeUSDate = DateToChange
            End Try
        ElseIf IsMonthDayYear() Then                             'Is already US Date
            Try
                intMonth = arrOut(0)
                intDay = arrOut(1)
                intYear = arrOut(2)
                MakeUSDate = intMonth & "/" & intDay & "/" & intYear
            Catch ex As Exception
                MakeUSDate = DateToChange
            End Try
        End If
    End Function
    ''' <summary>
    ''' Expects the date and time separated by single spaces. With pattern dd/MM/yyyy, "05/03/2024
    ''' 14:30:00" becomes "3/5/2024 14:30:00".
    ''' </summary>
    Public Function MakeUSDateLongDate(ByVal DateToChange As String) As String
        Dim arrOut() As String, arrOut1() As String
        Dim intDay As Integer           'Day Value Holder
        Dim intMonth As Integer         'Month Value Holder
        Dim intYear As Integer          'Year Value Holder
        MakeUSDateLongDate = DateToChange       'Assume failure, return orginal date

        'Long dates have a time attached
        Dim Culture As String = Thread.CurrentThread.CurrentCulture().ToString
        Dim strDate As String = DateToChange
        arrOut = strDate.Split(" ".ToCharArray)
        arrOut1 = arrOut(0).Split("/".ToCharArray)
        Dim strDate1 As String = DateToChange
        arrOut = strDate1.Split(" ".ToCharArray)
        arrOut1 = arrOut(0).Split("/".ToCharArray)

        'Check position of the days in our current date. Put DateValues() in our array using "/" as a delimiter.
        If IsDayMonthYear(Culture) Then                                  'Change to US Date, region is DD\MM\YYYY
            Try
                intDay = arrOut1(0)
                intMonth = arrOut1(1)
                intYear = arrOut1(2)
                If InStr(strDate1, ".") > 0 Then
                    arrOut(2) = Replace(arrOut(2), ".", "", 1, , vbBinaryCompare)
                    arrOut(2) = UCase(arrOut(2))
                End If
            Catch ex As Exception
                MakeUSDateLongDate = DateToChange
            End Try
        ElseIf IsYearMonthDay() Then                                       'Change to US Date, region is YYYY\MM\DD
            Try
                intYear = arrOut1(0)
                intMonth = arrOut1(1)
                intDay = arrOut1(2)
                If InStr(strDate1, ".") > 0 Then
                    arrOut(2) = Replace(arrOut(2), ".", "", 1, , vbBinaryCompare)
                    arrOut(2) = UCase(arrOut(2))
                End If
            Catch ex As Exception
                MakeUSDateLongDate = DateToChange
            End Try
        ElseIf IsMonthDayYear() Then                             'Is already US Date
            Try
                intMonth = arrOut1(0)
                intDay = arrOut1(1)
                intYear = arrOut1(2)
                If InStr(strDate1, ".") > 0 Then
                    arrOut(2) = Replace(arrOut(2), ".", "", 1, , vbBinaryCompare)
                    arrOut(2) = UCase(arrOut(2))
                End If
            Catch ex As Exception
                MakeUSDateLongDate = DateToChange
            End Try
        End If
        ' Only a date whose three parts were all read is rebuilt; after no match or a failed parse
        ' the input comes back unchanged. The time follows when the input has one.
        If intMonth > 0 And intDay > 0 And intYear > 0 Then
            MakeUSDateLongDate = intMonth & "/" & intDay & "/" & intYear
            If arrOut.Length > 1 Then MakeUSDateLongDate &= " " & arrOut(1)
            If arrOut.Length > 2 Then MakeUSDateLongDate &= " " & arrOut(2)
        End If
    End Function
    ''' <summary>
    ''' Rebuilds D/M/YYYY (M/D/YYYY under a month-first pattern and YYYY/M/D under a year-first
    ''' one, as a culture of that order reads it), then CDate parses it with the current culture
    ''' and reformats it outside any Try, so an unparsable result throws. In en-GB with pattern
    ''' dd/MM/yyyy, "05/03/2024" becomes "05/Mar/2024 00:00:00".
    ''' </summary>
    Public Function MakeNonUSDate(ByVal DateToChange As String) As String
        Dim arrOut() As String
        Dim intDay As Integer           'Day Value Holder
        Dim intMonth As Integer         'Month Value Holder
        Dim intYear As Integer          'Year Value Holder
        MakeNonUSDate = DateToChange       'Assume failure, return orginal date

        'Times attached have to be ignored

        'Check position of the days in our current date. Put DateValues() in our array using "/" as a delimiter.
        Dim Culture As String = Thread.CurrentThread.CurrentCulture().ToString
        Dim strDate As String = DateToChange
        arrOut = strDate.Split("/".ToCharArray)

        If IsDayMonthYear(Culture) Then                                  'Change to US Date, region is DD\MM\YYYY
            Try
                intDay = arrOut(0)
                intMonth = arrOut(1)
                intYear = arrOut(2)
                MakeNonUSDate = intDay & "/" & intMonth & "/" & intYear
            Catch ex As Exception
                MakeNonUSDate = DateToChange
            End Try
        ElseIf IsYearMonthDay() Then                                       'Change to US Date, region is YYYY\MM\DD
            Try
                intYear = arrOut(0)
                intMonth = arrOut(1)
                intDay = arrOut(2)
                MakeNonUSDate = intYear & "/" & intMonth & "/" & intDay
            Catch ex As Exception
                MakeNonUSDate = DateToChange
            End Try
        ElseIf IsMonthDayYear() Then                             'Is already US Date
            Try
                arrOut = strDate.Split("/".ToCharArray)
                intMonth = arrOut(0)
                intDay = arrOut(1)
                intYear = arrOut(2)
                MakeNonUSDate = intMonth & "/" & intDay & "/" & intYear
            Catch ex As Exception
                MakeNonUSDate = DateToChange
            End Try
        End If
        MakeNonUSDate = CDate(MakeNonUSDate).ToString("dd/MMM/yyyy HH:mm:ss")
    End Function
    ''' <summary>
    ''' Every branch rebuilds the date day-first and keeps the time. For en-GB the day-first branch
    ''' appends the second space-separated part. Any other day-first culture appends the second and
    ''' third parts, and falls back to the input when there is no third. Year-first and month-first
    ''' append the time and its AM/PM marker as the input has them; month-first falls back to the
    ''' input when there is no time.
    ''' </summary>
    Public Function MakeNonUSDateLongDate(ByVal DateToChange As String) As String       'This function strips down the date to a date format a SQL Server database can store
        Dim arrOut() As String, arrOut1() As String
        Dim intDay As Integer           'Day Value Holder
        Dim intMonth As Integer         'Month Value Holder
        Dim intYear As Integer          'Year Value Holder
        MakeNonUSDateLongDate = DateToChange       'Assume failure, return orginal date

        'Times attached have to be ignored

        'Check position of the days in our current date. Put DateValues() in our array using "/" as a delimiter.
        Dim Culture As String = Thread.CurrentThread.CurrentCulture().ToString
        Dim strDate As String = DateToChange
        arrOut = strDate.Split(" ".ToCharArray)
        arrOut1 = arrOut(0).Split("/".ToCharArray)
        If IsDayMonthYear(Culture) Then                                  'Change to US Date, region is DD\MM\YYYY
            Try
                intDay = arrOut1(0)
                intMonth = arrOut1(1)
                intYear = arrOut1(2)
                ' Matches the culture name exactly; "en-AU" takes the other branch.
                If Culture = "en-GB" Then
                    MakeNonUSDateLongDate = intDay & "/" & intMonth & "/" & intYear & " " & arrOut(1)
                Else
                    Dim arr1(4) As String
                    arr1(0) = intDay & "/" & intMonth & "/" & intYear
                    arr1(1) = " "
                    arr1(2) = arrOut(1)
                    arr1(3) = " "
                    arr1(4) = arrOut(2)
                    MakeNonUSDateLongDate = arr1(0) & arr1(1) & arr1(2) & arr1(3) & arr1(4)
                End If
            Catch ex As Exception
                MakeNonUSDateLongDate = DateToChange
            End Try
        ElseIf IsYearMonthDay() Then                                       'Change to US Date, region is YYYY\MM\DD
            Try
                intYear = arrOut1(0)
                intMonth = arrOut1(1)
                intDay = arrOut1(2)
                MakeNonUSDateLongDate = intDay & "/" & intMonth & "/" & intYear
                If arrOut.Length > 1 Then MakeNonUSDateLongDate &= " " & arrOut(1)
                If arrOut.Length > 2 Then MakeNonUSDateLongDate &= " " & arrOut(2)
            Catch ex As Exception
                MakeNonUSDateLongDate = DateToChange
            End Try
        ElseIf IsMonthDayYear() Then                             'Is already US Date
            Try
                intMonth = arrOut1(0)
                intDay = arrOut1(1)
                intYear = arrOut1(2)
                MakeNonUSDateLongDate = intDay & "/" & intMonth & "/" & intYear & " " & arrOut(1)
                If arrOut.Length > 2 Then MakeNonUSDateLongDate &= " " & arrOut(2)
            Catch ex As Exception
                MakeNonUSDateLongDate = DateToChange
            End Try
        End If

    End Function

    ''' <summary>
    ''' MMM uses the current culture's abbreviation, so 5 March 2024 14:30 gives "05/Mar/2024
    ''' 14:30:00" under en-GB and other text elsewhere.
    ''' </summary>
    Public Function FormatDate2(ByVal DateToFormat As Date) As String
        ' Returns date formatted as dd/MMM/yyyy HH:mm:ss which can be put into SQL
        Dim strDate As String = DateToFormat.ToString("dd/MMM/yyyy HH:mm:ss")
        FormatDate2 = strDate
    End Function
End Class
