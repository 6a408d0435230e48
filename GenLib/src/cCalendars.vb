Public Class cCalendars
    Public Enum Calendar
        Julian = 1
        Orthodox = 2
        Western = 3
    End Enum

    Public Function EasterMallen(ByVal y As Integer, ByVal method As Calendar) As Date   ' base algorithm, from Dershowitz each case
        ' this algorithm... is derived from Spencer Jones' "General Astronomy", p114,
        ' Longmans, Green & Co, 1922. We therefore dub it the "Mallen Algorithm"
        If method = Calendar.Julian And y < 326 Or _
        (method = Calendar.Orthodox Or method = Calendar.Western) And (y < 1583 Or y > 4099) Then
            Dim dt As Date
            Return dt
        End If
        Dim easter_month As Integer
        Dim easter_day As Integer
        Dim a As Integer = y \ 100 ' Determine century, of form nn
        Dim b As Integer = y Mod 19 ' Gauss year cycle number, 0..18
        Dim c As Integer
        Dim d As Integer
        Dim e As Integer
        Dim day1 As Integer
        Dim correction As Integer
        If method = Calendar.Julian Or method = Calendar.Orthodox Then  ' The "common rules"
            c = (225 - 11 * b) Mod 30 + 21 ' The "Golden number" adjust by 21
            d = (c - 19) Mod 7 ' Days between fictitious Passover full moon after the previous ecliptic equinox and next Sunday
            e = (40 - a) Mod 7 ' Days between epact-adjusted full moon and NOMINAL month March-21
            correction = y Mod 100
            day1 = (correction + correction \ 4) Mod 7
            easter_month = (20 - d - e - day1) Mod 7 + 1
            easter_day = c + easter_month  ' Advance the day, if necessary, to the next Sunday
            If method = Calendar.Orthodox Then
                correction = 10
                If y > 1600 Then
                    correction += (a - 16) - (a - 16) \ 4  ' This corrects the Orthodox calendar to be astronomically accurate
                End If
                easter_day += correction
            End If
        ElseIf method = Calendar.Western Then
            ' In the "common rules", changing these two lines
            ' to "c = 23 - 11 * b" and "e = 6 - a" and adjusting the
            ' return value from the full moon calculation to be 27 instead of 21
            ' gives exactly the same results for years in the range 1583 to 4099,
            ' except for century years 3800, 4000 and 4100 in which
            ' this algorithm is one day different. However, the resulting algorithm
            ' is not as elegant, so I would not recommend using it.  Hence I decided
            ' to rewrite the "western christian" rule in the way below, even if it is more complicated.
            correction = (a - 15) \ 2 + 202 - 11 * b
            Select Case a
                Case 21, 24, 25, 27, 28, 29, 30, 31, 32, 34, 35, 38
                    correction -= 1
                Case 33, 36, 37, 39, 40
                    correction -= 2
            End Select
            correction = correction Mod 30
            c = correction + 21
            If correction = 29 Then
                c -= 1  ' Special case: Easter is delayed by one day in this case and in 28/381 years.
            End If
            If correction = 28 And b > 10 Then
                c -= 1 ' This case also depends on the epact cycle. In this case and in 14/19*11/30, 82/541, ~1/62, and ~1/5000 years, 
            End If  '   the full moon is one day later than you would expect it to be from the simple rules.

            d = (c - 19) Mod 7 ' This remains until here, but 
            e = (40 - a) Mod 4 ' becomes 40 - a above.

            If e = 3 Then
                e += 1  ' Also, where e was (6-a) above 
            End If ' it now is (37-a) mod 4
            If e > 1 Then
                e += 1
            End If


            correction = y Mod 100
            day1 = (correction + correction \ 4) Mod 7
            easter_month = (20 - d - e - day1) Mod 7 + 1
            easter_day = c + easter_month  ' Advance the day, if necessary, to the next Sunday
        End If

        If easter_day > 61 Then
            easter_day -= 61
            easter_month = 5
        ElseIf easter_day > 31 Then
            easter_day -= 31
            easter_month = 4
        Else
            easter_month = 3
        End If

        Return New Date(y, easter_month, easter_day)
    End Function

End Class
