''' <summary>
''' Data holder for one QuestionTypes row, passed to QuestionTypesClass.Insert and Modify; each
''' property only reads or writes its backing field, with no checks.
''' </summary>
Public Class QuestionTypesClass_Properties

    Private _id As Integer
    Public Property Id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal Value As Integer)
            _id = Value
        End Set
    End Property

    Private _QuestionType As String
    Public Property QuestionType() As String
        Get
            Return _QuestionType
        End Get
        Set(ByVal Value As String)
            _QuestionType = Value
        End Set
    End Property

    ''' <summary>
    ''' Subject_MastClass seeds this with "M" for objective-type questions and "N" for the rest;
    ''' QuestionTypesClass.Modify never writes it.
    ''' </summary>
    Private _AnswerType As String
    Public Property AnswerType() As String
        Get
            Return _AnswerType
        End Get
        Set(ByVal Value As String)
            _AnswerType = Value
        End Set
    End Property

    ''' <summary>
    ''' Matched by exact text, with MediumId, for duplicate checks and listings.
    ''' </summary>
    Private _SubjectName As String
    Public Property SubjectName() As String
        Get
            Return _SubjectName
        End Get
        Set(ByVal Value As String)
            _SubjectName = Value
        End Set
    End Property

    Private _MediumId As Int32
    Public Property MediumId() As Int32
        Get
            Return _MediumId
        End Get
        Set(ByVal Value As Int32)
            _MediumId = Value
        End Set
    End Property

End Class
