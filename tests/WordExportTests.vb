''' <summary>
''' Tests two Word export paths by writing real documents and searching their raw text. The first
''' test builds an in-memory paper from section rows and chosen question paths, resolves each
''' question through a lookup function, and exports it once without answers and once with them. The
''' second inserts chapters, topics and question types through the data classes, then exports a
''' question table and reads back the fixed output file. AssertInOrder is the shared check, so both
''' tests fix the order of the layout, not just whether text is present.
''' </summary>
Public Class WordExportTests
    ''' <summary>Question text as the editor stores it: RTF with its own font and colour tables.</summary>
    Private Shared Function Rtf(ByVal Text As String) As String
        ' Each fragment becomes a complete RTF document with two fonts, a colour table and a red
        ' "!" after the text, so the exporter receives formatted RTF; the assertions look only for
        ' the plain words inside it.
        Return "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Arial;}{\f1\fswiss\fcharset0 Verdana;}}" &
            "{\colortbl ;\red255\green0\blue0;}" & vbCrLf & "\viewkind4\uc1\pard\f1\fs24 " & Text & "\cf1\f0 !\cf0\par" & vbCrLf & "}"
    End Function

    Private Shared Sub AssertInOrder(ByVal Text As String, ByVal ParamArray Parts() As String)
        Dim At As Integer = 0
        For Each Part As String In Parts
            Dim Found As Integer = Text.IndexOf(Part, At, StringComparison.Ordinal)
            Assert.True(Found >= 0, "Not found in order: " & Part)
            ' The next search starts after the whole match, so a fragment listed twice, such as
            ' "1.", must occur twice in that order.
            At = Found + Part.Length
        Next
    End Sub

    <Fact>
    Public Sub PaperHoldsHeaderSectionsAndNumberedQuestions()
        Dim Paper As New DataSet
        Dim Sections As DataTable = Paper.Tables.Add("Sections")
        For Each Col As String In "SectionName NoQ Choice MaxMarks SelQ MainSection Q_Order SubHeading SecMarks".Split(" "c)
            Sections.Columns.Add(Col, If(Col = "Q_Order", GetType(Integer), GetType(String)))
        Next
        ' Rows are added out of order, but SECTION - I (Q_Order 1) is expected first. Its empty
        ' SecMarks still gives "(2 x 1 = 2)", which is NoQ times MaxMarks. The sections' 2 + 5
        ' marks equal the 7 passed as maximum marks.
        Sections.Rows.Add("SECTION - II", 1, 0, 5, 1, "SECTION - II", 2, "Answer in detail.", "1 x 5 = 5")
        Sections.Rows.Add("SECTION - I", 2, 0, 1, 2, "SECTION - I", 1, "", "")
        Dim Chosen As DataTable = Paper.Tables.Add("QuestionPaths")
        Chosen.Columns.Add("SectionName") : Chosen.Columns.Add("QNo", GetType(Integer)) : Chosen.Columns.Add("Path")
        Chosen.Rows.Add("SECTION - I", 1, "11") : Chosen.Rows.Add("SECTION - II", 2, "13") : Chosen.Rows.Add("SECTION - I", 3, "12")
        ' Question 11 leaves C empty, yet "(C) " is still expected between Rome and "(D) ". For
        ' the "N" questions, field A holds the model answer.
        Dim Questions As New Dictionary(Of Integer, QuestionsClass_Properties) From {
            {11, New QuestionsClass_Properties With {.Question = Rtf("Capital of France"), .A = Rtf("Paris"), .B = Rtf("Rome"), .C = "", .D = Rtf("Oslo"), .Answer = "A", .AnswerType = "M"}},
            {12, New QuestionsClass_Properties With {.Question = Rtf("Name a prime"), .A = Rtf("Seven"), .B = "", .C = "", .D = "", .Answer = "", .AnswerType = "N"}},
            {13, New QuestionsClass_Properties With {.Question = Rtf("Explain rain"), .A = Rtf("Clouds condense"), .B = "", .C = "", .D = "", .Answer = "", .AnswerType = "N"}}}
        For Each WithAnswers As Boolean In {False, True}
            ' An id missing from the dictionary makes the lookup throw KeyNotFoundException.
            Dim Doc As Gios.Word.WordDocument = Write_QuestionPaper(Paper, "Green Valley School", "", "IX", "Science", "Final Exam", 7, "1 Hr", "Times New Roman", 12, WithAnswers, False, Function(QId) Questions(QId), Nothing)
            Dim FilePath As String = Path.GetTempFileName
            Doc.SaveToFile(FilePath)
            Dim Text As String = File.ReadAllText(FilePath)
            ' The temp file is deleted before any assertion runs, so a failure does not leave it
            ' behind.
            File.Delete(FilePath)
            ' The comparison is ordinal, and "Final Exam" is expected as "FINAL EXAM", so the
            ' title must be upper-cased.
            AssertInOrder(Text, "{\rtf1", "Green Valley School", "FINAL EXAM", "Standard: IX", "Subject: Science", "Time: 1 Hr", "Max. Marks: 7",
                "SECTION - I (2 x 1 = 2)", "1.", "Capital of France", "(A) ", "Paris", "(B) ", "Rome", "(C) ", "(D) ", "Oslo",
                "2.", "Name a prime", "SECTION - II (1 x 5 = 5)", "Answer in detail.", "1.", "Explain rain")
            Assert.Equal(WithAnswers, Text.Contains("Ans: "))
            Assert.Equal(WithAnswers, Text.Contains("Seven"))
            Assert.Equal(WithAnswers, Text.Contains("Clouds condense"))
            ' For a multiple-choice question, the answer letter is expected with its option text
            ' repeated after it.
            If WithAnswers Then AssertInOrder(Text, "Oslo", "Ans: (A) ", "Paris", "Name a prime", "Ans: ", "Seven", "Explain rain", "Ans: ", "Clouds condense")
        Next
    End Sub

    ''' <summary>Needs the database stand-in (stubs/OleDb*.vb over SQLite) for the names.</summary>
    <Fact>
    Public Sub TopicWiseExportGroupsQuestionsByChapterTopicAndType()
        ' The same three ids go to every insert and lookup below, so the new rows can be read
        ' back.
        Dim M As Integer = 9101, C As Integer = 9102, S As Integer = 9103
        For Each Name As String In {"Plants", "Animals"}
            Chapter_MastClass.Insert(New Chapter_MastClass_Properties With {.ChapterName = Name, .MediumId = M, .ClassId = C, .SubjectId = S})
        Next
        Dim Chapters As DataTable = Chapter_MastClass.GetChapters(M, C, S)
        ' Ids are read back by name; the (0) index throws if no matching row exists.
        Dim Ch1 As Integer = Chapters.Select("chapterName='Plants'")(0)("id"), Ch2 As Integer = Chapters.Select("chapterName='Animals'")(0)("id")
        Lesson_MastClass.Insert(New Lesson_MastClass_Properties With {.LessonName = "Leaves", .ChapterId = Ch1, .MediumId = M, .ClassId = C, .SubjectId = S})
        Lesson_MastClass.Insert(New Lesson_MastClass_Properties With {.LessonName = "Birds", .ChapterId = Ch2, .MediumId = M, .ClassId = C, .SubjectId = S})
        ' Rows(0) takes the first lesson of each chapter.
        Dim T1 As Integer = Lesson_MastClass.GetLessons(M, C, S, Ch1).Rows(0)("id"), T2 As Integer = Lesson_MastClass.GetLessons(M, C, S, Ch2).Rows(0)("id")
        QuestionTypesClass.Insert(New QuestionTypesClass_Properties With {.QuestionType = "Short Answer", .AnswerType = "N", .SubjectName = "Biology", .MediumId = M})
        QuestionTypesClass.Insert(New QuestionTypesClass_Properties With {.QuestionType = "Objective Type", .AnswerType = "M", .SubjectName = "Biology", .MediumId = M})
        Dim Types As DataTable = QuestionTypesClass.GetQuestionTypes(M, "Biology")
        Dim Short1 As Integer = Types.Select("QuestionType='Short Answer'")(0)("id"), Objective As Integer = Types.Select("QuestionType='Objective Type'")(0)("id")

        ' Columns are added without a type, so they hold strings.
        Dim Questions As New DataTable
        For Each Col As String In "QId ChapterId TopicId QTypeId Question AnswerType".Split(" "c)
            Questions.Columns.Add(Col)
        Next
        Questions.Rows.Add(1, Ch1, T1, Short1, Rtf("What do leaves make"), "N")
        ' This question shares chapter and topic with question 1, but it must sit under its own
        ' "Objective Type" heading. Numbering restarts at "1." there, followed by an answer blank.
        Questions.Rows.Add(2, Ch1, T1, Objective, Rtf("Leaves are green because of"), "M")
        Questions.Rows.Add(3, Ch2, T2, Short1, Rtf("Why do birds fly"), "N")
        ' The shared school name is set before the export, which prints it first.
        m_SchoolName = "Green Valley School"
        ' The written file is then handed to xdg-open, which does nothing in the tests (.ci/test).
        Prepare_ChapterQuestions("English", "IX", "Biology", "", "", "", Questions)
        ' The export writes to the fixed Example1.doc in the startup folder, read here.
        Dim Text As String = File.ReadAllText(Path.Combine(Application.StartupPath, "Example1.doc"))
        ' "Total Questions: 3" counts all the rows across both chapters.
        AssertInOrder(Text, "Green Valley School", "English", "IX", "Subject: Biology",
            "Plants", "Leaves", "Short Answer", "1.", "What do leaves make", "Objective Type", "1.", "Leaves are green because of", "(          )",
            "Animals", "Birds", "Short Answer", "1.", "Why do birds fly", "Total Questions: 3")
    End Sub
End Class
