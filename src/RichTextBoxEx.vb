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
        ChangeSelectionFont(Function(f) New Font(face, f.Size, f.Style))
    End Sub

    Private Sub SetSelectionStyle(ByVal style As FontStyle, ByVal turnOn As Boolean)
        ChangeSelectionFont(Function(f) New Font(f, If(turnOn, f.Style Or style, f.Style And Not style)))
    End Sub

    ''' <summary>
    ''' Gives the selection a font made from its current one; a selection of mixed fonts is changed
    ''' one run of characters at a time, so each keeps what the change leaves alone.
    ''' </summary>
    Private Sub ChangeSelectionFont(ByVal change As Func(Of Font, Font))
        Dim start As Integer = SelectionStart
        Dim length As Integer = SelectionLength
        If length = 0 OrElse SelectionFont IsNot Nothing AndAlso SameFontThrough(start, length) Then
            Dim f As Font = If(SelectionFont, Font)
            SelectionFont = change(f)
            Exit Sub
        End If
        For i As Integer = start To start + length - 1
            [Select](i, 1)
            Dim f As Font = If(SelectionFont, Font)
            SelectionFont = change(f)
        Next
        [Select](start, length)
    End Sub

    Private Function SameFontThrough(ByVal start As Integer, ByVal length As Integer) As Boolean
        Dim first As Font = Nothing
        For i As Integer = start To start + length - 1
            [Select](i, 1)
            Dim f As Font = SelectionFont
            If f Is Nothing Then [Select](start, length) : Return False
            If first Is Nothing Then
                first = f
            ElseIf Not first.Equals(f) Then
                [Select](start, length)
                Return False
            End If
        Next
        [Select](start, length)
        Return True
    End Function

    ''' <summary>
    ''' Draws the text from charFrom on the page's margin bounds (or only measures it) and returns
    ''' the index of the first character that did not fit, or charTo + 1 when all of it did.
    ''' </summary>
    Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
        Dim area As Rectangle = e.MarginBounds
        Dim g As Graphics = e.Graphics
        Dim last As Integer = Math.Min(charTo, TextLength - 1)
        Dim y As Single = area.Top
        Dim i As Integer = charFrom
        Using fmt As New StringFormat(StringFormat.GenericTypographic)
            fmt.FormatFlags = fmt.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
            While i <= last
                Dim lineEnd As Integer = Text.IndexOf(ControlChars.Lf, i)
                If lineEnd < 0 OrElse lineEnd > last Then lineEnd = last + 1
                Dim rest As String = Text.Substring(i, lineEnd - i)
                [Select](i, 0)
                Dim f As Font = If(SelectionFont, Font)
                Dim fitted As Integer = 0
                Dim lines As Integer = 0
                Dim box As New SizeF(area.Width, area.Bottom - y)
                Dim size As SizeF = g.MeasureString(If(rest = "", " ", rest), f, box, fmt, fitted, lines)
                If rest = "" Then fitted = 0
                If size.Height <= 0 OrElse (fitted = 0 AndAlso rest <> "") OrElse (rest = "" AndAlso y + f.GetHeight(g) > area.Bottom) Then Exit While
                If Not measureOnly AndAlso fitted > 0 Then
                    Using b As New SolidBrush(If(SelectionColor.IsEmpty, ForeColor, SelectionColor))
                        g.DrawString(rest.Substring(0, fitted), f, b, New RectangleF(area.Left, y, area.Width, size.Height), fmt)
                    End Using
                End If
                y += size.Height
                i += fitted
                If fitted < rest.Length Then Exit While
                If lineEnd <= last Then i = lineEnd + 1
            End While
        End Using
        Return i
    End Function

    ''' <summary>Ends a series of FormatRange calls.</summary>
    Public Sub FormatRangeDone()
        [Select](0, 0)
    End Sub
End Class
