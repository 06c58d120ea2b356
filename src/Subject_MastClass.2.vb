' Static entry points for the subjects of a medium and class pair; each creates a new Subject_Mast
' per call and returns its result. The form treats a zero count from Delete as a subject that
' still has chapters.
Partial Public Class Subject_MastClass


    Public Shared Function Insert(ByVal myProperties As Subject_MastClass_Properties) As Integer
        Dim mySubject As New Subject_Mast
        Return mySubject.Insert(myProperties)
    End Function
    Public Shared Function Modify(ByVal myProperties As Subject_MastClass_Properties) As Integer
        Dim mySubject As New Subject_Mast
        Return mySubject.Modify(myProperties)
    End Function
    Public Shared Function Delete(ByVal Id As Integer) As Integer
        Return New Subject_Mast().Delete(Id)
    End Function

    ''' <summary>
    ''' The form reads the returned table through its subjectName and id columns.
    ''' </summary>
    Public Shared Function GetSubjects(ByVal MediumId As Integer, ByVal ClassId As Integer) As DataTable
        Dim mySubject As New Subject_Mast
        Return mySubject.GetSubject(MediumId, ClassId)
    End Function

    Public Shared Function IsSubjectExists(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectName As String) As Boolean
        Return New Subject_Mast().IsSubjectExists(MediumId, ClassId, SubjectName)

    End Function
End Class
