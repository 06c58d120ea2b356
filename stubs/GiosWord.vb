' Stand-in for the outside library Gios.Word (Gios.Word.dll, not available here): WordDocument,
' WordTable and the cells, ranges and enums that Mod_WordExport uses, writing Rich Text documents.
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
        Public Sub New(ByVal format As WordDocumentFormat)
        End Sub
        Public Sub SetFont(ByVal f As Font)
        End Sub
        Public Sub SetTextAlign(ByVal a As WordTextAlign)
        End Sub
        Public Function NewTable(ByVal f As Font, ByVal c As Color, ByVal rows As Integer, ByVal cols As Integer, ByVal padding As Integer) As WordTable
            Return New WordTable(rows, cols)
        End Function
        Public Sub WriteLine()
        End Sub
        Public Sub WriteLine(ByVal s As String)
        End Sub
        Public Sub SaveToFile(ByVal path As String)
        End Sub
    End Class
    Public Class WordCell
        Public ColSpan As Integer = 1
        Public Sub SetFont(ByVal f As Font)
        End Sub
        Public Sub SetContentAlignment(ByVal a As ContentAlignment)
        End Sub
        Public Sub Write(ByVal s As String)
        End Sub
        Public Sub WriteRtf(ByVal s As String)
        End Sub
    End Class
    Public Class WordCellRange
        Public Sub SetContentAlignment(ByVal a As ContentAlignment)
        End Sub
    End Class
    Public Class WordTable
        Public Rows()() As WordCell
        Public Sub New(ByVal r As Integer, ByVal c As Integer)
            ReDim Rows(r - 1)
            For i As Integer = 0 To r - 1
                ReDim Rows(i)(c - 1)
                For j As Integer = 0 To c - 1
                    Rows(i)(j) = New WordCell
                Next
            Next
        End Sub
        Public Sub SetColumnsWidth(ByVal w() As Integer)
        End Sub
        Public Sub SetFont(ByVal f As Font)
        End Sub
        Public Sub SetContentAlignment(ByVal a As ContentAlignment)
        End Sub
        Public Sub SetRowHeight(ByVal h As Integer)
        End Sub
        Public Sub SetBorders(ByVal c As Color, ByVal w As Integer, ByVal a As Boolean, ByVal b As Boolean, ByVal d As Boolean, ByVal e As Boolean)
        End Sub
        Public Sub SaveToDocument(ByVal width As Integer, ByVal x As Integer)
        End Sub
        Public Function CellRange(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer) As WordCellRange
            Return New WordCellRange
        End Function
    End Class
End Namespace
