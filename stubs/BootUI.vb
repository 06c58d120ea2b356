' Stand-in for the outside control library Boot.UI (Boot.UI.dll, not available here):
' SimpleTabControl, SimpleTabPage, TabDrawMode, TabsLayout and SkinRadioButton, with only the
' members the program's designers and forms use. Written for this project from its callers.
Imports System.ComponentModel

Namespace Global.Boot.UI

    Public Enum TabDrawMode
        Normal
        OwnerDrawn
    End Enum

    Public Enum TabsLayout
        Normal
        Top
        Bottom
    End Enum

    ''' <summary>
    ''' A page of a SimpleTabControl: a panel raising ActivatedTab when it is selected. While it
    ''' belongs to a tab control it always fills the control's page area.
    ''' </summary>
    Public Class SimpleTabPage
        Inherits Panel
        Public Event ActivatedTab As EventHandler

        Friend Sub RaiseActivatedTab()
            RaiseEvent ActivatedTab(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
            Dim owner As SimpleTabControl = TryCast(Parent, SimpleTabControl)
            If owner IsNot Nothing Then
                Dim r As Rectangle = owner.PageRectangle
                MyBase.SetBoundsCore(r.X, r.Y, r.Width, r.Height, BoundsSpecified.All)
            Else
                MyBase.SetBoundsCore(x, y, width, height, specified)
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' Shows the pages of Tabs one at a time beside a row of clickable tab headers (above them, or
    ''' below when TabsLayout is Bottom).
    ''' </summary>
    Public Class SimpleTabControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly m_Tabs As TabCollection
        Private m_SelectedIndex As Integer = -1
        Private m_Shown As SimpleTabPage
        Private m_Initializing As Boolean
        Private m_TabHeight As Integer = 20
        Private m_BorderColor As Color = Color.Gray
        Private m_DrawLeftRightBack As Boolean = True
        Private m_DrawMode As TabDrawMode = TabDrawMode.Normal
        Private m_SelectedTabColor As Color = Color.LightSteelBlue
        Private m_SelectedTabFont As Font
        Private m_TabColor As Color = Color.SteelBlue
        Private m_TabGradientColor As Color = Color.Bisque
        Private m_TabsBackColor As Color = SystemColors.Control
        Private m_TabsLayout As TabsLayout = TabsLayout.Normal

        Public Sub New()
            m_Tabs = New TabCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public ReadOnly Property Tabs As TabCollection
            Get
                Return m_Tabs
            End Get
        End Property

        Public Property BorderColor As Color
            Get
                Return m_BorderColor
            End Get
            Set(ByVal value As Color)
                m_BorderColor = value : Invalidate()
            End Set
        End Property

        ''' <summary>Whether the header row beside the headers is filled with TabsBackColor.</summary>
        Public Property DrawLeftRightBack As Boolean
            Get
                Return m_DrawLeftRightBack
            End Get
            Set(ByVal value As Boolean)
                m_DrawLeftRightBack = value : Invalidate()
            End Set
        End Property

        ''' <summary>OwnerDrawn paints the headers as a gradient of TabGradientColor and TabColor; Normal paints them flat in TabColor.</summary>
        Public Property DrawMode As TabDrawMode
            Get
                Return m_DrawMode
            End Get
            Set(ByVal value As TabDrawMode)
                m_DrawMode = value : Invalidate()
            End Set
        End Property

        Public Property SelectedTabColor As Color
            Get
                Return m_SelectedTabColor
            End Get
            Set(ByVal value As Color)
                m_SelectedTabColor = value : Invalidate()
            End Set
        End Property

        Public Property SelectedTabFont As Font
            Get
                Return m_SelectedTabFont
            End Get
            Set(ByVal value As Font)
                m_SelectedTabFont = value : Invalidate()
            End Set
        End Property

        Public Property TabColor As Color
            Get
                Return m_TabColor
            End Get
            Set(ByVal value As Color)
                m_TabColor = value : Invalidate()
            End Set
        End Property

        Public Property TabGradientColor As Color
            Get
                Return m_TabGradientColor
            End Get
            Set(ByVal value As Color)
                m_TabGradientColor = value : Invalidate()
            End Set
        End Property

        Public Property TabsBackColor As Color
            Get
                Return m_TabsBackColor
            End Get
            Set(ByVal value As Color)
                m_TabsBackColor = value : Invalidate()
            End Set
        End Property

        ''' <summary>Bottom puts the headers under the pages; Normal and Top put them above.</summary>
        Public Property TabsLayout As TabsLayout
            Get
                Return m_TabsLayout
            End Get
            Set(ByVal value As TabsLayout)
                m_TabsLayout = value : LayoutPages()
            End Set
        End Property

        Public Property TabHeight As Integer
            Get
                Return m_TabHeight
            End Get
            Set(ByVal value As Integer)
                m_TabHeight = Math.Max(0, value) : LayoutPages()
            End Set
        End Property

        ''' <summary>May be set before the pages exist; the page is shown once it is added.</summary>
        Public Property SelectedIndex As Integer
            Get
                Return m_SelectedIndex
            End Get
            Set(ByVal value As Integer)
                m_SelectedIndex = value
                ShowSelected()
            End Set
        End Property

        ''' <summary>
        ''' Shows only the selected page and raises its ActivatedTab when it was not the page last
        ''' activated. Between BeginInit and EndInit this waits for EndInit, and the activation
        ''' waits until the control first appears (so no page's handler runs inside a form's
        ''' constructor).
        ''' </summary>
        Private Sub ShowSelected()
            Invalidate()
            If m_Initializing Then Exit Sub
            Dim page As SimpleTabPage = Nothing
            If m_SelectedIndex >= 0 AndAlso m_SelectedIndex < m_Tabs.Count Then page = m_Tabs(m_SelectedIndex)
            For i As Integer = 0 To m_Tabs.Count - 1
                If m_Tabs(i) IsNot page Then m_Tabs(i).Visible = False
            Next
            If page IsNot Nothing Then
                page.Visible = True
                page.BringToFront()
            End If
            If page Is m_Shown OrElse Not Created Then Exit Sub
            m_Shown = page
            If page IsNot Nothing Then page.RaiseActivatedTab()
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ShowSelected()
        End Sub

        Private ReadOnly Property HeaderOnTop As Boolean
            Get
                Return m_TabsLayout <> TabsLayout.Bottom
            End Get
        End Property

        ''' <summary>The area every page fills: the control but its header row and a thin frame.</summary>
        Friend ReadOnly Property PageRectangle As Rectangle
            Get
                Return New Rectangle(1, If(HeaderOnTop, m_TabHeight + 3, 3), Math.Max(0, Width - 2), Math.Max(0, Height - m_TabHeight - 7))
            End Get
        End Property

        Private Sub LayoutPages()
            For Each p As SimpleTabPage In m_Tabs
                p.Bounds = PageRectangle
            Next
            Invalidate()
        End Sub

        ''' <summary>Headers as wide as their text in the selected font, narrowed evenly when they do not all fit.</summary>
        Private Function HeaderRects() As Rectangle()
            Dim rects(m_Tabs.Count - 1) As Rectangle
            Dim widths(m_Tabs.Count - 1) As Integer
            Dim total As Integer = 0
            For i As Integer = 0 To m_Tabs.Count - 1
                widths(i) = Math.Max(40, TextRenderer.MeasureText(m_Tabs(i).Text, If(m_SelectedTabFont, Font)).Width + 16)
                total += widths(i)
            Next
            Dim room As Integer = Math.Max(0, Width - 4)
            Dim x As Integer = 2
            For i As Integer = 0 To m_Tabs.Count - 1
                Dim w As Integer = If(total > room, widths(i) * room \ total, widths(i))
                rects(i) = New Rectangle(x, If(HeaderOnTop, 0, Height - m_TabHeight), w, m_TabHeight)
                x += w
            Next
            Return rects
        End Function

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            LayoutPages()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Exit Sub
            Dim rects() As Rectangle = HeaderRects()
            For i As Integer = 0 To rects.Length - 1
                If rects(i).Contains(e.Location) Then SelectedIndex = i : Exit For
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            If m_DrawLeftRightBack Then
                Using b As New SolidBrush(m_TabsBackColor)
                    g.FillRectangle(b, 0, If(HeaderOnTop, 0, Height - m_TabHeight), Width, m_TabHeight)
                End Using
            End If
            Dim frame As Rectangle = PageRectangle
            frame.Inflate(1, 2)
            Using p As New Pen(m_BorderColor)
                g.DrawRectangle(p, frame.X, frame.Y, frame.Width - 1, frame.Height - 1)
            End Using
            Dim rects() As Rectangle = HeaderRects()
            For i As Integer = 0 To rects.Length - 1
                Dim r As Rectangle = rects(i)
                If r.Width <= 0 OrElse r.Height <= 0 Then Continue For
                Dim selected As Boolean = (i = m_SelectedIndex)
                If selected Then
                    ' A transparent SelectedTabColor lets the form behind show through the header.
                    Dim c As Color = If(m_SelectedTabColor.A > 0 OrElse Parent Is Nothing, m_SelectedTabColor, Parent.BackColor)
                    Using b As New SolidBrush(c)
                        g.FillRectangle(b, r)
                    End Using
                ElseIf m_DrawMode = TabDrawMode.OwnerDrawn Then
                    Using b As New Drawing2D.LinearGradientBrush(r, If(HeaderOnTop, m_TabGradientColor, m_TabColor), If(HeaderOnTop, m_TabColor, m_TabGradientColor), Drawing2D.LinearGradientMode.Vertical)
                        g.FillRectangle(b, r)
                    End Using
                Else
                    Using b As New SolidBrush(m_TabColor)
                        g.FillRectangle(b, r)
                    End Using
                End If
                Using p As New Pen(m_BorderColor)
                    g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
                End Using
                Dim f As Font = If(selected AndAlso m_SelectedTabFont IsNot Nothing, m_SelectedTabFont, Font)
                TextRenderer.DrawText(g, m_Tabs(i).Text, f, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            m_Initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            m_Initializing = False
            LayoutPages()
            ShowSelected()
        End Sub

        ''' <summary>The pages; adding one makes it a (hidden until selected) child of the tab control.</summary>
        Public Class TabCollection
            Inherits CollectionBase
            Private ReadOnly m_Owner As SimpleTabControl

            Friend Sub New(ByVal owner As SimpleTabControl)
                m_Owner = owner
            End Sub

            Default Public ReadOnly Property Item(ByVal index As Integer) As SimpleTabPage
                Get
                    Return CType(List(index), SimpleTabPage)
                End Get
            End Property

            Public Sub AddRange(ByVal pages() As SimpleTabPage)
                For Each p As SimpleTabPage In pages
                    List.Add(p)
                Next
            End Sub

            Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
                Dim page As SimpleTabPage = CType(value, SimpleTabPage)
                page.Visible = False
                m_Owner.Controls.Add(page)
                page.Bounds = m_Owner.PageRectangle
                m_Owner.ShowSelected()
            End Sub

            Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As Object)
                m_Owner.Controls.Remove(CType(value, SimpleTabPage))
                If value Is m_Owner.m_Shown Then m_Owner.m_Shown = Nothing
                m_Owner.ShowSelected()
            End Sub
        End Class
    End Class

    ''' <summary>A radio button whose CheckBoxText is its caption.</summary>
    Public Class SkinRadioButton
        Inherits RadioButton

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property CheckBoxText As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property
    End Class
End Namespace
