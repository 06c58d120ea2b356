''' <summary>
''' Symbol button of frmEquations: a gradient from BackColor1 to BackColor2 that brightens under
''' the mouse, with a border always (BorderNormal) or only under the mouse. Click comes from Control.
''' </summary>
Public Class HoverGradientButton
    Inherits Control

    Public Property BackColor1 As Color = Color.White
    Public Property BackColor2 As Color = Color.LightSteelBlue
    Public Property BorderNormal As Boolean

    ''' <summary>
    ''' Set by OnMouseEnter and cleared by OnMouseLeave; OnPaint reads it to lighten both colours
    ''' and to draw the border.
    ''' </summary>
    Private m_Hover As Boolean

    Public Sub New()
        ' With UserPaint and AllPaintingInWmPaint, OnPaint draws the whole surface; ResizeRedraw
        ' repaints on resize.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        m_Hover = True
        ' The look depends on m_Hover, so the control must repaint.
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        m_Hover = False
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        ' OnPaint draws Text itself, so a new text needs a repaint.
        Invalidate()
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim r As Rectangle = ClientRectangle
        ' A gradient brush cannot be built on an empty rectangle.
        If r.Width <= 0 OrElse r.Height <= 0 Then Exit Sub
        Dim c1 As Color = If(m_Hover, ControlPaint.Light(BackColor1, 0.6F), BackColor1)
        Dim c2 As Color = If(m_Hover, ControlPaint.Light(BackColor2), BackColor2)
        Using b As New Drawing2D.LinearGradientBrush(r, c1, c2, Drawing2D.LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(b, r)
        End Using
        ' The border colour comes from BackColor2 whether or not the mouse is over the button.
        If BorderNormal OrElse m_Hover Then ControlPaint.DrawBorder(e.Graphics, r, ControlPaint.Dark(BackColor2), ButtonBorderStyle.Solid)
        TextRenderer.DrawText(e.Graphics, Text, Font, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPadding)
    End Sub
End Class
