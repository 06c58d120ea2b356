' Shows a font's characters as a grid of bordered labels, one per character code from 32 upward,
' and reports clicks to the host through two events. Callers set the size, spacing, column and row
' properties before Redraw, which reads them during layout, and call Clear before redrawing so old
' labels and fonts are disposed.
Option Explicit On

Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design
Imports System.Windows.Forms.PropertyGrid

Public Class FontViewer

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyBase.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Protected myLbl As Label
    'Font Viewer Properties
    Protected m_horizontalSpacing As Int16
    Protected m_verticalSpacing As Int16
    Protected m_controlLimit As Int16
    Protected cols As Int16
    Protected m_Rows As Int16
    Protected m_pen As System.Drawing.Color
    Protected m_ImageWidth As Int16
    Protected m_ImageHeight As Int16

    Protected m_MouseEnterPen As System.Drawing.Color
    Protected m_MouseDownPen As System.Drawing.Color
    Protected m_Point As System.Drawing.Point

    Public Event LetterSelect(ByVal Letter As String)
    Public Event Label_Click(ByVal Letter As String)

#Region "Properties"

    Public Property MouseEnterPen() As System.Drawing.Color
        Get
            MouseEnterPen = m_MouseEnterPen
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_MouseEnterPen = Value
        End Set
    End Property
    Public Property MouseDownPen() As System.Drawing.Color
        Get
            MouseDownPen = m_MouseDownPen
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_MouseDownPen = Value
        End Set
    End Property

    'Font Viewer Properties

    Public Property Pen() As System.Drawing.Color
        Get
            Pen = m_pen
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_pen = Value
        End Set
    End Property

    Public Property HorizontalSpacing() As Int16
        Get
            HorizontalSpacing = m_horizontalSpacing
        End Get
        Set(ByVal Value As Int16)
            m_horizontalSpacing = Value
        End Set
    End Property
    Public Property VerticalSpacing() As Int16
        Get
            VerticalSpacing = m_verticalSpacing
        End Get
        Set(ByVal Value As Int16)
            m_verticalSpacing = Value
        End Set
    End Property

    Public Property Columns() As Int16
        Get
            Columns = cols
        End Get
        Set(ByVal Value As Int16)
            cols = Value
        End Set
    End Property

    Public Property Rows() As Int16
        Get
            Rows = m_Rows
        End Get
        Set(ByVal Value As Int16)
            m_Rows = Value
        End Set
    End Property

    Public Property ImageWidth() As Int16
        Get
            ImageWidth = m_ImageWidth
        End Get
        Set(ByVal Value As Int16)
            m_ImageWidth = Value
        End Set
    End Property

    Public Property ImageHeight() As Int16
        Get
            ImageHeight = m_ImageHeight
        End Get
        Set(ByVal Value As Int16)
            m_ImageHeight = Value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Adds labels without removing existing ones. Ctrl_ID is incremented before use, so the first
    ''' code is 32; the row loop is inclusive, so Columns = 16 and Rows = 5 give 6 × 16 = 96 labels,
    ''' codes 32 through 127.
    ''' </summary>
    Public Sub Redraw(ByVal FontName As String)
        Dim Ctrl_ID As Int16
        Dim Row_Loc, Col_Loc As Int16
        Dim I As Int16
        Dim j As Int16
        Dim myLbl As Label

        Ctrl_ID = 31
        Row_Loc = 0
        For I = 0 To Rows
            Col_Loc = 0
            For j = 0 To Columns - 1
                Ctrl_ID = Ctrl_ID + 1
                myLbl = New Label
                myLbl.BackColor = System.Drawing.Color.White
                myLbl.BorderStyle = BorderStyle.FixedSingle
                myLbl.Font = New System.Drawing.Font(FontName, 18, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                myLbl.Name = Ctrl_ID
                ' Col_Loc grows by width plus spacing, so with ImageWidth 30 and HorizontalSpacing
                ' 2 a row's labels sit at x = 2, 34, 66.
                myLbl.Location = New System.Drawing.Point(Col_Loc + m_horizontalSpacing, Row_Loc + m_verticalSpacing)
                myLbl.Size = New System.Drawing.Size(m_ImageWidth, m_ImageHeight)
                myLbl.Text = Chr(Ctrl_ID)
                myLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                myLbl.TabIndex = Ctrl_ID
                AddHandler myLbl.MouseDown, AddressOf Label_MouseDown
                AddHandler myLbl.DoubleClick, AddressOf Label_DblClick
                AddHandler myLbl.Click, AddressOf L_Click
                Me.Controls.Add(myLbl)
                Col_Loc = Col_Loc + (m_ImageWidth + m_horizontalSpacing)
            Next
            Row_Loc = Row_Loc + (m_ImageHeight + m_verticalSpacing)
        Next

    End Sub

    ''' <summary>
    ''' Width and height are reduced by one because DrawRectangle covers one extra pixel right and
    ''' bottom, which would fall outside the control.
    ''' </summary>
    Private Sub Viewer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Using p As New System.Drawing.Pen(m_pen)
            e.Graphics.DrawRectangle(p, 0, 0, Me.Size.Width - 1, Me.Size.Height - 1)
        End Using
    End Sub

    ''' <summary>
    ''' Controls are copied to an array first because disposing a control removes it from Controls
    ''' mid-loop. A font equal to the viewer's own Font is not disposed, since a child without its
    ''' own font shares it; with no controls the array is empty.
    ''' </summary>
    Public Sub Clear()
        Dim ctls(Me.Controls.Count - 1) As Control
        Me.Controls.CopyTo(ctls, 0)
        For Each ctl As Control In ctls
            Dim f As Font = ctl.Font
            ctl.Dispose()
            If f IsNot Me.Font Then f.Dispose()
        Next
        Me.Controls.Clear()
    End Sub

    ''' <summary>
    ''' Refresh repaints the viewer and its labels first, erasing any earlier highlight; the blue
    ''' fill is drawn directly and is lost on that label's next repaint.
    ''' </summary>
    Private Sub Label_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim g As Graphics
        MyBase.Refresh()
        g = Sender.CreateGraphics
        Using b As New SolidBrush(Color.Blue)
            g.FillRectangle(b, New Rectangle(0, 0, Sender.width, Sender.height))
        End Using
        g.DrawString(Sender.text, Sender.font, Brushes.White, 4, 1)
        g.Dispose()
    End Sub

    Private Sub L_Click(ByVal Sender As Object, ByVal e As System.EventArgs)
        RaiseEvent Label_Click(Sender.text)
    End Sub
    ''' <summary>
    ''' A double-click also raises Click for its first click, so Label_Click listeners hear the
    ''' character before LetterSelect does.
    ''' </summary>
    Private Sub Label_DblClick(ByVal Sender As Object, ByVal e As System.EventArgs)
        RaiseEvent LetterSelect(Sender.text)
    End Sub


End Class
