Imports System.Globalization
Imports System.Linq
Imports System.Reflection
Imports Cal = GenLib.cCalendars.Calendar
Imports LKey = Eortologio.csettingsLanguages.iKey
Imports DKey = Eortologio.cSettingsDatabase.iKey

' The forms wired as modMain wires them, on the temp program folder of PubFiles. While a test runs, a timer
' answers each modal form: a message box gets its Answer button (else its first) and its text goes to Seen, any other form
' goes to Seen by name, to OnModal, and is closed.
Public MustInherit Class FormFiles
    Inherits PubFiles
    Implements IDisposable
    ''' <summary>
    ''' Events collects the codes the main form passes to its events delegate. Seen collects, in
    ''' order, message box texts and the names of other modal forms. Answer is the button text the
    ''' timer clicks, and OnModal runs on a non-message form before it is closed.
    ''' </summary>
    Protected Events As New List(Of Integer), Seen As New List(Of String), Answer As String = "Yes", OnModal As Action(Of Form)
    ''' <summary>
    ''' Forms lists what Main and More opened, for Dispose to close. Done holds the modal forms
    ''' already handled, so a later tick does not act on them again.
    ''' </summary>
    Private Forms As New List(Of Form), Done As New List(Of Form), OldStore As String = Environment.GetEnvironmentVariable(StoreVar)
    Private Const StoreVar As String = "EORTES_OUTLOOK_STORE"
    ''' <summary>
    ''' GetTempFileName creates the file; the constructor deletes it, so until something is written
    ''' Appointments returns an empty array.
    ''' </summary>
    Protected Store As String = Path.GetTempFileName()
    ''' <summary>
    ''' A WinForms timer ticks on the UI thread through its message loop, which a modal form keeps
    ''' pumping. Tmr_Tick can therefore answer a form while the test's call that opened it is still
    ''' waiting.
    ''' </summary>
    Private WithEvents Tmr As New Timer With {.Interval = 50, .Enabled = True}

    ''' <summary>
    ''' The appointments go to the temp file named by the environment variable. A new error handler
    ''' is made for each test, and Dispose then checks that no error form appeared.
    ''' </summary>
    Public Sub New()
        File.Delete(Store)
        Environment.SetEnvironmentVariable(StoreVar, Store)
        PubErr = New GenLib.cErrorHandling
    End Sub

    Private Sub Tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tmr.Tick
        ' OpenForms is copied to a list first because closing a form inside the loop changes that
        ' collection.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Done.Contains(f) OrElse Not f.Visible OrElse Not f.Modal Then Continue For
            Done.Add(f)
            ' A form is treated as a message box only if it has a private instance field named
            ' msgbox_text; the field's value is what goes into Seen.
            Dim t As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If t Is Nothing Then
                Seen.Add(f.Name)
                If OnModal IsNot Nothing Then OnModal(f)
                f.Close()
            Else
                Seen.Add(t.GetValue(f))
                Dim b = f.Controls.OfType(Of Button)
                ' The button whose text equals Answer is clicked, else the first button. First
                ' throws if the form has no buttons.
                Call If(b.FirstOrDefault(Function(x) x.Text = Answer), b.First()).PerformClick()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Database 1 is the default. The form is filled and shown on 4/23/2026; StartShowsChosenDay
    ''' expects that these steps together raise only the Load event.
    ''' </summary>
    Protected Function Main(Optional ByVal db As Integer = 1) As frmEortologio
        SetAppLanguage()
        Eortes(db)
        Dim f As New frmEortologio
        f.frmEortologioEventsDel = Sub(x, ev) Events.Add(ev)
        f.FillfrmEortologio(#4/23/2026#)
        f.StartPosition = FormStartPosition.CenterScreen
        f.btnSaveEnabled(False)
        f.PaintMonthDays()
        f.ProgrammerInfo(True)
        f.MoreLink(True)
        f.Show()
        f.SetActiveDate(#4/23/2026#)
        Forms.Add(f)
        Return f
    End Function

    ' frmMore as lnkMore opens it (shown modeless here); with kinds given, only those ticked.
    Protected Function More(ByVal ParamArray tick() As String) As frmMore
        ' Each name given is compared with the checkboxes' Name values. A call with no names
        ' leaves every box as the form set it, while More("") passes one empty name and so unticks
        ' them all.
        Dim f = Main(), m As New frmMore
        m.initControls()
        m.CallerFrm = f
        m.Show()
        Forms.Add(m)
        For Each c In {m.chOnomastikes, m.chThriskeftikes, m.chEthnikes, m.chPagosmies, m.chSimeiwseis, m.chKinites}
            If tick.Length > 0 Then c.Checked = tick.Contains(c.Name)
        Next
        Return m
    End Function

    Protected Shared Sub Fire(ByVal c As Object, ByVal m As String, ByVal e As EventArgs)
        ' Calls the non-public instance method with that name whose single parameter type is the
        ' argument's runtime type, such as OnClick(EventArgs). Its protected On handler runs as if
        ' the event had happened.
        c.GetType.GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType}, Nothing).Invoke(c, {e})
    End Sub

    ' The colour of a date's look in the month view, and the first day of each month on view.
    Protected Shared Function DayColour(ByVal f As frmEortologio, ByVal d As Date) As Color
        ' GetDayLook is called with create True, so a date with no look gets a new one and its
        ' colour reads as Color.Empty.
        Return f.UltraCalendarLook1.GetDayLook(d, True).Appearance.BackColor
    End Function

    Protected Shared Function Months(ByVal f As frmEortologio) As Date()
        Return f.UltraMonthViewMulti1.VisibleMonths.Select(Function(v) New Date(v.Month.Year.YearNumber, v.Month.MonthNumber, 1)).ToArray()
    End Function

    Protected Shared Function M(ByVal key As String) As String
        ' The resource text with {0} replaced by vbCrLf; the expected message texts therefore
        ' contain the line breaks.
        Return String.Format(rm.GetString(key), vbCrLf)
    End Function

    ' Date, key and subject of each appointment in the Outlook stand-in's file.
    Protected Function Appointments() As String()
        If Not File.Exists(Store) Then Return {}
        ' Each non-empty line is split on tabs: the first 10 characters of field 0, then fields 6
        ' and 7, joined with "|". This gives the "yyyy-MM-dd|key|subject" form that the Options
        ' tests build.
        Return File.ReadAllLines(Store).Where(Function(s) s <> "").Select(Function(s) s.Split(vbTab)).Select(Function(a) a(0).Substring(0, 10) & "|" & a(6) & "|" & a(7)).ToArray()
    End Function

    Private Shared Function All(ByVal c As Control) As IEnumerable(Of Control)
        ' Depth-first: each child control, then all of its descendants.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    ' Named controls whose Visible or Enabled is not what the form's resx says.
    Protected Shared Function Off(ByVal f As Form) As String
        ' Reads each control's design-time Visible and Enabled from the form's resources. Where
        ' the resources hold no such entry, CBool(Nothing) gives False, so the control is listed
        ' if it is visible or enabled.
        Dim r As New System.ComponentModel.ComponentResourceManager(f.GetType)
        Return String.Join(",", All(f).Where(Function(x) x.Name <> "" AndAlso (x.Visible <> CBool(r.GetObject(x.Name & ".Visible")) Or x.Enabled <> CBool(r.GetObject(x.Name & ".Enabled")))).Select(Function(x) x.Name))
    End Function

    ''' <summary>
    ''' Answer goes back to Yes before the forms close, so any question raised while closing is
    ''' answered Yes. Forms close newest first, so frmMore closes before the main form. The frmError
    ''' check comes last, after all cleanup has run.
    ''' </summary>
    Public Shadows Sub Dispose() Implements IDisposable.Dispose
        Answer = "Yes"
        For i As Integer = Forms.Count - 1 To 0 Step -1
            If Not Forms(i).IsDisposed Then Forms(i).Close()
        Next
        Tmr.Dispose()
        Environment.SetEnvironmentVariable(StoreVar, OldStore)
        File.Delete(Store)
        MyBase.Dispose()
        Assert.DoesNotContain("frmError", Seen)
    End Sub
End Class

<Collection("Pub")>
Public Class MainWindowTests
    Inherits FormFiles

    Private Shared Function Boxes(ByVal f As frmEortologio) As String()
        ' Indexes 0 to 7 are used by position in ChoosingDayFillsBoxes and
        ' SaveStoresOnlyTheEditedBox.
        Return {f.txtOnoOnoma.Text, f.txtOnoParagwga.Text, f.txtThriOnoma.Text, f.txtEthOnoma.Text, f.txtPagOnoma.Text, f.txtKinOnoma.Text, f.txtKinParagwga.Text, f.txtSimSimeiwsi.Text}
    End Function

    Private Shared Sub Tool(ByVal f As frmEortologio, ByVal key As String)
        ' Finds the toolbar button whose Tag has the given Key and runs its OnClick. Click then
        ' reaches the manager's handler, which checks the state button and raises ToolClick.
        Fire(f._Panel1_Toolbars_Dock_Area_Top.Controls.OfType(Of CheckBox).First(Function(b) b.Tag.Key = key), "OnClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub StartShowsChosenDay()
        Dim f = Main()
        Assert.Equal({"George", "Giorgos, Georgia, Gogo, Georgoula", "", "", "", "", "", ""}, Boxes(f))
        Assert.Equal(#4/23/2026#.ToLongDateString, f.lblSelectedDate.Text)
        Assert.False(f.btnSave.Enabled)
        Assert.Equal({frmEortologio.FormEvent_Load}, Events)
    End Sub

    <Fact>
    Public Sub ChoosingDayFillsBoxes()
        Dim f = Main()
        f.UltraCalendarInfo1.ActiveDay = f.UltraCalendarInfo1.GetDay(#8/15/2026#, True)
        ' The filter keeps indexes 0, 2, 3, 4 and 5, skipping the derivatives box and everything
        ' after txtKinOnoma.
        Assert.Equal({"Mary", "Dormition of the Theotokos", "Dormition of the Theotokos", "", ""}, Boxes(f).Where(Function(s, i) i <> 1 And i < 6))
        ' Making August active brings its month into view.
        Assert.Contains(#8/1/2026#, Months(f))
        f.SetActiveDate(#4/12/2026#)
        ' 4/12/2026 is Orthodox Easter itself, so the movable offset box shows 0.
        Assert.Equal({"Easter", "0", #4/12/2026#.ToLongDateString}, {f.txtKinOnoma.Text, f.txtKinPasxa.Text, f.lblSelectedDate.Text})
    End Sub

    <Fact>
    Public Sub PaintsDaysInSavedColours()
        ' The colour is stored as an ARGB integer string before Main, so the form already has it
        ' when it starts.
        PubSettings.Options.SetOption("ONOMASTIKES_COLOR", Color.Red.ToArgb.ToString)
        Dim f = Main()
        Assert.Equal(Color.Red.ToArgb, DayColour(f, #4/23/2026#).ToArgb)
        Assert.Equal(Color.Red.ToArgb, f.txtOnoOnoma.ForeColor.ToArgb)
    End Sub

    <Theory>
    <InlineData("txtSimSimeiwsi", "Note")>
    <InlineData("txtThriOnoma", "")>
    Public Sub SaveStoresOnlyTheEditedBox(ByVal box As String, ByVal s As String)
        Dim f = Main()
        ' On 8/15/2026 the test edits one box and saves. After a reload and a refill, every box
        ' except the edited one must keep its value.
        f.SetActiveDate(#8/15/2026#)
        Dim b As TextBox = f.Controls.Find(box, True)(0), was = Boxes(f)
        b.Text = s
        Assert.True(f.btnSave.Enabled)
        f.btnSave.PerformClick()
        Assert.False(f.btnSave.Enabled)
        Reload()
        f.FillfrmEortologio(#8/15/2026#)
        ' IndexOf maps the box name to its position in Boxes. For example, txtSimSimeiwsi gives 7,
        ' so was(7) becomes "Note"; the "" entries only fill the positions.
        was(Array.IndexOf({"txtOnoOnoma", "", "txtThriOnoma", "", "", "", "", "txtSimSimeiwsi"}, box)) = s
        Assert.Equal(was, Boxes(f))
    End Sub

    <Fact>
    Public Sub MovableSavedUnderWesternNotShownUnderOrthodox()
        Dim f = Main()
        f.SetActiveDate(#4/15/2026#)
        Tool(f, "ditiko")
        Assert.Equal("10", f.txtKinPasxa.Text)
        f.txtKinOnoma.Text = "W"
        f.btnSave.PerformClick()
        Tool(f, "orthodoxo")
        Assert.Equal({"", "3"}, {f.txtKinOnoma.Text, f.txtKinPasxa.Text})
        Tool(f, "ditiko")
        Assert.Equal("W", f.txtKinOnoma.Text)
        Assert.Contains(Reload().Kiniti.LipsiStoixeiwn(#4/15/2026#), Function(k) k.Name = "W" AndAlso k.Calendar = Cal.Western)
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub SearchListsAndGoesToResult(ByVal enter As Boolean)
        Dim f = Main()
        f.SetActiveDate(#8/15/2026#)
        f.txtSearch.Text = "giorgos"
        ' Character 13 sent to OnKeyPress stands in for pressing Enter; the other case clicks the
        ' search button. Both must fill the same result list.
        If enter Then Fire(f.txtSearch, "OnKeyPress", New KeyPressEventArgs(ChrW(13))) Else f.cmdSearch.PerformClick()
        Assert.Equal({"George"}, f.lstResults.Items.Cast(Of cEortesBase).Select(Function(o) o.Name))
        ' Choosing the result moves the active day to the result's date and fills the name box
        ' from it.
        f.lstResults.SelectedIndex = 0
        Assert.Equal({4, 23, "George"}, {f.UltraCalendarInfo1.ActiveDay.Date.Month, f.UltraCalendarInfo1.ActiveDay.Date.Day, f.txtOnoOnoma.Text})
    End Sub

    <Fact>
    Public Sub ScrollingMonthsRepaints()
        Dim f = Main(), m0 = Months(f)
        ' A 12-month scroll moves every visible month on by a year. The 4/23/2027 day must then
        ' have the name-day colour, so the new months get coloured too.
        f.UltraMonthViewMulti1.ScrollMonths(12)
        Assert.Equal(m0.Select(Function(d) d.AddMonths(12)), Months(f))
        Assert.Equal(ONOM_COLOR, DayColour(f, #4/23/2027#))
    End Sub

    <Fact>
    Public Sub SaveColoursANewEntryAndUncoloursAnEmptiedOne()
        Dim f = Main()
        ' 4/22/2026 starts with the PAGO_COLOR colour. Clearing that box and writing a note
        ' switches the day to SIMEI_COLOR, and clearing the note as well leaves no colour.
        f.SetActiveDate(#4/22/2026#)
        Assert.Equal(PAGO_COLOR, DayColour(f, #4/22/2026#))
        f.txtPagOnoma.Text = ""
        f.txtSimSimeiwsi.Text = "Note"
        f.btnSave.PerformClick()
        Assert.Equal(SIMEI_COLOR, DayColour(f, #4/22/2026#))
        f.txtSimSimeiwsi.Text = ""
        f.btnSave.PerformClick()
        Assert.Equal(Color.Empty, DayColour(f, #4/22/2026#))
    End Sub

    <Fact>
    Public Sub LabelsHideAndShowAndMoreOpensOptions()
        Dim f = Main(), v As String = ""
        f.ProgrammerInfo(False) : f.MoreLink(False)
        Assert.Equal({False, False}, {f.lblProgrammer.Visible, f.lnkMore.Visible})
        f.ProgrammerInfo(True) : f.MoreLink(True)
        Assert.Equal({True, True}, {f.lblProgrammer.Visible, f.lnkMore.Visible})
        ' OnModal reads the version label before the timer closes frmMore. Seen then holds only
        ' that form's name, so no message box was shown.
        OnModal = Sub(x) v = x.Controls.Find("lblVersion", True)(0).Text
        Fire(f.lnkMore, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.lnkMore.Links(0)))
        Assert.Equal("frmMore", Seen.Single())
        Assert.Equal("ver." & Assembly.GetEntryAssembly.GetName.Version.ToString, v)
    End Sub

    <Fact>
    Public Sub TrayHidesAndMenuOpensOrExits()
        PubSettings.Options.SetOption("SYSTEM_TRAY", "True")
        Dim f = Main()
        f.WindowState = FormWindowState.Minimized
        ' DoEvents lets the pending resize be handled before the form's state is read.
        Application.DoEvents()
        ' Without a window manager (Xvfb alone) nothing minimises: then only the menu is tested.
        If f.WindowState = FormWindowState.Minimized Then Assert.False(f.Visible) Else f.Hide()
        f.MenuOpen.PerformClick()
        Assert.Equal({True, FormWindowState.Normal}, {f.Visible, f.WindowState})
        f.MenuExit.PerformClick()
        ' Exit raises Close after the Load event recorded at start, and nothing else in between.
        Assert.Equal({frmEortologio.FormEvent_Load, frmEortologio.FormEvent_Close}, Events)
    End Sub

    <Fact>
    Public Sub CloseButtonRaisesClose()
        Dim f = Main()
        f.btnClose.PerformClick()
        Assert.Equal({frmEortologio.FormEvent_Load, frmEortologio.FormEvent_Close}, Events)
        ' The close button both raises Close and disposes the form.
        Assert.True(f.IsDisposed)
    End Sub
End Class

<Collection("Pub")>
Public Class OptionsTests
    Inherits FormFiles

    <Fact>
    Public Sub TransferWritesTickedKinds()
        ' Kinds are ticked and the first end choice is selected. The expected list below is built
        ' from the datasets, and order is ignored when comparing.
        With More("chEthnikes", "chKinites")
            .cboUntil.SelectedIndex = 0
            .btnTransfer.PerformClick()
        End With
        Dim y = Now.Year, r As New List(Of String)
        ' The Ethnikes table is reached through the Onomastiki dataset. Each of its rows is
        ' expected once, dated in the current year minus 10.
        For Each e In PubEortes.Onomastiki.DBDataset.Ethnikes
            r.Add(New Date(y - 10, e.Month, e.Day).ToString("yyyy-MM-dd") & "|ethnikes@eortologio|" & e.Name)
        Next
        For i = y - 1 To y
            ' Movable entries are expected for the previous year and the current one.
            For Each k In PubEortes.Kiniti.LipsiKinitwnEtous(i)
                r.Add(New Date(i, k.Month, k.Day).ToString("yyyy-MM-dd") & "|kinites@eortologio|" & k.Name)
            Next
        Next
        Assert.Equal(r.OrderBy(Function(s) s), Appointments.OrderBy(Function(s) s))
        ' Both messages were answered Yes by the timer: first the confirmation, then the
        ' completion notice.
        Assert.Equal({M("MSG_CONFIRM_TRANSFER"), M("MSG_TRANSFER_COMPLETED")}, Seen)
    End Sub

    <Fact>
    Public Sub DeleteRemovesOnlyTickedProgramAppointments()
        With More("chEthnikes", "chPagosmies", "chKinites")
            .cboUntil.SelectedIndex = 0
            .btnTransfer.PerformClick()
            ' An appointment with an empty key and the subject Dentist is added straight through
            ' cOutlook. Since its key is not one of the program's, Delete must leave it alone.
            Call New cOutlook().CreateAppointment("", "Dentist", #5/5/2026#, #5/5/2026#, "")
            Dim keep = Appointments.Where(Function(s) s.Contains("|pagosmies@") Or s.EndsWith("Dentist")).ToArray()
            ' Seen is cleared so the final assert checks only Delete's messages.
            Seen.Clear()
            .chPagosmies.Checked = False
            .btnDelete.PerformClick()
            Assert.Equal(keep, Appointments)
        End With
        Assert.Equal({M("MSG_DELETE_CONFIRMATION"), M("MSG_DELETE_SUCCESFULL")}, Seen)
    End Sub

    <Theory>
    <InlineData("btnTransfer", "", "MSG_CONFIRM_TRANSFER,MSG_NOTHING_TO_ADD")>
    <InlineData("btnDelete", "", "MSG_NOTHING_TO_DELETE")>
    <InlineData("btnDelete", "chOnomastikes", "MSG_DELETE_CONFIRMATION,MSG_NO_APPOINTMENTS_TO_DELETE")>
    Public Sub NothingToDoGivesItsMessage(ByVal btn As String, ByVal tick As String, ByVal keys As String)
        ' More("") unticks every box. The first case expects a confirmation and then the
        ' nothing-to-add message. The second gets a message without any confirmation, and the
        ' third finds no appointments after confirming. No appointments file content is written in
        ' any case.
        Dim f = More(tick)
        CType(f.Controls.Find(btn, True)(0), Button).PerformClick()
        Assert.Equal(keys.Split(","c).Select(AddressOf M), Seen)
        Assert.Empty(Appointments)
    End Sub

    <Fact>
    Public Sub SaveColourWritesSettingsAndRecolours()
        Dim f = More()
        Assert.False(f.btnSave.Enabled)
        ' Choosing a colour enables Save. Saving updates ONOM_COLOR, the main form's text colour
        ' and its day looks, and writes the ARGB value to the settings file.
        f.cboOnomastikes.SelectedColor = Color.Red
        Assert.True(f.btnSave.Enabled)
        f.btnSave.PerformClick()
        Assert.False(f.btnSave.Enabled)
        Assert.Equal({Color.Red.ToArgb, Color.Red.ToArgb, Color.Red.ToArgb}, {ONOM_COLOR.ToArgb, f.CallerFrm.txtOnoOnoma.ForeColor.ToArgb, DayColour(f.CallerFrm, #4/23/2026#).ToArgb})
        Assert.Equal(Color.Red.ToArgb.ToString, NewSettings().Options.GetOption("ONOMASTIKES_COLOR", ""))
    End Sub

    <Fact>
    Public Sub NoLanguageChosenListsInAppliedLanguage()
        PubSettings.Languages.SetOption(LKey.Active, "-1")
        ' With no stored language, an el-GR system culture makes SetAppLanguage apply el-GR (see
        ' StartTests), and the combo and description follow it.
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("el-GR")
        Dim f = More()
        Assert.Equal({"Ελληνικά", "Εορτολόγιο στα αγγλικά"}, {f.cboLanguage.Text, f.txtDataDesc.Text})
    End Sub

    <Theory>
    <InlineData("0")>
    <InlineData("1")>
    Public Sub CloseWithUnsavedChangesAsksAndNoKeepsOpen(ByVal lang As String)
        PubSettings.Languages.SetOption(LKey.Active, lang)
        Dim f = More()
        ' Flipping the tray option is enough for closing to ask about unsaved changes. The answer
        ' No keeps the form open in both languages.
        f.chTray.Checked = Not f.chTray.Checked
        Answer = "No"
        f.Close()
        Assert.Equal({M("MSG_DEN_APOTHIKEFSATE_ALAGES")}, Seen)
        Assert.True(f.Visible)
    End Sub
End Class

<Collection("Pub")>
Public Class LanguageTests
    Inherits FormFiles

    <Theory>
    <InlineData("1", "Name day calendar|Save|Julian,Orthodox,Western|Options|Transfer|First run|Select|frmError,Error,Close,Error")>
    <InlineData("0", "Εορτολόγιο|Αποθήκευση|Ιουλιανό,Ορθόδοξο,Δυτικό|Επιλογές|Μεταφορά|Πρώτη εκτέλεση|Επιλογή|frmError,Σφάλμα,Κλείσιμο,Σφάλμα εκτέλεσης")>
    Public Sub FormsShowTextsOfLanguage(ByVal lang As String, ByVal texts As String)
        PubSettings.Languages.SetOption(LKey.Active, lang)
        ' frmFirstRun is shown modeless, so the timer, which answers only modal forms, leaves it
        ' open.
        Dim m = More(), f = m.CallerFrm, r As New frmFirstRun, e As New List(Of String)
        Try
            r.Show()
            ' The first seven texts are: the main title, its Save button, the toolbar buttons
            ' joined by commas, the frmMore title, its Transfer button, the first-run title and
            ' its Select button.
            Assert.Equal(texts.Split("|"c).Take(7), {f.Text, f.btnSave.Text, String.Join(",", f._Panel1_Toolbars_Dock_Area_Top.Controls.Cast(Of Control).Select(Function(b) b.Text)), m.Text, m.btnTransfer.Text, r.Text, r.btnSelect.Text})
            ' On the main form and frmMore only btnSave differs from its design-time state;
            ' nothing differs on the first-run form.
            Assert.Equal({"btnSave", "btnSave", ""}, {Off(f), Off(m), Off(r)})
        Finally
            ' Select is clicked in Finally, so the first-run form closes even when an assert
            ' fails.
            r.btnSelect.PerformClick()
        End Try
        ' frmError is modal, so the timer adds its Name to Seen and then this handler adds its
        ' title, its Button1 text, its subject text and its Off result. The empty Off result gives
        ' the trailing comma in the expected text.
        OnModal = Sub(x) e.AddRange({x.Text, x.Controls.Find("Button1", True)(0).Text, x.Controls.Find("txtErrorSubject", True)(0).Text, Off(x)})
        PubErr.ShowBadError(New Exception("x"), "")
        Assert.Equal(texts.Split("|"c)(7) & ",", String.Join(",", Seen.Concat(e)))
        ' Seen is cleared so the frmError check in Dispose does not fail on the form this test
        ' opened on purpose.
        Seen.Clear()
    End Sub

    <Fact>
    Public Sub MessagesInBothLanguages()
        ' Every entry of the invariant resources must be non-empty and must differ from its el-GR
        ' text, so each message exists in both languages.
        For Each d As DictionaryEntry In rm.GetResourceSet(CultureInfo.InvariantCulture, True, True)
            Assert.NotEqual("", d.Value)
            Assert.NotEqual(d.Value, rm.GetString(d.Key, New CultureInfo("el-GR")))
        Next
    End Sub

    <Fact>
    Public Sub FirstRunSelectStoresChoices()
        Dim r As New frmFirstRun
        Try
            r.Show()
            ' Index 0 in both combos gives the Greek database description; Select then closes the
            ' form and stores "0", "0" and FirstRun "False".
            r.cboLang.SelectedIndex = 0 : r.cboData.SelectedIndex = 0
            Assert.Equal("Name days in Greek", r.txtDataDesc.Text)
        Finally
            r.btnSelect.PerformClick()
        End Try
        Assert.True(r.IsDisposed)
        With NewSettings()
            Assert.Equal({"0", "0", "False"}, {.Languages.GetOption(LKey.Active, ""), .Database.GetOption(DKey.Active, ""), .Languages.GetOption(LKey.FirstRun, "")})
        End With
    End Sub
End Class
