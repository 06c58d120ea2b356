''' <summary>
''' Plain data holder for one question row. It validates nothing, so unset Int32 ids stay 0 and
''' unset strings stay Nothing.
''' </summary>
Public Class QuestionsClass_Properties

    Private _QId As Int32
    ''' <summary>
    ''' Get and Set pass the value straight through to _QId, so any Int32, including negatives, is
    ''' accepted and read back unchanged; every property below follows this same pattern with its
    ''' own backing field.
    ''' </summary>
    Public Property QId() As Int32
        Get
            Return _QId
        End Get
        Set(ByVal Value As Int32)
            _QId = Value
        End Set
    End Property

    Private _Question As String
    ''' <summary>
    ''' The question text is stored exactly as given, and an empty string stays distinct from
    ''' Nothing because no setter converts one into the other.
    ''' </summary>
    Public Property Question() As String
        Get
            Return _Question
        End Get
        Set(ByVal Value As String)
            _Question = Value
        End Set
    End Property

    Private _A As String
    ''' <summary>
    ''' A holds whatever string is assigned, with no trimming or length check; B, C and D below work
    ''' the same way with separate fields, so setting one never changes another.
    ''' </summary>
    Public Property A() As String
        Get
            Return _A
        End Get
        Set(ByVal Value As String)
            _A = Value
        End Set
    End Property

    Private _B As String
    Public Property B() As String
        Get
            Return _B
        End Get
        Set(ByVal Value As String)
            _B = Value
        End Set
    End Property

    Private _C As String
    Public Property C() As String
        Get
            Return _C
        End Get
        Set(ByVal Value As String)
            _C = Value
        End Set
    End Property

    Private _D As String
    Public Property D() As String
        Get
            Return _D
        End Get
        Set(ByVal Value As String)
            _D = Value
        End Set
    End Property

    Private _Answer As String
    ''' <summary>
    ''' Answer is an independent String, and nothing in this class compares it with A, B, C or D.
    ''' </summary>
    Public Property Answer() As String
        Get
            Return _Answer
        End Get
        Set(ByVal Value As String)
            _Answer = Value
        End Set
    End Property

    ''' <summary>
    ''' QuestionTypesClass.Delete looks up Questions.QTypeId and refuses to remove a type while any
    ''' question row still uses it.
    ''' </summary>
    Private _QTypeId As Int32
    ''' <summary>
    ''' The setter accepts any Int32 without checking that a matching type row exists.
    ''' </summary>
    Public Property QTypeId() As Int32
        Get
            Return _QTypeId
        End Get
        Set(ByVal Value As Int32)
            _QTypeId = Value
        End Set
    End Property

    Private _MediumId As Int32
    ''' <summary>
    ''' MediumId, ClassId, SubjectId, ChapterId and TopicId are each stored separately, and the
    ''' class does not check that they agree with one another, so for example any ChapterId can be
    ''' paired with any SubjectId.
    ''' </summary>
    Public Property MediumId() As Int32
        Get
            Return _MediumId
        End Get
        Set(ByVal Value As Int32)
            _MediumId = Value
        End Set
    End Property

    Private _ClassId As Int32
    Public Property ClassId() As Int32
        Get
            Return _ClassId
        End Get
        Set(ByVal Value As Int32)
            _ClassId = Value
        End Set
    End Property

    Private _SubjectId As Int32
    Public Property SubjectId() As Int32
        Get
            Return _SubjectId
        End Get
        Set(ByVal Value As Int32)
            _SubjectId = Value
        End Set
    End Property

    Private _ChapterId As Int32
    Public Property ChapterId() As Int32
        Get
            Return _ChapterId
        End Get
        Set(ByVal Value As Int32)
            _ChapterId = Value
        End Set
    End Property

    Private _TopicId As Int32
    Public Property TopicId() As Int32
        Get
            Return _TopicId
        End Get
        Set(ByVal Value As Int32)
            _TopicId = Value
        End Set
    End Property

    Private _QPriorityId As Int32
    ''' <summary>
    ''' QPriorityId takes any Int32, and no range is enforced here.
    ''' </summary>
    Public Property QPriorityId() As Int32
        Get
            Return _QPriorityId
        End Get
        Set(ByVal Value As Int32)
            _QPriorityId = Value
        End Set
    End Property

    Private _QNo As Integer
    ''' <summary>
    ''' Integer is the Visual Basic alias for Int32, so QNo has the same range and the same default
    ''' of 0 as the id properties.
    ''' </summary>
    Public Property QNo() As Integer
        Get
            Return _QNo
        End Get
        Set(ByVal Value As Integer)
            _QNo = Value
        End Set
    End Property

    Private _AnswerType As String
    ''' <summary>
    ''' AnswerType is a free-form String, and the setter's lower-case value parameter name has no
    ''' effect on behavior.
    ''' </summary>
    Public Property AnswerType() As String
        Get
            Return _AnswerType
        End Get
        Set(ByVal value As String)
            _AnswerType = value
        End Set
    End Property

End Class
