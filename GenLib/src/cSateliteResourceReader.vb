' Wraps a ResourceManager for a named resource set in an assembly. InitializeResources must run
' before GetString, and key lookups ignore case.
Imports System.Resources
Imports System.Reflection

Public Class cSateliteResourceReader
    Private _ResourceManager As ResourceManager


    Public Sub InitializeResources(ByVal ResXFile As String, ByVal _Assembly As Assembly)
        _ResourceManager = New ResourceManager(ResXFile, _Assembly)
        _ResourceManager.IgnoreCase = True
    End Sub

    Public Function GetString(ByVal key As String) As String
        Return _ResourceManager.GetString(key)
    End Function

End Class
