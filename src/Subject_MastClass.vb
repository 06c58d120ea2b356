''' <summary>
''' Manages the subject entries of each class and medium in Subject_Mast, including their display
''' order. Insert rejects a duplicate and places the new subject after the existing ones. When a
''' subject name is first used within a medium, Insert also seeds six default question types in
''' QuestionTypes. Modify_Order swaps two subjects' order, GetSubjects returns subjects sorted by
''' that order, and Delete is refused while chapters refer to the subject.
''' </summary>
Public Class Subject_MastClass

    Public Shared Function Insert(ByVal InsertRecord As Subject_MastClass_Properties) As Integer

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim cm As OleDb.OleDbCommand

            cm = New OleDb.OleDbCommand("Select id from Subject_Mast Where subjectName=@subjectName and classId=@classId and mediumId=@mediumId", cn)
            ' OleDb binds parameters by position, not by name, so this value fills the
            ' @subjectName placeholder as long as the call order matches the SQL.
            cm.Parameters.AddWithValue("@ClassName", InsertRecord.SubjectName)
            cm.Parameters.AddWithValue("@classId", InsertRecord.ClassId)
            cm.Parameters.AddWithValue("@mediumId", InsertRecord.MediumId)

            cn.Open()

            Dim id As Object = cm.ExecuteScalar()
            If id Is Nothing Then
                ' New subjects go last within their class and medium: if the highest orderId is 3,
                ' the new one gets 4; with no subjects, Max returns NULL and 1 is used.
                cm = New OleDb.OleDbCommand("Select max(orderId) from Subject_Mast Where classId=@classId and mediumId=@mediumId", cn)
                cm.Parameters.AddWithValue("@classId", InsertRecord.ClassId)
                cm.Parameters.AddWithValue("@mediumId", InsertRecord.MediumId)

                Dim orderId As Object = cm.ExecuteScalar()
                If IsDBNull(orderId) Then
                    orderId = 1
                Else
                    orderId += 1
                End If

                cm = New OleDb.OleDbCommand("Insert into Subject_Mast(subjectName, classId, mediumId, orderId) values(@subjectName, @classId, @mediumId, @orderId)", cn)
                cm.Parameters.AddWithValue("@subjectName", InsertRecord.SubjectName)
                cm.Parameters.AddWithValue("@classId", InsertRecord.ClassId)
                cm.Parameters.AddWithValue("@mediumId", InsertRecord.MediumId)
                cm.Parameters.AddWithValue("@orderId", orderId)
                Dim retval As Long = cm.ExecuteNonQuery
                If retval > 0 Then

                    Dim QuestionTypes() As String = {"Long Answer Questions", "Short Answer Questions", "Objective Type Questions", "Fill in the Blanks", "True or False", "Matching"}

                    ' Question types are keyed by subject name and medium, not by class, so a
                    ' subject with the same name and medium added to a second class finds the
                    ' existing types and seeds none.
                    cm = New OleDb.OleDbCommand("Select id from QuestionTypes Where SubjectName=@SubjectName and MediumId=@MediumId", cn)
                    cm.Parameters.AddWithValue("@SubjectName", InsertRecord.SubjectName)
                    cm.Parameters.AddWithValue("@MediumId", InsertRecord.MediumId)

                    Dim QTypeId As Object = cm.ExecuteScalar()
                    If QTypeId Is Nothing Then
                        For Each QuestionType As String In QuestionTypes
                            cm = New OleDb.OleDbCommand("Insert into QuestionTypes(QuestionType, AnswerType, SubjectName, MediumId) values(@QuestionType, @AnswerType, @SubjectName, @MediumId)", cn)
                            cm.Parameters.AddWithValue("@QuestionType", QuestionType)
                            ' Objective Type Questions get AnswerType M; the other five get N.
                            If QuestionType = "Objective Type Questions" Then
                                cm.Parameters.AddWithValue("@AnswerType", "M")
                            Else
                                cm.Parameters.AddWithValue("@AnswerType", "N")
                            End If
                            cm.Parameters.AddWithValue("@SubjectName", InsertRecord.SubjectName)
                            cm.Parameters.AddWithValue("@MediumId", InsertRecord.MediumId)
                            cm.ExecuteNonQuery()
                        Next
                    End If
                End If

                ' Returns the subject insert's row count, not the count of seeded types; -1 below
                ' means the subject already exists.
                Return Convert.ToInt32(retval)
            Else
                Return -1
            End If
        End Using

    End Function

    Public Shared Function Modify(ByVal ModifyRecord As Subject_MastClass_Properties) As Integer

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection

            cn.Open()

            Dim cm As New OleDb.OleDbCommand("Update Subject_Mast set subjectName=@subjectName where id=@id", cn)
            cm.Parameters.AddWithValue("@subjectName", ModifyRecord.SubjectName)
            cm.Parameters.AddWithValue("@id", ModifyRecord.Id)
            Dim retval As Long = cm.ExecuteNonQuery
            Return Convert.ToInt32(retval)
        End Using

    End Function

    ''' <summary>
    ''' Swaps two subjects' positions: Id2 takes OrderId1 and Id1 takes OrderId2, both in one
    ''' transaction so that they commit together. Only the second update's row count is returned.
    ''' </summary>
    Public Shared Function Modify_Order(ByVal Id1 As Integer, ByVal OrderId1 As Integer, ByVal Id2 As Integer, ByVal OrderId2 As Integer) As Integer

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection

            cn.Open()

            Dim cm As OleDb.OleDbCommand
            Dim TR As OleDb.OleDbTransaction

            TR = cn.BeginTransaction()

            cm = New OleDb.OleDbCommand("Update Subject_Mast set orderId=@orderId where id=@id", cn, TR)
            cm.Parameters.AddWithValue("@orderId", OrderId1)
            cm.Parameters.AddWithValue("@id", Id2)
            Dim retval As Long = cm.ExecuteNonQuery

            cm = New OleDb.OleDbCommand("Update Subject_Mast set orderId=@orderId where id=@id", cn, TR)
            cm.Parameters.AddWithValue("@orderId", OrderId2)
            cm.Parameters.AddWithValue("@id", Id1)
            retval = cm.ExecuteNonQuery

            TR.Commit()

            Return Convert.ToInt32(retval)

        End Using

    End Function

    Public Shared Function Delete(ByVal Id As Integer) As Integer

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim cm As OleDb.OleDbCommand
            ' Deletion is refused with -1 while any Chapter_Mast row refers to this subject.
            cm = New OleDb.OleDbCommand("Select id from Chapter_Mast Where subjectId=@subjectId", cn)
            cm.Parameters.AddWithValue("@subjectId", Id)

            cn.Open()

            Dim chapterId As Object = cm.ExecuteScalar()
            If chapterId Is Nothing Then
                cm = New OleDb.OleDbCommand("Delete from Subject_Mast where id=@id", cn)
                cm.Parameters.AddWithValue("@id", Id)
                Dim retval As Long = cm.ExecuteNonQuery
                Return Convert.ToInt32(retval)
            Else
                Return -1
            End If
        End Using

    End Function

    Public Shared Function GetSubjects(ByVal MediumId As Integer, ByVal ClassId As Integer) As DataTable

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            ' Sorting by orderId gives the order that Insert appends to and Modify_Order
            ' rearranges.
            Dim da As New OleDb.OleDbDataAdapter("Select * from Subject_Mast where classId=@classId and mediumId=@mediumId order by orderId", cn)
            da.SelectCommand.Parameters.AddWithValue("@classId", ClassId)
            da.SelectCommand.Parameters.AddWithValue("@mediumId", MediumId)
            Dim dtbl As New DataTable
            da.Fill(dtbl)
            Return dtbl
        End Using

    End Function

    Public Shared Function GetSubjectsByMedium(ByVal MediumId As Integer) As DataTable
        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            ' Distinct merges the same subject name across classes into one row, in line with
            ' QuestionTypes keying on name and medium.
            Dim da As New OleDb.OleDbDataAdapter("Select Distinct subjectName from Subject_Mast where mediumId=@mediumId", cn)
            da.SelectCommand.Parameters.AddWithValue("@mediumId", MediumId)
            Dim dtbl As New DataTable
            da.Fill(dtbl)
            Return dtbl
        End Using
    End Function

End Class
