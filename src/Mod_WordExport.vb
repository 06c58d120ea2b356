' Builds a Word document of questions with the Gios.Word library, saves it as Example1.doc in the
' application's startup folder and opens it. Prepare_ChapterQuestions first writes a bordered
' header table holding the school name from m_SchoolName, the medium, the standard, and the
' subject, chapter and topic labels. It then passes the same document to Print_Chapter_Questions,
' which appends a second table that groups the questions under chapter, topic and question-type
' headings. The file on disk is replaced and opened only after both tables are in the document.
Imports System.IO
Imports Gios.Word
Module Mod_WordExport
    Public Sub Prepare_ChapterQuestions(ByVal Medium As String, ByVal Standard As String, ByVal Subject As String, ByVal Chapter As String, ByVal Topic As String, ByVal QuestionType As String, ByVal Questions As DataTable)
        Dim myProcess As System.Diagnostics.Process
        ' The run stops when Word shows a window titled for Example1, because the delete and save
        ' further down target that same file.
        For Each myProcess In System.Diagnostics.Process.GetProcessesByName("WINWORD")
            If myProcess.MainWindowTitle = "Example1 - Microsoft Word" Then
                MessageBox.Show("Document should be closed", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Next
        Dim fFont As New Font("Helvetica", 12, FontStyle.Bold Or FontStyle.Underline)
        Dim sFont As New Font("Helvetica", 12, FontStyle.Bold)
        Dim tFont As New Font("Helvetica", 12, FontStyle.Regular)
        Dim rd As New WordDocument(WordDocumentFormat.Letter_8_5x11)

        Dim LargeFont As New Font("Helvetica", 20, FontStyle.Bold)
        Dim MedFont As New Font("Helvetica", 16, FontStyle.Bold)
        Dim LargeFontBold As New Font("Helvetica", 12, FontStyle.Bold)
        Dim MedFontBold As New Font("Helvetica", 12, FontStyle.Regular)

        rd.SetFont(LargeFontBold)
        rd.SetTextAlign(WordTextAlign.Left)

        Dim twch1 As WordTable
        ' The table has four rows and three columns. Rows 0 to 2 hold the school name, medium and
        ' standard, each merged across all three columns, and row 3 holds the subject, chapter and
        ' topic labels.
        twch1 = rd.NewTable(MedFontBold, Color.Black, 4, 3, 0)
        Dim twch1ColumnWidths(2) As Integer

        twch1ColumnWidths(0) = 50
        twch1ColumnWidths(1) = 50
        twch1ColumnWidths(2) = 50

        twch1.SetColumnsWidth(twch1ColumnWidths)
        twch1.SetFont(LargeFontBold)


        twch1.SetContentAlignment(ContentAlignment.MiddleLeft)
        twch1.SetRowHeight(350)

        twch1.Rows(0)(0).ColSpan = 3
        twch1.Rows(0)(0).SetFont(LargeFont)
        twch1.Rows(0)(0).Write(m_SchoolName)

        twch1.Rows(1)(0).ColSpan = 3
        twch1.Rows(1)(0).SetFont(MedFont)
        twch1.Rows(1)(0).Write(Medium)
        twch1.Rows(2)(0).ColSpan = 3
        twch1.Rows(2)(0).SetFont(MedFont)
        twch1.Rows(2)(0).Write(Standard)

        twch1.CellRange(0, 0, 2, 0).SetContentAlignment(ContentAlignment.MiddleCenter)

        ' Row 3 depends on which labels are given. With no chapter and no topic, the subject spans
        ' the whole row; with a chapter but no topic, subject and chapter share it. Otherwise all
        ' three labels are written, so a topic given without a chapter still prints an empty
        ' Chapter: label.
        If Topic = "" And Chapter = "" Then
            twch1.Rows(3)(0).ColSpan = 3
            twch1.Rows(3)(0).Write("Subject: " & Subject)
            twch1.Rows(3)(0).SetFont(MedFont)

        ElseIf Topic = "" Then
            twch1.Rows(3)(0).Write("Subject: " & Subject)
            twch1.Rows(3)(0).SetFont(MedFont)

            twch1.Rows(3)(1).Write("Chapter: " & Chapter)
            twch1.Rows(3)(1).SetFont(MedFont)

            twch1.Rows(3)(1).SetContentAlignment(ContentAlignment.MiddleRight)


        Else
            twch1.Rows(3)(0).Write("Subject: " & Subject)
            twch1.Rows(3)(0).SetFont(MedFont)

            twch1.Rows(3)(1).Write("Chapter: " & Chapter)
            twch1.Rows(3)(1).SetFont(MedFont)
            twch1.Rows(3)(1).SetContentAlignment(ContentAlignment.MiddleRight)

            twch1.Rows(3)(2).Write("Topic: " & Topic)
            twch1.Rows(3)(2).SetFont(MedFont)

        End If


        twch1.SetBorders(Color.Black, 1, True, True, True, True)


        twch1.SaveToDocument(10000, 0)


        ' The question table goes into the same document after the header table, so it appears
        ' below it.
        Print_Chapter_Questions(rd, Questions)


        ' The old file is removed before saving. File.Delete does nothing when the file is absent
        ' but throws if another process holds it open.
        File.Delete(Application.StartupPath & "\Example1.doc")
        rd.SaveToFile(Application.StartupPath & "\Example1.doc")

        Open_Document(Application.StartupPath & "\Example1.doc")



    End Sub
    ''' <summary>
    ''' Adds the question list as one table whose size is fixed when it is created. The rows are
    ''' therefore walked twice: once to count heading rows and once to fill the cells.
    ''' </summary>
    Private Sub Print_Chapter_Questions(ByVal rd As WordDocument, ByVal Questions As DataTable)
        Dim tFont As New Font("Helvetica", 12, FontStyle.Regular)
        Dim sFont As New Font("Helvetica", 12, FontStyle.Bold)

        Dim ColCh As New SortedList
        Dim ColTop As New SortedList
        Dim ColQTy As New SortedList
        Dim TotalCh As Integer
        Dim TotalTop As Integer
        Dim TotalQty As Integer
        Dim twch2 As WordTable = Nothing
        Dim twch2ColumnWidths(2) As Integer
        ' With no questions, no table is created and twch2 stays Nothing. The fill loop then has
        ' no rows to visit and the closing block is skipped, so nothing is added to the document.
        If Questions.Rows.Count > 0 Then

            TotalCh = 0
            TotalTop = 0
            TotalQty = 0
            ' Counts the distinct chapter ids, topic ids and topic-and-type pairs, each of which
            ' gets one heading row. For example, two questions sharing chapter 1, topic 5 and type
            ' 3 need 2 + 1 + 1 + 1 = 5 rows.
            For Each R As DataRow In Questions.Rows
                If ColCh.ContainsKey(Convert.ToInt32(R("ChapterId"))) = False Then
                    ColCh.Add(Convert.ToInt32(R("ChapterId")), Convert.ToInt32(R("ChapterId")))
                    TotalCh = TotalCh + 1

                End If
                If ColTop.ContainsKey(Convert.ToInt32(R("TopicId"))) = False Then
                    ColTop.Add(Convert.ToInt32(R("TopicId")), Convert.ToInt32(R("TopicId")))
                    TotalTop = TotalTop + 1
                End If
                ' Question types are keyed by topic and type together, as text like 5-3, so the
                ' same type gets a fresh heading under each topic.
                If ColQTy.ContainsKey(Convert.ToInt32(R("TopicId")) & "-" & Convert.ToInt32(R("QTypeId"))) = False Then
                    ColQTy.Add(Convert.ToInt32(R("TopicId")) & "-" & Convert.ToInt32(R("QTypeId")), Convert.ToInt32(R("QTypeId")))
                    TotalQty = TotalQty + 1
                End If
            Next

            twch2 = rd.NewTable(tFont, Color.Black, Questions.Rows.Count + TotalCh + TotalTop + TotalQty, 3, 0)

            ' The columns are a narrow number column, a wide question column and a narrow column
            ' for the answer bracket of M-type questions.
            twch2ColumnWidths(0) = 6
            twch2ColumnWidths(1) = 100
            twch2ColumnWidths(2) = 10
            twch2.SetColumnsWidth(twch2ColumnWidths)


            twch2.SetContentAlignment(ContentAlignment.MiddleLeft)
            twch2.SetRowHeight(450)
        End If
        Dim i As Integer
        ' i is a 1-based row counter, and cells are addressed at i - 1.
        i = 1
        ' The sets are emptied so the second pass sees each id as new at exactly the rows where
        ' the first pass counted it. This keeps the filled rows within the table's size.
        ColCh.Clear()
        ColTop.Clear()
        ColQTy.Clear()
        Dim K As Integer
        ' K numbers the questions within a group. Every heading row resets it to 1, so numbering
        ' restarts under each new chapter, topic or type.
        K = 0
        For Each R As DataRow In Questions.Rows
            ' A heading is written only the first time its id is seen, so questions group under it
            ' only when the rows arrive ordered by chapter, topic and type.
            If ColCh.ContainsKey(Convert.ToInt32(R("ChapterId"))) = False Then
                ColCh.Add(Convert.ToInt32(R("ChapterId")), Convert.ToInt32(R("ChapterId")))
                twch2.Rows(i - 1)(0).SetFont(sFont)
                twch2.Rows(i - 1)(0).SetContentAlignment(ContentAlignment.TopLeft)
                twch2.Rows(i - 1)(0).ColSpan = 3
                twch2.Rows(i - 1)(0).Write(Chapter_MastClass.GetChapterName(Convert.ToInt32(R("ChapterId"))))
                i = i + 1
                K = 1

            End If
            If ColTop.ContainsKey(Convert.ToInt32(R("TopicId"))) = False Then
                ColTop.Add(Convert.ToInt32(R("TopicId")), Convert.ToInt32(R("TopicId")))
                twch2.Rows(i - 1)(0).SetFont(sFont)
                twch2.Rows(i - 1)(0).SetContentAlignment(ContentAlignment.TopLeft)
                twch2.Rows(i - 1)(0).ColSpan = 3
                twch2.Rows(i - 1)(0).Write(Lesson_MastClass.GetLessonName(Convert.ToInt32(R("TopicId"))))
                i = i + 1
                K = 1
            End If
            If ColQTy.ContainsKey(Convert.ToInt32(R("TopicId")) & "-" & Convert.ToInt32(R("QTypeId"))) = False Then
                ColQTy.Add(Convert.ToInt32(R("TopicId")) & "-" & Convert.ToInt32(R("QTypeId")), Convert.ToInt32(R("QTypeId")))
                twch2.Rows(i - 1)(0).SetFont(sFont)
                twch2.Rows(i - 1)(0).SetContentAlignment(ContentAlignment.TopLeft)
                twch2.Rows(i - 1)(0).ColSpan = 3
                twch2.Rows(i - 1)(0).Write(QuestionTypesClass.GetQuestionTypeName(Convert.ToInt32(R("QTypeId"))))
                i = i + 1
                K = 1
            End If
            twch2.Rows(i - 1)(0).SetContentAlignment(ContentAlignment.TopLeft)
            twch2.Rows(i - 1)(0).Write(K & ".")
            Dim Q As String
            Q = CStr(R("Question"))
            ' Keeps the RTF text up to and including its last closing brace and drops anything
            ' after it. Text with no brace becomes empty, because InStrRev returns 0.
            Q = Mid(Q, 1, InStrRev(Q, "}"))
            ' Removes a \par that sits just before a closing brace, so the cell does not end with
            ' an empty paragraph.
            Q = Replace(Q, "\par" & vbCrLf & "}", vbCrLf & "}")
            Dim intOpt As Integer
            ' An AnswerType containing M gets a bracketed blank in the third column for the
            ' answer. Any other type merges the question cell across the second and third columns.
            intOpt = InStr(CStr(R("AnswerType")), "M")
            If intOpt > 0 Then
                twch2.Rows(i - 1)(2).SetContentAlignment(ContentAlignment.TopLeft)
                twch2.Rows(i - 1)(2).Write("(          )")

            Else
                twch2.Rows(i - 1)(1).ColSpan = 2
            End If
            twch2.Rows(i - 1)(1).SetContentAlignment(ContentAlignment.TopLeft)

            twch2.Rows(i - 1)(1).WriteRtf(Q)
            i = i + 1
            K = K + 1
        Next


        ' The total is written after the table and counts data rows only, not heading rows.
        If Questions.Rows.Count > 0 Then
            rd.SetTextAlign(WordTextAlign.Left)
            rd.SetFont(New Font("Verdana", 12, FontStyle.Bold))
            twch2.SaveToDocument(10000, 0)
            rd.WriteLine()
            rd.WriteLine("Total Questions: " & Questions.Rows.Count)

        End If

    End Sub
End Module
