''' <summary>
''' The data classes on a database made from the shipped Schema.sql: QuickSetter.mdb beside the tests
''' is deleted first, so the first call makes it afresh. Each test keeps to its own medium ids.
''' </summary>
Public Class DataTests

    ''' <summary>
    ''' The shared constructor runs once, before any test in the class. File.Delete does nothing
    ''' when the file is missing, so a first run without a database does not fail.
    ''' </summary>
    Shared Sub New()
        File.Delete(Path.Combine(Application.StartupPath, "QuickSetter.mdb"))
    End Sub

    ''' <summary>
    ''' Adds "name A" and "name B", refuses "NAME a" (names compare without case), renames B and swaps
    ''' the two; returns the ids {A, B}.
    ''' </summary>
    Private Shared Function CheckMaster(ByVal name As String, ByVal nameColumn As String, ByVal insert As Func(Of String, Integer), ByVal list As Func(Of DataTable), ByVal rename As Func(Of Integer, String, Integer), ByVal swap As Func(Of Integer, Integer, Integer, Integer, Integer)) As Integer()
        ' Insert returns 1 for a new row and -1 for a refused one.
        Assert.Equal(1, insert(name & " A"))
        Assert.Equal(1, insert(name & " B"))
        ' UCase gives, for example, "ENGLISH a", which matches "English A" without regard to case
        ' and is refused.
        Assert.Equal(-1, insert(UCase(name) & " a"))
        Dim t As DataTable = list()
        ' The ids are taken in list order, with A before B as they were inserted. After the swap
        ' at 270, B2 comes first, so the list is ordered by orderId.
        Dim ids() As Integer = {CInt(t.Rows(0)("id")), CInt(t.Rows(1)("id"))}
        Assert.Equal(1, rename(ids(1), name & " B2"))
        ' Each id is passed with its own current orderId, and Modify_Order exchanges the two.
        Assert.Equal(1, swap(ids(0), CInt(t.Rows(0)("orderId")), ids(1), CInt(t.Rows(1)("orderId"))))
        t = list()
        ' Comparing two arrays checks the name and the id of the first row in one assertion.
        Assert.Equal(New Object() {name & " B2", ids(1)}, New Object() {t.Rows(0)(nameColumn), t.Rows(0)("id")})
        Assert.Equal(name & " A", t.Rows(1)(nameColumn))
        Return ids
    End Function

    ''' <summary>
    ''' Unless an argument is given, the question sits in class 1, subject 1, chapter 5, topic 1,
    ''' with type 1. QNo 0 is passed, and Insert fills in the number (see 329).
    ''' </summary>
    Private Shared Function NewQuestion(ByVal medium As Integer, ByVal text As String, Optional ByVal qType As Integer = 1, Optional ByVal classId As Integer = 1, Optional ByVal subject As Integer = 1, Optional ByVal topic As Integer = 1) As QuestionsClass_Properties
        Return New QuestionsClass_Properties With {.Question = text, .A = "", .B = "", .C = "", .D = "", .Answer = "", .QTypeId = qType, .MediumId = medium, .ClassId = classId, .SubjectId = subject, .ChapterId = 5, .TopicId = topic, .QPriorityId = 1, .QNo = 0}
    End Function

    <Fact>
    Public Sub MastersAddRefuseDuplicatesRenameReorderAndKeepRowsInUse()
        ' Each level below is inserted under the A rows of the levels above (m(0), c(0) and so
        ' on). The A rows therefore form one chain down to the lesson, and the B rows have no
        ' children.
        Dim m() As Integer = CheckMaster("English", "medium", Function(n) Medium_MastClass.Insert(New Medium_MastClass_Properties With {.Medium = n}),
            Function() Medium_MastClass.GetMediums(), Function(id, n) Medium_MastClass.Modify(New Medium_MastClass_Properties With {.Id = id, .Medium = n}), AddressOf Medium_MastClass.Modify_Order)
        Dim c() As Integer = CheckMaster("Std", "ClassName", Function(n) Class_MastClass.Insert(New Class_MastClass_Properties With {.ClassName = n, .MediumId = m(0)}),
            Function() Class_MastClass.GetClasses(m(0)), Function(id, n) Class_MastClass.Modify(New Class_MastClass_Properties With {.Id = id, .ClassName = n}), AddressOf Class_MastClass.Modify_Order)
        Dim s() As Integer = CheckMaster("Biology", "subjectName", Function(n) Subject_MastClass.Insert(New Subject_MastClass_Properties With {.SubjectName = n, .ClassId = c(0), .MediumId = m(0)}),
            Function() Subject_MastClass.GetSubjects(m(0), c(0)), Function(id, n) Subject_MastClass.Modify(New Subject_MastClass_Properties With {.Id = id, .SubjectName = n}), AddressOf Subject_MastClass.Modify_Order)
        Dim ch() As Integer = CheckMaster("Cells", "chapterName", Function(n) Chapter_MastClass.Insert(New Chapter_MastClass_Properties With {.ChapterName = n, .SubjectId = s(0), .ClassId = c(0), .MediumId = m(0)}),
            Function() Chapter_MastClass.GetChapters(m(0), c(0), s(0)), Function(id, n) Chapter_MastClass.Modify(New Chapter_MastClass_Properties With {.Id = id, .ChapterName = n}), AddressOf Chapter_MastClass.Modify_Order)
        Dim l() As Integer = CheckMaster("Mitosis", "lessonName", Function(n) Lesson_MastClass.Insert(New Lesson_MastClass_Properties With {.LessonName = n, .ChapterId = ch(0), .SubjectId = s(0), .ClassId = c(0), .MediumId = m(0)}),
            Function() Lesson_MastClass.GetLessons(m(0), c(0), s(0), ch(0)), Function(id, n) Lesson_MastClass.Modify(New Lesson_MastClass_Properties With {.Id = id, .LessonName = n}), AddressOf Lesson_MastClass.Modify_Order)

        ' A new subject brings its six question types, one of them with choices.
        Dim types As DataTable = QuestionTypesClass.GetQuestionTypes(m(0), "Biology A")
        ' The types are looked up by the subject's name, "Biology A", the name CheckMaster gave
        ' the first subject.
        Assert.Equal(6, types.Rows.Count)
        Assert.Single(types.Select("AnswerType='M'"))

        ' The type is the first listed, and the topic is lesson A. ChapterId is reset on the next
        ' line because NewQuestion always uses chapter 5.
        Dim q As QuestionsClass_Properties = NewQuestion(m(0), "Cell division", CInt(types.Rows(0)("id")), c(0), s(0), l(0))
        q.ChapterId = ch(0)
        Assert.Equal(1, QuestionsClass.Insert(q))
        ' GetLessons_QNos reports a NoofQuestions of 1 for lesson A after the single insert.
        Assert.Equal(1, CInt(Lesson_MastClass.GetLessons_QNos(m(0), c(0), s(0), ch(0)).Select("id=" & l(0))(0)("NoofQuestions")))

        ' Rows used below (A) are kept, unused ones (B) go; once the question is gone all go, bottom up.
        Dim ids()() As Integer = {m, c, s, ch, l}
        ' The deletes run in the same level order as ids, from medium down to lesson.
        Dim deletes() As Func(Of Integer, Integer) = {AddressOf Medium_MastClass.Delete, AddressOf Class_MastClass.Delete, AddressOf Subject_MastClass.Delete, AddressOf Chapter_MastClass.Delete, AddressOf Lesson_MastClass.Delete}
        For i As Integer = 0 To 4
            ' Every A row has the question below it through the chain, so its delete is refused
            ' with -1. The childless B row is deleted and returns 1.
            Assert.Equal(-1, deletes(i)(ids(i)(0)))
            Assert.Equal(1, deletes(i)(ids(i)(1)))
        Next
        ' Row 0 is the only question in this classification and type.
        Assert.Equal(1, QuestionsClass.Delete(QuestionsClass.GetQuestionNos(m(0), c(0), s(0), ch(0), l(0), q.QTypeId).Rows(0)("QId")))
        ' The loop goes from lesson up to medium, so each row has no children left when its delete
        ' runs.
        For i As Integer = 4 To 0 Step -1
            Assert.Equal(1, deletes(i)(ids(i)(0)))
        Next
        ' No medium rows are left after the A and B deletes.
        Assert.Equal(0, Medium_MastClass.GetMediums().Rows.Count)
    End Sub

    <Fact>
    Public Sub QuestionsAreNumberedEditedRetypedFoundAndDeleted()
        For Each name As String In {"Objective", "Short"}
            ' The question types are added directly for medium 700 and subject "Science", with no
            ' medium row behind them.
            QuestionTypesClass.Insert(New QuestionTypesClass_Properties With {.QuestionType = name, .AnswerType = "N", .SubjectName = "Science", .MediumId = 700})
        Next
        ' Asking with "science" still finds both types, because the subject name is matched
        ' without case.
        Dim types As DataTable = QuestionTypesClass.GetQuestionTypes(700, "science")
        ' Rows 0 and 1 are taken as Objective and Short, in insert order.
        Dim t1 As Integer = types.Rows(0)("id"), t2 As Integer = types.Rows(1)("id")
        Dim q As QuestionsClass_Properties = NewQuestion(700, "{\rtf1 What is photosynthesis?}", t1)
        Dim q2 As QuestionsClass_Properties = NewQuestion(700, "{\rtf1 Name the gas that plants give off.}", t1)
        Assert.Equal(1, QuestionsClass.Insert(q))
        Assert.Equal(1, QuestionsClass.Insert(q2))
        ' Insert writes the number it assigns back into the passed object. Two questions with the
        ' same classification and type get 1, then 2.
        Assert.Equal({1, 2}, {q.QNo, q2.QNo})
        ' With numbers 1 and 2 in use, MaxQNo gives 3, the number the next question would take.
        ' Class, subject, chapter and topic are the NewQuestion defaults 1, 1, 5, 1.
        Assert.Equal(3, QuestionsClass.MaxQNo(700, 1, 1, 5, 1, t1))

        ' Modify needs QId, so it is read back. Row 0 is question 1, as the GetQuestionByQNo check
        ' with number 1 at 336 confirms.
        q.QId = QuestionsClass.GetQuestionNos(700, 1, 1, 5, 1, t1).Rows(0)("QId")
        q.A = "{\rtf1 Making food from light}"
        q.Answer = "A"
        Assert.Equal(1, QuestionsClass.Modify(q))
        Assert.Equal("A", QuestionsClass.GetQuestionByQNo(700, 1, 1, 5, 1, t1, 1).Answer)
        ' After the move to t2, deleting t2 is refused while the question still uses it.
        Assert.Equal(1, QuestionsClass.Modify_QType(q.QId, t2))
        Assert.Equal(t2, QuestionsClass.GetQuestionByQId(q.QId).QTypeId)
        Assert.Equal(-1, QuestionTypesClass.Delete(t2))

        ' The keyword matches without case. Only q gets matched because q2's text lacks the word,
        ' and it is found even after its type changed.
        Dim found As DataTable = QuestionsClass.FindQuestionsByKeyword(700, 1, 1, Keyword:="PHOTOSYNTHESIS")
        Assert.Equal(q.QId, CInt(found.Rows.Cast(Of DataRow).Single()("QId")))
        ' With no keyword, both questions of the classification come back.
        Assert.Equal(2, QuestionsClass.FindQuestionsByKeyword(700, 1, 1).Rows.Count)

        Assert.Equal(1, QuestionsClass.Delete(q.QId))
        ' For a deleted QId, GetQuestionByQId returns Nothing.
        Assert.Null(QuestionsClass.GetQuestionByQId(q.QId))
        ' With its only question gone, t2 can now be deleted.
        Assert.Equal(1, QuestionTypesClass.Delete(t2))
    End Sub

    <Fact>
    Public Sub ExamTypesAndQuestionTypesAreKept()
        Assert.Equal(1, ExamTypes_MastClass.Insert(New ExamTypes_MastClass_Properties With {.ExamName = "Half Yearly"}))
        ' "half yearly" differs from "Half Yearly" only in case and is refused.
        Assert.Equal(-1, ExamTypes_MastClass.Insert(New ExamTypes_MastClass_Properties With {.ExamName = "half yearly"}))
        Dim e As Integer = ExamTypes_MastClass.GetExamTypes().Select("examName='Half Yearly'")(0)("id")
        Assert.Equal(1, ExamTypes_MastClass.Modify(New ExamTypes_MastClass_Properties With {.Id = e, .ExamName = "Mid Term"}))
        Assert.Single(ExamTypes_MastClass.GetExamTypes().Select("examName='Mid Term'"))
        ' After Delete, no row with that id is left, as the next check shows.
        Assert.Equal(1, ExamTypes_MastClass.Delete(e))
        Assert.Empty(ExamTypes_MastClass.GetExamTypes().Select("id=" & e))

        Dim qt As New QuestionTypesClass_Properties With {.QuestionType = "Match", .AnswerType = "N", .SubjectName = "History", .MediumId = 710}
        Assert.Equal(1, QuestionTypesClass.Insert(qt))
        qt.QuestionType = "MATCH"
        ' "MATCH" for the same subject and medium duplicates "Match" and is refused.
        Assert.Equal(-1, QuestionTypesClass.Insert(qt))
        qt.Id = QuestionTypesClass.GetQuestionTypes(710, "History").Rows(0)("id")
        qt.QuestionType = "Map Work"
        Assert.Equal(1, QuestionTypesClass.Modify(qt))
        Assert.Equal("Map Work", QuestionTypesClass.GetQuestionTypeName(qt.Id))
        ' Subjects are passed as one quoted, comma-separated list. Only History has a type under
        ' medium 710, so exactly one row comes back.
        Assert.Single(QuestionTypesClass.GetQuestionTypesBySubjects(710, "'History', 'Civics'").Rows)
        Assert.Equal(1, QuestionTypesClass.Delete(qt.Id))
    End Sub

    <Fact>
    Public Sub SchoolInfoKeepsNameAndLogo()
        ' Arbitrary bytes are used. The test checks only that they come back byte for byte.
        Dim logo() As Byte = {137, 80, 78, 71, 0, 255}
        Assert.Equal(1, School_InfoClass.Insert(New School_InfoClass_Properties With {.School_Name = "Green Valley School", .Logo = logo}))
        Dim school As School_InfoClass_Properties = School_InfoClass.GetSchool()
        Assert.Equal(logo, school.Logo)
        school.School_Name = "Green Valley High"
        school.Logo = Nothing
        ' Calling Insert again on the existing school acts as an update. The name changes, and a
        ' Nothing logo is stored as null and read back as Nothing.
        Assert.Equal(1, School_InfoClass.Insert(school))
        school = School_InfoClass.GetSchool()
        Assert.Equal("Green Valley High", school.School_Name)
        Assert.Null(school.Logo)
    End Sub

    <Fact>
    Public Sub SectionsAreSavedAndReadBack()
        ' For a key with no sections, GetSections still returns both the Sections and Subjects
        ' tables, with no rows in Sections.
        Dim ds As DataSet = SectionsClass.GetSections(800, 3, "Part A")
        Assert.Equal(0, ds.Tables("Sections").Rows.Count)
        For i As Integer = 1 To 2
            Dim r As DataRow = ds.Tables("Sections").NewRow()
            r("SectionName") = "SECTION - " & i
            r("MainSection") = r("SectionName")
            r("NoQ") = 5 : r("Choice") = 0 : r("MaxMarks") = 10 : r("SelQ") = 0 : r("Q_Order") = i
            r("SubHeading") = "" : r("SecMarks") = "5 x 2 = 10"
            ds.Tables("Sections").Rows.Add(r)
        Next
        Dim subject As DataRow = ds.Tables("Subjects").NewRow()
        subject("StandardId") = 4 : subject("SubjectId") = 9
        ds.Tables("Subjects").Rows.Add(subject)
        ' Three rows are added, two section rows and one subject row, and SaveSections returns 2.
        ' The count covers the section rows only.
        Assert.Equal(2, SectionsClass.SaveSections(ds))

        ds = SectionsClass.GetSections(800, 3, "Part A")
        Assert.Equal(2, ds.Tables("Sections").Rows.Count)
        Assert.Single(ds.Tables("Subjects").Select("StandardId=4 and SubjectId=9"))
        ds.Tables("Sections").Rows(1)("SectionName") = "SECTION - B"
        ' After reloading, only the renamed row changed, so the result is 1.
        Assert.Equal(1, SectionsClass.SaveSections(ds))

        ' The view's columns are read by position.
        Dim view As DataTable = SectionsClass.GetSectionsView(800, 3, "Part A")
        ' The column order is checked exactly, because callers read the view's columns by index.
        Assert.Equal("SectionName,NoQ,Choice,MaxMarks,SelQ,MainSection,Q_Order,SubHeading,SecMarks", String.Join(",", view.Columns.Cast(Of DataColumn).Select(Function(col) col.ColumnName)))
        ' Column 0 is SectionName. Row 1 holds the renamed second section.
        Assert.Equal("SECTION - B", view.Rows(1)(0))
        ' Column 3 is MaxMarks, saved as 10.
        Assert.Equal(10.0, CDbl(view.Rows(0)(3)))
    End Sub

    <Fact>
    Public Sub PreviousPapersAreListedAndSteerTheAutoPaper()
        ExamTypes_MastClass.Insert(New ExamTypes_MastClass_Properties With {.ExamName = "Annual"})
        Dim e As Integer = ExamTypes_MastClass.GetExamTypes().Select("examName='Annual'")(0)("id")
        Class_MastClass.Insert(New Class_MastClass_Properties With {.ClassName = "Tenth", .MediumId = 900})
        ' Rows(0) is used because the class and subject are the only ones under medium 900.
        Dim c As Integer = Class_MastClass.GetClasses(900).Rows(0)("id")
        Subject_MastClass.Insert(New Subject_MastClass_Properties With {.SubjectName = "Physics", .ClassId = c, .MediumId = 900})
        Dim s As Integer = Subject_MastClass.GetSubjects(900, c).Rows(0)("id")
        QuestionsClass.Insert(NewQuestion(900, "Define force.", 1, c, s))
        QuestionsClass.Insert(NewQuestion(900, "Define work.", 1, c, s))
        Dim qs As DataTable = QuestionsClass.GetQuestionNos(900, c, s, 5, 1, 1)
        ' The two questions have numbers 1 and 2. The first is put in the paper below, and the
        ' second never is.
        Dim used As Integer = qs.Rows(0)("QId"), unused As Integer = qs.Rows(1)("QId")

        Dim day As Date = #3/10/2025#
        Previous_PapersClass.Insert_QuestionPaper(New Previous_Papers_Properties With {.tDate = day, .tTime = "10:30 AM", .ExamId = e, .ClassId = c, .MediumId = 900, .SubjectNames = "Physics", .FileName = "10-03-20251030 AM"})
        Dim papers As DataTable = Previous_PapersClass.GetPreviousPapers(900, c, e)
        ' The paper list joins in the exam and class names and adds a FileButton column holding
        ' "View".
        Assert.Equal(New Object() {day, "Annual", "Tenth", "View"}, New Object() {papers.Rows(0)("tDate"), papers.Rows(0)("examName"), papers.Rows(0)("ClassName"), papers.Rows(0)("FileButton")})

        ' The paper's question list: its Tables(1) holds the QId, as text, in column 2.
        Dim paper As New DataSet
        paper.Tables.Add()
        paper.Tables.Add().Columns.AddRange({New DataColumn("No"), New DataColumn("Question"), New DataColumn("QId")})
        paper.Tables(1).Rows.Add("1", "Define force.", CStr(used))
        ' Insert_QuestionPaper returns 1 for the single question row in Tables(1).
        Assert.Equal(1, Previous_QuestionsClass.Insert_QuestionPaper(day, "10:30 AM", paper, 900, c, s, e))
        ' Subject s is resolved to its name in the listing.
        Assert.Equal("Physics", Previous_QuestionsClass.GetPreviousPapers().Select("ClassName='Tenth'")(0)("subjectName"))

        ' The auto paper's From#To#Type: R keeps the questions set between the two days (both whole
        ' days, whatever the time of day), N the others.
        Dim pick = Function(fromDay As Date, toDay As Date, kind As String) QuestionsClass.GetQuestions(900, c, CStr(s), {"5"}, {""}, {""}, {""}, {CStr(fromDay), CStr(toDay), kind}).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("QId"))).ToArray()
        ' The From time (15:00) falls after the To time (09:00) on the paper's day, yet the
        ' paper's question is still kept. This shows both bounds are taken as whole days.
        Assert.Equal({used}, pick(day.AddHours(15), day.AddHours(9), "R"))
        ' N from an earlier day up to the paper's day leaves out the question used on that day.
        Assert.Equal({unused}, pick(#3/1/2025#, day.AddHours(9), "N"))
        ' A range that starts after the paper's day holds no paper, so R keeps nothing.
        Assert.Empty(pick(#3/11/2025#, #3/20/2025#, "R"))
        ' For the same range, N keeps both questions, in the order used, then unused.
        Assert.Equal({used, unused}, pick(#3/11/2025#, #3/20/2025#, "N"))
    End Sub

End Class
