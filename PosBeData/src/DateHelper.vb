''' <summary>
''' Shared helpers that keep no state. The week-day mapping keeps the time of day. For example, if
''' last year's date is a Saturday and the original is a Monday, diff is 5, so 2 days are added and
''' the result is a Monday.
''' </summary>
Public Class DateHelper

    ''' <summary>
    ''' Return the same weekday as the input, but for last year approximately
    ''' For example a Thursday in the 36th week of 1997 will be mapped to
    ''' the Thursday in the 36th week of 1996, and the day of week relationship
    ''' of passed date to week of month and year is preserved.
    ''' </summary>
    ''' <param name="origDate">Date to be converted</param>
    ''' <returns></returns>
    Public Shared Function GetSameWeekDayPreviousYearWithTimeStamp(ByVal origDate As DateTime) As DateTime
        ' Get a DateTime representing this time last year
        Dim result As DateTime = origDate.AddYears(-1)

        ' Test the difference between the Day Of Week of the origDate vs this
        ' last year date:
        Dim diff = result.DayOfWeek - origDate.DayOfWeek

        ' Keep the shift as small as possible so that Day Of Week matches
        ' while staying close to the same date last year.
        If Math.Abs(diff) < 4 Then
            ' Simply remove the days to make the last year date have the same DayOfWeek
            ' as the date being converted
            result = result.AddDays(-diff)
        Else
            ' Case where we have to go in the opposite direction (add days instead of 
            ' remove days).
            result = result.AddDays(7 - diff)
        End If

        ' Finally, return the result
        Return result
    End Function

    ''' <summary>
    ''' Returns the earlier of the two days passed in.
    ''' </summary>
    ''' <param name="a">First day to check</param>
    ''' <param name="b">Second day to check</param>
    ''' <returns>Earlier day</returns>
    Public Shared Function Min(ByVal a As DateTime, ByVal b As DateTime) As DateTime
        ' When both values are equal, b is returned.
        If a >= b Then
            Return b
        End If

        Return a
    End Function

    ''' <summary>
    ''' Return the later of two days passed in.
    ''' </summary>
    ''' <param name="a">First day to check</param>
    ''' <param name="b">Second day to check</param>
    ''' <returns>Later day</returns>
    Public Shared Function Max(ByVal a As DateTime, ByVal b As DateTime) As DateTime
        If a <= b Then
            Return b
        End If

        Return a
    End Function

    ''' <summary>
    ''' Returns min(max(value, minimum), maximum)
    ''' </summary>
    Public Shared Function Clamp(ByVal value As DateTime, ByVal minimum As DateTime, ByVal maximum As DateTime)
        ' When minimum is later than maximum, maximum is returned whatever the value.
        Return Min(Max(value, minimum), maximum)
    End Function

End Class
