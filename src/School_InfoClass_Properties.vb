''' <summary>
''' Data holder for the single School_Info record passed to and from School_InfoClass.
''' </summary>
Public Class School_InfoClass_Properties

    Private _id As Integer
    Public Property Id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal Value As Integer)
            _id = Value
        End Set
    End Property

    Private _school_name As String
    Public Property School_Name() As String
        Get
            Return _school_name
        End Get
        Set(ByVal Value As String)
            _school_name = Value
        End Set
    End Property

    Private _logo As Byte()
    ''' <summary>
    ''' Raw image bytes; Nothing means no logo and is stored as NULL.
    ''' </summary>
    Public Property Logo() As Byte()
        Get
            Return _logo
        End Get
        Set(ByVal value As Byte())
            _logo = value
        End Set
    End Property


End Class
