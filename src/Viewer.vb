' Shows a list of images as a grid of fixed-size labels on a scrolling panel and lets the user
' highlight one by mouse or arrow keys, then pick it from a context menu. Redraw builds the labels
' from the layout properties, so those properties must be set before it is called. The highlighted
' label is held in m_Point and myLbl, which the mouse handlers, OnKeyDown and Click update and
' which Viewer_Paint reads to frame it. MenuClick maps the current label back to its image and
' either opens the drawing editor or raises ImageSelect.
Option Strict Off
Option Explicit On 
Public Class Viewer
	Inherits System.Windows.Forms.Panel

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Runs the normal constructor first, then registers with the designer container.
        Me.New()


        ' Add any other initialization after the InitializeComponent call

        ' Adds the component to the designer components collection.
        Container.Add(Me)

    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Control Form Designer.
        InitializeComponent()

        'Add any initialization after the Initialize call

    End Sub
    ''' <summary>
    ''' Keeps the list given to Redraw so MenuClick can look up an image from a label's Name.
    ''' </summary>
    Protected m_images As ArrayList
    Protected m_horizontalSpacing, m_verticalSpacing, m_controlLimit, cols As Int16
    Protected m_Rows As Int16
    Protected m_pen As System.Drawing.Color
    Protected m_ImageWidth, m_ImageHeight As Int16
    Protected m_MouseEnterPen, m_MouseDownPen As System.Drawing.Color
    ''' <summary>
    ''' Location of the highlighted label; Viewer_Paint finds the label through GetChildAtPoint at
    ''' this point, so it must equal a label's Location exactly.
    ''' </summary>
    Protected m_Point As System.Drawing.Point
    ''' <summary>
    ''' Current label for keyboard moves and the context menu; Redraw sets it to the first image.
    ''' </summary>
    Protected myLbl As System.Windows.Forms.Label

    Public Event ImageSelect(ByVal Image As Bitmap)
    Public Event EditingStart()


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
    Public Property Pen() As System.Drawing.Color
        Get
            Pen = m_pen
        End Get
        Set(ByVal pen As System.Drawing.Color)
            m_pen = pen
        End Set
    End Property
    Public Property HorizontalSpacing() As Int16
        Get
            HorizontalSpacing = m_horizontalSpacing
        End Get
        Set(ByVal sp As Int16)
            m_horizontalSpacing = sp
        End Set
    End Property
    Public Property VerticalSpacing() As Int16
        Get
            VerticalSpacing = m_verticalSpacing
        End Get
        Set(ByVal vsp As Int16)
            m_verticalSpacing = vsp
        End Set
    End Property
    Public Property Columns() As Int16
        Get
            Columns = cols
        End Get
        Set(ByVal val As Int16)
            cols = val
        End Set
    End Property
    Public Property Rows() As Int16
        Get
            Rows = m_Rows
        End Get
        Set(ByVal R As Int16)
            m_Rows = R
        End Set
    End Property
    Public Property ImageWidth() As Int16
        Get
            ImageWidth = m_ImageWidth
        End Get
        Set(ByVal w As Int16)
            m_ImageWidth = w
        End Set
    End Property
    Public Property ImageHeight() As Int16
        Get
            ImageHeight = m_ImageHeight
        End Get
        Set(ByVal h As Int16)
            m_ImageHeight = h
        End Set
    End Property
    Public Sub Redraw(ByVal images As ArrayList)
        Dim x2, x, y2, y, controlCount As Int16
        Dim myLbl As System.Windows.Forms.Label
        Dim z As System.Drawing.Image

        ' Stored before any label is made, because MenuClick indexes this list with the label's
        ' Name.
        m_images = images

        ContextMenu1.MenuItems.Add("Paper", AddressOf MenuClick)

        controlCount = 0
        y = 0
        For y2 = 0 To Rows
            x = 0
            For x2 = 0 To Columns - 1

                ' Stops making labels once the images run out, so trailing cells stay empty while
                ' x and y still advance.
                If Not (images Is Nothing) AndAlso controlCount < images.Count Then
                    z = images.Item(controlCount)
                    controlCount = controlCount + 1
                    myLbl = New System.Windows.Forms.Label

                    ' Name holds the 1-based image number: the first image gets "1", which
                    ' MenuClick turns back into index 0.
                    myLbl.Name = controlCount
                    ' Example with spacing 5 and width 64: x is 0, 69, 138, so labels sit at 5,
                    ' 74, 143.
                    myLbl.Location = New System.Drawing.Point(x + m_horizontalSpacing, y + m_verticalSpacing)

                    ' The first image becomes the initial highlight, giving paint and the arrow
                    ' keys a starting label.
                    If y2 = 0 And x2 = 0 Then
                        m_Point = myLbl.Location
                        Me.myLbl = myLbl
                    End If
                    myLbl.Size = New System.Drawing.Size(Me.m_ImageWidth, Me.m_ImageHeight)
                    ' Each label gets a copy of the image scaled to the cell size.
                    myLbl.Image = New System.Drawing.Bitmap(z, CInt(Me.m_ImageWidth), CInt(Me.m_ImageHeight))
                    ' TabIndex follows image order, which GetNextControl in OnKeyDown relies on to
                    ' step through images in sequence.
                    myLbl.TabIndex = controlCount
                    myLbl.ContextMenu = ContextMenu1
                    AddHandler myLbl.MouseEnter, AddressOf Label_MouseEnter
                    AddHandler myLbl.MouseLeave, AddressOf Label_MouseLeave
                    AddHandler myLbl.MouseDown, AddressOf Label_MouseDown
                    AddHandler myLbl.Click, AddressOf Label_Click
                    MyBase.Controls.Add(myLbl)
                End If
                x = x + (m_ImageWidth + m_horizontalSpacing)
            Next
            y = y + (m_ImageHeight + m_verticalSpacing)
        Next
    End Sub


    Private Sub Viewer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim lbl As System.Windows.Forms.Control
        Dim ctrlPanel As System.Windows.Forms.Panel

        ctrlPanel = CType(Me, System.Windows.Forms.Panel)

        Using p As New System.Drawing.Pen(m_pen)
            ' One less than the size, so the right and bottom edges of the border fall inside the
            ' panel.
            e.Graphics.DrawRectangle(p, 0, 0, ctrlPanel.Size.Width - 1, ctrlPanel.Size.Height - 1)
        End Using
        ' Picks the label under m_Point; if none is there, only the panel border is drawn.
        lbl = CType(ctrlPanel.GetChildAtPoint(m_Point), System.Windows.Forms.Label)
        If lbl Is Nothing Then Exit Sub
        Using p As New System.Drawing.Pen(Me.m_pen)
            ' Frames the label 5 pixels outside each edge: a 64x64 label at (10,10) gets a frame
            ' at (5,5) sized 74x74.
            e.Graphics.DrawRectangle(p, lbl.Location.X - 5, lbl.Location.Y - 5, lbl.Width + 10, lbl.Height + 10)
        End Using
        Me.Focus()
    End Sub

    Private Sub Label_MouseEnter(ByVal Sender As Object, ByVal e As System.EventArgs)
        ' Sender is late-bound under Option Strict Off; hovering moves the highlight and repaints
        ' the panel.
        m_Point = Sender.location
        Refresh()


    End Sub

    Private Sub Label_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        m_Point = Sender.location
        Refresh()

    End Sub

    
    Private Sub Label_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Repaints only the label, so the panel's frame stays on the highlighted label.
        sender.Refresh()
    End Sub

    Private Sub Label_Click(ByVal Sender As Object, ByVal e As System.EventArgs)
        m_Point = Sender.location
        ' Also updates myLbl, so a later menu choice acts on the clicked label.
        myLbl = CType(Me.GetChildAtPoint(m_Point), System.Windows.Forms.Label)
        If myLbl Is Nothing Then Exit Sub
        ' Opens the menu at the label's centre.
        ContextMenu1.Show(myLbl, New System.Drawing.Point(myLbl.Width / 2, myLbl.Height / 2))
        Me.Focus()

    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' 37 is Left arrow: moves one label back in tab order.
        If e.KeyValue = 37 Then
            myLbl = CType(Me.GetNextControl(myLbl, False), System.Windows.Forms.Label)
            Me.ScrollControlIntoView(myLbl)
            If myLbl Is Nothing Then
                Exit Sub
            Else
                m_Point = myLbl.Location
                Refresh()
                Me.Focus()
            End If
        End If


        ' 39 is Right arrow: moves one label forward.
        If e.KeyValue = 39 Then
            myLbl = CType(Me.GetNextControl(myLbl, True), System.Windows.Forms.Label)
            Me.ScrollControlIntoView(myLbl)
            If myLbl Is Nothing Then
                Exit Sub
            Else
                m_Point = myLbl.Location
                Refresh()
                Me.Focus()
            End If
        End If
        ' 40 is Down arrow.
        If e.KeyValue = 40 Then
            Dim x As Int16
            ' Down steps Columns labels forward, which is exactly one row.
            For x = 1 To Columns
                myLbl = CType(Me.GetNextControl(myLbl, True), System.Windows.Forms.Label)

            Next

            Me.ScrollControlIntoView(myLbl)
            If myLbl Is Nothing Then
                Exit Sub
            Else
                m_Point = myLbl.Location
                Refresh()
                Me.Focus()
            End If
        End If
        ' 38 is Up arrow: steps Columns labels back, one row up.
        If e.KeyValue = 38 Then
            Dim x As Int16
            For x = 1 To Columns
                myLbl = CType(Me.GetNextControl(myLbl, False), System.Windows.Forms.Label)
            Next

            Me.ScrollControlIntoView(myLbl)
            If myLbl Is Nothing Then
                Exit Sub
            Else
                m_Point = myLbl.Location
                Refresh()
                Me.Focus()
            End If
        End If
        ' 93 is the Apps (menu) key: opens the menu on the current label.
        If e.KeyValue = 93 AndAlso Not (myLbl Is Nothing) Then
            ContextMenu1.Show(myLbl, New System.Drawing.Point(myLbl.Width / 2, myLbl.Height / 2))
        End If
    End Sub
    Private Sub MenuClick(ByVal Sender As Object, ByVal e As System.EventArgs)
        Dim p As Int16
        Dim y As System.Drawing.Image
        If Sender.text = "Editor" Then
            ' Converts the 1-based Name back to a list index, so label "3" picks m_images item 2.
            p = Val(myLbl.Name) - 1
            y = m_images.Item(p)
            ' The image and its source tag are stored in shared fields before the editor opens.
            m_SavedImage = y
            m_ImageFrom = "ClipArt"

            Dim x As New frmDrawingEditor
            ' ShowDialog blocks, so EditingStart is raised only after the editor closes.
            x.ShowDialog()
            RaiseEvent EditingStart()
        Else
            p = Val(myLbl.Name) - 1
            y = m_images.Item(p)
            ' Sends a new Bitmap built from the image rather than the list's own object.
            RaiseEvent ImageSelect(New Bitmap(y))
        End If

    End Sub

End Class
