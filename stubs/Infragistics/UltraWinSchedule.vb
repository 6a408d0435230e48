' Stand-in for Infragistics UltraWinSchedule (UltraCalendarInfo, UltraCalendarLook, UltraMonthViewMulti) as frmEortologio uses it.
Imports System.ComponentModel
Imports System.Globalization

Namespace Infragistics.Win

    Public Class AppearanceBase
        Public BackColor As Color = Color.Empty
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinSchedule

    Public Enum SelectType
        None
        [Single]
    End Enum

    Public Class Day
        Public ReadOnly [Date] As Date
        Public Sub New(ByVal d As Date)
            [Date] = d
        End Sub
    End Class

    Public Class Year
        Public ReadOnly YearNumber As Integer
        Public Sub New(ByVal n As Integer)
            YearNumber = n
        End Sub
    End Class

    Public Class Month
        Public ReadOnly MonthNumber As Integer
        Public ReadOnly Year As Year
        Public Sub New(ByVal d As Date)
            MonthNumber = d.Month
            Year = New Year(d.Year)
        End Sub
    End Class

    Public Class DayLook
        Public ReadOnly Appearance As New AppearanceBase
    End Class

    ''' <summary>Holds the look of each date that was given one.</summary>
    Public Class UltraCalendarLook
        Private ReadOnly mDays As New Dictionary(Of Date, DayLook)

        ''' <summary>The look of dt; a date with none gets a new one when create is True, else Nothing.</summary>
        Public Function GetDayLook(ByVal dt As Date, ByVal create As Boolean) As DayLook
            Dim look As DayLook = Nothing
            If Not mDays.TryGetValue(dt.Date, look) AndAlso create Then
                look = New DayLook
                mDays(dt.Date) = look
            End If
            Return look
        End Function
    End Class

    ''' <summary>Holds the active day.</summary>
    Public Class UltraCalendarInfo
        Public SelectTypeDay As SelectType
        Private mDay As New Day(Date.Today)
        Public Event AfterActiveDayChanged As EventHandler

        ''' <summary>
        ''' Every call builds a new Day whatever create is, so two calls for one date give different
        ''' objects; the library's GetDay keeps one Day per date and returns Nothing for a date with
        ''' no Day yet when create is False.
        ''' </summary>
        Public Function GetDay(ByVal dt As Date, ByVal create As Boolean) As Day
            Return New Day(dt.Date)
        End Function

        ''' <summary>Setting it (even to the same date) raises AfterActiveDayChanged.</summary>
        Public Property ActiveDay() As Day
            Get
                Return mDay
            End Get
            Set(ByVal value As Day)
                mDay = value
                RaiseEvent AfterActiveDayChanged(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    ''' <summary>Draws MonthDimensions months; "&lt;" / "&gt;" in the first / last month's title scroll by one month.</summary>
    Public Class UltraMonthViewMulti
        Inherits Control
        Implements ISupportInitialize

        Public CalendarLook As UltraCalendarLook
        Public MonthDimensions As New Size(1, 1)
        Public WeekNumbersVisible As Boolean
        Private mInfo As UltraCalendarInfo
        Private mFirst As New Date(Date.Today.Year, Date.Today.Month, 1)
        Public Event VisibleMonthsChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property CalendarInfo() As UltraCalendarInfo
            Get
                Return mInfo
            End Get
            Set(ByVal value As UltraCalendarInfo)
                mInfo = value
                AddHandler value.AfterActiveDayChanged, AddressOf ActiveChanged
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private ReadOnly Property Count() As Integer
            Get
                Return MonthDimensions.Width * MonthDimensions.Height
            End Get
        End Property

        ''' <summary>The months on view.</summary>
        Public ReadOnly Property VisibleMonths() As MonthViewMulti.VisibleMonth()
            Get
                Dim a(Count - 1) As MonthViewMulti.VisibleMonth
                For i As Integer = 0 To Count - 1
                    a(i) = New MonthViewMulti.VisibleMonth(New Month(mFirst.AddMonths(i)))
                Next
                Return a
            End Get
        End Property

        Public Sub ScrollMonths(ByVal n As Integer)
            mFirst = mFirst.AddMonths(n)
            Invalidate()
            RaiseEvent VisibleMonthsChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub ActiveChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim dt As Date = mInfo.ActiveDay.Date, n As Integer = (dt.Year - mFirst.Year) * 12 + dt.Month - mFirst.Month
            If n < 0 Then
                ScrollMonths(n)
            ElseIf n >= Count Then
                ScrollMonths(n - Count + 1)
            Else
                Invalidate()
            End If
        End Sub

        Private Function Cols() As Integer
            Return If(WeekNumbersVisible, 8, 7)
        End Function

        ' Month i, row r (0 title, 1 weekdays, 2-7 weeks), column c (0 week number when shown).
        Private Function Cell(ByVal i As Integer, ByVal r As Integer, ByVal c As Integer) As Rectangle
            Dim w As Integer = ClientSize.Width \ MonthDimensions.Width, h As Integer = ClientSize.Height \ MonthDimensions.Height
            Return New Rectangle((i Mod MonthDimensions.Width) * w + c * w \ Cols(), (i \ MonthDimensions.Width) * h + r * h \ 8, w \ Cols(), h \ 8)
        End Function

        Private Function Offset(ByVal m As Date) As Integer
            Return (m.DayOfWeek - CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek + 7) Mod 7
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics, f As DateTimeFormatInfo = CultureInfo.CurrentCulture.DateTimeFormat
            Dim wk As Integer = Cols() - 7
            Dim sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            g.Clear(BackColor)
            For i As Integer = 0 To Count - 1
                Dim m As Date = mFirst.AddMonths(i), o As Integer = Offset(m)
                Dim t As Rectangle = Rectangle.Union(Cell(i, 0, 0), Cell(i, 0, 6 + wk))
                g.FillRectangle(SystemBrushes.Control, t)
                g.DrawString(m.ToString("MMMM yyyy"), Font, SystemBrushes.ControlText, t, sf)
                If i = 0 Then g.DrawString("<", Font, SystemBrushes.ControlText, Cell(i, 0, 0), sf)
                If i = Count - 1 Then g.DrawString(">", Font, SystemBrushes.ControlText, Cell(i, 0, 6 + wk), sf)
                For c As Integer = 0 To 6
                    g.DrawString(f.ShortestDayNames((c + f.FirstDayOfWeek) Mod 7), Font, SystemBrushes.GrayText, Cell(i, 1, c + wk), sf)
                Next
                For d As Integer = 1 To Date.DaysInMonth(m.Year, m.Month)
                    Dim dt As Date = m.AddDays(d - 1), p As Integer = o + d - 1
                    Dim r As Rectangle = Cell(i, 2 + p \ 7, wk + p Mod 7), b As Brush = SystemBrushes.WindowText
                    Dim look As DayLook = CalendarLook.GetDayLook(dt, False)
                    If Not look Is Nothing AndAlso Not look.Appearance.BackColor.IsEmpty Then g.FillRectangle(New SolidBrush(look.Appearance.BackColor), r) : b = Brushes.White
                    g.DrawString(d.ToString, Font, b, r, sf)
                    If dt = mInfo.ActiveDay.Date Then g.DrawRectangle(New Pen(Color.Black, 2), Rectangle.Inflate(r, -1, -1))
                    If wk = 1 And (d = 1 Or p Mod 7 = 0) Then g.DrawString(f.Calendar.GetWeekOfYear(dt, CalendarWeekRule.FirstFourDayWeek, f.FirstDayOfWeek).ToString, Font, SystemBrushes.GrayText, Cell(i, 2 + p \ 7, 0), sf)
                Next
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim wk As Integer = Cols() - 7
            For i As Integer = 0 To Count - 1
                For r As Integer = 0 To 7
                    For c As Integer = 0 To 6 + wk
                        If Not Cell(i, r, c).Contains(e.Location) Then Continue For
                        Dim m As Date = mFirst.AddMonths(i), d As Integer = (r - 2) * 7 + c - wk - Offset(m) + 1
                        If r = 0 And c = 0 And i = 0 Then ScrollMonths(-1)
                        If r = 0 And c = 6 + wk And i = Count - 1 Then ScrollMonths(1)
                        If r > 1 And c >= wk And d >= 1 And d <= Date.DaysInMonth(m.Year, m.Month) Then mInfo.ActiveDay = mInfo.GetDay(m.AddDays(d - 1), True)
                        Return
                    Next
                Next
            Next
        End Sub

    End Class

End Namespace

Namespace Infragistics.Win.UltraWinSchedule.MonthViewMulti

    Public Class VisibleMonth
        Public ReadOnly Month As Month
        Public Sub New(ByVal m As Month)
            Month = m
        End Sub
    End Class

End Namespace
