' Stand-in for the ColorPickerCombo control: a drop-down list of named colours, each drawn with a swatch.
Namespace ColorPickerCombo
    Public Class ColorPickerCombo
        Inherits UserControl
        Public Enum ColorEnum
            WebSafe
        End Enum
        Public Enum FocusStyleEnum
            Standard
        End Enum
        Public Property ColorType As ColorEnum
        Public Property FocusStyle As FocusStyleEnum
        Public Event SelectedColorChanged(ByVal sender As Object, ByVal e As EventArgs)
        Private WithEvents cbo As New ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDownList, .DrawMode = DrawMode.OwnerDrawFixed}

        Sub New()
            For Each k As KnownColor In [Enum].GetValues(GetType(KnownColor))
                If Not Color.FromKnownColor(k).IsSystemColor Then cbo.Items.Add(Color.FromKnownColor(k))
            Next
            Controls.Add(cbo)
        End Sub

        Public Property SelectedColor As Color
            Get
                Return If(cbo.SelectedIndex < 0, Color.Empty, CType(cbo.SelectedItem, Color))
            End Get
            Set(ByVal value As Color)
                If value.IsEmpty Then cbo.SelectedIndex = -1 : Return
                If Not cbo.Items.Contains(value) Then cbo.Items.Add(value)
                cbo.SelectedItem = value
            End Set
        End Property

        Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbo.SelectedIndexChanged
            RaiseEvent SelectedColorChanged(Me, e)
        End Sub

        Private Sub cbo_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles cbo.DrawItem
            e.DrawBackground()
            If e.Index < 0 Then Return
            Dim c As Color = CType(cbo.Items(e.Index), Color)
            Dim r As New Rectangle(e.Bounds.X + 2, e.Bounds.Y + 2, 22, e.Bounds.Height - 5)
            Using b As New SolidBrush(c)
                e.Graphics.FillRectangle(b, r)
            End Using
            e.Graphics.DrawRectangle(Pens.Black, r)
            TextRenderer.DrawText(e.Graphics, c.Name, e.Font, New Point(r.Right + 4, e.Bounds.Y), e.ForeColor)
            e.DrawFocusRectangle()
        End Sub
    End Class
End Namespace
