''' <summary>
''' Data holder for one Subject_Mast row passed to Subject_MastClass; orderId is not carried here,
''' because Insert computes it and Modify_Order takes it as arguments.
''' </summary>
Public Class Subject_MastClass_Properties

    Private _id As Integer
    Public Property Id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal Value As Integer)
            _id = Value
        End Set
    End Property

    ''' <summary>
    ''' Also the text by which QuestionTypes rows are linked to this subject within a medium.
    ''' </summary>
    Private _subjectName As String
    Public Property SubjectName() As String
        Get
            Return _subjectName
        End Get
        Set(ByVal Value As String)
            _subjectName = Value
        End Set
    End Property

    Private _classId As Integer
    Public Property ClassId() As Integer
        Get
            Return _classId
        End Get
        Set(ByVal Value As Integer)
            _classId = Value
        End Set
    End Property

    Private _mediumId As Integer
    Public Property MediumId() As Integer
        Get
            Return _mediumId
        End Get
        Set(ByVal Value As Integer)
            _mediumId = Value
        End Set
    End Property

End Class
