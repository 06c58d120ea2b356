''' <summary>Test data put in through the program's own data classes.</summary>
Friend Module Fixtures

    ''' <summary>
    ''' The category of that name, its first standard, subject and chapter (each added first), and
    ''' the chapter's topics. Returns the ids under "M", "C", "S", "Ch" and each topic's name.
    ''' </summary>
    Function Classification(ByVal medium As String, ByVal standard As String, ByVal subject As String, ByVal chapter As String, ParamArray topics() As String) As Dictionary(Of String, Integer)
        Dim id As New Dictionary(Of String, Integer)
        Medium_MastClass.Insert(New Medium_MastClass_Properties With {.Medium = medium})
        id("M") = Medium_MastClass.GetMediums().Select("medium='" & medium & "'")(0)("id")
        Class_MastClass.Insert(New Class_MastClass_Properties With {.ClassName = standard, .MediumId = id("M")})
        id("C") = Class_MastClass.GetClasses(id("M")).Rows(0)("id")
        Subject_MastClass.Insert(New Subject_MastClass_Properties With {.SubjectName = subject, .ClassId = id("C"), .MediumId = id("M")})
        id("S") = Subject_MastClass.GetSubjects(id("M"), id("C")).Rows(0)("id")
        Chapter_MastClass.Insert(New Chapter_MastClass_Properties With {.ChapterName = chapter, .SubjectId = id("S"), .ClassId = id("C"), .MediumId = id("M")})
        id("Ch") = Chapter_MastClass.GetChapters(id("M"), id("C"), id("S")).Rows(0)("id")
        For Each t As String In topics
            Lesson_MastClass.Insert(New Lesson_MastClass_Properties With {.LessonName = t, .ChapterId = id("Ch"), .SubjectId = id("S"), .ClassId = id("C"), .MediumId = id("M")})
            id(t) = Lesson_MastClass.GetLessons(id("M"), id("C"), id("S"), id("Ch")).Select("lessonName='" & t & "'")(0)("id")
        Next
        Return id
    End Function
End Module
