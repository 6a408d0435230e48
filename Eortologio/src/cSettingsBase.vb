''' <summary>
''' Shares the dataset, file and reload flag of the settings classes; ClearTableRows empties their
''' three tables.
''' </summary>
Public Class cSettingsBase
    Public DBDataset As DSEortologio
    Public DatabaseFile As IO.FileInfo
    Public Modified As Boolean = True

    Protected Sub ClearTableRows()
        Me.DBDataset.Options.Rows.Clear()
        Me.DBDataset.Database.Rows.Clear()
        Me.DBDataset.Languages.Rows.Clear()
    End Sub
End Class
