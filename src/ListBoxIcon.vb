' Used by the outlet search list under the main form's ribbon: a ListBox that
' draws each ListBoxIconItem with its brand image from ImageList, as ComboIcon does for combos.
Public Class ListBoxIcon
    Inherits ListBox

    Public Property ImageList As New ImageList

    Public Sub New()
        DrawMode = DrawMode.OwnerDrawFixed
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        e.DrawBackground()
        e.DrawFocusRectangle()
        If e.Index < 0 OrElse e.Index >= Items.Count Then Exit Sub
        Dim x As Integer = e.Bounds.Left
        Dim item = TryCast(Items(e.Index), ListBoxIconItem)
        If item IsNot Nothing AndAlso ImageList IsNot Nothing AndAlso item.ImageIndex >= 0 AndAlso item.ImageIndex < ImageList.Images.Count Then
            ImageList.Draw(e.Graphics, x, e.Bounds.Top, item.ImageIndex)
            x += ImageList.ImageSize.Width
        End If
        Using b As New SolidBrush(e.ForeColor)
            e.Graphics.DrawString(Items(e.Index).ToString(), e.Font, b, x, e.Bounds.Top)
        End Using
    End Sub
End Class

Public Class ListBoxIconItem
    Public Property Text As String
    Public Property ImageIndex As Integer

    Public Sub New(ByVal text As String, ByVal imageIndex As Integer)
        Me.Text = text
        Me.ImageIndex = imageIndex
    End Sub

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class
