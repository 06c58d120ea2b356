''' <summary>
''' Drawing editor opened from the question editor's image button (m_ImageFrom "QEditor", a blank
''' picture) and from clip art's "Editor" menu (m_ImageFrom "ClipArt", m_SavedImage). OK puts the
''' drawing in m_SavedImage and sets m_ImageSel; Cancel clears m_ImageSel.
''' </summary>
Public Class frmDrawingEditor
    Inherits Form

    Private ReadOnly Canvas As New PictureBox
    Private ReadOnly OKButton As New Button
    Private ReadOnly CancelDrawingButton As New Button
    Private m_Bitmap As Bitmap
    Private m_Last As Point?

    Public Sub New()
        Text = "Drawing Editor"
        ClientSize = New Size(520, 420)
        StartPosition = FormStartPosition.CenterParent
        m_ImageSel = False
        If m_ImageFrom = "ClipArt" AndAlso m_SavedImage IsNot Nothing Then
            m_Bitmap = New Bitmap(m_SavedImage)
        Else
            m_Bitmap = New Bitmap(400, 300)
            Using g As Graphics = Graphics.FromImage(m_Bitmap)
                g.Clear(Color.White)
            End Using
        End If
        Canvas.SetBounds(10, 10, 500, 360)
        Canvas.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        Canvas.BorderStyle = BorderStyle.FixedSingle
        Canvas.SizeMode = PictureBoxSizeMode.Normal
        Canvas.Image = m_Bitmap
        OKButton.Text = "OK"
        OKButton.SetBounds(340, 382, 80, 28)
        CancelDrawingButton.Text = "Cancel"
        CancelDrawingButton.SetBounds(430, 382, 80, 28)
        OKButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        CancelDrawingButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Controls.AddRange(New Control() {Canvas, OKButton, CancelDrawingButton})
        AcceptButton = OKButton
        CancelButton = CancelDrawingButton
        AddHandler Canvas.MouseDown, Sub(s, e) m_Last = e.Location
        AddHandler Canvas.MouseUp, Sub(s, e) m_Last = Nothing
        AddHandler Canvas.MouseMove, AddressOf Canvas_MouseMove
        AddHandler OKButton.Click, AddressOf OKButton_Click
        AddHandler CancelDrawingButton.Click, AddressOf CancelDrawingButton_Click
    End Sub

    ''' <summary>Draws a line with the pen from the last mouse position while the button is down.</summary>
    Friend Sub DrawTo(ByVal p As Point)
        If m_Last.HasValue Then
            Using g As Graphics = Graphics.FromImage(m_Bitmap), pen As New Pen(Color.Black, 2)
                g.DrawLine(pen, m_Last.Value, p)
            End Using
            Canvas.Invalidate()
        End If
        m_Last = p
    End Sub

    Private Sub Canvas_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then DrawTo(e.Location)
    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_SavedImage = New Bitmap(m_Bitmap)
        m_ImageSel = True
        Close()
    End Sub

    Private Sub CancelDrawingButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_ImageSel = False
        Close()
    End Sub
End Class
