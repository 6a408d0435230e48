''' <summary>
''' Builds the three settings objects around one private DSEortologio, so a write by any of them
''' saves every table together; DatabaseFile must be set before any of them reads or writes.
''' </summary>
Public Class cSettingsControler
    Public Options As New csettingsOptions
    Public Languages As New csettingsLanguages
    Public Database As New cSettingsDatabase
    Private DBDataset As New DSEortologio
    Public mDBFile As IO.FileInfo

    Public Sub New()
        Options.DBDataset = DBDataset
        Languages.DBDataset = DBDataset
        Database.DBDataset = DBDataset
    End Sub

    Public Property DatabaseFile() As IO.FileInfo
        Get
            Return Me.mDBFile
        End Get
        Set(ByVal Value As IO.FileInfo)
            ' The setter passes the file to all three objects; assigning mDBFile directly leaves
            ' them without it.
            mDBFile = Value
            Me.Options.DatabaseFile = Value
            Me.Languages.DatabaseFile = Value
            Me.Database.DatabaseFile = Value
        End Set
    End Property
End Class
