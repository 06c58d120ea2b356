' Manages lessons in Lesson_Mast, each belonging to one chapter, subject, class and medium. Insert
' rejects a name already used in that group and gives the new lesson the next orderId there.
' Modify renames, Modify_Order swaps two positions in a transaction, and Delete refuses while any
' Questions row has the lesson id as its TopicId. GetLessons returns full rows in order,
' GetLessons_QNos adds a question count per lesson, and GetLessonName looks up one name; every
' method opens and disposes its own connection.
Imports System.Data.OleDb
Public Class Lesson_MastClass
    Public Shared Function Insert(ByVal InsertRecord As Lesson_MastClass_Properties) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            ' OLE DB binds parameters by position, so these five must stay in the order of the
            ' WHERE clause.
            Dim C As New OleDbCommand("Select id from Lesson_Mast Where lessonName=@lessonName and chapterId=@chapterId and subjectId=@subjectId and classId=@classId and mediumId=@mediumId", Conn)
            C.Parameters.AddWithValue("@lessonName", InsertRecord.LessonName)
            C.Parameters.AddWithValue("@chapterId", InsertRecord.ChapterId)
            C.Parameters.AddWithValue("@subjectId", InsertRecord.SubjectId)
            C.Parameters.AddWithValue("@classId", InsertRecord.ClassId)
            C.Parameters.AddWithValue("@mediumId", InsertRecord.MediumId)
            Conn.Open()
            Dim _result As Object = C.ExecuteScalar
            ' A name already present in the same group returns -1 with nothing written.
            If _result Is Nothing Then
                C = New OleDbCommand("Select max(orderId) from Lesson_Mast Where chapterId=@chapterId and subjectId=@subjectId and classId=@classId and mediumId=@mediumId", Conn)
                C.Parameters.AddWithValue("@chapterId", InsertRecord.ChapterId)
                C.Parameters.AddWithValue("@subjectId", InsertRecord.SubjectId)
                C.Parameters.AddWithValue("@classId", InsertRecord.ClassId)
                C.Parameters.AddWithValue("@mediumId", InsertRecord.MediumId)
                Dim ID As Object = C.ExecuteScalar
                ' The first lesson of a chapter gets order 1 because max over no rows is DBNull;
                ' with orders 1 to 4 present, the new lesson gets 5.
                If IsDBNull(ID) Then
                    ID = 1
                Else
                    ID = ID + 1
                End If

                C = New OleDbCommand("Insert into Lesson_Mast(lessonName, chapterId, subjectId, classId, mediumId, orderId) values(@lessonName, @chapterId, @subjectId, @classId, @mediumId, @orderId)", Conn)
                C.Parameters.AddWithValue("@lessonName", InsertRecord.LessonName)
                C.Parameters.AddWithValue("@chapterId", InsertRecord.ChapterId)
                C.Parameters.AddWithValue("@subjectId", InsertRecord.SubjectId)
                C.Parameters.AddWithValue("@classId", InsertRecord.ClassId)
                C.Parameters.AddWithValue("@mediumId", InsertRecord.MediumId)
                C.Parameters.AddWithValue("@orderId", ID)
                Dim _no As Long = C.ExecuteNonQuery()
                Return _no
            Else
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Renames by Id only, without a duplicate check; returns the rows updated, 0 for an unknown
    ''' Id.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As Lesson_MastClass_Properties) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Conn.Open()
                Dim C As New OleDbCommand("Update Lesson_Mast set lessonName=@lessonName where id=@id", Conn)
                C.Parameters.AddWithValue("@lessonName", ModifyRecord.LessonName)
                C.Parameters.AddWithValue("@id", ModifyRecord.Id)
                Dim _no As Long = C.ExecuteNonQuery()
                Return _no
         End Using
    End Function

    ''' <summary>
    ''' Exchanges places: row Id2 gets OrderId1 and row Id1 gets OrderId2, both in one transaction
    ''' committed after the second update. For lessons 11 (order 2) and 12 (order 3), passing 11, 2,
    ''' 12, 3 leaves 12 at 2 and 11 at 3. Returns the second update's row count.
    ''' </summary>
    Public Shared Function Modify_Order(ByVal Id1 As Integer, ByVal OrderId1 As Integer, ByVal Id2 As Integer, ByVal OrderId2 As Integer) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Conn.Open()
            Dim _t As OleDbTransaction = Conn.BeginTransaction
                Dim C As New OleDbCommand("Update Lesson_Mast set orderId=@orderId where id=@id", Conn, _t)
                C.Parameters.AddWithValue("@orderId", OrderId1)
                C.Parameters.AddWithValue("@id", Id2)
                Dim _no As Long = C.ExecuteNonQuery()

                C = New OleDbCommand("Update Lesson_Mast set orderId=@orderId where id=@id", Conn, _t)
                C.Parameters.AddWithValue("@orderId", OrderId2)
                C.Parameters.AddWithValue("@id", Id1)
                _no = C.ExecuteNonQuery()

            _t.Commit()

            Return _no
        End Using
    End Function

    Public Shared Function Delete(ByVal Id As Integer) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            ' Questions refer to lessons through TopicId, so any question on this lesson blocks
            ' the delete with -1.
            Dim C As New OleDbCommand("Select Qid from Questions Where TopicId=@TopicId", Conn)
            C.Parameters.AddWithValue("@TopicId", Id)
            Conn.Open()
            Dim _result As Object = C.ExecuteScalar
            If _result Is Nothing Then
                C = New OleDbCommand("Delete from Lesson_Mast where id=@id", Conn)
                C.Parameters.AddWithValue("@id", Id)
                Dim _no As Long = C.ExecuteNonQuery()
                Return _no
            Else
                Return -1
            End If
        End Using
    End Function

    Public Shared Function GetLessons(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectId As Integer, ByVal ChapterId As Integer) As DataTable
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Dim OraDA As New OleDbDataAdapter("Select * from Lesson_Mast where chapterId=@chapterId and subjectId=@subjectId and classId=@classId and mediumId=@mediumId order by orderId", Conn)
            OraDA.SelectCommand.Parameters.AddWithValue("@chapterId", ChapterId)
            OraDA.SelectCommand.Parameters.AddWithValue("@subjectId", SubjectId)
            OraDA.SelectCommand.Parameters.AddWithValue("@classId", ClassId)
            OraDA.SelectCommand.Parameters.AddWithValue("@mediumId", MediumId)
            Dim OraDset As New DataTable
            OraDA.Fill(OraDset)
            Return OraDset
        End Using
    End Function

    ''' <summary>
    ''' Returns id, lessonName and NoofQuestions for each lesson of one chapter, in order. The
    ''' correlated subquery counts Questions rows whose medium, class and chapter match the lesson's
    ''' and whose TopicId is the lesson id; it does not filter on subject. A lesson with no
    ''' questions gets 0.
    ''' </summary>
    Public Shared Function GetLessons_QNos(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectId As Integer, ByVal ChapterId As Integer) As DataTable
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Dim OraDA As New OleDbDataAdapter("Select id, lessonName, (Select count(*) from Questions Where MediumId=l.MediumId and ClassId=l.ClassId and ChapterId=l.ChapterId and TopicId=l.id) as NoofQuestions from Lesson_Mast l where chapterId=@chapterId and subjectId=@subjectId and classId=@classId and mediumId=@mediumId order by orderId", Conn)
            ' These four values fill only the outer WHERE, in its order; the subquery takes its
            ' values from the alias l.
            OraDA.SelectCommand.Parameters.AddWithValue("@chapterId", ChapterId)
            OraDA.SelectCommand.Parameters.AddWithValue("@subjectId", SubjectId)
            OraDA.SelectCommand.Parameters.AddWithValue("@classId", ClassId)
            OraDA.SelectCommand.Parameters.AddWithValue("@mediumId", MediumId)
            Dim OraDset As New DataTable
            OraDA.Fill(OraDset)
            Return OraDset
        End Using
    End Function

    ''' <summary>
    ''' Returns an empty string for a missing lesson or a NULL name; otherwise the name converted to
    ''' String.
    ''' </summary>
    Public Shared Function GetLessonName(ByVal Id As Integer) As String
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Dim C As New OleDbCommand("Select lessonName from Lesson_Mast Where id=@id", Conn)
            C.Parameters.AddWithValue("@id", Id)
            Conn.Open()
            Dim _result As Object = C.ExecuteScalar
            If IsDBNull(_result) Then
                Return ""
            ElseIf _result Is Nothing Then
                Return ""
            Else
                Return _result
            End If
        End Using
    End Function

End Class

''' <summary>
''' Carries one lesson's values; Insert uses every property but Id, and Modify uses only Id and
''' LessonName.
''' </summary>
Public Class Lesson_MastClass_Properties
    Private _id As Int32
    Public Property Id() As Int32
        Get
            Return _id
        End Get
        Set(ByVal value As Int32)
            _id = value
        End Set
    End Property

    Private _lessonName As String
    Public Property LessonName() As String
        Get
            Return _lessonName
        End Get
        Set(ByVal value As String)
            _lessonName = value
        End Set
    End Property

    Private _chapterId As Int32
    Public Property ChapterId() As Int32
        Get
            Return _chapterId
        End Get
        Set(ByVal value As Int32)
            _chapterId = value
        End Set
    End Property

    Private _subjectId As Int32
    Public Property SubjectId() As Int32
        Get
            Return _subjectId
        End Get
        Set(ByVal value As Int32)
            _subjectId = value
        End Set
    End Property

    Private _classId As Int32
    Public Property ClassId() As Int32
        Get
            Return _classId
        End Get
        Set(ByVal value As Int32)
            _classId = value
        End Set
    End Property

    Private _mediumId As Int32
    Public Property MediumId() As Int32
        Get
            Return _mediumId
        End Get
        Set(ByVal value As Int32)
            _mediumId = value
        End Set
    End Property
End Class
