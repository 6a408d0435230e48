''' <summary>
''' Holds a user's role, where NoRole (-1) means none is assigned.
''' </summary>
Public Class cRole
    Public Role As RoleType
    Public Enum RoleType
        NoRole = -1
        Doctor = 0
        Secretary = 1

    End Enum
End Class
