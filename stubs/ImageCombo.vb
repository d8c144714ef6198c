' Stands in for ImageCombo, a third-party owner-drawn ComboBox showing an image per item.
Namespace System.Windows.Forms

    Public Class ImageCombo
        Inherits ComboBox

        Public Property ImageList As ImageList

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                Dim item = Items(e.Index), x = e.Bounds.Left + 2
                Dim index = If(TypeOf item Is ImageComboItem, DirectCast(item, ImageComboItem).ImageIndex, -1)
                If ImageList IsNot Nothing Then
                    If index >= 0 AndAlso index < ImageList.Images.Count Then ImageList.Draw(e.Graphics, x, e.Bounds.Top + (e.Bounds.Height - ImageList.ImageSize.Height) \ 2, index)
                    x += ImageList.ImageSize.Width + 4
                End If
                TextRenderer.DrawText(e.Graphics, GetItemText(item), e.Font, New Rectangle(x, e.Bounds.Top, e.Bounds.Right - x, e.Bounds.Height), e.ForeColor, TextFormatFlags.VerticalCenter)
            End If
            e.DrawFocusRectangle()
        End Sub
    End Class

    Public Class ImageComboItem
        Private ReadOnly _text As String
        Friend ReadOnly ImageIndex As Integer

        Public Sub New(text As String, imageIndex As Integer)
            _text = text
            Me.ImageIndex = imageIndex
        End Sub

        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

End Namespace
