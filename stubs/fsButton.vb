' Stand-in for the outside button library fsButton (fsButton.dll, not available here): the
' fsButton control with its Themes enum, as MainScreen's designer uses it. Written for this project.
Namespace Global.fsButton

    ''' <summary>A button painted with a glassy gradient in its theme colour.</summary>
    Public Class fsButton
        Inherits Button

        Public Enum Themes
            Normal
            Glass
        End Enum

        Public Property ButtonTheme As Themes = Themes.Normal
        Public Property ThemeColor As Color = Color.SteelBlue

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim r As Rectangle = ClientRectangle
            Using b As New Drawing2D.LinearGradientBrush(r, ControlPaint.LightLight(ThemeColor), ThemeColor, Drawing2D.LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(b, r)
            End Using
            ControlPaint.DrawBorder(e.Graphics, r, ControlPaint.Dark(ThemeColor), ButtonBorderStyle.Solid)
            TextRenderer.DrawText(e.Graphics, Text, Font, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class
End Namespace
