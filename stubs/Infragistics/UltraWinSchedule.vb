' Stand-in for Infragistics UltraWinSchedule (UltraCalendarInfo, UltraCalendarLook, UltraMonthViewMulti) as frmEortologio uses it.
Imports System.ComponentModel
Imports System.Globalization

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

    Public Class UltraCalendarLook
    End Class

    ''' <summary>Holds the active day and the colour of each coloured date.</summary>
    Public Class UltraCalendarInfo
        Public SelectTypeDay As SelectType
        Public ReadOnly DayColors As New Dictionary(Of Date, Color)
        Private mDate As Date = Date.Today
        Public Event AfterActiveDayChanged As EventHandler

        Public ReadOnly Property ActiveDay() As Day
            Get
                Return New Day(mDate)
            End Get
        End Property

        ''' <summary>Setting it (even to the same date) raises AfterActiveDayChanged.</summary>
        Public Property ActiveDate() As Date
            Get
                Return mDate
            End Get
            Set(ByVal value As Date)
                mDate = value.Date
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

        ''' <summary>The first day of each month on view.</summary>
        Public Function VisibleMonths() As Date()
            Dim a(Count - 1) As Date
            For i As Integer = 0 To Count - 1
                a(i) = mFirst.AddMonths(i)
            Next
            Return a
        End Function

        Public Sub ScrollMonths(ByVal n As Integer)
            mFirst = mFirst.AddMonths(n)
            Invalidate()
            RaiseEvent VisibleMonthsChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub ActiveChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim n As Integer = (mInfo.ActiveDate.Year - mFirst.Year) * 12 + mInfo.ActiveDate.Month - mFirst.Month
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
                    If mInfo.DayColors.ContainsKey(dt) Then g.FillRectangle(New SolidBrush(mInfo.DayColors(dt)), r) : b = Brushes.White
                    g.DrawString(d.ToString, Font, b, r, sf)
                    If dt = mInfo.ActiveDate Then g.DrawRectangle(New Pen(Color.Black, 2), Rectangle.Inflate(r, -1, -1))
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
                        If r > 1 And c >= wk And d >= 1 And d <= Date.DaysInMonth(m.Year, m.Month) Then mInfo.ActiveDate = m.AddDays(d - 1)
                        Return
                    Next
                Next
            Next
        End Sub

    End Class

End Namespace
