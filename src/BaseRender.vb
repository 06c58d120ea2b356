''' <summary>
''' Renderer of the main screen's toolbar: a vertical gradient behind the items.
''' </summary>
Public Class BaseRender
    Inherits ToolStripProfessionalRenderer

    ''' <summary>Gives the toolbar the colours this renderer paints with.</summary>
    Public Sub ToolStrip_Background(ByVal strip As ToolStrip)
        strip.BackColor = Color.AliceBlue
        strip.Invalidate()
    End Sub

    Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
        Dim r As Rectangle = e.AffectedBounds
        If r.Width <= 0 OrElse r.Height <= 0 Then Exit Sub
        Using b As New Drawing2D.LinearGradientBrush(r, Color.White, Color.LightSteelBlue, Drawing2D.LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(b, r)
        End Using
    End Sub
End Class
