''' <summary>
''' Windows form built by InitializeComponent that closes itself when Button1 is clicked.
''' </summary>
Public Class frmError
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


End Class
