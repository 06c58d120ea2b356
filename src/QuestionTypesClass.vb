''' <summary>
''' Stores and reads question-type rows in the QuestionTypes table, each tied to a subject name and
''' a medium id, through a connection from ConnectionClass. Each method opens its own connection
''' inside Using, so no state is shared between calls. Insert and Delete first run a lookup and
''' return -1 instead of writing when that lookup finds a blocking row, so callers must treat -1 as
''' a refusal, not as a row count. GetQuestionTypesBySubjects takes a quoted list of subject names,
''' which SplitSubjectList breaks into separate values bound one parameter per name.
''' </summary>
Public Class QuestionTypesClass

    Public Shared Function Insert(ByVal InsertRecord As QuestionTypesClass_Properties) As Integer

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim cm As OleDb.OleDbCommand
            ' Two types count as the same when subject, type text and medium all match; AnswerType
            ' is not compared. OleDb binds parameters by position, so the AddWithValue calls must
            ' follow the placeholder order in the SQL.
            cm = New OleDb.OleDbCommand("Select id from QuestionTypes Where SubjectName=@SubjectName and QuestionType=@QuestionType and MediumId=@MediumId", cn)
            cm.Parameters.AddWithValue("@SubjectName", InsertRecord.SubjectName)
            cm.Parameters.AddWithValue("@QuestionType", InsertRecord.QuestionType)
            cm.Parameters.AddWithValue("@MediumId", InsertRecord.MediumId)

            cn.Open()

            Dim id As Object = cm.ExecuteScalar()
            ' ExecuteScalar yields Nothing only when no row matched, and only then is the row
            ' inserted; the return is the rows affected, normally 1.
            If id Is Nothing Then
                cm = New OleDb.OleDbCommand("Insert into QuestionTypes(QuestionType, AnswerType, SubjectName, MediumId) values(@QuestionType, @AnswerType, @SubjectName, @MediumId)", cn)
                cm.Parameters.AddWithValue("@QuestionType", InsertRecord.QuestionType)
                cm.Parameters.AddWithValue("@AnswerType", InsertRecord.AnswerType)
                cm.Parameters.AddWithValue("@SubjectName", InsertRecord.SubjectName)
                cm.Parameters.AddWithValue("@MediumId", InsertRecord.MediumId)
                Dim retval As Long = cm.ExecuteNonQuery
                Return Convert.ToInt32(retval)
            Else
                Return -1
            End If
        End Using

    End Function

    Public Shared Function Modify(ByVal ModifyRecord As QuestionTypesClass_Properties) As Integer


        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            cn.Open()
            ' Updates by id with no duplicate check and leaves AnswerType as it is; returns the
            ' rows affected, 0 when no row has this id.
            Dim cm As New OleDb.OleDbCommand("Update QuestionTypes set QuestionType=@QuestionType, SubjectName=@SubjectName, MediumId=@MediumId where id=@id", cn)
            cm.Parameters.AddWithValue("@QuestionType", ModifyRecord.QuestionType)
            cm.Parameters.AddWithValue("@SubjectName", ModifyRecord.SubjectName)
            cm.Parameters.AddWithValue("@MediumId", ModifyRecord.MediumId)
            cm.Parameters.AddWithValue("@id", ModifyRecord.Id)
            Dim retval As Long = cm.ExecuteNonQuery
            Return Convert.ToInt32(retval)
        End Using

    End Function

    Public Shared Function Delete(ByVal Id As Integer) As Integer

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim cm As OleDb.OleDbCommand
            ' Deletion is refused with -1 while any row in Questions still refers to this type
            ' through QTypeId.
            cm = New OleDb.OleDbCommand("Select qid from Questions Where QTypeId=@QTypeId", cn)
            cm.Parameters.AddWithValue("@QTypeId", Id)

            cn.Open()

            Dim qId As Object = cm.ExecuteScalar()
            If qId Is Nothing Then
                cm = New OleDb.OleDbCommand("Delete from QuestionTypes where id=@id", cn)
                cm.Parameters.AddWithValue("@id", Id)
                Dim retval As Long = cm.ExecuteNonQuery
                Return Convert.ToInt32(retval)
            Else
                Return -1
            End If
        End Using

    End Function

    Public Shared Function GetQuestionTypes(ByVal MediumId As Integer, ByVal SubjectName As String) As DataTable

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim da As New OleDb.OleDbDataAdapter("Select id, QuestionType, AnswerType from QuestionTypes where MediumId=@MediumId and SubjectName=@SubjectName", cn)
            da.SelectCommand.Parameters.AddWithValue("@MediumId", MediumId)
            da.SelectCommand.Parameters.AddWithValue("@SubjectName", SubjectName)
            Dim dtbl As New DataTable
            da.Fill(dtbl)
            Return dtbl
        End Using

    End Function

    Public Shared Function GetQuestionTypeName(ByVal Id As Integer) As String

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim cm As OleDb.OleDbCommand
            cm = New OleDb.OleDbCommand("Select QuestionType from QuestionTypes Where id=@id", cn)
            cm.Parameters.AddWithValue("@id", Id)

            cn.Open()

            Dim QuestionType As Object = cm.ExecuteScalar()
            ' A missing row (Nothing) and a NULL column both give an empty string, so callers
            ' cannot tell them apart.
            If IsDBNull(QuestionType) Then
                Return ""
            ElseIf QuestionType Is Nothing Then
                Return ""
            Else
                Return CStr(QuestionType)
            End If
        End Using

    End Function

    Public Shared Function GetQuestionTypesBySubjects(ByVal MediumId As Integer, ByVal SubjectName As String) As DataTable
        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            ' One placeholder per parsed name: "'Maths', 'Science'" gives @SubjectName0 and
            ' @SubjectName1 and the filter SubjectName in (@SubjectName0, @SubjectName1).
            Dim names As System.Collections.Generic.List(Of String) = SplitSubjectList(SubjectName)
            Dim placeholders As New System.Collections.Generic.List(Of String)
            For i As Integer = 0 To names.Count - 1
                placeholders.Add("@SubjectName" & i.ToString())
            Next
            ' An empty IN () list is not valid SQL, so 1=0 is used instead: no rows come back, but
            ' the DataTable still gets its columns.
            Dim subjectFilter As String = If(names.Count = 0, "1=0", "SubjectName in (" & String.Join(", ", placeholders) & ")")
            Dim da As New OleDb.OleDbDataAdapter("Select id, QuestionType, AnswerType from QuestionTypes where MediumId=@MediumId and " & subjectFilter, cn)
            ' MediumId is added first because it comes before the IN list in the SQL and OleDb
            ' matches parameters by position.
            da.SelectCommand.Parameters.AddWithValue("@MediumId", MediumId)
            For i As Integer = 0 To names.Count - 1
                da.SelectCommand.Parameters.AddWithValue(placeholders(i), names(i))
            Next
            Dim dtbl As New DataTable
            da.Fill(dtbl)
            Return dtbl
        End Using
    End Function

    ''' <summary>
    ''' Collects only text inside single or double quotes and skips everything outside them, such as
    ''' commas, spaces or bare words, so Nothing or an unquoted string gives an empty list.
    ''' </summary>
    Private Shared Function SplitSubjectList(ByVal SubjectList As String) As System.Collections.Generic.List(Of String)
        Dim names As New System.Collections.Generic.List(Of String)
        If SubjectList Is Nothing Then Return names
        Dim i As Integer = 0
        While i < SubjectList.Length
            Dim q As Char = SubjectList(i)
            If q = "'"c OrElse q = """"c Then
                Dim sb As New System.Text.StringBuilder
                i += 1
                While i < SubjectList.Length
                    If SubjectList(i) = q Then
                        ' Inside a name, a doubled quote character is a literal quote: 'O''Neil'
                        ' gives O'Neil. A single quote ends the name, and if none comes the name
                        ' runs to the end of the string.
                        If i + 1 < SubjectList.Length AndAlso SubjectList(i + 1) = q Then
                            sb.Append(q)
                            i += 2
                        Else
                            Exit While
                        End If
                    Else
                        sb.Append(SubjectList(i))
                        i += 1
                    End If
                End While
                names.Add(sb.ToString())
            End If
            ' Steps past the closing quote, or past a character outside quotes.
            i += 1
        End While
        Return names
    End Function

End Class
