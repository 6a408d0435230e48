' Keeps a calendar of named days in one shared DSEortologio dataset, saved as an XML DiffGram
' file. Each helper class works on its own table: two of them key rows by day and month, and one
' places rows by a day offset from a per-calendar Easter date. cEortesControler creates the
' helpers and gives them all the same dataset instance and, through its DatabaseFile property, the
' same file. Each helper saves or deletes by its own key and then rewrites the whole file; its
' lookups first reload the whole dataset from the file whenever its own Modified flag is set,
' which it is on a new instance. Search results are new helper objects that carry the shared
' dataset and file, so the caller can save or delete them directly.
Imports GenLib.cCalendars.Calendar
Imports GenLib


''' <summary>
''' Entries in the Onomastikes table, keyed by Day and Month; the inherited Day, Month and Name plus
''' Paragwga mirror one row.
''' </summary>
Public Class cEortiOnomastiki : Inherits cEortesBase

    ''' <summary>
    ''' Second text column of the row; FindEorti searches it as well as Name.
    ''' </summary>
    Public Paragwga As String

    ''' <summary>
    ''' Inserts or updates the row for the current Day and Month, so this method never writes a
    ''' second row for the same date. The filter text is built from the fields: for example, Day=15
    ''' and Month=8 give "Day=15 AND Month=8".
    ''' </summary>
    Public Sub Apothikefsi()
        Dim dv As New DataView(DBDataset.Onomastikes)
        dv.RowFilter = "Day=" & Day & " AND Month=" & Month
        Dim dbrow As DSEortologio.OnomastikesRow
        If dv.Count <= 0 Then
            dbrow = DBDataset.Onomastikes.NewRow
            dbrow.Day = Day
            dbrow.Month = Month
            dbrow.Name = Name
            dbrow.Paragwga = Paragwga
            DBDataset.Onomastikes.Rows.Add(dbrow)
        Else
            dbrow = dv(0).Row
            dbrow.Day = Day
            dbrow.Month = Month
            dbrow.Name = Name
            dbrow.Paragwga = Paragwga
        End If

        ' Committing before the write means the DiffGram holds only current rows with no
        ' pending-change markers; the whole dataset, every table, is written, not just this one.
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Removes the row for the current Day and Month if one exists; when there is no such row,
    ''' nothing is written.
    ''' </summary>
    Public Sub Diagrafi()
        Dim dv As New DataView(DBDataset.Onomastikes)
        dv.RowFilter = "Day=" & Day & " AND Month=" & Month
        If dv.Count <= 0 Then Exit Sub
        Dim dbrow As DSEortologio.OnomastikesRow = dv(0).Row
        dbrow.Delete()
        ' Delete only marks the row; AcceptChanges removes it for good, so the written file no
        ' longer contains it.
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Reloads the whole file on every call and scans the rows in order, taking the first whose day
    ''' and month equal the date's; the year is ignored. With no match the fields are reset to -1,
    ''' -1 and empty strings, and False is returned.
    ''' </summary>
    Public Function LipsiStoixeiwn_slow(ByVal oDate As Date) As Boolean
        ClearTableRows()
        DBDataset.ReadXml(DatabaseFile.FullName)
        Dim onomastikodbrow As DSEortologio.OnomastikesRow
        For Each onomastikodbrow In DBDataset.Onomastikes
            If onomastikodbrow.Day = oDate.Day And onomastikodbrow.Month = oDate.Month Then
                Day = onomastikodbrow.Day
                Month = onomastikodbrow.Month
                Name = onomastikodbrow.Name
                Paragwga = onomastikodbrow.Paragwga
                Return True
            End If
        Next

        Day = -1
        Month = -1
        Name = ""
        Paragwga = ""
        Return False

    End Function

    ''' <summary>
    ''' Gives the same result as LipsiStoixeiwn_slow, but reads the file only when Modified is set
    ''' and lets a DataView filter find the row; edits made by Apothikefsi are already in memory
    ''' because it updates the shared dataset.
    ''' </summary>
    Public Function LipsiStoixeiwn(ByVal oDate As Date) As Boolean
        ' Clearing first keeps ReadXml from adding the file's rows on top of the rows already
        ' held.
        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim dv As New DataView(DBDataset.Onomastikes)
        dv.RowFilter = "Day=" & oDate.Day & " AND Month=" & oDate.Month
        If dv.Count <= 0 Then
            Day = -1
            Month = -1
            Name = ""
            Paragwga = ""
            Return False
        End If

        Dim onomastikodbrow As DSEortologio.OnomastikesRow = dv(0).Row
        Day = onomastikodbrow.Day
        Month = onomastikodbrow.Month
        Name = onomastikodbrow.Name
        Paragwga = onomastikodbrow.Paragwga
        Return True

    End Function

    ''' <summary>
    ''' Returns the Day of every row in the given month, in DataView order, or Nothing when the
    ''' month has no rows, because the array is dimensioned only when there is a hit. For three rows
    ''' in month 5, count is 3, the upper bound becomes 2 and three days are copied.
    ''' </summary>
    Public Function LipsiMonthEortes(ByVal Month As Integer) As Integer()
        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim MonthEortes() As Integer
        Dim dv As New DataView(DBDataset.Onomastikes)
        dv.RowFilter = "Month=" & Month
        Dim count As Integer = dv.Count
        Dim i As Integer
        If count > 0 Then
            count -= 1
            ReDim Preserve MonthEortes(count)
            For i = 0 To count
                MonthEortes(i) = CType(dv(i).Row, DSEortologio.OnomastikesRow).Day
            Next
        End If

        Return MonthEortes
    End Function

    ''' <summary>
    ''' Copies every Onomastikes row into a new object holding only Day, Month, Name and Paragwga;
    ''' the copies get no dataset or file. The array starts with 31 slots and is not trimmed, so
    ''' unused trailing slots are Nothing and callers must stop at the first one.
    ''' </summary>
    Public Function LipsiEortesCollection() As cEortiOnomastiki()
        Dim c(30) As cEortiOnomastiki
        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If
        Dim i As Integer
        Dim dbrow As DSEortologio.OnomastikesRow
        For Each dbrow In DBDataset.Onomastikes
            ' The array grows when the index runs past the end: at i = 31 the upper bound becomes
            ' 62.
            If i > c.GetUpperBound(0) Then
                ReDim Preserve c(i * 2)
            End If
            c(i) = New cEortiOnomastiki
            c(i).Day = dbrow.Day
            c(i).Month = dbrow.Month
            c(i).Name = dbrow.Name
            c(i).Paragwga = dbrow.Paragwga
            i += 1
        Next

        Return c
    End Function

    ''' <summary>
    ''' Case-insensitive search, with Ellinika.RemoveTono applied to both sides: a row matches when
    ''' its processed Name contains the query (equality included) or its processed Paragwga contains
    ''' it. An empty query is contained in every string, so it returns all rows.
    ''' </summary>
    Public Function FindEorti(ByVal Name As String) As cEortiOnomastiki()
        'Returns a cEortiOnomastiki collection
        Dim eorteshits(10) As cEortiOnomastiki

        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim added As Boolean
        ' The parameter is overwritten with its processed form, so the comparisons below use the
        ' lowercased, RemoveTono-processed text.
        Name = Ellinika.RemoveTono(Name).ToLower

        Dim i As Integer
        Dim dbrow As DSEortologio.OnomastikesRow
        Dim EName, EParagwga As String
        For Each dbrow In DBDataset.Onomastikes
            EName = Ellinika.RemoveTono(dbrow.Name).ToLower
            EParagwga = Ellinika.RemoveTono(dbrow.Paragwga).ToLower
            If EName = Name Then
                added = True
            ElseIf EName.IndexOf(Name) > -1 Then
                added = True
            ElseIf EParagwga.IndexOf(Name) > -1 Then
                added = True
            Else
                added = False
            End If
            If added Then
                eorteshits(i) = New cEortiOnomastiki
                ' Hits carry the shared dataset and file so the caller can call Apothikefsi or
                ' Diagrafi on them directly.
                eorteshits(i).DatabaseFile = DatabaseFile
                eorteshits(i).DBDataset = DBDataset
                eorteshits(i).Name = dbrow.Name
                eorteshits(i).Paragwga = dbrow.Paragwga
                eorteshits(i).Day = dbrow.Day
                eorteshits(i).Month = dbrow.Month

                i += 1

                ' The array starts with upper bound 10 and doubles when the next free index
                ' reaches that bound (10, 20, 40 and so on), which keeps a slot free for the next
                ' hit.
                If eorteshits.GetUpperBound(0) = i Then
                    ReDim Preserve eorteshits(eorteshits.GetUpperBound(0) * 2)
                End If

            End If

        Next

        ' No hits gives Nothing rather than an empty array; otherwise the array is trimmed to
        ' exactly i entries.
        If i = 0 Then Return Nothing

        ReDim Preserve eorteshits(i - 1)

        Return eorteshits
    End Function

End Class


''' <summary>
''' Entries in the Kinites table whose date moves each year: ApoPasxa is a day offset added to the
''' Easter date that EasterMallen returns for the year and the row's Calendar. Rows are keyed by
''' ApoPasxa together with Calendar.
''' </summary>
Public Class cEortiKiniti : Inherits cEortesBase

    Public Paragwga As String
    Public ApoPasxa As Integer
    Public Calendar As GenLib.cCalendars.Calendar

    Public Sub Apothikefsi()
        Dim dv As New DataView(DBDataset.Kinites)
        ' The Calendar enum goes into the filter as its integer: for example, offset -7 and an
        ' enum whose integer is 2 give "ApoPasxa=-7 AND Calendar=2".
        dv.RowFilter = "ApoPasxa=" & ApoPasxa & " AND Calendar=" & CInt(Calendar).ToString
        Dim dbrow As DSEortologio.KinitesRow
        If dv.Count <= 0 Then
            dbrow = DBDataset.Kinites.NewRow
            dbrow.ApoPasxa = ApoPasxa
            dbrow.Name = Name
            dbrow.Paragwga = Paragwga
            dbrow.Calendar = Calendar
            DBDataset.Kinites.Rows.Add(dbrow)
        Else
            dbrow = dv(0).Row
            dbrow.ApoPasxa = ApoPasxa
            dbrow.Name = Name
            dbrow.Paragwga = Paragwga
            dbrow.Calendar = Calendar
        End If

        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Uses the same delete, commit and write sequence as the other tables, keyed by ApoPasxa and
    ''' Calendar.
    ''' </summary>
    Public Sub Diagrafi()
        Dim dv As New DataView(DBDataset.Kinites)
        dv.RowFilter = "ApoPasxa=" & ApoPasxa & " AND Calendar=" & CInt(Calendar)
        If dv.Count <= 0 Then Exit Sub
        Dim dbrow As DSEortologio.KinitesRow = dv(0).Row
        dbrow.Delete()
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Finds every row whose computed date in dt's year falls on dt's date, comparing date parts
    ''' only. Each row's offset is added to the Easter date of its own Calendar, so the same offset
    ''' can land on different days for different calendars. With no hit the instance fields are
    ''' reset and Nothing is returned; otherwise the array is trimmed to the hits.
    ''' </summary>
    Public Function LipsiStoixeiwn(ByVal dt As Date) As cEortiKiniti()
        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim Calendars As New GenLib.cCalendars
        Dim c As Integer
        Dim eorteshits() As cEortiKiniti
        Dim dbrow As DSEortologio.KinitesRow

        Dim EasterJulian, EasterWestern, EasterOrthodox As Date
        Dim eortedt As Date


        ' The three base dates are computed once per call rather than once per row, because they
        ' depend only on the year.
        EasterJulian = Calendars.EasterMallen(dt.Year, cCalendars.Calendar.Julian)
        EasterWestern = Calendars.EasterMallen(dt.Year, cCalendars.Calendar.Western)
        EasterOrthodox = Calendars.EasterMallen(dt.Year, cCalendars.Calendar.Orthodox)

        ReDim eorteshits(2)


        For Each dbrow In DBDataset.Kinites

            Select Case dbrow.Calendar
                Case Calendar.Julian
                    eortedt = EasterJulian.AddDays(dbrow.ApoPasxa)
                Case Calendar.Western
                    eortedt = EasterWestern.AddDays(dbrow.ApoPasxa)
                Case Calendar.Orthodox
                    eortedt = EasterOrthodox.AddDays(dbrow.ApoPasxa)
            End Select

            ' Example: a base date of 20 April plus ApoPasxa 49 gives 8 June, so a dt of 8 June in
            ' that year is a hit.
            If eortedt.Date.Equals(dt.Date) Then
                eorteshits(c) = New cEortiKiniti
                eorteshits(c).DBDataset = DBDataset
                eorteshits(c).DatabaseFile = DatabaseFile
                eorteshits(c).ApoPasxa = dbrow.ApoPasxa
                eorteshits(c).Name = dbrow.Name
                eorteshits(c).Paragwga = dbrow.Paragwga
                eorteshits(c).Calendar = dbrow.Calendar

                c += 1
            End If

        Next

        If c = 0 Then
            Day = -1
            Month = -1
            Name = ""
            Paragwga = ""
            Return Nothing
        End If

        ReDim Preserve eorteshits(c - 1)

        Return eorteshits
    End Function

    ''' <summary>
    ''' Returns one object per Kinites row, in table order, with Month and Day set to where its
    ''' offset lands in the given year; unlike the other lookups, it fills in Month and Day on the
    ''' copies. Nothing is returned when the table is empty.
    ''' </summary>
    Public Function LipsiKinitwnEtous(ByVal year As Integer) As cEortiKiniti()
        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim Calendars As New GenLib.cCalendars
        Dim c As Integer
        Dim eorteshits() As cEortiKiniti
        Dim dbrow As DSEortologio.KinitesRow

        Dim EasterJulian, EasterWestern, EasterOrthodox As Date
        Dim eortedt As Date


        EasterJulian = Calendars.EasterMallen(year, cCalendars.Calendar.Julian)
        EasterWestern = Calendars.EasterMallen(year, cCalendars.Calendar.Western)
        EasterOrthodox = Calendars.EasterMallen(year, cCalendars.Calendar.Orthodox)

        ' One slot per row, because every row produces an entry.
        ReDim eorteshits(DBDataset.Kinites.Rows.Count - 1)


        For Each dbrow In DBDataset.Kinites

            Select Case dbrow.Calendar
                Case Calendar.Julian
                    eortedt = EasterJulian.AddDays(dbrow.ApoPasxa)
                Case Calendar.Western
                    eortedt = EasterWestern.AddDays(dbrow.ApoPasxa)
                Case Calendar.Orthodox
                    eortedt = EasterOrthodox.AddDays(dbrow.ApoPasxa)
            End Select

            eorteshits(c) = New cEortiKiniti
            eorteshits(c).DBDataset = DBDataset
            eorteshits(c).DatabaseFile = DatabaseFile
            eorteshits(c).ApoPasxa = dbrow.ApoPasxa
            eorteshits(c).Name = dbrow.Name
            eorteshits(c).Paragwga = dbrow.Paragwga
            ' For a base date of 20 April and ApoPasxa -7, this stores Month 4 and Day 13.
            eorteshits(c).Month = eortedt.Month
            eorteshits(c).Day = eortedt.Day
            eorteshits(c).Calendar = dbrow.Calendar

            c += 1
        Next

        If c = 0 Then
            Return Nothing
        End If

        Return eorteshits
    End Function

    ''' <summary>
    ''' Collects the day of the month for every Kinites row whose computed date in the given year
    ''' lies within that month, both ends included. There is one entry per row, so two rows on the
    ''' same day give that day twice. With no hits, the ReDim to -1 leaves an empty array, not
    ''' Nothing.
    ''' </summary>
    Public Function LipsiMonthEortes(ByVal Month As Integer, ByVal Year As Integer) As Integer()
        Dim kiniesdays(31) As Integer

        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim Calendars As New GenLib.cCalendars
        Dim MonthStart As Date

        Dim hits, DaysMonth As Integer
        ' DaysInMonth gives the last day, for example 29 for February 2024, so the range runs from
        ' 1 to 29 February.
        DaysMonth = System.DateTime.DaysInMonth(Year, Month)
        Dim dbrow As DSEortologio.KinitesRow

        Dim EasterJulian, EasterWestern, EasterOrthodox As Date
        Dim eortedt As Date

        MonthStart = New Date(Year, Month, 1)
        Dim MonthEnd As New Date(Year, Month, DaysMonth)

        EasterJulian = Calendars.EasterMallen(Year, cCalendars.Calendar.Julian)
        EasterWestern = Calendars.EasterMallen(Year, cCalendars.Calendar.Western)
        EasterOrthodox = Calendars.EasterMallen(Year, cCalendars.Calendar.Orthodox)

        For Each dbrow In DBDataset.Kinites

            Select Case dbrow.Calendar
                Case Calendar.Julian
                    eortedt = EasterJulian.AddDays(dbrow.ApoPasxa)
                Case Calendar.Western
                    eortedt = EasterWestern.AddDays(dbrow.ApoPasxa)
                Case Calendar.Orthodox
                    eortedt = EasterOrthodox.AddDays(dbrow.ApoPasxa)
            End Select

            If eortedt >= MonthStart And eortedt <= MonthEnd Then
                kiniesdays(hits) = eortedt.Day
                hits += 1

            End If

        Next

        ReDim Preserve kiniesdays(hits - 1)

        Return kiniesdays

    End Function

    ''' <summary>
    ''' Uses the same matching and growth rules as the Onomastikes search, over the Name and
    ''' Paragwga of Kinites rows; hits carry ApoPasxa and Calendar but no Day or Month.
    ''' </summary>
    Public Function FindEorti(ByVal Name As String) As cEortiKiniti()
        'Returns a cEortiKiniti collection
        Dim eorteshits(10) As cEortiKiniti

        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim added As Boolean
        Name = Ellinika.RemoveTono(Name).ToLower

        Dim i As Integer
        Dim dbrow As DSEortologio.KinitesRow
        Dim EName, EParagwga As String
        For Each dbrow In DBDataset.Kinites
            EName = Ellinika.RemoveTono(dbrow.Name).ToLower
            EParagwga = Ellinika.RemoveTono(dbrow.Paragwga).ToLower
            If EName = Name Then
                added = True
            ElseIf EName.IndexOf(Name) > -1 Then
                added = True
            ElseIf EParagwga.IndexOf(Name) > -1 Then
                added = True
            Else
                added = False
            End If
            If added Then
                eorteshits(i) = New cEortiKiniti
                eorteshits(i).DatabaseFile = DatabaseFile
                eorteshits(i).DBDataset = DBDataset
                eorteshits(i).Name = dbrow.Name
                eorteshits(i).Paragwga = dbrow.Paragwga
                eorteshits(i).ApoPasxa = dbrow.ApoPasxa
                eorteshits(i).Calendar = dbrow.Calendar

                i += 1

                If eorteshits.GetUpperBound(0) = i Then
                    ReDim Preserve eorteshits(eorteshits.GetUpperBound(0) * 2)
                End If

            End If

        Next

        If i = 0 Then Return Nothing

        ReDim Preserve eorteshits(i - 1)

        Return eorteshits
    End Function

End Class

''' <summary>
''' Entries in the Ethnikes table keyed by Day and Month; only Day, Month and Name are stored, so
''' this class neither saves nor loads the Paragwga field.
''' </summary>
Public Class cEortiEthniki : Inherits cEortesBase

    Public Paragwga As String

    ''' <summary>
    ''' Inserts or updates by Day and Month, as for Onomastikes, then commits the whole dataset and
    ''' rewrites the file.
    ''' </summary>
    Public Sub Apothikefsi()
        Dim dv As New DataView(DBDataset.Ethnikes)
        dv.RowFilter = "Day=" & Day & " AND Month=" & Month
        Dim dbrow As DSEortologio.EthnikesRow
        If dv.Count <= 0 Then
            dbrow = DBDataset.Ethnikes.NewRow
            dbrow.Day = Day
            dbrow.Month = Month
            dbrow.Name = Name
            DBDataset.Ethnikes.Rows.Add(dbrow)
        Else
            dbrow = dv(0).Row
            dbrow.Day = Day
            dbrow.Month = Month
            dbrow.Name = Name
        End If

        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Removes the row for the current Day and Month if one is present, then commits and rewrites
    ''' the file.
    ''' </summary>
    Public Sub Diagrafi()
        Dim dv As New DataView(DBDataset.Ethnikes)
        dv.RowFilter = "Day=" & Day & " AND Month=" & Month
        If dv.Count <= 0 Then Exit Sub
        Dim dbrow As DSEortologio.EthnikesRow = dv(0).Row
        dbrow.Delete()
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Reloads the file on every call and returns the first row matching the date's day and month,
    ''' ignoring the year; with no match, Day and Month become -1 and Name becomes empty.
    ''' </summary>
    Public Function LipsiStoixeiwn_old(ByVal oDate As Date) As Boolean
        ClearTableRows()
        DBDataset.ReadXml(DatabaseFile.FullName)

        Dim ethnikodbrow As DSEortologio.EthnikesRow
        For Each ethnikodbrow In DBDataset.Ethnikes
            If ethnikodbrow.Day = oDate.Day And ethnikodbrow.Month = oDate.Month Then
                Day = ethnikodbrow.Day
                Month = ethnikodbrow.Month
                Name = ethnikodbrow.Name
                Return True
            End If
        Next

        Day = -1
        Month = -1
        Name = ""
        Return False

    End Function

    ''' <summary>
    ''' Reloads only when Modified is set and finds the first matching row through a DataView
    ''' filter; with no match the fields are reset as in LipsiStoixeiwn_old.
    ''' </summary>
    Public Function LipsiStoixeiwn(ByVal oDate As Date) As Boolean
        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim dv As New DataView(DBDataset.Ethnikes)
        dv.RowFilter = "Day=" & oDate.Day & " AND Month=" & oDate.Month
        If dv.Count <= 0 Then
            Day = -1
            Month = -1
            Name = ""
            Return False
        End If

        Dim ethnikodbrow As DSEortologio.EthnikesRow = dv(0).Row
        Day = ethnikodbrow.Day
        Month = ethnikodbrow.Month
        Name = ethnikodbrow.Name
        Return True

    End Function
    ''' <summary>
    ''' Returns the Day of each Ethnikes row in the given month, or Nothing when the month has none.
    ''' </summary>
    Public Function LipsiMonthEortes(ByVal Month As Integer) As Integer()
        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim eorteshits() As Integer
        Dim dv As New DataView(DBDataset.Ethnikes)
        dv.RowFilter = "Month=" & Month
        Dim i, count As Integer
        count = dv.Count
        If count > 0 Then
            count -= 1
            ReDim Preserve eorteshits(count)
            For i = 0 To count
                eorteshits(i) = CType(dv(i).Row, DSEortologio.EthnikesRow).Day
            Next
        End If

        Return eorteshits
    End Function

    ''' <summary>
    ''' Searches Name only: a row matches when its lowercased, RemoveTono-processed Name contains
    ''' the processed query. Results grow from upper bound 10 by doubling and are trimmed at the
    ''' end, or Nothing is returned when there is no hit.
    ''' </summary>
    Public Function FindEorti(ByVal Name As String) As cEortiEthniki()
        'Returns a cEortiEthniki collection
        Dim eorteshits(10) As cEortiEthniki

        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim added As Boolean
        Name = Ellinika.RemoveTono(Name).ToLower

        Dim i As Integer
        Dim dbrow As DSEortologio.EthnikesRow
        Dim EName As String

        For Each dbrow In DBDataset.Ethnikes
            EName = Ellinika.RemoveTono(dbrow.Name).ToLower
            If EName.ToLower = Name Then
                added = True
            ElseIf EName.ToLower.IndexOf(Name) > -1 Then
                added = True
            Else
                added = False
            End If

            If added Then
                eorteshits(i) = New cEortiEthniki
                eorteshits(i).DatabaseFile = DatabaseFile
                eorteshits(i).DBDataset = DBDataset
                eorteshits(i).Name = dbrow.Name
                eorteshits(i).Day = dbrow.Day
                eorteshits(i).Month = dbrow.Month

                i += 1

                If eorteshits.GetUpperBound(0) = i Then
                    ReDim Preserve eorteshits(eorteshits.GetUpperBound(0) * 2)
                End If

            End If

        Next

        If i = 0 Then Return Nothing

        ReDim Preserve eorteshits(i - 1)

        Return eorteshits
    End Function

End Class

''' <summary>
''' Owns the single DSEortologio instance and the helper objects that all work on it, so a reload or
''' write by any helper affects every table the others see.
''' </summary>
Public Class cEortesControler

    Public Onomastiki As New cEortiOnomastiki
    Public Thriskeftiki As New cEortiThriskeftiki
    Public Ethniki As New cEortiEthniki
    Public Pagosmia As New cEortiPagosmia
    Public Kiniti As New cEortiKiniti
    Public Simeiwsi As New cSimeiwsi
    Private DBDataset As New DSEortologio
    ''' <summary>
    ''' mDBFile is public and can be set directly, but only the DatabaseFile setter passes the file
    ''' on to the helpers.
    ''' </summary>
    Public mDBFile As IO.FileInfo

    ''' <summary>
    ''' Each helper gets a reference to the same dataset here rather than its own copy.
    ''' </summary>
    Public Sub New()
        Onomastiki.DBDataset = DBDataset
        Thriskeftiki.DBDataset = DBDataset
        Ethniki.DBDataset = DBDataset
        Pagosmia.DBDataset = DBDataset
        Kiniti.DBDataset = DBDataset
        Simeiwsi.DBDataset = DBDataset
    End Sub

    ''' <summary>
    ''' Must be set before any helper loads or saves, because they all use DatabaseFile.FullName;
    ''' setting it updates all six helpers.
    ''' </summary>
    Public Property DatabaseFile() As IO.FileInfo
        Get
            Return mDBFile
        End Get

        Set(ByVal Value As IO.FileInfo)
            mDBFile = Value
            Onomastiki.DatabaseFile = Value
            Thriskeftiki.DatabaseFile = Value
            Ethniki.DatabaseFile = Value
            Pagosmia.DatabaseFile = Value
            Kiniti.DatabaseFile = Value
            Simeiwsi.DatabaseFile = Value
        End Set
    End Property

End Class

''' <summary>
''' Shared state and loading for the helpers: the fields of one entry, the dataset and file they
''' read and write, and the Modified flag that the lookups check to decide whether to reload.
''' </summary>
Public Class cEortesBase

    Public Day As Integer
    Public Month As Integer
    Public Name As String
    Public Link As String
    ''' <summary>
    ''' Starts True, so the first lookup on each new helper reloads from the file; the lookups here
    ''' only ever set it to False after reading.
    ''' </summary>
    Public Modified As Boolean = True
    Public DBDataset As DSEortologio
    Public DatabaseFile As System.IO.FileInfo
    Public Ellinika As New cEllinika

    ''' <summary>
    ''' Empties nine tables, including some that no helper here edits, so that the ReadXml after
    ''' each call replaces the data instead of adding to it.
    ''' </summary>
    Protected Sub ClearTableRows()
        DBDataset.Onomastikes.Rows.Clear()
        DBDataset.Ethnikes.Rows.Clear()
        DBDataset.Thriskeftikes.Rows.Clear()
        DBDataset.Pagosmies.Rows.Clear()
        DBDataset.Kinites.Rows.Clear()
        DBDataset.Simeiwseis.Rows.Clear()
        DBDataset.Options.Rows.Clear()
        DBDataset.Languages.Rows.Clear()
        DBDataset.Database.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Does a full reload without checking Modified, and leaves Modified unchanged.
    ''' </summary>
    Public Sub LoadDatabase()
        ClearTableRows()
        DBDataset.ReadXml(DatabaseFile.FullName)
    End Sub

    ''' <summary>
    ''' Lets an entry display as its Name wherever ToString is used.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Name
    End Function

End Class
