Imports System.Management
Imports System.Globalization
Public Class cErrorHandling
#Region " Show Bad Error "
    Public Sub ShowBadError(ByVal ex As Exception, ByVal strCustomMsg As String)
        Dim msg As String
        ' When no custom message is given, the subject falls back to Greek or English by UI
        ' culture; the dialog shows ex.ToString, which includes the stack trace, and blocks until
        ' it is closed.
        If CultureInfo.CurrentUICulture.Name.StartsWith("el") Then
            msg = "Σφάλμα εκτέλεσης"
        Else
            msg = "Error"
        End If
        Dim berr As New frmError
        If strCustomMsg = "" Then
            berr.txtErrorSubject.Text = msg
        Else
            berr.txtErrorSubject.Text = strCustomMsg
        End If
        berr.txtErrorDescription.Text = ex.ToString
        berr.StartPosition = FormStartPosition.CenterParent
        berr.ShowDialog()
    End Sub
    Public Sub ShowBadError(ByVal ex As Exception, ByVal strCustomMsg As String, ByVal frmTitle As String)
        Dim berr As New frmError
        berr.Text = frmTitle
        ' This overload also sets the window title, and its fallback subject is Greek whatever the
        ' culture.
        If strCustomMsg = "" Then
            berr.txtErrorSubject.Text = "Σφάλμα εκτέλεσης"
        Else
            berr.txtErrorSubject.Text = strCustomMsg
        End If
        berr.txtErrorDescription.Text = ex.ToString
        berr.StartPosition = FormStartPosition.CenterParent
        berr.ShowDialog()
    End Sub


#End Region
End Class
