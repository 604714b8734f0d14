''' <summary>
''' Works out the start date of each total-sales report, relative to the moment of the call.
''' GetSalesReportStartDate picks a rule by report number. Some rules are inline, and others go
''' through GetWeeklySalesStartDate and GetQuarterlySalesStartDate. The chosen date is then passed
''' through TranslateDates.MakeUSDate and read back with CDate before it is returned.
''' </summary>
Public Class SalesReportProcs

#Region " Methods " '**********************************************************************************************************************

    ''' <summary>
    ''' Maps a ReportNames.TotalSales* value to the first date the report covers. Any other value leaves
    ''' the start at the current date and time.
    ''' </summary>
    Public Function GetSalesReportStartDate(ByVal salesReportName As Int32) As DateTime

        Dim reportStartDate As DateTime = Now
        Dim myDateTranslator As New TranslateDates

        Select Case salesReportName
            Case Enums.ReportNames.TotalSalesQuarterlySales
                reportStartDate = GetQuarterlySalesStartDate()
            Case Enums.ReportNames.TotalSalesMonthlySales
                ' CDate of the short date string drops the time of day, so the monthly and yearly
                ' windows start at midnight. AddMonths clamps the day: day 31 of month 3 gives the
                ' last day of month 2.
                reportStartDate = CDate(Now.ToShortDateString).AddMonths(-1)
            Case Enums.ReportNames.TotalSalesWeeklySales
                reportStartDate = GetWeeklySalesStartDate()
            Case Enums.ReportNames.TotalSalesYearlySales
                reportStartDate = CDate(Now.ToShortDateString).AddYears(-1)
            Case Enums.ReportNames.TotalSalesLastCalendarYear
                reportStartDate = CDate("1/1/" & Now.Year.ToString).AddYears(-1)
            Case Enums.ReportNames.TotalSalesLastCalendarMonth
                ' Builds the first of the current month and steps back one month, so a call in
                ' month 1 gives the first of month 12 of the previous year.
                reportStartDate = CDate(Now.Month.ToString & "/1/" & Now.Year.ToString).AddMonths(-1)
            Case Enums.ReportNames.TotalSalesDailySales
                reportStartDate = CDate(Now.ToShortDateString)
        End Select

        ' Every branch, including the default of Now, goes through this conversion, so the
        ' returned value is whatever CDate reads back from MakeUSDate's output.
        reportStartDate = CDate(myDateTranslator.MakeUSDate(reportStartDate))

        Return reportStartDate

    End Function
    ''' <summary>
    ''' Returns the most recent Sunday, counting today when today is Sunday; Thursday, for example,
    ''' goes back four days. Unlike the other rules, this one keeps the current time of day.
    ''' </summary>
    Private Function GetWeeklySalesStartDate() As DateTime

        Dim reportStartDate As DateTime = Now

        Select Case Now.DayOfWeek
            Case DayOfWeek.Monday
                reportStartDate = Now.AddDays(-1)
            Case DayOfWeek.Tuesday
                reportStartDate = Now.AddDays(-2)
            Case DayOfWeek.Wednesday
                reportStartDate = Now.AddDays(-3)
            Case DayOfWeek.Thursday
                reportStartDate = Now.AddDays(-4)
            Case DayOfWeek.Friday
                reportStartDate = Now.AddDays(-5)
            Case DayOfWeek.Saturday
                reportStartDate = Now.AddDays(-6)
            Case DayOfWeek.Sunday
                reportStartDate = Now
        End Select

        Return reportStartDate

    End Function

    ''' <summary>
    ''' Returns midnight on the first day of the current calendar quarter; month 5 falls in the 4 to
    ''' 6 range and gives the first of month 4. The literals are written month first and are parsed
    ''' with the current culture.
    ''' </summary>
    Public Function GetQuarterlySalesStartDate() As DateTime

        Dim reportStartDate As DateTime = Now

        If Now.Month >= 1 And Now.Month <= 3 Then
            reportStartDate = CDate("1/1/" & Now.Year.ToString)
        ElseIf Now.Month >= 4 And Now.Month <= 6 Then
            ReportStartDate = CDate("4/1/" & Now.Year.ToString)
        ElseIf Now.Month >= 7 And Now.Month <= 9 Then
            reportStartDate = CDate("7/1/" & Now.Year.ToString)
        ElseIf Now.Month >= 10 And Now.Month <= 12 Then
            reportStartDate = CDate("10/1/" & Now.Year.ToString)
        End If

        Return reportStartDate

    End Function

#End Region '**********************************************************************************************************************************

End Class
