''' <summary>
''' Keeps settings in the single row of the Database table, with columns chosen through the iKey
''' enum. SetOption writes the value and saves the whole dataset to the file at once, while
''' GetOption reloads the file only while Modified is set and falls back to the caller's default.
''' </summary>
Public Class cSettingsDatabase
    Inherits cSettingsBase
    Public Enum iKey
        Filename
        Descripton
        Active
    End Enum

    ''' <summary>
    ''' Default property that turns a key into its column name, e.g. Descripton maps to the
    ''' "Description" column.
    ''' </summary>
    Default Public ReadOnly Property pKey(ByVal ikey As iKey) As String
        Get
            Select Case ikey
                Case iKey.Filename
                    Return "Filename"
                Case iKey.Active
                    Return "Active"
                Case iKey.Descripton
                    Return "Description"
            End Select
        End Get
    End Property

    Public Sub SetOption(ByVal sKey As iKey, ByVal Value As String)
        Dim oRow As DSEortologio.DatabaseRow
        ' The first call creates the row; later calls change only the chosen column of row 0 and
        ' keep the others.
        If DBDataset.Database.Rows.Count <= 0 Then
            oRow = DBDataset.Database.NewRow
            oRow.Item(pKey(sKey)) = Value
            DBDataset.Database.Rows.Add(oRow)
        Else
            oRow = DBDataset.Database.Rows(0)
            oRow.Item(pKey(sKey)) = Value
        End If

        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.WriteSchema)
    End Sub

    Public Function GetOption(ByVal sKey As iKey, ByVal sDefault As String) As String
        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If
        ' An empty table, or an empty or DBNull value (DBNull.ToString gives an empty string),
        ' yields sDefault.
        If DBDataset.Database.Count <= 0 OrElse DBDataset.Database.Rows(0).Item(pKey(sKey)).ToString = "" Then Return sDefault
        Return DBDataset.Database.Rows(0).Item(pKey(sKey))
    End Function
End Class
