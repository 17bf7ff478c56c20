Namespace Renderers
    ''' <summary>
    ''' Draws the tool bar and the status bar like the menu bar: their own gradient, and rounded
    ''' gold highlights for buttons under the mouse, pressed or checked.
    ''' </summary>
    Public Class Vs2010ToolStripRenderer
        Inherits Vs2010MenuStripRenderer

        Public Sub New()
            RoundedEdges = True
        End Sub

        Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
            If TypeOf e.ToolStrip Is ToolStripDropDown Then
                MyBase.OnRenderToolStripBackground(e)
            ElseIf e.AffectedBounds.Width > 0 AndAlso e.AffectedBounds.Height > 0 Then
                Using brush As New Drawing2D.LinearGradientBrush(e.AffectedBounds, ColorTable.ToolStripGradientBegin, ColorTable.ToolStripGradientEnd, Drawing2D.LinearGradientMode.Vertical)
                    e.Graphics.FillRectangle(brush, e.AffectedBounds)
                End Using
            End If
        End Sub

        Protected Overrides Sub OnRenderButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
            Dim button As ToolStripButton = TryCast(e.Item, ToolStripButton)
            If e.Item.Selected OrElse e.Item.Pressed OrElse (button IsNot Nothing AndAlso button.Checked) Then
                DrawHighlight(e.Graphics, New Rectangle(0, 0, e.Item.Width - 1, e.Item.Height - 1),
                              ColorTable.MenuItemSelectedGradientBegin, If(e.Item.Pressed, ColorTable.MenuItemPressedGradientEnd, ColorTable.MenuItemSelectedGradientEnd), ColorTable.MenuItemBorder)
            End If
        End Sub

        Protected Overrides Sub OnRenderSplitButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
            Dim button As ToolStripSplitButton = DirectCast(e.Item, ToolStripSplitButton)
            If button.Selected OrElse button.Pressed Then
                DrawHighlight(e.Graphics, New Rectangle(0, 0, button.Width - 1, button.Height - 1),
                              ColorTable.MenuItemSelectedGradientBegin, ColorTable.MenuItemSelectedGradientEnd, ColorTable.MenuItemBorder)
            End If
        End Sub
    End Class
End Namespace
