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

    ''' <summary>A page of a SimpleTabControl: a panel raising ActivatedTab when it is selected.</summary>
    Public Class SimpleTabPage
        Inherits Panel
        Public Event ActivatedTab As EventHandler

        Friend Sub RaiseActivatedTab()
            RaiseEvent ActivatedTab(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Shows the pages of Tabs one at a time under a row of clickable tab headers.</summary>
    Public Class SimpleTabControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly m_Tabs As TabCollection
        Private m_SelectedIndex As Integer = -1
        Private m_TabHeight As Integer = 20

        Public Property BorderColor As Color = Color.Gray
        Public Property DrawLeftRightBack As Boolean = True
        Public Property DrawMode As TabDrawMode = TabDrawMode.Normal
        Public Property SelectedTabColor As Color = Color.LightSteelBlue
        Public Property SelectedTabFont As Font
        Public Property TabColor As Color = Color.SteelBlue
        Public Property TabGradientColor As Color = Color.Bisque
        Public Property TabsBackColor As Color = SystemColors.Control
        Public Property TabsLayout As TabsLayout = TabsLayout.Normal

        Public Sub New()
            m_Tabs = New TabCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public ReadOnly Property Tabs As TabCollection
            Get
                Return m_Tabs
            End Get
        End Property

        Public Property TabHeight As Integer
            Get
                Return m_TabHeight
            End Get
            Set(ByVal value As Integer)
                m_TabHeight = value
                LayoutPages()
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

        Private Sub ShowSelected()
            For i As Integer = 0 To m_Tabs.Count - 1
                m_Tabs(i).Visible = (i = m_SelectedIndex)
            Next
            Invalidate()
            If m_SelectedIndex >= 0 AndAlso m_SelectedIndex < m_Tabs.Count Then
                m_Tabs(m_SelectedIndex).BringToFront()
                m_Tabs(m_SelectedIndex).RaiseActivatedTab()
            End If
        End Sub

        Private ReadOnly Property HeaderOnTop As Boolean
            Get
                Return TabsLayout <> TabsLayout.Bottom
            End Get
        End Property

        Friend Sub LayoutPages()
            Dim r As New Rectangle(1, If(HeaderOnTop, m_TabHeight + 1, 1), Math.Max(0, Width - 2), Math.Max(0, Height - m_TabHeight - 2))
            For Each p As SimpleTabPage In m_Tabs
                p.Bounds = r
            Next
            Invalidate()
        End Sub

        Private Function HeaderRect(ByVal index As Integer) As Rectangle
            Dim w As Integer = If(m_Tabs.Count = 0, Width, Width \ Math.Max(1, m_Tabs.Count))
            w = Math.Min(w, 160)
            Return New Rectangle(index * w, If(HeaderOnTop, 0, Height - m_TabHeight), w, m_TabHeight)
        End Function

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            LayoutPages()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            For i As Integer = 0 To m_Tabs.Count - 1
                If HeaderRect(i).Contains(e.Location) Then
                    SelectedIndex = i
                    Exit For
                End If
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Using b As New SolidBrush(TabsBackColor)
                g.FillRectangle(b, ClientRectangle)
            End Using
            For i As Integer = 0 To m_Tabs.Count - 1
                Dim r As Rectangle = HeaderRect(i)
                If r.Width <= 0 Then Continue For
                Dim selected As Boolean = (i = m_SelectedIndex)
                If selected Then
                    Using b As New SolidBrush(If(SelectedTabColor = Color.Transparent, BackColor, SelectedTabColor))
                        g.FillRectangle(b, r)
                    End Using
                Else
                    Using b As New Drawing2D.LinearGradientBrush(r, TabGradientColor, TabColor, Drawing2D.LinearGradientMode.Vertical)
                        g.FillRectangle(b, r)
                    End Using
                End If
                Using p As New Pen(BorderColor)
                    g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
                End Using
                Dim f As Font = If(selected AndAlso SelectedTabFont IsNot Nothing, SelectedTabFont, Font)
                TextRenderer.DrawText(g, m_Tabs(i).Text, f, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            Next
            Using p As New Pen(BorderColor)
                g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            LayoutPages()
            ShowSelected()
        End Sub

        ''' <summary>The pages; adding one makes it a child of the tab control.</summary>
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

            Public Function Add(ByVal page As SimpleTabPage) As Integer
                Return List.Add(page)
            End Function

            Public Sub AddRange(ByVal pages() As SimpleTabPage)
                For Each p As SimpleTabPage In pages
                    List.Add(p)
                Next
            End Sub

            Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
                Dim page As SimpleTabPage = CType(value, SimpleTabPage)
                page.Visible = (index = m_Owner.m_SelectedIndex)
                m_Owner.Controls.Add(page)
                m_Owner.LayoutPages()
                If index = m_Owner.m_SelectedIndex Then m_Owner.ShowSelected()
            End Sub
        End Class
    End Class

    ''' <summary>A radio button with a caption property of its own.</summary>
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
