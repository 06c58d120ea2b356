' Stand-in for the outside progress bar library SPB (SPB.dll, not available here):
' SmoothProgressBar and its SigmaMode enum. Written for this project from its callers.
Namespace Global.SPB

    ''' <summary>Draws Value against Maximum as a gradient bar; setting Value repaints at once, as the exports run without pumping messages.</summary>
    Public Class SmoothProgressBar
        Inherits Control

        Public Enum SigmaMode
            None
            Down
            Sigma2
            Sigma3
        End Enum

        Private m_Value As Integer
        Private m_Maximum As Integer = 100

        Public Property BackGradientMode As Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.Vertical
        Public Property BarGradientMode As Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.Vertical
        Public Property BackSigmaMode As SigmaMode = SigmaMode.None
        Public Property BarSigmaMode As SigmaMode = SigmaMode.None

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Maximum As Integer
            Get
                Return m_Maximum
            End Get
            Set(ByVal value As Integer)
                m_Maximum = value
                Invalidate()
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return m_Value
            End Get
            Set(ByVal value As Integer)
                m_Value = value
                Invalidate()
                Update()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim r As Rectangle = ClientRectangle
            If r.Width <= 0 OrElse r.Height <= 0 Then Exit Sub
            Using b As New Drawing2D.LinearGradientBrush(r, Color.White, Color.Gainsboro, BackGradientMode)
                Shape(b, BackSigmaMode)
                e.Graphics.FillRectangle(b, r)
            End Using
            Dim w As Integer = If(m_Maximum > 0, CInt(CLng(r.Width) * Math.Min(Math.Max(m_Value, 0), m_Maximum) \ m_Maximum), 0)
            If w > 0 Then
                Dim bar As New Rectangle(0, 0, w, r.Height)
                Using b As New Drawing2D.LinearGradientBrush(r, Color.LightSteelBlue, Color.SteelBlue, BarGradientMode)
                    Shape(b, BarSigmaMode)
                    e.Graphics.FillRectangle(b, bar)
                End Using
            End If
            ControlPaint.DrawBorder(e.Graphics, r, Color.Gray, ButtonBorderStyle.Solid)
        End Sub

        ''' <summary>Down (and None) blend straight from the first colour to the second; Sigma2 and Sigma3 rise to the second colour in the middle and fall back, Sigma3 more sharply.</summary>
        Private Shared Sub Shape(ByVal b As Drawing2D.LinearGradientBrush, ByVal mode As SigmaMode)
            If mode = SigmaMode.Sigma2 Then b.SetSigmaBellShape(0.5F, 1.0F)
            If mode = SigmaMode.Sigma3 Then b.SetSigmaBellShape(0.5F, 0.6F)
        End Sub
    End Class
End Namespace
