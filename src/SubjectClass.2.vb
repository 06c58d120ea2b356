' Static entry points for master subject data; each creates a new Subject and returns its result
' unchanged.
Partial Public Class SubjectClass
    Public Shared Function Insert(ByVal Pro As SubjectProperty) As Integer
        Return New Subject().Insert(Pro)
    End Function
    Public Shared Function modify(ByVal Pro As SubjectProperty) As Integer
        Return New Subject().modify(Pro)
    End Function

    Public Shared Function Delete(ByVal Id As Integer) As Integer
        Return New Subject().Delete(Id)
    End Function

    Public Shared Function GetSubjects() As DataTable

        Return New Subject().GetSubjects()
    End Function


    ''' <summary>
    ''' Checks a name against the master list alone, with no medium or class.
    ''' </summary>
    Public Shared Function IsSubjectExists(ByVal SubjectName As String) As Boolean

        Dim Sub1 As New Subject
        Return Sub1.IsSubjectExists(SubjectName)

    End Function

End Class
