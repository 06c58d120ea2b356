''' <summary>
''' Stores which questions made up a past paper as one Previous_Questions row per question, then
''' lists the papers by grouping those rows. Insert_QuestionPaper copies the shared date, time,
''' medium, class, subject and exam onto every question taken from the supplied DataSet.
''' GetPreviousPapers collapses those rows again with Group by so that each paper appears once.
''' </summary>
Public Class Previous_QuestionsClass
    Public Shared Function Insert_QuestionPaper(ByVal tDate As Date, ByVal tTime As String, ByVal QuestionsData As DataSet, ByVal MediumId As Integer, ByVal StandardId As Integer, ByVal SubjectId As Integer, ByVal ExamId As Integer) As Integer
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Command As OleDb.OleDbCommand, flag As Boolean = False
            Dim QData As DataRow, returnValue As Long
            Conn.Open()

            ' Questions are read from the DataSet's second table, with the question id in its
            ' third column; the function returns 1 if at least one row was inserted and 0 when
            ' that table is empty.
            For Each QData In QuestionsData.Tables(1).Rows
                Command = New OleDb.OleDbCommand("Insert into Previous_Questions(QId, MediumId, ClassId, SubjectId, tDate, ExamId, tTime) values(@QId, @MediumId, @ClassId, @SubjectId, @tDate, @ExamId, @tTime)", Conn)
                Command.Parameters.AddWithValue("@QId", QData(2))
                Command.Parameters.AddWithValue("@MediumId", MediumId)
                Command.Parameters.AddWithValue("@ClassId", StandardId)
                Command.Parameters.AddWithValue("@SubjectId", SubjectId)
                Command.Parameters.AddWithValue("@tDate", tDate)
                Command.Parameters.AddWithValue("@ExamId", ExamId)
                Command.Parameters.AddWithValue("@tTime", tTime)
                returnValue = Command.ExecuteNonQuery()
                flag = True
            Next

            If flag = True Then
                Return 1
            End If
            Return 0
        End Using
    End Function

    Public Shared Function GetPreviousPapers() As DataTable
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Adapter As OleDb.OleDbDataAdapter
            Dim Table As DataTable
            ' Inner joins drop rows whose exam, class or subject id has no master row.
            Adapter = New OleDb.OleDbDataAdapter("Select P.tDate, P.tTime, E.examName, C.ClassName, S.subjectName from (((Previous_Questions P INNER JOIN ExamTypes_Mast E ON P.ExamId=E.id) INNER JOIN Class_Mast C ON P.ClassId=C.Id) INNER JOIN Subject_Mast S ON P.SubjectId=S.id) Group by P.tDate, P.tTime, E.examName, C.ClassName, S.subjectName", Conn)
            Table = New DataTable
            Adapter.Fill(Table)

            Return Table
        End Using
    End Function
End Class
