''' <summary>
''' Keeps language settings in the single row of the Languages table, with each column named through
''' the iKey enum and the pKey default property. SetOption changes one column and immediately writes
''' the whole dataset to the file, and GetOption rereads the file only while Modified is set,
''' otherwise answering from memory.
''' </summary>
Public Class csettingsLanguages
   Inherits cSettingsBase
    Public Enum iKey
        Available
        Descripton
        Active
        FirstRun
    End Enum

    ''' <summary>
    ''' Maps each key to its column, e.g. FirstRun to "FirstRun" and Descripton to "Description".
    ''' </summary>
    Default Public ReadOnly Property pKey(ByVal ikey As iKey) As String
        Get
            Select Case ikey
                Case iKey.Active
                    Return "Active"
                Case iKey.Available
                    Return "Available"
                Case iKey.Descripton
                    Return "Description"
                Case iKey.FirstRun
                    Return "FirstRun"
            End Select
        End Get
    End Property

    Public Sub SetOption(ByVal sKey As iKey, ByVal Value As String)
        Dim oRow As DSEortologio.LanguagesRow
        ' An empty table gets its one row on the first call; afterwards row 0 is edited in place,
        ' one column at a time.
        If DBDataset.Languages.Rows.Count <= 0 Then
            oRow = DBDataset.Languages.NewRow
            oRow.Item(pKey(sKey)) = Value
            DBDataset.Languages.Rows.Add(oRow)
        Else
            oRow = DBDataset.Languages.Rows(0)
            oRow.Item(pKey(sKey)) = Value
        End If

        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.WriteSchema)
    End Sub

    Public Function GetOption(ByVal sKey As iKey, ByVal sDefault As String) As String
        If Modified Then
            ClearTableRows()
            Me.DBDataset.ReadXml(Me.DatabaseFile.FullName)
            Me.Modified = False
        End If
        ' sDefault is returned when no row exists or the column holds an empty string or DBNull,
        ' which converts to an empty string.
        If DBDataset.Languages.Count <= 0 OrElse DBDataset.Languages.Rows(0).Item(pKey(sKey)).ToString = "" Then Return sDefault
        Return DBDataset.Languages.Rows(0).Item(pKey(sKey))
    End Function
End Class
