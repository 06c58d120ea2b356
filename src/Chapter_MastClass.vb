' Reads and writes chapter rows in the Chapter_Mast table through OLE DB. Each shared method opens
' its own connection from ConnectionClass.GetConnection and disposes it when its Using block ends.
' A chapter belongs to one subject, class and medium. Insert refuses a name already used in that
' group and places the new chapter after the highest orderId there. Modify_Order exchanges two
' order values, and Delete refuses while lessons still refer to the chapter. Write methods return
' the affected row count, or -1 when a guard refuses the change.
Imports System.Data.OleDb
Public Class Chapter_MastClass
    Public Shared Function Insert(ByVal InsertRecord As Chapter_MastClass_Properties) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            ' OLE DB binds parameters by position, not by name, so each AddWithValue must follow
            ' the order of the placeholders in its SQL text; every command here does.
            Dim C As New OleDbCommand("Select id from Chapter_Mast Where chapterName=@chapterName and subjectId=@subjectId and classId=@classId and mediumId=@mediumId", Conn)
            C.Parameters.AddWithValue("@chapterName", InsertRecord.ChapterName)
            C.Parameters.AddWithValue("@subjectId", InsertRecord.SubjectId)
            C.Parameters.AddWithValue("@classId", InsertRecord.ClassId)
            C.Parameters.AddWithValue("@mediumId", InsertRecord.MediumId)
            Conn.Open()
            Dim _result As Object = C.ExecuteScalar
            ' ExecuteScalar gives Nothing when no row matches, so only a name not yet used for
            ' this subject, class and medium is inserted; a duplicate returns -1 and nothing is
            ' written.
            If _result Is Nothing Then
                C = New OleDbCommand("Select max(orderId) from Chapter_Mast Where subjectId=@subjectId and classId=@classId and mediumId=@mediumId", Conn)
                C.Parameters.AddWithValue("@subjectId", InsertRecord.SubjectId)
                C.Parameters.AddWithValue("@classId", InsertRecord.ClassId)
                C.Parameters.AddWithValue("@mediumId", InsertRecord.MediumId)
                Dim ID As Object = C.ExecuteScalar
                ' Max over no rows yields one NULL read as DBNull, so the first chapter of a group
                ' gets order 1; with existing orders 1, 2 and 5 the new chapter gets 6.
                If IsDBNull(ID) Then
                    ID = 1
                Else
                    ID = ID + 1
                End If

                C = New OleDbCommand("Insert into Chapter_Mast(chapterName, subjectId, classId, mediumId, orderId) values(@chapterName, @subjectId, @classId, @mediumId, @orderId)", Conn)
                C.Parameters.AddWithValue("@chapterName", InsertRecord.ChapterName)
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
    ''' Renames the chapter with the given Id and leaves its group and order unchanged; returns the
    ''' rows updated, 0 when no row has that Id.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As Chapter_MastClass_Properties) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Conn.Open()
                Dim C As New OleDbCommand("Update Chapter_Mast set chapterName=@chapterName where id=@id", Conn)
                C.Parameters.AddWithValue("@chapterName", ModifyRecord.ChapterName)
                C.Parameters.AddWithValue("@id", ModifyRecord.Id)
                Dim _no As Long = C.ExecuteNonQuery()
                Return _no
         End Using
    End Function

    ''' <summary>
    ''' Swaps two chapters' positions: row Id2 takes OrderId1 and row Id1 takes OrderId2. Passing 7,
    ''' 3, 9, 4 for chapters 7 (order 3) and 9 (order 4) leaves 9 at 3 and 7 at 4. Both updates
    ''' share one transaction committed after the second, and only the second update's count is
    ''' returned.
    ''' </summary>
    Public Shared Function Modify_Order(ByVal Id1 As Integer, ByVal OrderId1 As Integer, ByVal Id2 As Integer, ByVal OrderId2 As Integer) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Conn.Open()
            Dim _t As OleDbTransaction = Conn.BeginTransaction
                Dim C As New OleDbCommand("Update Chapter_Mast set orderId=@orderId where id=@id", Conn, _t)
                C.Parameters.AddWithValue("@orderId", OrderId1)
                C.Parameters.AddWithValue("@id", Id2)
                Dim _no As Long = C.ExecuteNonQuery()

                C = New OleDbCommand("Update Chapter_Mast set orderId=@orderId where id=@id", Conn, _t)
                C.Parameters.AddWithValue("@orderId", OrderId2)
                C.Parameters.AddWithValue("@id", Id1)
                _no = C.ExecuteNonQuery()

            _t.Commit()

            Return _no
        End Using
    End Function

    ''' <summary>
    ''' Returns -1 without deleting while any Lesson_Mast row has this chapterId, so lessons must be
    ''' removed first; otherwise returns the rows deleted.
    ''' </summary>
    Public Shared Function Delete(ByVal Id As Integer) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Dim C As New OleDbCommand("Select id from Lesson_Mast Where chapterId=@chapterId", Conn)
            C.Parameters.AddWithValue("@chapterId", Id)
            Conn.Open()
            Dim _result As Object = C.ExecuteScalar
            If _result Is Nothing Then
                C = New OleDbCommand("Delete from Chapter_Mast where id=@id", Conn)
                C.Parameters.AddWithValue("@id", Id)
                Dim _no As Long = C.ExecuteNonQuery()
                Return _no
            Else
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Fill opens and closes the connection itself, which is why no Open call appears; rows come
    ''' back in their stored order.
    ''' </summary>
    Public Shared Function GetChapters(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectId As Integer) As DataTable
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Dim OraDA As New OleDbDataAdapter("Select * from Chapter_Mast where subjectId=@subjectId and classId=@classId and mediumId=@mediumId order by orderId", Conn)
            OraDA.SelectCommand.Parameters.AddWithValue("@subjectId", SubjectId)
            OraDA.SelectCommand.Parameters.AddWithValue("@classId", ClassId)
            OraDA.SelectCommand.Parameters.AddWithValue("@mediumId", MediumId)
            Dim OraDset As New DataTable
            OraDA.Fill(OraDset)
            Return OraDset
        End Using
    End Function

    ''' <summary>
    ''' Lists chapters of several subjects for one class and medium, sorted by subject rather than
    ''' by orderId.
    ''' </summary>
    Public Shared Function GetChapters(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectIds As String) As DataTable
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            ' Only whole-number ids go into the list
            Dim _ids As New List(Of String)
            If SubjectIds IsNot Nothing Then
                For Each _part As String In SubjectIds.Split(","c)
                    Dim _value As Integer
                    ' Trimming lets " 5" parse, and a part such as "x" is dropped, so "3, x,5"
                    ' gives the list 3,5; rebuilding from the parsed integer keeps only digits and
                    ' a sign in the SQL text.
                    If Integer.TryParse(_part.Trim, _value) Then _ids.Add(_value.ToString)
                Next
            End If
            ' The ids are joined into the SQL text, so only classId and mediumId are bound, in
            ' that order.
            Dim OraDA As New OleDbDataAdapter("Select * from Chapter_Mast where subjectId in (" + String.Join(",", _ids) + ") and classId=@classId and mediumId=@mediumId order by subjectId", Conn)
            OraDA.SelectCommand.Parameters.AddWithValue("@classId", ClassId)
            OraDA.SelectCommand.Parameters.AddWithValue("@mediumId", MediumId)
            Dim OraDset As New DataTable
            OraDA.Fill(OraDset)
            Return OraDset
        End Using
    End Function

    ''' <summary>
    ''' Returns an empty string both when no row has the id (Nothing) and when the name is NULL
    ''' (DBNull); any other result is converted to String on return.
    ''' </summary>
    Public Shared Function GetChapterName(ByVal Id As Integer) As String
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Dim C As New OleDbCommand("Select chapterName from Chapter_Mast Where id=@id", Conn)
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
''' Carries one chapter's values; Insert reads every property except Id, and Modify reads only Id
''' and ChapterName.
''' </summary>
Public Class Chapter_MastClass_Properties
    Private _id As Int32
    Public Property Id() As Int32
        Get
            Return _id
        End Get
        Set(ByVal value As Int32)
            _id = value
        End Set
    End Property

    Private _chapterName As String
    Public Property ChapterName() As String
        Get
            Return _chapterName
        End Get
        Set(ByVal value As String)
            _chapterName = value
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
