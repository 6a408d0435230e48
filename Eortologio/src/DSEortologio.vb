''' <summary>
''' Typed DataSet of the settings file and of the name-day databases. Day, Month, ApoPasxa and
''' Calendar are numbers; every other column is text that defaults to "".
''' </summary>
Public Class DSEortologio
    Inherits DataSet

    ''' <summary>
    ''' The nine tables are created with the DataSet and never replaced, because the fields are
    ''' ReadOnly. Each table is reachable both through its field and by its name in Tables.
    ''' </summary>
    Public ReadOnly Options As New OptionsDataTable
    Public ReadOnly Languages As New LanguagesDataTable
    Public ReadOnly Database As New DatabaseDataTable
    Public ReadOnly Onomastikes As New OnomastikesDataTable
    Public ReadOnly Thriskeftikes As New ThriskeftikesDataTable
    Public ReadOnly Ethnikes As New EthnikesDataTable
    Public ReadOnly Pagosmies As New PagosmiesDataTable
    Public ReadOnly Simeiwseis As New SimeiwseisDataTable
    Public ReadOnly Kinites As New KinitesDataTable

    Public Sub New()
        DataSetName = "DSEortologio"
        ' The order in AddRange sets the order of Tables. Each table's name comes from its own
        ' constructor, for example "Onomastikes".
        Tables.AddRange(New DataTable() {Options, Languages, Database, Onomastikes, Thriskeftikes, Ethnikes, Pagosmies, Simeiwseis, Kinites})
    End Sub

    ''' <summary>
    ''' A table whose rows are TRow: NewRow and For Each give typed rows.
    ''' </summary>
    Public Class TypedTable(Of TRow As DataRow)
        Inherits DataTable
        Implements IEnumerable

        ''' <summary>
        ''' Number columns are added before text columns, so Onomastikes ends up as Day, Month,
        ''' Name, Paragwga. Only the text columns get a default. A number column stays DBNull in a
        ''' new row until it is set, and the Integer getters of the row classes throw if they read
        ''' it before then.
        ''' </summary>
        Protected Sub New(ByVal TableName As String, ByVal NumberColumns() As String, ByVal TextColumns() As String)
            MyBase.New(TableName)
            For Each sColumn As String In NumberColumns
                Columns.Add(sColumn, GetType(Integer))
            Next
            For Each sColumn As String In TextColumns
                ' DefaultValue is applied to rows made through NewRow, so a text field that was
                ' never assigned reads back as "" rather than DBNull.
                Columns.Add(sColumn, GetType(String)).DefaultValue = ""
            Next
        End Sub

        ''' <summary>
        ''' Gives callers a row count without going through Rows; the progress total in frmMore is
        ''' summed from these counts.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The base call creates the row through NewRowFromBuilder below, so the object returned is
        ''' already a TRow and the conversion to TRow succeeds.
        ''' </summary>
        Public Shadows Function NewRow() As TRow
            Return MyBase.NewRow()
        End Function

        ''' <summary>
        ''' DataTable calls this every time it needs a row object. Activator passes the builder to
        ''' TRow's constructor, so every row class must declare a public New(DataRowBuilder), as
        ''' each one here does.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return Activator.CreateInstance(GetType(TRow), builder)
        End Function

        ''' <summary>
        ''' Reports TRow to DataTable so that row arrays it builds internally use the typed class.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(TRow)
        End Function

        ''' <summary>
        ''' For Each over the table itself walks Rows. Items come back as Object, and the loop
        ''' variable's declared type converts them, as in For Each Row As OnomastikesRow.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Rows.GetEnumerator()
        End Function
    End Class

    Public Class OptionsDataTable : Inherits TypedTable(Of OptionsRow)
        Public Sub New()
            ' Key and Value are both text, so an option value is always stored as a string and the
            ' caller converts it.
            MyBase.New("Options", New String() {}, New String() {"Key", "Value"})
        End Sub
    End Class

    Public Class LanguagesDataTable : Inherits TypedTable(Of LanguagesRow)
        Public Sub New()
            MyBase.New("Languages", New String() {}, New String() {"Available", "Description", "Active", "FirstRun"})
        End Sub
    End Class

    Public Class DatabaseDataTable : Inherits TypedTable(Of DatabaseRow)
        Public Sub New()
            MyBase.New("Database", New String() {}, New String() {"Filename", "Description", "Active"})
        End Sub
    End Class

    Public Class OnomastikesDataTable : Inherits TypedTable(Of OnomastikesRow)
        Public Sub New()
            ' Day and Month are the integer columns that place a named entry on a calendar day;
            ' Name and Paragwga are text.
            MyBase.New("Onomastikes", New String() {"Day", "Month"}, New String() {"Name", "Paragwga"})
        End Sub
    End Class

    Public Class ThriskeftikesDataTable : Inherits TypedTable(Of ThriskeftikesRow)
        Public Sub New()
            MyBase.New("Thriskeftikes", New String() {"Day", "Month"}, New String() {"Name"})
        End Sub
    End Class

    Public Class EthnikesDataTable : Inherits TypedTable(Of EthnikesRow)
        Public Sub New()
            MyBase.New("Ethnikes", New String() {"Day", "Month"}, New String() {"Name"})
        End Sub
    End Class

    Public Class PagosmiesDataTable : Inherits TypedTable(Of PagosmiesRow)
        Public Sub New()
            MyBase.New("Pagosmies", New String() {"Day", "Month"}, New String() {"Name"})
        End Sub
    End Class

    Public Class SimeiwseisDataTable : Inherits TypedTable(Of SimeiwseisRow)
        Public Sub New()
            MyBase.New("Simeiwseis", New String() {"Day", "Month"}, New String() {"Name"})
        End Sub
    End Class

    Public Class KinitesDataTable : Inherits TypedTable(Of KinitesRow)
        Public Sub New()
            ' Movable entries are placed by ApoPasxa and Calendar instead of Day and Month, which
            ' is why KinitesRow does not inherit EortiRow.
            MyBase.New("Kinites", New String() {"ApoPasxa", "Calendar"}, New String() {"Name", "Paragwga"})
        End Sub
    End Class

    Public Class OptionsRow : Inherits DataRow
        Public Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Key() As String
            Get
                ' Returns the column value through the indexer; a row made by NewRow reads "" here
                ' until set.
                Return Me("Key")
            End Get
            Set(ByVal Value As String)
                Me("Key") = Value
            End Set
        End Property

        Public Property Value() As String
            Get
                Return Me("Value")
            End Get
            Set(ByVal Value As String)
                Me("Value") = Value
            End Set
        End Property
    End Class

    Public Class LanguagesRow : Inherits DataRow
        ''' <summary>
        ''' Has no typed accessors; its columns are read by name through the DataRow indexer.
        ''' </summary>
        Public Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class DatabaseRow : Inherits DataRow
        Public Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    ''' <summary>
    ''' A row of a table keyed by Day and Month.
    ''' </summary>
    Public Class EortiRow : Inherits DataRow
        Public Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Day() As Integer
            Get
                ' Reading a row whose Day was never set throws, because the column holds DBNull.
                Return Me("Day")
            End Get
            Set(ByVal Value As Integer)
                Me("Day") = Value
            End Set
        End Property

        Public Property Month() As Integer
            Get
                Return Me("Month")
            End Get
            Set(ByVal Value As Integer)
                Me("Month") = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                ' Name is shared by all five day-placed kinds; an empty Name is what SaveEntry
                ' treats as a deletion.
                Return Me("Name")
            End Get
            Set(ByVal Value As String)
                Me("Name") = Value
            End Set
        End Property
    End Class

    Public Class OnomastikesRow : Inherits EortiRow
        Public Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' Paragwga is the second text column that only Onomastikes and Kinites carry.
        ''' </summary>
        Public Property Paragwga() As String
            Get
                Return Me("Paragwga")
            End Get
            Set(ByVal Value As String)
                Me("Paragwga") = Value
            End Set
        End Property
    End Class

    Public Class ThriskeftikesRow : Inherits EortiRow
        ''' <summary>
        ''' This class and the three after it add no members; they exist so that each table has its
        ''' own row type for TypedTable.
        ''' </summary>
        Public Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class EthnikesRow : Inherits EortiRow
        Public Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class PagosmiesRow : Inherits EortiRow
        Public Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class SimeiwseisRow : Inherits EortiRow
        Public Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class KinitesRow : Inherits DataRow
        Public Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ApoPasxa() As Integer
            Get
                ' The number of days from Easter, negative before it: frmEortologio stores
                ' DaysFromEaster here and rebuilds a date with Easter plus ApoPasxa.
                Return Me("ApoPasxa")
            End Get
            Set(ByVal Value As Integer)
                Me("ApoPasxa") = Value
            End Set
        End Property

        Public Property Calendar() As Integer
            Get
                ' Holds the calendar whose Easter ApoPasxa counts from; FillKiniti keeps only
                ' entries whose Calendar equals the toolbar's choice.
                Return Me("Calendar")
            End Get
            Set(ByVal Value As Integer)
                Me("Calendar") = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me("Name")
            End Get
            Set(ByVal Value As String)
                Me("Name") = Value
            End Set
        End Property

        Public Property Paragwga() As String
            Get
                Return Me("Paragwga")
            End Get
            Set(ByVal Value As String)
                Me("Paragwga") = Value
            End Set
        End Property
    End Class
End Class
