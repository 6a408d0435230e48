Imports System.Drawing
Public Class cColors
    ''' <summary>
    ''' Returns the first non-system KnownColor with exactly this ARGB; system entries are skipped
    ''' because they may share values with named colours, and no match gives the value 0.
    ''' </summary>
    Public Function ArgbToKnownColor(ByVal argb As Integer) As KnownColor
        Dim kcolors() As KnownColor = CType(System.Enum.GetValues _
            (GetType(KnownColor)), KnownColor())
        Dim tryColor As Color

        Dim kc As KnownColor
        For Each kc In kcolors
            tryColor = Color.FromKnownColor(kc)
            If tryColor.ToArgb() = argb And Not tryColor.IsSystemColor Then
                Return kc
            End If
        Next kc
        Return CType(0, KnownColor)
    End Function

    Sub New() 'constructor

    End Sub
End Class
