Public Class cGeneralObject
    Public Id As String
    Public Description As String
    Public Details As String 'not to show, but to keep more details for the object
    Public Overrides Function ToString() As String
        Return Description
    End Function

    Public Sub New(ByVal Id As String, ByVal Description As String)
        Me.Id = Id
        Me.Description = Description
    End Sub

    Public Sub New(ByVal Id As String, ByVal Description As String, ByVal Details As String)
        Me.Id = Id
        Me.Description = Description
        Me.Details = Details
    End Sub
End Class
