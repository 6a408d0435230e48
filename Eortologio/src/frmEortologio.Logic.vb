Option Explicit On
Imports GenLib
Imports Infragistics.Win.UltraWinToolbars
Imports System.Collections.Generic

Partial Public Class frmEortologio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' frmEvent carries FormEvent_Load or FormEvent_Close.
    ''' </summary>
    Public Delegate Sub frmEortologioEventsHandler(ByVal frm As frmEortologio, ByVal frmEvent As Integer)
    ''' <summary>Set by the caller; gets FormEvent_Load on Load and FormEvent_Close when the window closes.</summary>
    Public frmEortologioEventsDel As frmEortologioEventsHandler
    Public Const FormEvent_Load As Integer = 1
    Public Const FormEvent_Close As Integer = 2

    ' The Easter movable feasts are counted from, chosen on the toolbar.
    Private mCalendar As cCalendars.Calendar = cCalendars.Calendar.Orthodox
    ' The date the boxes show.
    Private mDate As Date = Date.Today
    ''' <summary>
    ''' Created on the first minimize to the tray and reused after that.
    ''' </summary>
    Private TrayIcon As NotifyIcon

    Private Sub RaiseFormEvent(ByVal iEvent As Integer)
        ' With no handler set, the event is dropped.
        If Not frmEortologioEventsDel Is Nothing Then frmEortologioEventsDel(Me, iEvent)
    End Sub

    Private Sub frmEortologio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Checking the Orthodox button matches mCalendar's starting value, so the toolbar and
            ' the field agree at start.
            CType(toolbar.Tools("orthodoxo"), StateButtonTool).Checked = True
            RaiseFormEvent(FormEvent_Load)
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Each box keeps the text it was filled with in Tag: Save stores only boxes whose text differs.
    ''' </summary>
    Private Sub SetBox(ByVal txt As TextBox, ByVal s As String)
        ' Tag is set before Text because setting Text raises TextChanged, and Entry_TextChanged
        ' compares Text with Tag. With Tag already equal to the new text, filling a box does not
        ' enable Save.
        txt.Tag = s
        txt.Text = s
    End Sub

    Public Sub FillfrmEortologio(ByVal dt As Date)
        ' Dropping the time part keeps DaysFromEaster a whole-day difference.
        mDate = dt.Date
        lblSelectedDate.Text = mDate.ToLongDateString
        With PubEortes
            ' Each LipsiStoixeiwn loads mDate's entry into the shared object, and its Name and
            ' Paragwga are then read. btnSave_Click writes back into these same objects.
            .Onomastiki.LipsiStoixeiwn(mDate)
            SetBox(txtOnoOnoma, .Onomastiki.Name)
            SetBox(txtOnoParagwga, .Onomastiki.Paragwga)
            .Thriskeftiki.LipsiStoixeiwn(mDate)
            SetBox(txtThriOnoma, .Thriskeftiki.Name)
            .Ethniki.LipsiStoixeiwn(mDate)
            SetBox(txtEthOnoma, .Ethniki.Name)
            .Pagosmia.LipsiStoixeiwn(mDate)
            SetBox(txtPagOnoma, .Pagosmia.Name)
            .Simeiwsi.LipsiStoixeiwn(mDate)
            SetBox(txtSimSimeiwsi, .Simeiwsi.Name)
        End With
        ' The movable feast comes last because it depends on mCalendar as well as on mDate.
        FillKiniti()
    End Sub

    Private Function Easter(ByVal iYear As Integer, ByVal cal As cCalendars.Calendar) As Date
        Return New cCalendars().EasterMallen(iYear, cal)
    End Function

    ' mDate's days from the Easter of the toolbar's calendar.
    Private Function DaysFromEaster() As Integer
        ' Easter is taken in mDate's own year. If mDate is one week before that Easter, Subtract
        ' gives a TimeSpan of -7 days, and the result is -7.
        Return mDate.Subtract(Easter(mDate.Year, mCalendar)).Days
    End Function

    ''' <summary>The movable feast of mDate under the toolbar's calendar, and mDate's days from that Easter.</summary>
    Private Sub FillKiniti()
        ' Starting from an empty entry blanks the boxes when no feast of the chosen calendar falls
        ' on mDate.
        Dim k As cEortiKiniti = New cEortiKiniti
        ' A Nothing result becomes an empty array. When several entries match mCalendar, the last
        ' one wins.
        For Each x As cEortiKiniti In If(PubEortes.Kiniti.LipsiStoixeiwn(mDate), New cEortiKiniti() {})
            If x.Calendar = mCalendar Then k = x
        Next
        SetBox(txtKinOnoma, k.Name)
        SetBox(txtKinParagwga, k.Paragwga)
        ' This box is not filled through SetBox and is not in Entry_TextChanged's list, so it
        ' never enables Save.
        txtKinPasxa.Text = DaysFromEaster().ToString
    End Sub

    Public Sub btnSaveEnabled(ByVal bEnabled As Boolean)
        btnSave.Enabled = bEnabled
    End Sub

    Private Sub Entry_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOnoOnoma.TextChanged, txtOnoParagwga.TextChanged, txtThriOnoma.TextChanged, txtEthOnoma.TextChanged, txtPagOnoma.TextChanged, txtKinOnoma.TextChanged, txtKinParagwga.TextChanged, txtSimSimeiwsi.TextChanged
        ' sender is Object, so Text and Tag are read late bound. Save is enabled only when the
        ' text differs from what SetBox put in the box.
        If sender.Text <> CStr(sender.Tag) Then btnSaveEnabled(True)
    End Sub

    ''' <summary>
    ''' Stores the entry o (late bound: Day, Month, Name, Paragwga) from its boxes when they changed;
    ''' an emptied name box deletes it.
    ''' </summary>
    Private Sub SaveEntry(ByVal o As Object, ByVal txtName As TextBox, Optional ByVal txtPar As TextBox = Nothing)
        ' If neither box differs from its Tag, nothing is written. When txtPar is Nothing, only
        ' the name box is compared.
        If txtName.Text = CStr(txtName.Tag) AndAlso (txtPar Is Nothing OrElse txtPar.Text = CStr(txtPar.Tag)) Then Exit Sub
        ' Day and Month come from the shown date, so the entry goes to the day on screen.
        o.Day = mDate.Day
        o.Month = mDate.Month
        o.Name = txtName.Text
        If Not txtPar Is Nothing Then o.Paragwga = txtPar.Text
        ' Trim makes a name of only spaces count as empty, so it deletes the entry even if
        ' Paragwga has text.
        If txtName.Text.Trim = "" Then o.Diagrafi() Else o.Apothikefsi()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            With PubEortes
                SaveEntry(.Onomastiki, txtOnoOnoma, txtOnoParagwga)
                SaveEntry(.Thriskeftiki, txtThriOnoma)
                SaveEntry(.Ethniki, txtEthOnoma)
                SaveEntry(.Pagosmia, txtPagOnoma)
                SaveEntry(.Simeiwsi, txtSimSimeiwsi)
                ' Calendar and ApoPasxa are set before SaveEntry, which only fills Day, Month,
                ' Name and Paragwga.
                .Kiniti.Calendar = mCalendar
                .Kiniti.ApoPasxa = DaysFromEaster()
                SaveEntry(.Kiniti, txtKinOnoma, txtKinParagwga)
            End With
            ' Repainting first shows the colour of any added or removed entry. Refilling then
            ' resets every Tag to the stored text. Save is turned off last because refilling does
            ' not touch it.
            PaintMonthDays()
            FillfrmEortologio(mDate)
            btnSaveEnabled(False)
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Function OptionColor(ByVal sKey As String, ByVal cDefault As Color) As Color
        ' Colours are stored as ARGB integer text. A missing key yields the default colour's ARGB,
        ' and CInt throws if the stored text is not a number.
        Return Color.FromArgb(CInt(PubSettings.Options.GetOption(sKey, cDefault.ToArgb.ToString)))
    End Function

    ''' <summary>Reads the colours of each kind (as frmMore saves them) and applies them to the boxes.</summary>
    Public Sub InitColors()
        ' These fields must be set before PaintMonthDays, which paints with them.
        ONOM_COLOR = OptionColor("ONOMASTIKES_COLOR", Color.DarkOrange)
        THRI_COLOR = OptionColor("THRISKEFTIKES_COLOR", Color.ForestGreen)
        ETHN_COLOR = OptionColor("ETHNIKES_COLOR", Color.RoyalBlue)
        PAGO_COLOR = OptionColor("PAGOSMIES_COLOR", Color.Goldenrod)
        KINI_COLOR = OptionColor("KINITES_COLOR", Color.ForestGreen)
        SIMEI_COLOR = OptionColor("SIMEIWSEIS_COLOR", Color.Sienna)
        txtOnoOnoma.ForeColor = ONOM_COLOR
        txtOnoParagwga.ForeColor = ONOM_COLOR
        txtThriOnoma.ForeColor = THRI_COLOR
        txtEthOnoma.ForeColor = ETHN_COLOR
        txtPagOnoma.ForeColor = PAGO_COLOR
        txtKinOnoma.ForeColor = KINI_COLOR
        txtKinParagwga.ForeColor = KINI_COLOR
        txtSimSimeiwsi.ForeColor = SIMEI_COLOR
    End Sub

    ' Later kinds paint over earlier ones on the same day.
    Private Sub PaintDays(ByVal m As Date, ByVal aDays() As Integer, ByVal c As Color)
        ' Nothing from LipsiMonthEortes means the month has no entries of this kind.
        If aDays Is Nothing Then Exit Sub
        For Each d As Integer In aDays
            ' m is the 1st, so AddDays(d - 1) is day d. Days beyond the month's length are
            ' skipped, such as 29 in a 28-day February. Passing True creates the day's look if it
            ' does not exist yet.
            If d <= Date.DaysInMonth(m.Year, m.Month) Then UltraCalendarLook1.GetDayLook(m.AddDays(d - 1), True).Appearance.BackColor = c
        Next
    End Sub

    Public Sub PaintMonthDays()
        ' Every visible month is repainted, not only the active one.
        For Each vm As Infragistics.Win.UltraWinSchedule.MonthViewMulti.VisibleMonth In UltraMonthViewMulti1.VisibleMonths
            Dim m As New Date(vm.Month.Year.YearNumber, vm.Month.MonthNumber, 1)
            ' A day that lost its entry loses its colour.
            For d As Integer = 0 To Date.DaysInMonth(m.Year, m.Month) - 1
                ' Passing False returns Nothing for days that were never painted, so no empty
                ' looks are created.
                Dim look As Infragistics.Win.UltraWinSchedule.DayLook = UltraCalendarLook1.GetDayLook(m.AddDays(d), False)
                If Not look Is Nothing Then look.Appearance.BackColor = Color.Empty
            Next
            With PubEortes
                PaintDays(m, .Onomastiki.LipsiMonthEortes(m.Month), ONOM_COLOR)
                PaintDays(m, .Thriskeftiki.LipsiMonthEortes(m.Month), THRI_COLOR)
                PaintDays(m, .Ethniki.LipsiMonthEortes(m.Month), ETHN_COLOR)
                PaintDays(m, .Pagosmia.LipsiMonthEortes(m.Month), PAGO_COLOR)
                ' Movable feasts also need the year, because their dates move with Easter.
                PaintDays(m, .Kiniti.LipsiMonthEortes(m.Month, m.Year), KINI_COLOR)
                PaintDays(m, .Simeiwsi.LipsiMonthEortes(m.Month), SIMEI_COLOR)
            End With
        Next
        ' Invalidate makes the control redraw with the new back colours.
        UltraMonthViewMulti1.Invalidate()
    End Sub

    Private Sub UltraMonthViewMulti1_VisibleMonthsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraMonthViewMulti1.VisibleMonthsChanged
        Try
            PaintMonthDays()
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub UltraCalendarInfo1_AfterActiveDayChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCalendarInfo1.AfterActiveDayChanged
        Try
            FillfrmEortologio(UltraCalendarInfo1.ActiveDay.Date)
            ' The boxes now hold stored values, so nothing is unsaved.
            btnSaveEnabled(False)
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>Makes dt the active day, brings its month into view and fills the boxes.</summary>
    Public Sub SetActiveDate(ByVal dt As Date)
        ' GetDay with True creates the day if needed. Setting ActiveDay raises
        ' AfterActiveDayChanged, whose handler fills the boxes.
        UltraCalendarInfo1.ActiveDay = UltraCalendarInfo1.GetDay(dt, True)
    End Sub

    Public Sub ProgrammerInfo(ByVal bVisible As Boolean)
        lblProgrammer.Visible = bVisible
    End Sub

    Public Sub MoreLink(ByVal bVisible As Boolean)
        lnkMore.Visible = bVisible
    End Sub

    Private Sub lnkMore_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMore.LinkClicked
        Try
            ' initControls runs before ShowDialog so the combos are filled. CallerFrm lets frmMore
            ' refresh this form after it saves.
            Dim frm As New frmMore
            frm.initControls()
            frm.CallerFrm = Me
            frm.ShowDialog()
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub toolbar_ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs) Handles toolbar.ToolClick
        Try
            ' Any key other than these two, including "orthodoxo", selects Orthodox.
            Select Case e.Tool.Key
                Case "iouliano"
                    mCalendar = cCalendars.Calendar.Julian
                Case "ditiko"
                    mCalendar = cCalendars.Calendar.Western
                Case Else
                    mCalendar = cCalendars.Calendar.Orthodox
            End Select
            ' Only the movable-feast boxes depend on the calendar, so only they are refilled.
            FillKiniti()
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub AddResults(ByVal aResults() As cEortesBase)
        ' FindEorti returns Nothing when there is no match.
        If Not aResults Is Nothing Then lstResults.Items.AddRange(aResults)
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Try
            lstResults.Items.Clear()
            With PubEortes
                AddResults(.Onomastiki.FindEorti(txtSearch.Text))
                AddResults(.Thriskeftiki.FindEorti(txtSearch.Text))
                AddResults(.Ethniki.FindEorti(txtSearch.Text))
                AddResults(.Pagosmia.FindEorti(txtSearch.Text))
                ' Movable feasts carry no date: this year's Easter of their calendar gives one.
                Dim aKinites() As cEortiKiniti = .Kiniti.FindEorti(txtSearch.Text)
                For Each k As cEortiKiniti In If(aKinites, New cEortiKiniti() {})
                    ' The date uses the current year, not the shown one. Writing Day and Month
                    ' onto each result lets lstResults_SelectedIndexChanged jump to it.
                    Dim dt As Date = Easter(Now.Year, k.Calendar).AddDays(k.ApoPasxa)
                    k.Day = dt.Day
                    k.Month = dt.Month
                Next
                AddResults(aKinites)
                AddResults(.Simeiwsi.FindEorti(txtSearch.Text))
            End With
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Handled suppresses the key's default handling, and Enter then runs the search as if the
        ' button was clicked.
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True : cmdSearch_Click(cmdSearch, EventArgs.Empty)
    End Sub

    Private Sub lstResults_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResults.SelectedIndexChanged
        Try
            ' Nothing when the selection is cleared, as Items.Clear in cmdSearch_Click does.
            Dim o As cEortesBase = lstResults.SelectedItem
            If o Is Nothing Then Exit Sub
            ' 29 February goes to the next leap year.
            Dim iYear As Integer = Now.Year
            ' For an entry on 29 February, a year with 28 days fails the test, so iYear increases
            ' until a year with 29 days is reached.
            Do While o.Day > Date.DaysInMonth(iYear, o.Month)
                iYear += 1
            Loop
            SetActiveDate(New Date(iYear, o.Month, o.Day))
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub frmEortologio_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            ' Nothing happens unless the window is minimized and the SYSTEM_TRAY option is True.
            If WindowState <> FormWindowState.Minimized OrElse Not CBool(PubSettings.Options.GetOption("SYSTEM_TRAY", False.ToString)) Then Exit Sub
            ' Mono raises Resize again while the window is shown from the tray.
            If Not TrayIcon Is Nothing AndAlso TrayIcon.Visible Then Exit Sub
            If TrayIcon Is Nothing Then
                ' Added to the form's components container, and it takes the form's icon and the
                ' IconMenu context menu.
                TrayIcon = New NotifyIcon(components)
                TrayIcon.Icon = Icon
                TrayIcon.ContextMenu = IconMenu
            End If
            TrayIcon.Visible = True
            ' Hiding takes the window off the taskbar; the icon menu's MenuOpen brings it back.
            Hide()
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub MenuOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOpen.Click
        Try
            Show()
            WindowState = FormWindowState.Normal
            ' The icon is hidden again once the window is restored.
            If Not TrayIcon Is Nothing Then TrayIcon.Visible = False
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub

    ' A library cannot use End: the caller's FormEvent_Close handler ends the program.
    Private Sub MenuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuExit.Click
        ' Hidden first: under Mono an icon still in the tray when the program ends throws in its finalizer.
        If Not TrayIcon Is Nothing Then TrayIcon.Visible = False
        RaiseFormEvent(FormEvent_Close)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close raises Closed, whose handler sends FormEvent_Close to the caller.
        Close()
    End Sub

    Private Sub frmEortologio_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Every close of the window reaches the caller's handler.
        RaiseFormEvent(FormEvent_Close)
    End Sub

End Class
