''' <summary>
''' Formats dates as unpadded month/day/year text, clamps a date to the first or last whole second
''' of its day, and splits a millisecond count into days, hours, minutes, seconds and milliseconds,
''' returned in an array indexed by TimeIndex.
''' </summary>
Public Class cDateFuncs
    Public Enum TimeIndex
        Milliseconds
        Seconds
        Minutes
        Hours
        Days
    End Enum
    Private Slash As String = "/"
    Public Function GetAmericanDateAndTime(ByVal _Date As Date) As String
        Return _Date.Month & Slash & _Date.Day & Slash & _Date.Year & " " & _Date.Hour & ":" & _Date.Minute & ":" & _Date.Second
    End Function
    Public Function GetAmericanDate(ByVal _Date As Date) As String
        Return _Date.Month & Slash & _Date.Day & Slash & _Date.Year
    End Function

    Public Function MaxDate(ByVal inputDate As Date) As Date
        ' Milliseconds are zero, so a time such as 23:59:59.5 on the same day compares later than
        ' this value.
        Return New Date(inputDate.Year, inputDate.Month, inputDate.Day, 23, 59, 59)
    End Function

    Public Function MinDate(ByVal inputDate As Date) As Date
        Return New Date(inputDate.Year, inputDate.Month, inputDate.Day, 0, 0, 0)
    End Function

    ''' <summary>
    ''' Example: 90061001 gives msecs 1, then 90061 seconds, days 1, remainder 3661, hours 1,
    ''' remainder 61, minutes 1, secs 1.
    ''' </summary>
    Public Function GetDaysHrMinSecMill(ByVal Milliseconds As Long) As Integer()
        Dim msecs As Integer = Milliseconds Mod 1000

        Milliseconds = Milliseconds \ 1000
        Dim days As Integer = Milliseconds \ 86400
        If days > 0 Then Milliseconds -= 86400L * days
        Dim hours As Integer = Milliseconds \ 3600
        If hours > 0 Then Milliseconds -= 3600L * hours
        Dim minutes As Integer = Milliseconds \ 60
        Dim secs As Integer = Milliseconds Mod 60
        ' An upper bound of TimeIndex.Days (4) gives five slots, one per enum member in declared
        ' order.
        Dim Result(TimeIndex.Days) As Integer
        Result(TimeIndex.Milliseconds) = msecs
        Result(TimeIndex.Seconds) = secs
        Result(TimeIndex.Minutes) = minutes
        Result(TimeIndex.Hours) = hours
        Result(TimeIndex.Days) = days

        Return Result
    End Function
End Class
