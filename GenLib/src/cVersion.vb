Imports Microsoft.VisualBasic.compilerServices

Public Class cVersion
    Public Minor As Int32
    Public Major As Int32
    Public Build As Int32
    Public Revision As Int32
    Public All As String

    Public Function CreateVersionInfo(ByVal strVer As String) As cVersion
        Dim ver() As String = strVer.Split("."c)
        Me.Major = CInt(ver(0))
        Me.Minor = CInt(ver(1))
        Me.Build = CInt(ver(2))
        Me.Revision = CInt(ver(3))
        ' All keeps the input string unchanged, and returning Me lets a caller chain this call
        ' after New cVersion.
        Me.All = strVer
        Return Me
    End Function

End Class
