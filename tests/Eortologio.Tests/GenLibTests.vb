Imports System.Globalization
Imports System.Threading
Imports Cal = GenLib.cCalendars.Calendar

Public Class cCalendarsTests
    Private Function Easter(y As Integer, m As Cal) As Date
        Return New cCalendars().EasterMallen(y, m)
    End Function

    <Theory>
    <InlineData(2026, 4, 12)>
    <InlineData(2024, 5, 5)>
    Public Sub Orthodox(y As Integer, m As Integer, d As Integer)
        Assert.Equal(New Date(y, m, d), Easter(y, Cal.Orthodox))
    End Sub

    <Fact>
    Public Sub OrthodoxBefore1600IsJulianPlus10()
        ' Before 1600 the Orthodox result is expected to be the Julian result moved forward 10
        ' days, which is the gap between the Julian and Gregorian calendars in that century.
        Assert.Equal(Easter(1590, Cal.Julian).AddDays(10), Easter(1590, Cal.Orthodox))
    End Sub

    <Fact>
    Public Sub JulianIsOrthodoxMinus13()
        ' The Orthodox date for 2026 is April 12, and the Julian method returns the same Easter 13
        ' days earlier, on March 30.
        Assert.Equal(New Date(2026, 3, 30), Easter(2026, Cal.Julian))
    End Sub

    <Theory>
    <InlineData(2026, 4, 5)>
    <InlineData(2024, 3, 31)>
    <InlineData(1981, 4, 19)>
    <InlineData(1954, 4, 18)>
    Public Sub Western(y As Integer, m As Integer, d As Integer)
        Assert.Equal(New Date(y, m, d), Easter(y, Cal.Western))
    End Sub

    <Theory>
    <InlineData(1500, Cal.Western)>
    <InlineData(325, Cal.Julian)>
    Public Sub OutOfRangeGivesMinValue(y As Integer, m As Cal)
        ' A year outside a method's range does not throw but returns Date.MinValue, so callers
        ' must check for it: 1500 is out of range for Western and 325 for Julian.
        Assert.Equal(Date.MinValue, Easter(y, m))
    End Sub
End Class

Public Class cEllinikaTests
    <Theory>
    <InlineData("el-GR", "ΆΈΉΊΌΎΏάέήίόύώΣσ", "ΑΕΗΙΟΥΩαεηιουωςς")>
    <InlineData("en-US", "Άσ", "Άσ")>
    Public Sub RemoveTono(c As String, s As String, r As String)
        ' RemoveTono depends on CurrentUICulture. Under el-GR it strips the accents and turns both
        ' Σ and σ into ς; under en-US the text comes back unchanged. The Finally block restores
        ' the old culture so later tests on this thread are not affected.
        Dim old = Thread.CurrentThread.CurrentUICulture
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(c)
        Try
            Assert.Equal(r, New cEllinika().RemoveTono(s))
        Finally
            Thread.CurrentThread.CurrentUICulture = old
        End Try
    End Sub
End Class

Public Class cColorsTests
    <Theory>
    <InlineData(&HFFFF0000, KnownColor.Red)>
    <InlineData(&HFF123456, 0)>
    Public Sub ArgbToKnownColor(argb As Integer, k As KnownColor)
        ' The expected result is the KnownColor whose ARGB value equals the input, or 0 when no
        ' known color matches.
        Assert.Equal(k, New cColors().ArgbToKnownColor(argb))
    End Sub
End Class

Public Class cCryptographyTests
    Private c As New cCryptography

    <Fact>
    Public Sub HashTextIsBase64Sha1OfUtf8()
        ' The expected hash is computed here without the class: UTF-8 bytes, then SHA1, then
        ' Base64.
        Dim h = Security.Cryptography.SHA1.Create().ComputeHash(Text.Encoding.UTF8.GetBytes("Καλή"))
        Assert.Equal(Convert.ToBase64String(h), c.HashText("Καλή"))
    End Sub

    <Fact>
    Public Sub DesRoundTrip()
        ' A round trip with the same key and IV must give back the text, and the ciphertext must
        ' differ from the plain text.
        Dim e = c.EncryptString("Χρόνια πολλά", "0123456789", "abcdefgh")
        Assert.NotEqual("Χρόνια πολλά", e)
        Assert.Equal("Χρόνια πολλά", c.DecryptString(e, "0123456789", "abcdefgh"))
    End Sub

    <Fact>
    Public Sub ShortKeyIsPadded()
        ' Keys and IVs shorter than eight characters are expected to be padded with spaces to
        ' eight, so "ab" encrypts exactly like "ab      ".
        Assert.Equal(c.EncryptString("x", "ab      ", "cd      "), c.EncryptString("x", "ab", "cd"))
    End Sub
End Class

Public MustInherit Class TempXml
    Implements IDisposable
    ''' <summary>
    ''' Each test gets a fresh temp file, and Dispose deletes it after the test.
    ''' </summary>
    Protected F As String = Path.GetTempFileName()
    ''' <summary>
    ''' This overwrites the temp file with s and opens it. The default is a bare root element, so no
    ''' settings exist.
    ''' </summary>
    Protected Function Xml(Optional s As String = "<root/>") As cINI_XML
        File.WriteAllText(F, s)
        Return New cINI_XML(F)
    End Function
    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(F)
    End Sub
End Class

Public Class cINI_XMLTests
    Inherits TempXml

    <Fact>
    Public Sub WriteThenGetSetting()
        Xml().WriteSetting("Main", "Colors", "Feast", "Red")
        ' Reading through a new instance on the same path shows that the write reached the file,
        ' not just memory.
        Assert.Equal("Red", New cINI_XML(F).GetSetting("Main", "Colors", "Feast", ""))
    End Sub

    <Fact>
    Public Sub MissingSettingGivesDefault()
        Assert.Equal("def", Xml().GetSetting("Main", "Colors", "Feast", "def"))
    End Sub

    <Fact>
    Public Sub GetTextBetween()
        Assert.Equal("txt", Xml("<root><a><b>txt</b></a></root>").GetTextBetween("a", "b", ""))
    End Sub
End Class

Public Class cWinFormsTests
    Inherits TempXml

    Private Function Frm(Optional s As FormWindowState = FormWindowState.Normal) As Form
        Return New Form With {.Name = "frmT", .Bounds = New Rectangle(10, 20, 300, 200), .WindowState = s}
    End Function

    Private Function Saved(w As cWinForms, Optional ms As Integer = 10000) As Boolean
        ' This polls for up to ms milliseconds until WindowState is saved, since the save may
        ' finish after SaveFormPosition returns.
        Return SpinWait.SpinUntil(Function() w.oXML.GetSetting("frmT", "Position", "WindowState", "") <> "", ms)
    End Function

    <Fact>
    Public Sub SaveThenLoadPosition()
        Dim w As New cWinForms With {.oXML = Xml()}
        w.SaveFormPosition(Frm())
        Assert.True(Saved(w))
        Dim f2 As New Form With {.Name = "frmT"}
        ' A second instance reading the same file must restore the saved bounds onto a form that
        ' has none of its own.
        Call New cWinForms With {.oXML = New cINI_XML(F)}.LoadFormPosition(f2)
        Assert.Equal(New Rectangle(10, 20, 300, 200), f2.Bounds)
    End Sub

    <Fact>
    Public Sub MaximizedWritesStateOnly()
        Dim w As New cWinForms With {.oXML = Xml()}
        w.SaveFormPosition(Frm(FormWindowState.Maximized))
        Assert.True(Saved(w))
        ' A maximized form stores only its state, so Left stays empty.
        Assert.Equal("", w.oXML.GetSetting("frmT", "Position", "Left", ""))
    End Sub

    <Fact>
    Public Sub MinimizedWritesNothing()
        Dim w As New cWinForms With {.oXML = Xml()}
        w.SaveFormPosition(Frm(FormWindowState.Minimized))
        ' A minimized form stores nothing, and the 1-second wait keeps the failing poll short.
        Assert.False(Saved(w, 1000))
    End Sub

    <Fact>
    Public Sub LoadWithoutValuesKeepsBounds()
        Dim f2 = Frm()
        Call New cWinForms With {.oXML = Xml()}.LoadFormPosition(f2)
        ' When no values are stored, LoadFormPosition leaves the form's bounds as they are.
        Assert.Equal(New Rectangle(10, 20, 300, 200), f2.Bounds)
    End Sub
End Class

Public Class SharedTests
    <Fact>
    Public Sub GetAmericanDateIsMonthDayYear()
        ' An ISO date becomes month/day/year without leading zeros.
        Assert.Equal("4/20/2025", GetAmericanDate("2025-04-20"))
    End Sub

    <Theory>
    <InlineData("C:\dir\file.txt", "file.txt")>
    <InlineData("C:\dir\sub\", "sub")>
    Public Sub GetFileNameWithExtension(p As String, r As String)
        Assert.Equal(r, _Shared.GetFileNameWithExtension(p))
    End Sub

    <Theory>
    <InlineData("C:\dir\file.txt", "file")>
    <InlineData("C:\a.b\file", "file")>
    Public Sub GetFileNameOnly(p As String, r As String)
        ' A dot in a folder name is not taken as the file's extension.
        Assert.Equal(r, _Shared.GetFileNameOnly(p))
    End Sub

    <Fact>
    Public Sub AddDateAndTimeReplacesEarlierStamp()
        Dim s = AddDateAndTimeToString(AddDateAndTimeToString("name"))
        Assert.StartsWith("name@@@", s)
        ' Stamping twice replaces the first stamp, so only one @@@ marker remains.
        Assert.Equal(s.IndexOf("@@@"), s.LastIndexOf("@@@"))
    End Sub

    <Fact>
    Public Sub MakeSearatedStringSkipsEmptyValues()
        ' Values pair with labels by index. "5" with "Qty" gives "Qty : 5". The empty value is
        ' dropped together with "Ign". "x" with an empty label stays bare. The parts are joined by
        ' " - ".
        Assert.Equal("Qty : 5 - x", MakeSearatedString({"5", "", "x"}, {"Qty", "Ign", ""}, "", ""))
    End Sub

    <Theory>
    <InlineData(400, 200, 100, 50)>
    <InlineData(200, 400, 50, 100)>
    Public Sub GetScaledRectangleKeepsAspect(w As Integer, h As Integer, rw As Integer, rh As Integer)
        ' The rectangle is scaled by the smaller ratio, so it fits inside 100x100 and keeps its
        ' aspect. For 400x200 the factor is min(100/400, 100/200) = 0.25, which gives 100x50.
        Assert.Equal(New Rectangle(0, 0, rw, rh), GetScaledRectangle(New Rectangle(0, 0, w, h), New Rectangle(0, 0, 100, 100)))
    End Sub
End Class

Public Class cDateFuncsTests
    Private c As New cDateFuncs

    <Fact>
    Public Sub MaxAndMinDate()
        Dim d As New Date(2025, 4, 20, 13, 45, 0)
        ' MaxDate gives the last whole second of the day and MinDate gives midnight.
        Assert.Equal(New Date(2025, 4, 20, 23, 59, 59), c.MaxDate(d))
        Assert.Equal(New Date(2025, 4, 20), c.MinDate(d))
    End Sub

    <Fact>
    Public Sub GetDaysHrMinSecMillSplits()
        ' 90061001 ms is 86400000 + 3600000 + 60000 + 1000 + 1, which is one day, hour, minute,
        ' second and millisecond.
        Assert.Equal({1, 1, 1, 1, 1}, c.GetDaysHrMinSecMill(90061001))
    End Sub
End Class

Public Class cVersionTests
    <Fact>
    Public Sub CreateVersionInfoParsesFourParts()
        Dim v = New cVersion().CreateVersionInfo("1.2.3.4")
        ' Each dotted part maps in order to Major, Minor, Build and Revision.
        Assert.Equal({1, 2, 3, 4}, {v.Major, v.Minor, v.Build, v.Revision})
    End Sub
End Class
