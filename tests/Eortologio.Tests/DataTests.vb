Imports System.Globalization
Imports System.Threading
Imports Cal = GenLib.cCalendars.Calendar
Imports LKey = Eortologio.csettingsLanguages.iKey
Imports DKey = Eortologio.cSettingsDatabase.iKey

' A temp program folder with a copy of the shipped files, wired as modMain wires it.
Public MustInherit Class PubFiles
    Implements IDisposable
    ''' <summary>
    ''' The folder of the test assembly itself; Copy looks there by name for each shipped file it
    ''' copies into the temp folder.
    ''' </summary>
    Private Shared Src As String = Path.GetDirectoryName(GetType(PubFiles).Assembly.Location)
    ''' <summary>
    ''' Full paths of every file Copy wrote, so Dispose can delete them before it removes the
    ''' folder.
    ''' </summary>
    Private Made As New List(Of String)
    ''' <summary>
    ''' A random name under the temp folder, so each test instance gets its own program folder and
    ''' no settings or database file is shared between tests.
    ''' </summary>
    Private Dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' The thread's UI and formatting cultures as they were at construction; tests and
    ''' SetAppLanguage change both, and Dispose puts them back.
    ''' </summary>
    Private OldUI As CultureInfo = Thread.CurrentThread.CurrentUICulture
    Private OldC As CultureInfo = Thread.CurrentThread.CurrentCulture

    ''' <summary>
    ''' Points PubAppPath at the new folder and copies Settings.xml over pubSettingsFile. The last
    ''' line leaves PubSettings set to a controller over that copy, which several tests use before
    ''' they call NewSettings themselves.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Dir)
        PubAppPath = Dir
        CreateSettingsFile()
        Copy("Settings.xml", pubSettingsFile)
        NewSettings().Languages.GetOption(LKey.FirstRun, "True")
    End Sub

    ''' <summary>
    ''' File.Copy is told to overwrite, so calling Eortes twice in one test replaces the database
    ''' copy instead of failing.
    ''' </summary>
    Private Sub Copy(ByVal name As String, ByVal f As FileInfo)
        File.Copy(Path.Combine(Src, name), f.FullName, True)
        Made.Add(f.FullName)
    End Sub

    ''' <summary>
    ''' Each call builds a new controller over the settings file and makes it PubSettings. Tests
    ''' call it after SetOption so that their asserts read through a different controller from the
    ''' one that wrote.
    ''' </summary>
    Protected Function NewSettings() As cSettingsControler
        PubSettings = New cSettingsControler With {.DatabaseFile = pubSettingsFile}
        Return PubSettings
    End Function

    ''' <summary>
    ''' The database choice is stored before CreateEortologioFile and GetEortologioFilename run,
    ''' because the file name follows that choice: FirstRunChoiceIsStored expects "0" to give
    ''' EortesGR.xml and "1" to give EortesEN.xml. A fresh copy then replaces any earlier edits.
    ''' </summary>
    Protected Function Eortes(ByVal db As Integer) As cEortesControler
        PubSettings.Database.SetOption(DKey.Active, db)
        CreateEortologioFile()
        Copy(GetEortologioFilename(), pubEortologioFile)
        Return Reload()
    End Function

    ''' <summary>
    ''' Builds a new controller over the existing database file without copying it again, so
    ''' anything saved earlier in the test is still there.
    ''' </summary>
    Protected Function Reload() As cEortesControler
        PubEortes = New cEortesControler With {.DatabaseFile = pubEortologioFile}
        Return PubEortes
    End Function

    ''' <summary>
    ''' Reads the named property by late binding, so Kind(0, "Onomastiki") gives
    ''' Eortes(0).Onomastiki. A negative db reloads the current file instead of making a fresh copy;
    ''' SaveTests use this to read back what they saved.
    ''' </summary>
    Protected Function Kind(ByVal db As Integer, ByVal k As String) As Object
        Return CallByName(If(db < 0, Reload(), Eortes(db)), k, CallType.Get)
    End Function

    ''' <summary>
    ''' The cultures are restored first, then the copied files are deleted, then the folder and
    ''' anything else written into it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentUICulture = OldUI
        Thread.CurrentThread.CurrentCulture = OldC
        For Each f In Made : File.Delete(f) : Next
        Directory.Delete(Dir, True)
    End Sub
End Class

''' <summary>
''' xUnit never runs classes of one collection in parallel; these classes all share the Pub globals,
''' the thread cultures and the program folder path.
''' </summary>
<Collection("Pub")>
Public Class StartTests
    Inherits PubFiles

    ''' <summary>
    ''' Cases: a stored "0" gives el-GR even on a fr-FR system, and "1" gives en-US. With "-1" the
    ''' system culture is kept when it is el-GR, and fr-FR falls back to en-US. Both the UI culture
    ''' and the formatting culture must match.
    ''' </summary>
    <Theory>
    <InlineData("0", "fr-FR", "el-GR")>
    <InlineData("1", "el-GR", "en-US")>
    <InlineData("-1", "el-GR", "el-GR")>
    <InlineData("-1", "fr-FR", "en-US")>
    Public Sub SetAppLanguageAppliesStoredChoice(ByVal active As String, ByVal sys As String, ByVal r As String)
        ' The write goes through the constructor's controller; NewSettings then makes PubSettings
        ' a controller over the written file before SetAppLanguage runs.
        PubSettings.Languages.SetOption(LKey.Active, active)
        NewSettings()
        Thread.CurrentThread.CurrentCulture = New CultureInfo(sys)
        SetAppLanguage()
        Assert.Equal({r, r}, {Thread.CurrentThread.CurrentUICulture.Name, Thread.CurrentThread.CurrentCulture.Name})
    End Sub

    <Theory>
    <InlineData("1", "0", "EortesGR.xml")>
    <InlineData("0", "1", "EortesEN.xml")>
    Public Sub FirstRunChoiceIsStored(ByVal lang As String, ByVal db As String, ByVal f As String)
        ' All three values are written before NewSettings, so the assert checks they reached the
        ' file. The file name is checked after that controller has become PubSettings.
        PubSettings.Languages.SetOption(LKey.Active, lang)
        PubSettings.Database.SetOption(DKey.Active, db)
        PubSettings.Languages.SetOption(LKey.FirstRun, "False")
        With NewSettings()
            Assert.Equal({lang, "False", db}, {.Languages.GetOption(LKey.Active, ""), .Languages.GetOption(LKey.FirstRun, ""), .Database.GetOption(DKey.Active, "")})
        End With
        Assert.Equal(f, GetEortologioFilename())
    End Sub
End Class

<Collection("Pub")>
Public Class SettingsRulesTests
    Inherits PubFiles

    ''' <summary>
    ''' Replaces the settings file with a root element that holds no tables or rows.
    ''' </summary>
    Private Function Empty() As cSettingsControler
        File.WriteAllText(pubSettingsFile.FullName, "<DSEortologio />")
        Return NewSettings()
    End Function

    <Fact>
    Public Sub EmptyTableGivesDefault()
        With Empty()
            ' Each of the three tables returns the caller's default when it has no row at all.
            Assert.Equal({"-1", "x", "d"}, {.Languages.GetOption(LKey.Active, "-1"), .Database.GetOption(DKey.Filename, "x"), .Options.GetOption("k", "d")})
        End With
    End Sub

    <Fact>
    Public Sub SetOptionKeepsOneRow()
        With Empty()
            ' Two keys in each table are written through the same controller; the row counts
            ' asserted below show they share one row per table.
            .Languages.SetOption(LKey.Active, "0") : .Languages.SetOption(LKey.FirstRun, "False")
            .Database.SetOption(DKey.Active, "1") : .Database.SetOption(DKey.Filename, "a.xml")
        End With
        With NewSettings()
            Assert.Equal({"0", "False", "a.xml"}, {.Languages.GetOption(LKey.Active, ""), .Languages.GetOption(LKey.FirstRun, ""), .Database.GetOption(DKey.Filename, "")})
            Assert.Equal({1, 1}, {.Languages.DBDataset.Languages.Count, .Database.DBDataset.Database.Count})
        End With
    End Sub

    <Fact>
    Public Sub KeyNeverSetOfExistingRowGivesDefault()
        File.WriteAllText(pubSettingsFile.FullName, "<DSEortologio><Languages><Active>0</Active></Languages><Database><Active>1</Active></Database></DSEortologio>")
        With NewSettings()
            Assert.Equal({"True", "d"}, {.Languages.GetOption(LKey.FirstRun, "True"), .Database.GetOption(DKey.Descripton, "d")})
        End With
        With Empty()
            .Languages.SetOption(LKey.Active, "0") : .Database.SetOption(DKey.Active, "1")
            Assert.Equal({"True", "d"}, {.Languages.GetOption(LKey.FirstRun, "True"), .Database.GetOption(DKey.Descripton, "d")})
        End With
    End Sub

    <Fact>
    Public Sub ApostropheKeyRoundTrips()
        With PubSettings.Options
            ' The third write overwrites the first. The key with an apostrophe and "ab" stay
            ' separate, so there are two rows holding "3" and "2".
            .SetOption("a'b", "1") : .SetOption("ab", "2") : .SetOption("a'b", "3")
        End With
        With NewSettings().Options
            Assert.Equal({"3", "2"}, {.GetOption("a'b", ""), .GetOption("ab", "")})
            Assert.Equal(2, .DBDataset.Options.Count)
        End With
    End Sub
End Class

<Collection("Pub")>
Public Class LookupTests
    Inherits PubFiles

    <Theory>
    <InlineData(0, "Onomastiki", 4, 23, "Γεώργιος", "Γιώργος")>
    <InlineData(1, "Onomastiki", 4, 23, "George", "Giorgos")>
    <InlineData(0, "Thriskeftiki", 8, 15, "Κοίμηση της Θεοτόκου")>
    <InlineData(1, "Thriskeftiki", 8, 15, "Dormition of the Theotokos")>
    <InlineData(0, "Ethniki", 3, 25, "Επέτειος της Επανάστασης του 1821")>
    <InlineData(1, "Ethniki", 3, 25, "Greek Independence Day")>
    <InlineData(0, "Pagosmia", 3, 8, "Παγκόσμια Ημέρα της Γυναίκας")>
    <InlineData(1, "Pagosmia", 3, 8, "International Women's Day")>
    Public Sub FindsEntryOfDate(ByVal db As Integer, ByVal k As String, ByVal m As Integer, ByVal d As Integer, ByVal n As String, Optional ByVal p As String = Nothing)
        ' o is Object, so LipsiStoixeiwn, Day, Month, Name and Paragwga are resolved at run time
        ' on whatever kind Kind returned.
        Dim o = Kind(db, k)
        Assert.True(o.LipsiStoixeiwn(New Date(2026, m, d)))
        Assert.Equal({d, m, n}, {o.Day, o.Month, o.Name})
        ' Paragwga only has to contain the expected derivative, so the cases with no sixth value
        ' skip this check.
        If p IsNot Nothing Then Assert.Contains(p, CStr(o.Paragwga))
    End Sub

    <Theory>
    <InlineData("Onomastiki")>
    <InlineData("Thriskeftiki")>
    <InlineData("Ethniki")>
    <InlineData("Pagosmia")>
    Public Sub MissGivesFalse(ByVal k As String)
        ' 2/3/2026 has no entry in any of the four kinds of database 0; a miss returns False and
        ' leaves Day at -1 and Name at "".
        Dim o = Kind(0, k)
        Assert.False(o.LipsiStoixeiwn(#2/3/2026#))
        Assert.Equal({-1, ""}, {o.Day, o.Name})
    End Sub

    ''' <summary>
    ''' On Kiniti, LipsiStoixeiwn returns a collection, not a Boolean. 2026 has Orthodox Easter on
    ''' 4/12 and Western Easter on 4/5, and database 1 holds an entry for each calendar.
    ''' </summary>
    <Theory>
    <InlineData(0, 2025, 4, 20, "Πάσχα", Cal.Orthodox)>
    <InlineData(1, 2026, 4, 12, "Easter", Cal.Orthodox)>
    <InlineData(1, 2026, 4, 5, "Easter (Western)", Cal.Western)>
    <InlineData(0, 2026, 2, 23, "Καθαρά Δευτέρα", Cal.Orthodox)>
    Public Sub MovableLandsOnItsDate(ByVal db As Integer, ByVal y As Integer, ByVal m As Integer, ByVal d As Integer, ByVal n As String, ByVal c As Cal)
        Assert.Contains(Eortes(db).Kiniti.LipsiStoixeiwn(New Date(y, m, d)), Function(x) x.Name = n AndAlso x.Calendar = c)
    End Sub

    <Fact>
    Public Sub NoMovableGivesNothing()
        ' A date with no movable entry gives Nothing, not an empty collection.
        Assert.Null(Eortes(0).Kiniti.LipsiStoixeiwn(#1/2/2026#))
    End Sub

    <Fact>
    Public Sub KinitwnEtousDatesEveryRow()
        ' Database 0 has 19 movable rows for 2026. Each row's date is its calendar's Easter plus
        ' ApoPasxa days. For example, the 2/23 entry of MovableLandsOnItsDate is 4/12 minus 48.
        Dim all = Eortes(0).Kiniti.LipsiKinitwnEtous(2026)
        Assert.Equal(19, all.Length)
        For Each k In all
            ' Any calendar other than Orthodox is counted from the Western date, 4/5/2026.
            Assert.Equal(If(k.Calendar = Cal.Orthodox, #4/12/2026#, #4/5/2026#).AddDays(k.ApoPasxa), New Date(2026, k.Month, k.Day))
        Next
    End Sub
End Class

<Collection("Pub")>
Public Class MonthTests
    Inherits PubFiles

    <Theory>
    <InlineData("Onomastiki", 1, "1,6,7,17,18,20,25")>
    <InlineData("Thriskeftiki", 8, "6,15,29")>
    <InlineData("Thriskeftiki", 4, Nothing)>
    <InlineData("Ethniki", 12, "25,26")>
    <InlineData("Ethniki", 2, Nothing)>
    <InlineData("Pagosmia", 3, "8,22")>
    <InlineData("Simeiwsi", 5, Nothing)>
    Public Sub MonthList(ByVal k As String, ByVal m As Integer, ByVal r As String)
        ' The result is the days of the month that have an entry. It is Nothing when there are
        ' none, as in April for Thriskeftiki, February for Ethniki and May for Simeiwsi.
        Dim a As Integer() = Kind(0, k).LipsiMonthEortes(m)
        ' Nothing is passed through unchanged so that it can be compared with the Nothing given in
        ' InlineData.
        Assert.Equal(r, If(a Is Nothing, Nothing, String.Join(",", a)))
    End Sub

    <Fact>
    Public Sub KinitiMonthList()
        ' Kiniti also needs the year. The list is compared in this exact order, which is not
        ' ascending and holds 5 twice.
        Assert.Equal({4, 5, 10, 12, 13, 17, 19, 3, 5, 6}, Eortes(0).Kiniti.LipsiMonthEortes(4, 2026))
    End Sub
End Class

<Collection("Pub")>
Public Class SearchTests
    Inherits PubFiles

    <Fact>
    Public Sub FindsGreekWithoutAccents()
        ' The UI culture is set to el-GR before the search; a lowercase query without accents
        ' still finds the accented name.
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("el-GR")
        Assert.Contains(Eortes(0).Onomastiki.FindEorti("γεωργιος"), Function(x) x.Name = "Γεώργιος" AndAlso x.Day = 23 AndAlso x.Month = 4)
    End Sub

    <Fact>
    Public Sub FindsByDerivative()
        ' A query matching only a derivative returns the entry, whose Name differs from the query.
        Assert.Contains(Eortes(1).Onomastiki.FindEorti("giorgos"), Function(x) x.Name = "George")
    End Sub

    <Fact>
    Public Sub NoHitGivesNothing()
        ' No hit gives Nothing, not an empty list.
        Assert.Null(Eortes(1).Onomastiki.FindEorti("zzz"))
    End Sub
End Class

<Collection("Pub")>
Public Class SaveTests
    Inherits PubFiles

    <Theory>
    <InlineData("Simeiwsi")>
    <InlineData("Onomastiki")>
    Public Sub SaveThenDeleteSurvivesReload(ByVal k As String)
        Dim o = Kind(0, k)
        ' The result is not checked: MissGivesFalse shows that 2/3 has no entry, and the fields
        ' are filled in by hand next.
        o.LipsiStoixeiwn(#2/3/2026#)
        o.Day = 3 : o.Month = 2 : o.Name = "Δοκιμή" : o.Paragwga = ""
        o.Apothikefsi()
        o = Kind(-1, k)
        Assert.True(o.LipsiStoixeiwn(#2/3/2026#))
        Assert.Equal("Δοκιμή", o.Name)
        ' PubEortes is the controller Kind(-1) just built; saving one kind left the other kinds'
        ' data in the file.
        Assert.True(PubEortes.Thriskeftiki.LipsiStoixeiwn(#8/15/2026#))
        o.Diagrafi()
        Assert.False(Kind(-1, k).LipsiStoixeiwn(#2/3/2026#))
    End Sub

    <Fact>
    Public Sub SaveOnExistingDateOverwrites()
        ' 4/23 already has an entry in database 1. After the reload April still lists four days,
        ' so the save replaced that entry instead of adding one.
        Dim o = Eortes(1).Onomastiki
        o.LipsiStoixeiwn(#4/23/2026#)
        o.Name = "X"
        o.Apothikefsi()
        o = Reload().Onomastiki
        Assert.Equal(4, o.LipsiMonthEortes(4).Length)
        Assert.True(o.LipsiStoixeiwn(#4/23/2026#))
        Assert.Equal("X", o.Name)
    End Sub

    <Fact>
    Public Sub MovableKeepsItsCalendar()
        ' ApoPasxa 10 under the Western calendar lands on 4/5 plus 10, which is 4/15. The same
        ' offset under Orthodox would be 4/12 plus 10, which is 4/22, and the next asserts show
        ' that no 4/22 entry exists.
        With Eortes(0).Kiniti
            .LipsiStoixeiwn(#4/15/2026#)
            .ApoPasxa = 10 : .Calendar = Cal.Western : .Name = "W" : .Paragwga = ""
            .Apothikefsi()
        End With
        Dim k = Reload().Kiniti
        Assert.Contains(k.LipsiStoixeiwn(#4/15/2026#), Function(x) x.Name = "W")
        Assert.Null(k.LipsiStoixeiwn(#4/22/2026#))
        ' Diagrafi runs on the reloaded object, whose single-entry lookup was never called, with
        ' only ApoPasxa and Calendar set.
        k.ApoPasxa = 10 : k.Calendar = Cal.Western : k.Diagrafi()
        Assert.Null(Reload().Kiniti.LipsiStoixeiwn(#4/15/2026#))
    End Sub
End Class
