''' <summary>
''' Data holder for one Subjects row: the id used by Modify and the name used by Insert and Modify.
''' </summary>
Public Class SubjectClass_Properties

    Private _id As Integer
    Public Property id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal Value As Integer)
            _id = Value
        End Set
    End Property

    Private _subject As String
    Public Property subject() As String
        Get
            Return _subject
        End Get
        Set(ByVal Value As String)
            _subject = Value
        End Set
    End Property

End Class
