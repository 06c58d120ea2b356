''' <summary>
''' Drawing editor opened from the question editor's image button (m_ImageFrom "QEditor": a blank
''' picture) and from clip art's "Editor" menu (m_ImageFrom "ClipArt": a copy of m_SavedImage).
''' The left mouse button draws with the pen; Colour picks the pen's colour and Clear blanks the
''' picture. OK puts the drawing in m_SavedImage and sets m_ImageSel; Cancel or closing the window
''' leaves m_SavedImage alone and clears m_ImageSel.
''' </summary>
Public Class frmDrawingEditor
    Inherits Form

    Private ReadOnly CanvasPanel As New Panel
    Private ReadOnly Canvas As New PictureBox
    Private ReadOnly ColourButton As New Button
    Private ReadOnly ClearButton As New Button
    Private ReadOnly OKButton As New Button
    Private ReadOnly CancelDrawingButton As New Button
    ''' <summary>
    ''' The picture being drawn on, which Canvas shows as its Image. Strokes change it in place, and
    ''' m_SavedImage is untouched until OK stores a copy of it.
    ''' </summary>
    Private m_Bitmap As Bitmap
    Private m_PenColor As Color = Color.Black
    ''' <summary>
    ''' The point the next line segment starts from. It is Nothing while no stroke is under way:
    ''' before the first point of a press, and after the mouse is released.
    ''' </summary>
    Private m_Last As Point?

    Public Sub New()
        Text = "Drawing Editor"
        ClientSize = New Size(540, 440)
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        ShowInTaskbar = False
        ' Cleared first so that a window closed by its title bar, which runs neither button
        ' handler, still reports no image chosen.
        m_ImageSel = False
        If m_ImageFrom = "ClipArt" AndAlso m_SavedImage IsNot Nothing Then
            ' A copy, so that clip-art strokes stay off the saved image unless OK is pressed.
            m_Bitmap = New Bitmap(m_SavedImage)
        Else
            ' A blank white 400 x 300 picture is used for the question editor, and also when clip
            ' art has no saved image yet.
            m_Bitmap = New Bitmap(400, 300)
            Using g As Graphics = Graphics.FromImage(m_Bitmap)
                g.Clear(Color.White)
            End Using
        End If
        CanvasPanel.SetBounds(10, 10, 520, 380)
        CanvasPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        CanvasPanel.AutoScroll = True
        CanvasPanel.BorderStyle = BorderStyle.Fixed3D
        CanvasPanel.BackColor = SystemColors.AppWorkspace
        ' AutoSize sizes the picture box to the bitmap and draws it unscaled at 0,0. Mouse
        ' positions on Canvas are then bitmap pixels, as DrawTo needs. A picture larger than the
        ' panel gets scroll bars.
        Canvas.SizeMode = PictureBoxSizeMode.AutoSize
        Canvas.Image = m_Bitmap
        Canvas.Cursor = Cursors.Cross
        CanvasPanel.Controls.Add(Canvas)
        SetButton(ColourButton, "Colour...", 10, AnchorStyles.Bottom Or AnchorStyles.Left)
        SetButton(ClearButton, "Clear", 100, AnchorStyles.Bottom Or AnchorStyles.Left)
        SetButton(OKButton, "OK", 360, AnchorStyles.Bottom Or AnchorStyles.Right)
        SetButton(CancelDrawingButton, "Cancel", 450, AnchorStyles.Bottom Or AnchorStyles.Right)
        Controls.Add(CanvasPanel)
        AcceptButton = OKButton
        CancelButton = CancelDrawingButton
        AddHandler Canvas.MouseDown, AddressOf Canvas_MouseDown
        AddHandler Canvas.MouseMove, AddressOf Canvas_MouseMove
        ' Ending the stroke here keeps the next press from being joined to the last point of this
        ' one.
        AddHandler Canvas.MouseUp, Sub(s, e) m_Last = Nothing
        AddHandler ColourButton.Click, AddressOf ColourButton_Click
        AddHandler ClearButton.Click, AddressOf ClearButton_Click
        AddHandler OKButton.Click, AddressOf OKButton_Click
        AddHandler CancelDrawingButton.Click, AddressOf CancelDrawingButton_Click
    End Sub

    Private Sub SetButton(ByVal b As Button, ByVal caption As String, ByVal x As Integer, ByVal anchor As AnchorStyles)
        b.Text = caption
        b.SetBounds(x, 402, 80, 28)
        b.Anchor = anchor
        Controls.Add(b)
    End Sub

    ''' <summary>Draws a line with the pen from the last mouse position to p; the first call only starts the line.</summary>
    Friend Sub DrawTo(ByVal p As Point)
        If m_Last.HasValue Then
            ' Round caps on the 2 px pen let the many short segments of a drag join without gaps.
            Using g As Graphics = Graphics.FromImage(m_Bitmap), pen As New Pen(m_PenColor, 2)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                pen.StartCap = Drawing2D.LineCap.Round
                pen.EndCap = Drawing2D.LineCap.Round
                g.DrawLine(pen, m_Last.Value, p)
            End Using
            Canvas.Invalidate()
        End If
        ' Example: a press at (10,10) only stores it. A move to (15,12) then draws from (10,10) to
        ' (15,12) and stores (15,12).
        m_Last = p
    End Sub

    Private Sub Canvas_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' A press with any other button leaves m_Last empty, so the moves that follow draw
        ' nothing.
        m_Last = Nothing
        If e.Button = MouseButtons.Left Then DrawTo(e.Location)
    End Sub

    Private Sub Canvas_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left AndAlso m_Last.HasValue Then DrawTo(e.Location)
    End Sub

    Private Sub ColourButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using dlg As New ColorDialog
            dlg.Color = m_PenColor
            ' Only strokes drawn after this use the new colour; cancelling the dialog keeps the
            ' old one.
            If dlg.ShowDialog(Me) = DialogResult.OK Then m_PenColor = dlg.Color
        End Using
    End Sub

    Private Sub ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using g As Graphics = Graphics.FromImage(m_Bitmap)
            ' Clears in place, so the picture keeps its size, including the size of a clip-art
            ' image.
            g.Clear(Color.White)
        End Using
        Canvas.Invalidate()
    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Stores a separate copy rather than the canvas's own bitmap.
        m_SavedImage = New Bitmap(m_Bitmap)
        m_ImageSel = True
        ' This is the result that ShowDialog returns to the caller.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub CancelDrawingButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_ImageSel = False
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
