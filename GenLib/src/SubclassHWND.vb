''' <summary>
''' Hooks a native window's message loop through NativeWindow. For each message it tries to read the
''' LParam as a ScrollBar, shows that scroll bar's Maximum in a message box, ignores any exception,
''' and then passes the message on.
''' </summary>
Public Class SubclassHWND
    Inherits System.Windows.Forms.NativeWindow
    Public Const EM_SCROLLCARET As Integer = 183

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Try

            Dim scrVerScrollBar As System.Windows.Forms.ScrollBar

            scrVerScrollBar = CType(m.GetLParam(GetType(System.Windows.Forms.ScrollBar)), System.Windows.Forms.ScrollBar)
            If Not scrVerScrollBar Is Nothing Then
                System.Windows.Forms.MessageBox.Show(scrVerScrollBar.Maximum)
            End If
        Catch ex As Exception

        End Try
        MyBase.WndProc(m)
    End Sub

End Class
