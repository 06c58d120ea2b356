''' <summary>
''' Base form of the program's skinned windows (login, main screen, clip art, equations, size).
''' They have no window frame, so this one draws a thin border, lets the window be dragged by any
''' free part of it (and by its RenleLiaScreenTitle), and lays a dark caption band behind a title
''' whose text is light, unless a background image gives the window its skin.
''' </summary>
Public Class SkinForm
    Inherits Form

    Private m_DragFrom As Point?

    ''' <summary>Moves the window with the mouse from a point of one of its controls while the left button is down.</summary>
    Friend Sub DragMouse(ByVal e As MouseEventArgs, ByVal down As Boolean)
        If down Then
            m_DragFrom = If(e.Button = MouseButtons.Left, Cursor.Position, CType(Nothing, Point?))
        ElseIf m_DragFrom.HasValue AndAlso e.Button = MouseButtons.Left Then
            Dim now As Point = Cursor.Position
            Location = New Point(Location.X + now.X - m_DragFrom.Value.X, Location.Y + now.Y - m_DragFrom.Value.Y)
            m_DragFrom = now
        End If
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        DragMouse(e, True)
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        DragMouse(e, False)
        MyBase.OnMouseMove(e)
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        If BackgroundImage Is Nothing Then
            For Each c As Control In Controls
                If TypeOf c Is RenleLiaScreenTitle AndAlso c.Visible AndAlso c.ForeColor.GetBrightness() > 0.5 Then
                    Dim band As New Rectangle(0, 0, ClientSize.Width, c.Bottom + 2)
                    Using b As New Drawing2D.LinearGradientBrush(band, Color.SteelBlue, Color.FromArgb(40, 70, 110), Drawing2D.LinearGradientMode.Vertical)
                        e.Graphics.FillRectangle(b, band)
                    End Using
                    Exit For
                End If
            Next
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If FormBorderStyle = FormBorderStyle.None Then
            Using p As New Pen(ControlPaint.Dark(BackColor))
                e.Graphics.DrawRectangle(p, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
            End Using
        End If
        MyBase.OnPaint(e)
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        Invalidate()
    End Sub
End Class
