' Stand-in for the outside button library fsButton (fsButton.dll, not available here): the
' fsButton control with its Themes enum, as MainScreen's designer uses it. Written for this project.
Namespace Global.fsButton

    ''' <summary>
    ''' A button painted in its theme colour: Glass gives it a lighter upper half, Normal a plain
    ''' gradient. It lightens under the mouse and darkens while pressed.
    ''' </summary>
    Public Class fsButton
        Inherits Button

        Public Enum Themes
            Normal
            Glass
        End Enum

        Private m_ButtonTheme As Themes = Themes.Normal
        Private m_ThemeColor As Color = Color.SteelBlue
        Private m_Hover As Boolean
        Private m_Pressed As Boolean

        Public Property ButtonTheme As Themes
            Get
                Return m_ButtonTheme
            End Get
            Set(ByVal value As Themes)
                m_ButtonTheme = value : Invalidate()
            End Set
        End Property

        Public Property ThemeColor As Color
            Get
                Return m_ThemeColor
            End Get
            Set(ByVal value As Color)
                m_ThemeColor = value : Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            m_Hover = True : Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            m_Hover = False : m_Pressed = False : Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then m_Pressed = True : Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            m_Pressed = False : Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim r As Rectangle = ClientRectangle
            If r.Width <= 0 OrElse r.Height <= 0 Then Exit Sub
            ' The surroundings show through the corners (the designers give a transparent BackColor).
            MyBase.OnPaintBackground(New PaintEventArgs(g, r))
            Dim c As Color = m_ThemeColor
            If Not Enabled Then
                c = Color.Gray
            ElseIf m_Pressed Then
                c = ControlPaint.Dark(c, 0.1F)
            ElseIf m_Hover Then
                c = ControlPaint.Light(c, 0.4F)
            End If
            Dim body As New Rectangle(r.X, r.Y, r.Width - 1, r.Height - 1)
            Using b As New Drawing2D.LinearGradientBrush(r, ControlPaint.Light(c, 0.6F), c, Drawing2D.LinearGradientMode.Vertical)
                g.FillRectangle(b, body)
            End Using
            If m_ButtonTheme = Themes.Glass Then
                Dim top As New Rectangle(r.X + 1, r.Y + 1, r.Width - 3, r.Height \ 2 - 1)
                If top.Height > 0 Then
                    Using b As New Drawing2D.LinearGradientBrush(New Rectangle(top.X, top.Y, top.Width, top.Height + 1), Color.FromArgb(170, Color.White), Color.FromArgb(60, Color.White), Drawing2D.LinearGradientMode.Vertical)
                        g.FillRectangle(b, top)
                    End Using
                End If
            End If
            Using p As New Pen(ControlPaint.Dark(c, 0.2F))
                g.DrawRectangle(p, body)
            End Using
            Dim flags As TextFormatFlags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
            TextRenderer.DrawText(g, Text, Font, r, If(Enabled, ForeColor, SystemColors.GrayText), flags)
            If Focused AndAlso ShowFocusCues Then ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(r, -3, -3))
        End Sub
    End Class
End Namespace
