''' <summary>
''' Renderer of the main screen's toolbar: one vertical gradient behind the whole strip, items
''' included; an item under the mouse or pressed gets the usual highlight.
''' </summary>
Public Class BaseRender
    Inherits ToolStripProfessionalRenderer

    ''' <summary>Gives the toolbar the colour its items' text and drop-downs sit on.</summary>
    Public Sub ToolStrip_Background(ByVal strip As ToolStrip)
        strip.BackColor = Color.AliceBlue
        strip.Invalidate()
    End Sub

    ''' <summary>Fills area (in the coordinates of something at offset in the strip) with the strip's gradient.</summary>
    Private Shared Sub FillGradient(ByVal g As Graphics, ByVal strip As ToolStrip, ByVal offset As Point, ByVal area As Rectangle)
        If strip Is Nothing OrElse strip.Height <= 0 OrElse strip.Width <= 0 OrElse area.Width <= 0 OrElse area.Height <= 0 Then Exit Sub
        Using b As New Drawing2D.LinearGradientBrush(New Rectangle(-offset.X, -offset.Y, strip.Width, strip.Height), Color.White, Color.LightSteelBlue, Drawing2D.LinearGradientMode.Vertical)
            g.FillRectangle(b, area)
        End Using
    End Sub

    Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
        FillGradient(e.Graphics, e.ToolStrip, Point.Empty, e.AffectedBounds)
    End Sub

    Protected Overrides Sub OnRenderButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
        If Not FillItem(e) Then MyBase.OnRenderButtonBackground(e)
    End Sub

    Protected Overrides Sub OnRenderDropDownButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
        If Not FillItem(e) Then MyBase.OnRenderDropDownButtonBackground(e)
    End Sub

    ''' <summary>Gives an item at rest the strip's gradient; False for one under the mouse or pressed, which keeps the usual highlight.</summary>
    Private Shared Function FillItem(ByVal e As ToolStripItemRenderEventArgs) As Boolean
        If e.Item.Selected OrElse e.Item.Pressed Then Return False
        FillGradient(e.Graphics, e.ToolStrip, e.Item.Bounds.Location, New Rectangle(Point.Empty, e.Item.Size))
        Return True
    End Function
End Class
