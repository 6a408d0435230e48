''' <summary>
''' Stores settings as Key/Value rows in the Options table, found by key through a DataView.
''' SetOption inserts or updates a row and saves the file; GetOption reloads while Modified is set
''' and returns sDefault when the key is missing.
''' </summary>
Public Class csettingsOptions
    Inherits cSettingsBase
    Public Sub SetOption(ByVal Key As String, ByVal Value As String)
        Dim oDV As New DataView(DBDataset.Options)
        ' Single quotes are doubled so the key stays one string literal in the filter, e.g. it's
        ' becomes Key='it''s'.
        oDV.RowFilter = "Key='" & Replace(Key, "'", "''") & "'"
        Dim oRow As DSEortologio.OptionsRow
        If oDV.Count <= 0 Then
            oRow = DBDataset.Options.NewRow
            oRow.Key = Key
            oRow.Value = Value
            DBDataset.Options.Rows.Add(oRow)
        Else
            oRow = oDV(0).Row
            oRow.Key = Key
            oRow.Value = Value
        End If

        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.WriteSchema)
    End Sub

    Public Function GetOption(ByVal Key As String, ByVal sDefault As String) As String
        If Modified Then
            ClearTableRows()
            Me.DBDataset.ReadXml(Me.DatabaseFile.FullName)
            Me.Modified = False
        End If
        Dim oDV As New DataView(DBDataset.Options)
        oDV.RowFilter = "Key='" & Replace(Key, "'", "''") & "'"
        If oDV.Count <= 0 Then Return sDefault
        Dim oRow As DSEortologio.OptionsRow = oDV(0).Row
        Return oRow.Value
    End Function
End Class
