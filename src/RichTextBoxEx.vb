Imports System.Drawing.Printing

''' <summary>
''' Rich text box of the question, answer and option boxes and of the question paper: switches one
''' style of the selection while keeping the others, and lays its text out on printed pages.
''' </summary>
Public Class RichTextBoxEx
    Inherits RichTextBox

    Public Sub SetSelectionBold(ByVal bold As Boolean)
        SetSelectionStyle(FontStyle.Bold, bold)
    End Sub

    Public Sub SetSelectionItalic(ByVal italic As Boolean)
        SetSelectionStyle(FontStyle.Italic, italic)
    End Sub

    Public Sub SetSelectionUnderlined(ByVal underlined As Boolean)
        SetSelectionStyle(FontStyle.Underline, underlined)
    End Sub

    Public Sub SetSelectionSize(ByVal size As Single)
        If size <= 0 Then Exit Sub
        ChangeSelectionFont(Function(f) New Font(f.FontFamily, size, f.Style))
    End Sub

    Public Sub SetSelectionFont(ByVal face As String)
        If String.IsNullOrEmpty(face) Then Exit Sub
        ChangeSelectionFont(Function(f) New Font(face, f.Size, f.Style))
    End Sub

    Private Sub SetSelectionStyle(ByVal style As FontStyle, ByVal turnOn As Boolean)
        ChangeSelectionFont(Function(f) New Font(f, If(turnOn, f.Style Or style, f.Style And Not style)))
    End Sub

    ''' <summary>
    ''' Gives the selection a font made from its current one; a selection of mixed fonts is changed
    ''' one run of like characters at a time, so each run keeps what the change leaves alone.
    ''' </summary>
    Private Sub ChangeSelectionFont(ByVal change As Func(Of Font, Font))
        Dim start As Integer = SelectionStart
        Dim length As Integer = SelectionLength
        If length = 0 Then
            SelectionFont = change(If(SelectionFont, Font))
            Exit Sub
        End If
        Dim runs As List(Of TextRun) = GetRuns(start, start + length)
        m_Scanning = True
        For Each run As TextRun In runs
            [Select](run.Start, run.Length)
            SelectionFont = change(run.Font)
        Next
        [Select](start, length)
        m_Scanning = False
    End Sub

    ''' <summary>A stretch of characters with one font and colour.</summary>
    Private Class TextRun
        Public Start As Integer
        Public Length As Integer
        Public Font As Font
        Public Color As Color
    End Class

    ' True while the selection is moved about to read the formatting; SelectionChanged waits.
    Private m_Scanning As Boolean

    Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
        If Not m_Scanning Then MyBase.OnSelectionChanged(e)
    End Sub

    ''' <summary>The runs of like characters from charFrom up to (not including) charTo; moves the selection.</summary>
    Private Function GetRuns(ByVal charFrom As Integer, ByVal charTo As Integer) As List(Of TextRun)
        Dim runs As New List(Of TextRun)
        Dim run As TextRun = Nothing
        m_Scanning = True
        Try
            ' Mono counts a keyboard selection that reaches the end one character past it.
            For i As Integer = charFrom To Math.Min(charTo, TextLength) - 1
                [Select](i, 1)
                Dim f As Font = If(SelectionFont, Font)
                Dim c As Color = If(SelectionColor.IsEmpty, ForeColor, SelectionColor)
                If run Is Nothing OrElse Not run.Font.Equals(f) OrElse run.Color <> c Then
                    run = New TextRun With {.Start = i, .Font = f, .Color = c}
                    runs.Add(run)
                End If
                run.Length += 1
            Next
        Finally
            m_Scanning = False
        End Try
        Return runs
    End Function

    ' What FormatRange measured once for a whole print run: the text, its runs, and each
    ' paragraph's alignment by the index of its first character. FormatRangeDone drops it.
    Private m_PrintText As String
    Private m_PrintRuns As List(Of TextRun)
    Private m_PrintAlign As Dictionary(Of Integer, HorizontalAlignment)

    ''' <summary>A piece of one run placed on a printed line.</summary>
    Private Structure Piece
        Public Start As Integer
        Public Length As Integer
        Public Run As TextRun
        Public Width As Single
    End Structure

    ''' <summary>
    ''' Lays the text from charFrom up to charTo (exclusive) on the page's margin bounds, line by
    ''' line with word wrap, each run in its own font and colour, and draws it unless measureOnly.
    ''' Returns the index of the first character that did not fit on the page (charTo when all
    ''' did). A page always takes at least one line, so a caller printing until the returned index
    ''' reaches the end always finishes.
    ''' </summary>
    Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
        If m_PrintText Is Nothing Then PreparePrint()
        Dim text As String = m_PrintText
        charTo = Math.Min(charTo, text.Length)
        Dim area As Rectangle = e.MarginBounds
        Dim g As Graphics = e.Graphics
        Dim y As Single = area.Top
        Dim scale As Single = TextScale(e)
        Dim i As Integer = Math.Max(0, charFrom)
        Dim alignment As HorizontalAlignment = AlignmentAt(i)
        Using fmt As New StringFormat(StringFormat.GenericTypographic)
            fmt.FormatFlags = fmt.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces Or StringFormatFlags.NoWrap
            While i < charTo
                If m_PrintAlign.ContainsKey(i) Then alignment = m_PrintAlign(i)
                Dim pieces As New List(Of Piece)
                Dim lineEnd As Integer = LayoutLine(g, fmt, i, charTo, area.Width, pieces)
                Dim lineHeight As Single = 0, ascent As Single = 0, width As Single = 0
                For Each p As Piece In pieces
                    lineHeight = Math.Max(lineHeight, p.Run.Font.GetHeight(g))
                    ascent = Math.Max(ascent, AscentOf(p.Run.Font, g))
                    width += p.Width
                Next
                If pieces.Count = 0 Then
                    Dim f As Font = RunAt(i).Font
                    lineHeight = f.GetHeight(g)
                End If
                If y + lineHeight > area.Bottom AndAlso y > area.Top Then Exit While
                If Not measureOnly Then
                    Dim x As Single = area.Left
                    If alignment = HorizontalAlignment.Center Then x += (area.Width - width) / 2
                    If alignment = HorizontalAlignment.Right Then x += area.Width - width
                    For Each p As Piece In pieces
                        Dim s As String = text.Substring(p.Start, p.Length)
                        If s.Trim(" "c, ControlChars.Tab) <> "" Then DrawPiece(g, fmt, s, p, x, y + ascent, scale)
                        x += p.Width
                    Next
                End If
                y += lineHeight
                i = lineEnd
            End While
        End Using
        Return Math.Min(i, charTo)
    End Function

    ''' <summary>
    ''' Draws a piece on the baseline at y. Underline and strikeout are drawn as lines here, as
    ''' libgdiplus leaves them out for some fonts (DejaVu Sans, Mono's stand-in for the usual faces).
    ''' </summary>
    Private Shared Sub DrawPiece(ByVal g As Graphics, ByVal fmt As StringFormat, ByVal s As String, ByVal p As Piece, ByVal x As Single, ByVal baseline As Single, ByVal scale As Single)
        Dim f As Font = p.Run.Font
        Dim lines As FontStyle = f.Style And (FontStyle.Underline Or FontStyle.Strikeout)
        Dim ascent As Single = AscentOf(f, g)
        Using b As New SolidBrush(p.Run.Color), plain As New Font(f, f.Style And Not lines)
            Dim state As Drawing2D.GraphicsState = g.Save()
            g.ScaleTransform(scale, scale)
            g.DrawString(s, plain, b, x, baseline - ascent, fmt)
            g.Restore(state)
            If lines = 0 Then Exit Sub
            Using pen As New Pen(p.Run.Color, Math.Max(ascent / 14, 0.5F))
                If (lines And FontStyle.Underline) <> 0 Then g.DrawLine(pen, x, baseline + ascent / 8, x + p.Width, baseline + ascent / 8)
                If (lines And FontStyle.Strikeout) <> 0 Then g.DrawLine(pen, x, baseline - ascent / 3, x + p.Width, baseline - ascent / 3)
            End Using
        End Using
    End Sub

    ''' <summary>Ends a series of FormatRange calls and forgets what they measured.</summary>
    Public Sub FormatRangeDone()
        m_PrintText = Nothing
        m_PrintRuns = Nothing
        m_PrintAlign = Nothing
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        FormatRangeDone()
        MyBase.OnTextChanged(e)
    End Sub

    ''' <summary>Reads the text, its runs and the paragraphs' alignment, keeping the user's selection.</summary>
    Private Sub PreparePrint()
        Dim start As Integer = SelectionStart, length As Integer = SelectionLength
        Dim text As String = Me.Text
        m_PrintRuns = GetRuns(0, text.Length)
        m_PrintAlign = New Dictionary(Of Integer, HorizontalAlignment)
        m_Scanning = True
        For i As Integer = 0 To text.Length - 1
            If i = 0 OrElse text(i - 1) = ControlChars.Lf OrElse (text(i - 1) = ControlChars.Cr AndAlso text(i) <> ControlChars.Lf) Then
                [Select](i, 0)
                m_PrintAlign(i) = SelectionAlignment
            End If
        Next
        [Select](start, length)
        m_Scanning = False
        m_PrintText = text
    End Sub

    Private Function AlignmentAt(ByVal index As Integer) As HorizontalAlignment
        Dim found As HorizontalAlignment = HorizontalAlignment.Left
        For Each pair As KeyValuePair(Of Integer, HorizontalAlignment) In m_PrintAlign
            If pair.Key <= index Then found = pair.Value
        Next
        Return found
    End Function

    ''' <summary>The run holding the character at index (found by halving; the runs are in order).</summary>
    Private Function RunAt(ByVal index As Integer) As TextRun
        Dim low As Integer = 0, high As Integer = m_PrintRuns.Count - 1
        While low <= high
            Dim middle As Integer = (low + high) \ 2
            Dim run As TextRun = m_PrintRuns(middle)
            If index < run.Start Then
                high = middle - 1
            ElseIf index >= run.Start + run.Length Then
                low = middle + 1
            Else
                Return run
            End If
        End While
        Return New TextRun With {.Start = index, .Length = 1, .Font = Font, .Color = ForeColor}
    End Function

    ''' <summary>
    ''' The scale that text drawn on this page needs: 1, but 72/100 on a printer page under Mono,
    ''' whose libgdiplus places and sizes text there as if the page unit (1/100 inch) were the
    ''' point, while lines and measurements keep the page unit. Previews are drawn on bitmaps at
    ''' screen resolution and need no scale.
    ''' </summary>
    Private Shared Function TextScale(ByVal e As PrintPageEventArgs) As Single
        Dim g As Graphics = e.Graphics
        If Type.GetType("Mono.Runtime") Is Nothing OrElse g.PageUnit <> GraphicsUnit.Display Then Return 1
        If g.DpiX <= 96 OrElse g.DpiX <> e.PageSettings.PrinterResolution.X Then Return 1
        Return 0.72F
    End Function

    Private Shared Function AscentOf(ByVal f As Font, ByVal g As Graphics) As Single
        Dim family As FontFamily = f.FontFamily
        Return f.GetHeight(g) * family.GetCellAscent(f.Style) / family.GetLineSpacing(f.Style)
    End Function

    Private Shared Function IsBreak(ByVal c As Char) As Boolean
        Return c = ControlChars.Lf OrElse c = ControlChars.Cr
    End Function

    ''' <summary>
    ''' Fills pieces with one printed line from index, breaking after the last whole word that
    ''' fits (or inside a word longer than the line), and returns where the next line starts.
    ''' </summary>
    Private Function LayoutLine(ByVal g As Graphics, ByVal fmt As StringFormat, ByVal index As Integer, ByVal charTo As Integer, ByVal room As Single, ByVal pieces As List(Of Piece)) As Integer
        Dim text As String = m_PrintText
        Dim x As Single = 0
        Dim pos As Integer = index
        While pos < charTo AndAlso Not IsBreak(text(pos))
            ' A word is its letters and the spaces after it; a tab stands alone.
            Dim wordEnd As Integer = pos + 1
            If text(pos) <> ControlChars.Tab Then
                While wordEnd < charTo AndAlso Not IsBreak(text(wordEnd)) AndAlso text(wordEnd) <> " "c AndAlso text(wordEnd) <> ControlChars.Tab
                    wordEnd += 1
                End While
                While wordEnd < charTo AndAlso text(wordEnd) = " "c
                    wordEnd += 1
                End While
            End If
            Dim word As List(Of Piece) = MeasureWord(g, fmt, pos, wordEnd, x)
            Dim inkEnd As Single = x
            Dim total As Single = 0
            For Each p As Piece In word
                total += p.Width
                If text.Substring(p.Start, p.Length).Trim() <> "" Then inkEnd = x + total
            Next
            If inkEnd > room AndAlso pieces.Count > 0 Then Exit While
            If inkEnd > room Then
                ' A word wider than the line: as many of its letters as fit, at least one.
                Dim fitEnd As Integer = pos + 1
                While fitEnd < wordEnd AndAlso TotalWidth(MeasureWord(g, fmt, pos, fitEnd + 1, x)) <= room
                    fitEnd += 1
                End While
                pieces.AddRange(MeasureWord(g, fmt, pos, fitEnd, x))
                Return fitEnd
            End If
            pieces.AddRange(word)
            x += total
            pos = wordEnd
        End While
        ' A line ending at a paragraph break also takes the break (CR, LF or CR LF).
        If pos < charTo AndAlso text(pos) = ControlChars.Cr Then pos += 1
        If pos < charTo AndAlso text(pos) = ControlChars.Lf Then pos += 1
        Return pos
    End Function

    Private Shared Function TotalWidth(ByVal pieces As List(Of Piece)) As Single
        Dim total As Single = 0
        For Each p As Piece In pieces
            total += p.Width
        Next
        Return total
    End Function

    ''' <summary>The pieces of text from wordStart to wordEnd, split where the runs change, with their widths at line position x.</summary>
    Private Function MeasureWord(ByVal g As Graphics, ByVal fmt As StringFormat, ByVal wordStart As Integer, ByVal wordEnd As Integer, ByVal x As Single) As List(Of Piece)
        Dim result As New List(Of Piece)
        Dim pos As Integer = wordStart
        While pos < wordEnd
            Dim run As TextRun = RunAt(pos)
            Dim pieceEnd As Integer = Math.Min(wordEnd, run.Start + run.Length)
            If pieceEnd <= pos Then pieceEnd = pos + 1
            Dim p As New Piece With {.Start = pos, .Length = pieceEnd - pos, .Run = run}
            If m_PrintText(pos) = ControlChars.Tab Then
                ' Tab stops every eight spaces' width of the run's font.
                Dim stopWidth As Single = Math.Max(1, g.MeasureString("        ", run.Font, PointF.Empty, fmt).Width)
                p.Width = (Math.Floor(x / stopWidth) + 1) * stopWidth - x
            Else
                p.Width = g.MeasureString(m_PrintText.Substring(p.Start, p.Length), run.Font, PointF.Empty, fmt).Width
            End If
            x += p.Width
            result.Add(p)
            pos = pieceEnd
        End While
        Return result
    End Function
End Class
