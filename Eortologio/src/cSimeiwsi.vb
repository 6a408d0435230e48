''' <summary>
''' Handles day-and-month entries in the Simeiwseis table of the shared DBDataset, saved to the XML
''' file in DatabaseFile. Apothikefsi and Diagrafi take this instance's Day, Month and Name, change
''' the table, commit, and rewrite the full dataset with schema. The lookups read the file again
''' only while Modified is set and then reset it, so repeated lookups run against memory. FindEorti
''' hands back fresh instances bound to the same dataset and file, ready for Apothikefsi or
''' Diagrafi.
''' </summary>
Public Class cSimeiwsi
    Inherits cEortesBase
    Public Paragwga As String

    Public Sub Apothikefsi()
        Dim oDV As New DataView(Me.DBDataset.Simeiwseis)
        ' The first row for this date is overwritten with the instance's values; with no such row
        ' a new one is appended.
        oDV.RowFilter = "Day=" & Day & " AND Month=" & Month

        Dim oRow As DSEortologio.SimeiwseisRow

        If oDV.Count <= 0 Then
            oRow = DBDataset.Simeiwseis.NewRow
            oRow.Day = Day
            oRow.Month = Month
            oRow.Name = Name
            DBDataset.Simeiwseis.Rows.Add(oRow)
        Else
            oRow = CType(oDV(0).Row, DSEortologio.SimeiwseisRow)
            oRow.Day = Day
            oRow.Month = Month
            oRow.Name = Name
        End If
        ' Changes are committed first so the written XML carries only the current rows.
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.WriteSchema)
    End Sub

    Public Sub Diagrafi()
        Dim oDV As New DataView(Me.DBDataset.Simeiwseis)
        ' Nothing is deleted or written when the date has no row.
        oDV.RowFilter = "Day=" & Day & " AND Month=" & Month
        If oDV.Count <= 0 Then Exit Sub

        Dim oRow As DSEortologio.SimeiwseisRow = CType(oDV(0).Row, DSEortologio.SimeiwseisRow)
        ' Delete marks the row and AcceptChanges then takes it out of the table, so the file no
        ' longer contains it.
        oRow.Delete()
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.WriteSchema)
    End Sub


    ''' <summary>
    ''' Rereads the file on each call and walks the rows; the first date match fills Day, Month and
    ''' Name, and a miss leaves -1, -1 and an empty Name with False.
    ''' </summary>
    Public Function LipsiStoixeiwn_old(ByVal oDate As DateTime) As Boolean
        ClearTableRows()
        Me.DBDataset.ReadXml(Me.DatabaseFile.FullName)

        For Each Row As DSEortologio.SimeiwseisRow In Me.DBDataset.Simeiwseis
            If Row.Day = oDate.Day And Row.Month = oDate.Month Then
                Day = Row.Day
                Month = Row.Month
                Name = Row.Name
                Return True
            End If
        Next
        Day = -1
        Month = -1
        Name = ""
        Return False
    End Function
    Public Function LipsiStoixeiwn(ByVal oDate As DateTime) As Boolean
        ' Reading only while Modified is set avoids parsing the file on every lookup; the flag is
        ' cleared after the read.
        If Modified Then
            ClearTableRows()
            Me.DBDataset.ReadXml(Me.DatabaseFile.FullName)
            Me.Modified = False
        End If

        Dim oDV As New DataView(Me.DBDataset.Simeiwseis)
        oDV.RowFilter = "Day=" & oDate.Day & " AND Month=" & oDate.Month
        ' -1 Day and Month with an empty Name tell callers the date has no entry.
        If oDV.Count <= 0 Then
            Day = -1
            Month = -1
            Name = ""
            Return False
        End If
        'diavasma  dedomenon
        Dim oRow As DSEortologio.SimeiwseisRow = CType(oDV(0).Row, DSEortologio.SimeiwseisRow)
        Day = oRow.Day
        Month = oRow.Month
        Name = oRow.Name
        Return True
    End Function

    ''' <summary>
    ''' Returns the Day of each row in the month, in the view's order.
    ''' </summary>
    Public Function LipsiMonthEortes(ByVal Month As Integer) As Integer()
        If Modified Then
            ClearTableRows()
            Me.DBDataset.ReadXml(Me.DatabaseFile.FullName)
            Me.Modified = False
        End If
        Dim aEortes() As Integer

        Dim oDV As New DataView(Me.DBDataset.Simeiwseis)
        oDV.RowFilter = "Month=" & Month
        Dim iRowsCount As Integer = oDV.Count
        ' When the month has no rows aEortes stays unallocated and Nothing is returned; 2 rows
        ' give upper bound 1 and two elements.
        If iRowsCount > 0 Then
            iRowsCount -= 1
            ReDim Preserve aEortes(iRowsCount)
            Dim i As Integer
            'diavasma  dedomenon
            For i = 0 To iRowsCount
                aEortes(i) = CType(oDV(i).Row, DSEortologio.SimeiwseisRow).Day
            Next
        End If
        Return aEortes
    End Function

    Public Function FindEorti(ByVal Name As String) As cSimeiwsi()
        Dim ResultEortes(10) As cSimeiwsi
        If Modified Then
            ClearTableRows()
            Me.DBDataset.ReadXml(Me.DatabaseFile.FullName)
            Me.Modified = False
        End If

        ' Both the search text and every row name go through Ellinika.RemoveTono and lowercasing;
        ' a name equal to or containing the text matches, and an empty text matches every row.
        Name = Ellinika.RemoveTono(Name).ToLower

        Dim Counter As Integer
        Dim Matched As Boolean
        Dim Row As DSEortologio.SimeiwseisRow
        Dim EName As String
        For Each Row In Me.DBDataset.Simeiwseis
            EName = Ellinika.RemoveTono(Row.Name).ToLower
            If EName = Name Then
                Matched = True
            ElseIf EName.IndexOf(Name) > -1 Then
                Matched = True
            Else
                Matched = False
            End If
            If Matched Then
                ResultEortes(Counter) = New cSimeiwsi
                ResultEortes(Counter).DatabaseFile = Me.DatabaseFile
                ResultEortes(Counter).DBDataset = Me.DBDataset
                ResultEortes(Counter).Name = Row.Name
                ResultEortes(Counter).Day = Row.Day
                ResultEortes(Counter).Month = Row.Month
                Counter += 1
                ' Starting at upper bound 10, the array doubles to 20 once Counter reaches 10,
                ' then to 40, so the next store always fits.
                If ResultEortes.GetUpperBound(0) = Counter Then
                    ReDim Preserve ResultEortes(ResultEortes.GetUpperBound(0) * 2)
                End If
            End If
        Next
        ' Returns Nothing when nothing matched; otherwise trims the array to exactly Counter
        ' results.
        If Counter = 0 Then Return Nothing
        ReDim Preserve ResultEortes(Counter - 1)
        Return ResultEortes
    End Function
End Class
