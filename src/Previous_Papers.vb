''' <summary>
''' Records previous question papers in the Previous_Papers table and reads them back with exam and
''' class names joined in from ExamTypes_Mast and Class_Mast. Insert_QuestionPaper writes one row
''' from a Previous_Papers_Properties record. The two GetPreviousPapers overloads return the same
''' column set: one returns all papers and the other narrows them by medium, class and exam. Each
''' function takes its own connection from ConnectionClass and releases it when the Using block
''' ends.
''' </summary>
Public Class Previous_PapersClass
    Public Shared Function Insert_QuestionPaper(ByVal InsertRecord As Previous_Papers_Properties) As Integer
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Command As OleDb.OleDbCommand, returnValue As Long, flag As Boolean = False, Id As Integer
            Conn.Open()
            ' Values are bound in the order of the column list, since OleDb matches parameters by
            ' position.
            Command = New OleDb.OleDbCommand("Insert into Previous_Papers(tDate, tTime, ExamId, ClassId, MediumId, SubjectNames, FileName) values(@tDate, @tTime, @ExamId, @ClassId, @MediumId, @SubjectNames, @FileName)", Conn)
            Command.Parameters.AddWithValue("@tDate", InsertRecord.tDate)
            Command.Parameters.AddWithValue("@tTime", InsertRecord.tTime)
            Command.Parameters.AddWithValue("@ExamId", InsertRecord.ExamId)
            Command.Parameters.AddWithValue("@ClassId", InsertRecord.ClassId)
            Command.Parameters.AddWithValue("@MediumId", InsertRecord.MediumId)
            Command.Parameters.AddWithValue("@SubjectNames", InsertRecord.SubjectNames)
            Command.Parameters.AddWithValue("@FileName", InsertRecord.FileName)
            returnValue = Command.ExecuteNonQuery()

            Return Id
        End Using
    End Function

    Public Shared Function GetPreviousPapers() As DataTable
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Adapter As OleDb.OleDbDataAdapter
            Dim Table As DataTable
            ' The constant 'View' adds a FileButton column holding that text on every row, and the
            ' inner joins drop papers whose ExamId or ClassId has no matching master row.
            Adapter = New OleDb.OleDbDataAdapter("Select P.tDate, P.tTime, E.examName, C.ClassName, p.SubjectNames, p.FileName, 'View' as FileButton from ((Previous_Papers P INNER JOIN ExamTypes_Mast E ON P.ExamId=E.id) INNER JOIN Class_Mast C ON P.ClassId=C.Id)", Conn)
            Table = New DataTable
            Adapter.Fill(Table)

            Return Table
        End Using
    End Function

    Public Shared Function GetPreviousPapers(ByVal MediumId As Integer, ByVal StandardId As Integer, ByVal ExamId As Integer) As DataTable
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Adapter As OleDb.OleDbDataAdapter, Command As String, Filter As String = "Where"
            Dim Table As DataTable
            Command = "Select P.tDate, P.tTime, E.examName, C.ClassName, p.SubjectNames, p.FileName, 'View' as FileButton from ((Previous_Papers P INNER JOIN ExamTypes_Mast E ON P.ExamId=E.id) INNER JOIN Class_Mast C ON P.ClassId=C.Id) "

            ' An Integer compared with Nothing is compared with 0, so passing 0 for any id leaves
            ' that filter out, and passing 0 for all three returns every paper.
            If MediumId <> Nothing Then
                Filter &= " P.MediumId=" & MediumId & " and "
            End If

            If StandardId <> Nothing Then
                Filter &= " P.ClassId=" & StandardId & " and "
            End If

            If ExamId <> Nothing Then
                Filter &= " P.ExamId=" & ExamId & " and "
            End If

            ' Filter still equal to Where means no id was given, so the query runs with no Where
            ' clause at all.
            If Filter <> "Where" Then
                ' Dropping the last four characters removes the trailing 'and ' and leaves a
                ' space. For example, MediumId 2 and ExamId 5 turn 'Where P.MediumId=2 and
                ' P.ExamId=5 and ' into 'Where P.MediumId=2 and  P.ExamId=5 '.
                Command &= Filter.Substring(0, Filter.Length - 4)
            End If

            Adapter = New OleDb.OleDbDataAdapter(Command, Conn)
            Table = New DataTable
            Adapter.Fill(Table)

            Return Table
        End Using
    End Function

End Class

''' <summary>
''' Carries one Previous_Papers row to Insert_QuestionPaper; tTime is held as text while tDate is a
''' Date.
''' </summary>
Public Class Previous_Papers_Properties
    Private _Id As Integer
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal Value As Integer)
            _Id = Value
        End Set
    End Property

    Private _tDate As Date
    Public Property tDate() As Date
        Get
            Return _tDate
        End Get
        Set(ByVal Value As Date)
            _tDate = Value
        End Set
    End Property

    Private _tTime As String
    Public Property tTime() As String
        Get
            Return _tTime
        End Get
        Set(ByVal Value As String)
            _tTime = Value
        End Set
    End Property

    Private _ExamId As Integer
    Public Property ExamId() As Integer
        Get
            Return _ExamId
        End Get
        Set(ByVal Value As Integer)
            _ExamId = Value
        End Set
    End Property

    Private _ClassId As Integer
    Public Property ClassId() As Integer
        Get
            Return _ClassId
        End Get
        Set(ByVal Value As Integer)
            _ClassId = Value
        End Set
    End Property

    Private _MediumId As Integer
    Public Property MediumId() As Integer
        Get
            Return _MediumId
        End Get
        Set(ByVal Value As Integer)
            _MediumId = Value
        End Set
    End Property

    Private _SubjectNames As String
    Public Property SubjectNames() As String
        Get
            Return _SubjectNames
        End Get
        Set(ByVal Value As String)
            _SubjectNames = Value
        End Set
    End Property

    Private _FileName As String
    Public Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal Value As String)
            _FileName = Value
        End Set
    End Property
End Class
