' Stand-in for wyDay.Controls.VistaMenu, a component that no package registry serves. It draws an
' image beside each classic menu item given one with SetImage, by owner-drawing that item.
Namespace wyDay.Controls
    Public Class VistaMenu
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _images As New Dictionary(Of MenuItem, Image)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ContainerControl As ContainerControl

        Public Sub SetImage(ByVal item As MenuItem, ByVal image As Image)
            If Not _images.ContainsKey(item) Then
                AddHandler item.MeasureItem, AddressOf MeasureItem
                AddHandler item.DrawItem, AddressOf DrawItem
            End If
            _images(item) = image
            item.OwnerDraw = True
        End Sub

        Private Sub MeasureItem(ByVal sender As Object, ByVal e As MeasureItemEventArgs)
            Dim item As MenuItem = DirectCast(sender, MenuItem)
            Dim size As SizeF = e.Graphics.MeasureString(item.Text.Replace("&", ""), SystemFonts.MenuFont)
            e.ItemWidth = CInt(size.Width) + 16 + 8
            e.ItemHeight = Math.Max(CInt(size.Height), 16) + 6
        End Sub

        Private Sub DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs)
            Dim item As MenuItem = DirectCast(sender, MenuItem)
            Dim selected As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected
            e.Graphics.FillRectangle(If(selected, SystemBrushes.Highlight, SystemBrushes.Menu), e.Bounds)
            Dim image As Image = _images(item)
            If image IsNot Nothing Then
                e.Graphics.DrawImage(image, e.Bounds.Left + 2, e.Bounds.Top + (e.Bounds.Height - 16) \ 2, 16, 16)
            End If
            Dim textBounds As New Rectangle(e.Bounds.Left + 24, e.Bounds.Top, e.Bounds.Width - 24, e.Bounds.Height)
            TextRenderer.DrawText(e.Graphics, item.Text, SystemFonts.MenuFont, textBounds, If(selected, SystemColors.HighlightText, SystemColors.MenuText), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
