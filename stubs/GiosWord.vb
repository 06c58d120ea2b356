' Stand-in for the outside library Gios.Word (Gios.Word.dll, not available here): WordDocument,
' WordTable and the cells, ranges and enums that Mod_WordExport and Mod_QuestionPaper use. It writes
' Rich Text (RTF), which Word and LibreOffice open under the .doc names the program gives it.
' Row heights and SaveToDocument's width and left offset are in twips (1/1440 inch), column widths
' are relative, border widths are in pixels (15 twips each). Question RTF given to WriteRtf is
' embedded in the cell: its font and colour tables are merged into the document's, its paragraphs
' stay in the cell, and a table inside it becomes a nested table.
Imports System.Text
Imports System.Text.RegularExpressions
Namespace Global.Gios.Word
    Public Enum WordDocumentFormat
        Letter_8_5x11
    End Enum
    Public Enum WordTextAlign
        Left
        Center
        Right
        Justified
    End Enum

    Public Class WordDocument
        Private ReadOnly Body As New StringBuilder
        Private ReadOnly Fonts As New List(Of String)
        Private ReadOnly Colors As New List(Of Color)
        Private TextFont As New Font("Times New Roman", 12)
        Private TextAlign As WordTextAlign = WordTextAlign.Left
        ' Header groups of an inserted document that have no place in a cell.
        Private Shared ReadOnly HeaderGroups As String() = ("fonttbl colortbl stylesheet info generator listtable listoverridetable rsidtbl " &
            "xmlnstbl themedata colorschememapping latentstyles datastore defchp defpap pgdsctbl mmathPr filetbl revtbl userprops").Split(" "c)
        ' Document-wide control words of an inserted document, dropped from the cell.
        Private Shared ReadOnly HeaderWords As String() = ("rtf ansi mac pc pca ansicpg deflang deflangfe adeflang adeflangfe viewkind viewscale " &
            "viewzk paperw paperh psz margl margr margt margb gutter deftab landscape facingp nouicompat sect sectd page").Split(" "c)
        ' Colour references, renumbered into the document's colour table.
        Private Shared ReadOnly ColorWords As String() = "cf cb highlight chcbpat chcfpat cbpat cfpat clcbpat clcfpat trcbpat trcfpat brdrcf".Split(" "c)

        ''' <summary>Letter paper, 8.5 x 11 inches, with 0.75 inch margins: 10080 twips of text width.</summary>
        Public Sub New(ByVal Format As WordDocumentFormat)
            FontIndex(TextFont)
        End Sub
        Public Sub SetFont(ByVal f As Font)
            TextFont = f
        End Sub
        Public Sub SetTextAlign(ByVal a As WordTextAlign)
            TextAlign = a
        End Sub
        Public Function NewTable(ByVal f As Font, ByVal c As Color, ByVal Rows As Integer, ByVal Cols As Integer, ByVal Padding As Integer) As WordTable
            Return New WordTable(Me, f, c, Rows, Cols, Padding)
        End Function
        Public Sub WriteLine()
            WriteLine("")
        End Sub
        ''' <summary>A paragraph in the current font and alignment.</summary>
        Public Sub WriteLine(ByVal s As String)
            Body.Append("\pard\plain" & AlignWord(TextAlign) & "{" & CharFormat(TextFont, Color.Empty) & " " & Escape(s) & "\par}" & vbCrLf)
        End Sub
        Public Sub SaveToFile(ByVal Path As String)
            Dim Rtf As New StringBuilder("{\rtf1\ansi\ansicpg1252\deff0\uc1{\fonttbl")
            For i As Integer = 0 To Fonts.Count - 1
                Rtf.Append("{\f" & i & Fonts(i) & "}")
            Next
            Rtf.Append("}" & vbCrLf & "{\colortbl;")
            For Each c As Color In Colors
                Rtf.Append("\red" & c.R & "\green" & c.G & "\blue" & c.B & ";")
            Next
            Rtf.Append("}" & vbCrLf & "\paperw12240\paperh15840\margl1080\margr1080\margt1080\margb1080\widowctrl" & vbCrLf)
            Rtf.Append(Body.ToString & "}")
            IO.File.WriteAllText(Path, Rtf.ToString, Encoding.ASCII)
        End Sub

        Friend Sub Append(ByVal Rtf As String)
            Body.Append(Rtf)
        End Sub
        Friend Shared Function AlignWord(ByVal a As WordTextAlign) As String
            Return New String() {"\ql", "\qc", "\qr", "\qj"}(a)
        End Function
        ''' <summary>The number of a font table entry such as "\fnil\fcharset0 Arial;", added if new.</summary>
        Friend Function FontIndex(ByVal Entry As String) As Integer
            If Not Fonts.Contains(Entry) Then Fonts.Add(Entry)
            Return Fonts.IndexOf(Entry)
        End Function
        Friend Function FontIndex(ByVal f As Font) As Integer
            ' Mono gives an installed substitute as Name; the document keeps the name asked for.
            Dim Name As String = f.OriginalFontName
            If String.IsNullOrEmpty(Name) Then Name = f.Name
            Return FontIndex("\fnil\fcharset0 " & Name & ";")
        End Function
        ''' <summary>The number of a colour in the colour table; 0 is the automatic colour.</summary>
        Friend Function ColorIndex(ByVal c As Color) As Integer
            If c.IsEmpty Then Return 0
            For i As Integer = 0 To Colors.Count - 1
                If Colors(i).ToArgb = Color.FromArgb(c.R, c.G, c.B).ToArgb Then Return i + 1
            Next
            Colors.Add(Color.FromArgb(c.R, c.G, c.B))
            Return Colors.Count
        End Function
        Friend Function CharFormat(ByVal f As Font, ByVal c As Color) As String
            Dim s As String = "\f" & FontIndex(f) & "\fs" & CInt(Math.Round(f.SizeInPoints * 2))
            If f.Bold Then s &= "\b"
            If f.Italic Then s &= "\i"
            If f.Underline Then s &= "\ul"
            If f.Strikeout Then s &= "\strike"
            If ColorIndex(c) > 0 Then s &= "\cf" & ColorIndex(c)
            Return s
        End Function
        Friend Shared Function Escape(ByVal s As String) As String
            If String.IsNullOrEmpty(s) Then Return ""
            Dim Out As New StringBuilder
            For Each ch As Char In s.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
                Select Case ch
                    Case "\"c, "{"c, "}"c : Out.Append("\" & ch)
                    Case ControlChars.Lf : Out.Append("\line ")
                    Case ControlChars.Tab : Out.Append("\tab ")
                    Case Else
                        If AscW(ch) > 126 Then
                            Out.Append("\u" & CShort(If(AscW(ch) > 32767, AscW(ch) - 65536, AscW(ch))) & "?")
                        ElseIf AscW(ch) >= 32 Then
                            Out.Append(ch)
                        End If
                End Select
            Next
            Return Out.ToString
        End Function

        ''' <summary>
        ''' The body of an RTF document, to stand in a table cell: the outer {\rtf1 ...} and its header
        ''' groups go, fonts and colours are renumbered into this document's tables, paragraphs stay in
        ''' the cell (\pard gets \intbl), a table becomes a nested table, and the last paragraph mark
        ''' goes, since \cell ends the cell. Text that is not RTF is written as plain text.
        ''' </summary>
        Friend Function EmbedRtf(ByVal Rtf As String) As String
            If Rtf Is Nothing Then Return ""
            Dim s As String = Rtf.TrimStart
            If Not s.StartsWith("{\rtf") Then Return Escape(Rtf)
            Dim FontMap As New Dictionary(Of Integer, Integer), ColorMap As New Dictionary(Of Integer, Integer)
            Dim DefFont As Integer = 0, Depth As Integer = 0, i As Integer = 1
            Dim Out As New StringBuilder, RowDef As StringBuilder = Nothing
            ' InRow: inside a row of an inner table; Collecting: reading that row's definition.
            Dim InRow As Boolean = False, Collecting As Boolean = False
            Do While i < s.Length
                Dim ch As Char = s(i)
                Dim Token As String, Word As String = "", Param As Integer = 0
                If ch = "{"c Then
                    Dim Dest As String = Regex.Match(s.Substring(i, Math.Min(60, s.Length - i)), "^\{\s*(?:\\\*\s*)?\\([a-zA-Z]+)").Groups(1).Value
                    If Depth = 0 AndAlso Array.IndexOf(HeaderGroups, Dest) >= 0 Then
                        Dim Group As String = s.Substring(i, GroupEnd(s, i) - i + 1)
                        If Dest = "fonttbl" Then ReadFonts(Group, FontMap)
                        If Dest = "colortbl" Then ReadColors(Group, ColorMap)
                        i += Group.Length
                        Continue Do
                    End If
                    Depth += 1 : Token = "{" : i += 1
                ElseIf ch = "}"c Then
                    If Depth = 0 Then Exit Do
                    Depth -= 1 : Token = "}" : i += 1
                ElseIf ch = "\"c Then
                    Dim m As Match = Regex.Match(s.Substring(i, Math.Min(45, s.Length - i)), "^\\([a-zA-Z]+)(-?\d+)? ?")
                    If m.Success Then
                        Word = m.Groups(1).Value
                        If m.Groups(2).Success Then Param = CInt(m.Groups(2).Value)
                        Token = "\" & Word & m.Groups(2).Value & " "
                        i += m.Length
                        If Word = "bin" Then Token &= s.Substring(i, Param) : i += Param
                    ElseIf i + 1 < s.Length AndAlso s(i + 1) = "'"c Then
                        Token = s.Substring(i, Math.Min(4, s.Length - i)) : i += Token.Length
                    Else
                        Token = s.Substring(i, Math.Min(2, s.Length - i)) : i += Token.Length
                    End If
                ElseIf ch = vbCr OrElse ch = vbLf Then
                    i += 1
                    Continue Do
                Else
                    Token = If(ch = vbTab, "\tab ", Escape(ch))
                    i += 1
                End If

                ' An inner row's definition (\trowd, \cellx, cell and row properties) ends where its
                ' first cell begins; it is written at the row's end, as nested tables want.
                If Collecting AndAlso Not (Word = "cellx" OrElse Word.StartsWith("tr") OrElse Word.StartsWith("cl") OrElse
                        Word.StartsWith("brdr") OrElse Word.StartsWith("brsp")) Then
                    Collecting = False : InRow = True
                End If
                If Array.IndexOf(ColorWords, Word) >= 0 Then
                    Token = "\" & Word & If(ColorMap.ContainsKey(Param), ColorMap(Param), 0) & " "
                ElseIf Word = "f" AndAlso FontMap.ContainsKey(Param) Then
                    Token = "\f" & FontMap(Param) & " "
                ElseIf Word = "deff" Then
                    DefFont = Param : Token = ""
                ElseIf Array.IndexOf(HeaderWords, Word) >= 0 Then
                    Token = ""
                ElseIf Word = "plain" Then
                    Token = "\plain" & If(FontMap.ContainsKey(DefFont), "\f" & FontMap(DefFont), "") & " "
                ElseIf Word = "pard" Then
                    Token = "\pard\intbl" & If(InRow, "\itap2", "") & " "
                ElseIf Word = "intbl" Then
                    Token = If(InRow, "\intbl\itap2 ", "")
                ElseIf Word = "trowd" Then
                    RowDef = New StringBuilder : Collecting = True
                ElseIf Word = "cell" Then
                    Token = If(InRow, "\nestcell ", "\tab ")
                ElseIf Word = "row" Then
                    Token = If(RowDef IsNot Nothing, "{\*\nesttableprops " & RowDef.ToString & "\nestrow}{\nonesttables\par}", "\par ")
                    RowDef = Nothing : InRow = False
                End If
                If Collecting Then
                    RowDef.Append(Token)
                Else
                    Out.Append(Token)
                End If
            Loop
            Dim Result As String = Out.ToString.TrimEnd
            If Result.EndsWith("\par") AndAlso Not Result.EndsWith("\\par") Then Result = Result.Substring(0, Result.Length - 4)
            Return "\plain" & If(FontMap.ContainsKey(DefFont), "\f" & FontMap(DefFont), "") & " " & Result
        End Function

        ''' <summary>The index of the brace that closes the group opened at Start.</summary>
        Private Shared Function GroupEnd(ByVal s As String, ByVal Start As Integer) As Integer
            Dim Depth As Integer = 0
            Dim i As Integer = Start
            Do While i < s.Length
                If s(i) = "\"c Then
                    i += 1
                ElseIf s(i) = "{"c Then
                    Depth += 1
                ElseIf s(i) = "}"c Then
                    Depth -= 1
                    If Depth = 0 Then Return i
                End If
                i += 1
            Loop
            Return s.Length - 1
        End Function
        Private Sub ReadFonts(ByVal Group As String, ByVal FontMap As Dictionary(Of Integer, Integer))
            ' Entries are "{\f0\fnil\fcharset0 Arial;}" or, in old writers, "\f0\fswiss Arial;".
            Dim Inner As String = Regex.Replace(Group.Substring(1, Group.Length - 2), "^\s*\\fonttbl", "")
            For Each m As Match In Regex.Matches(Inner, "\{?\s*\\f(\d+)((?:[^{};]|\{[^{}]*\})*);\s*\}?")
                Dim Entry As String = Regex.Replace(m.Groups(2).Value, "\{[^{}]*\}", "").Trim
                FontMap(CInt(m.Groups(1).Value)) = FontIndex(Entry & ";")
            Next
        End Sub
        Private Sub ReadColors(ByVal Group As String, ByVal ColorMap As Dictionary(Of Integer, Integer))
            Dim Entries() As String = Regex.Replace(Group.Substring(1, Group.Length - 2), "^\s*\\colortbl", "").Split(";"c)
            For k As Integer = 0 To Entries.Length - 2
                Dim Red As Match = Regex.Match(Entries(k), "\\red(\d+)"), Green As Match = Regex.Match(Entries(k), "\\green(\d+)"), Blue As Match = Regex.Match(Entries(k), "\\blue(\d+)")
                If Red.Success OrElse Green.Success OrElse Blue.Success Then
                    ColorMap(k) = ColorIndex(Color.FromArgb(CInt(Val(Red.Groups(1).Value)), CInt(Val(Green.Groups(1).Value)), CInt(Val(Blue.Groups(1).Value))))
                Else
                    ColorMap(k) = 0
                End If
            Next
        End Sub
    End Class

    Public Class WordCell
        Public ColSpan As Integer = 1
        Friend CellFont As Font
        Friend Align As ContentAlignment
        Friend HasAlign As Boolean
        Friend ReadOnly Content As New StringBuilder
        Private ReadOnly Doc As WordDocument
        Friend Sub New(ByVal Doc As WordDocument)
            Me.Doc = Doc
        End Sub
        Public Sub SetFont(ByVal f As Font)
            CellFont = f
        End Sub
        Public Sub SetContentAlignment(ByVal a As ContentAlignment)
            Align = a : HasAlign = True
        End Sub
        Public Sub Write(ByVal s As String)
            Content.Append(WordDocument.Escape(s))
        End Sub
        ''' <summary>Inserts an RTF document (a question) as it is, in its own fonts and colours.</summary>
        Public Sub WriteRtf(ByVal s As String)
            Content.Append("{" & Doc.EmbedRtf(s) & "}")
        End Sub
    End Class

    Public Class WordCellRange
        Private ReadOnly Cells As New List(Of WordCell)
        Friend Sub New(ByVal Cells As IEnumerable(Of WordCell))
            Me.Cells.AddRange(Cells)
        End Sub
        Public Sub SetContentAlignment(ByVal a As ContentAlignment)
            For Each c As WordCell In Cells
                c.SetContentAlignment(a)
            Next
        End Sub
    End Class

    Public Class WordTable
        Public Rows()() As WordCell
        Private ReadOnly Doc As WordDocument
        Private TableFont As Font
        Private ReadOnly ForeColor As Color
        Private ReadOnly Padding As Integer
        Private Widths() As Integer
        Private Align As ContentAlignment = ContentAlignment.TopLeft
        Private RowHeight As Integer
        Private BorderColor As Color
        Private BorderWidth As Integer
        Private Borders() As Boolean = {False, False, False, False}

        Friend Sub New(ByVal Doc As WordDocument, ByVal f As Font, ByVal c As Color, ByVal RowCount As Integer, ByVal ColCount As Integer, ByVal Padding As Integer)
            Me.Doc = Doc : TableFont = f : ForeColor = c : Me.Padding = Padding
            ReDim Rows(RowCount - 1)
            For i As Integer = 0 To RowCount - 1
                ReDim Rows(i)(ColCount - 1)
                For j As Integer = 0 To ColCount - 1
                    Rows(i)(j) = New WordCell(Doc)
                Next
            Next
            Widths = Enumerable.Repeat(1, ColCount).ToArray
        End Sub
        ''' <summary>Relative widths: {6, 100, 10} share the table's width in those proportions.</summary>
        Public Sub SetColumnsWidth(ByVal w() As Integer)
            Widths = w
        End Sub
        Public Sub SetFont(ByVal f As Font)
            TableFont = f
        End Sub
        ''' <summary>The alignment of every cell that has none of its own.</summary>
        Public Sub SetContentAlignment(ByVal a As ContentAlignment)
            Align = a
        End Sub
        ''' <summary>The least height of each row, in twips.</summary>
        Public Sub SetRowHeight(ByVal h As Integer)
            RowHeight = h
        End Sub
        ''' <summary>Lines on the chosen sides of every cell, so all four give a full grid.</summary>
        Public Sub SetBorders(ByVal c As Color, ByVal Width As Integer, ByVal Top As Boolean, ByVal Bottom As Boolean, ByVal Left As Boolean, ByVal Right As Boolean)
            BorderColor = c : BorderWidth = Width
            Borders = New Boolean() {Top, Left, Bottom, Right}
        End Sub
        Public Function CellRange(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer) As WordCellRange
            Dim Cells As New List(Of WordCell)
            For r As Integer = r1 To r2
                For c As Integer = c1 To c2
                    Cells.Add(Rows(r)(c))
                Next
            Next
            Return New WordCellRange(Cells)
        End Function
        ''' <summary>
        ''' Adds the table to the document, Width twips wide and Left twips from the margin. A cell
        ''' with ColSpan n takes the place of itself and the n - 1 cells after it.
        ''' </summary>
        Public Sub SaveToDocument(ByVal Width As Integer, ByVal Left As Integer)
            Dim ColCount As Integer = Rows(0).Length
            Dim Total As Integer = 0
            For c As Integer = 0 To ColCount - 1
                Total += If(c < Widths.Length, Math.Max(Widths(c), 0), 0)
            Next
            Dim Edges(ColCount - 1) As Integer
            Dim Sum As Integer = 0
            For c As Integer = 0 To ColCount - 1
                Sum += If(c < Widths.Length, Math.Max(Widths(c), 0), 0)
                Edges(c) = Left + If(Total > 0, CInt(CLng(Width) * Sum \ Total), Width * (c + 1) \ ColCount)
            Next
            Dim Sides() As String = {"t", "l", "b", "r"}
            Dim Rtf As New StringBuilder
            For Each Row As WordCell() In Rows
                Rtf.Append("\trowd\trgaph" & Padding * 20 & "\trleft" & Left)
                If RowHeight > 0 Then Rtf.Append("\trrh" & RowHeight)
                Dim Cells As New List(Of WordCell), Texts As New StringBuilder
                Dim c As Integer = 0
                Do While c < ColCount
                    Dim Cell As WordCell = Row(c)
                    Dim Last As Integer = Math.Min(c + Math.Max(Cell.ColSpan, 1), ColCount) - 1
                    Dim a As ContentAlignment = If(Cell.HasAlign, Cell.Align, Align)
                    If a >= ContentAlignment.BottomLeft Then
                        Rtf.Append("\clvertalb")
                    ElseIf a >= ContentAlignment.MiddleLeft Then
                        Rtf.Append("\clvertalc")
                    Else
                        Rtf.Append("\clvertalt")
                    End If
                    For k As Integer = 0 To 3
                        If Borders(k) Then Rtf.Append("\clbrdr" & Sides(k) & "\brdrs\brdrw" & Math.Min(BorderWidth * 15, 75) & "\brdrcf" & Doc.ColorIndex(BorderColor))
                    Next
                    Rtf.Append("\cellx" & Edges(Last))
                    Dim Horizontal As String = "\ql"
                    If a = ContentAlignment.TopCenter OrElse a = ContentAlignment.MiddleCenter OrElse a = ContentAlignment.BottomCenter Then Horizontal = "\qc"
                    If a = ContentAlignment.TopRight OrElse a = ContentAlignment.MiddleRight OrElse a = ContentAlignment.BottomRight Then Horizontal = "\qr"
                    Texts.Append("\pard\plain\intbl" & Horizontal & "{" & Doc.CharFormat(If(Cell.CellFont, TableFont), ForeColor) & " " & Cell.Content.ToString & "}\cell" & vbCrLf)
                    c = Last + 1
                Loop
                Rtf.Append(vbCrLf & Texts.ToString & "\row" & vbCrLf)
            Next
            Doc.Append(Rtf.ToString & "\pard" & vbCrLf)
        End Sub
    End Class
End Namespace
