' Reads and writes rows of the Questions table in an OleDb database through Shared functions that
' hold no state between calls, each getting its connection from ConnectionClass.GetConnection.
' Questions belong to a group given by MediumId, ClassId, SubjectId, ChapterId, TopicId and
' QTypeId, and QNo numbers them inside that group. Insert and MaxQNo both take the next number as
' the group's largest QNo plus one, and GetQuestionNos and GetQuestionByQNo find questions by that
' number. Write methods return the affected row count, and Insert and Modify return -1 when their
' first check stops them. The GetQuestions overloads and FindQuestionsByKeyword build SQL text
' from id lists and optional filters. Some GetQuestions forms can also keep or drop questions that
' Previous_Questions lists for a date range.
Imports System.Data.OleDb

''' <summary>
''' The class has no fields, so every call is independent and callers use the Shared functions
''' without an instance.
''' </summary>
Public Class QuestionsClass
    ''' <summary>
    ''' Adds a question only if no row in the same group already has the caller's QNo. It then gives
    ''' the new row the group's next QNo and overwrites InsertRecord.QNo with that number. It
    ''' returns the rows inserted, or -1 when the check finds a match.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As QuestionsClass_Properties) As Integer

        ' The Using block closes the connection on every path out, including the early Return -1
        ' and any exception from the commands.
        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection

            'Check for duplicates
            Dim SelectCommand As New OleDbCommand("Select QId from Questions Where MediumId=@MediumId and ClassId=@ClassId and SubjectId=@SubjectId and ChapterId=@ChapterId and TopicId=@TopicId and QTypeId=@QTypeId and QNo=@QNo", MyOleDbConnection)
            ' OleDb binds parameters by position and ignores their names, so the order of these
            ' AddWithValue calls must match the order of the placeholders in the SQL text.
            SelectCommand.Parameters.AddWithValue("@MediumId", InsertRecord.MediumId)
            SelectCommand.Parameters.AddWithValue("@ClassId", InsertRecord.ClassId)
            SelectCommand.Parameters.AddWithValue("@SubjectId", InsertRecord.SubjectId)
            SelectCommand.Parameters.AddWithValue("@ChapterId", InsertRecord.ChapterId)
            SelectCommand.Parameters.AddWithValue("@TopicId", InsertRecord.TopicId)
            SelectCommand.Parameters.AddWithValue("@QTypeId", InsertRecord.QTypeId)
            SelectCommand.Parameters.AddWithValue("@QNo", InsertRecord.QNo)


            ' The connection is opened only after the command is built, and it stays open for the
            ' duplicate check, the Max lookup and the insert.
            MyOleDbConnection.Open()

            ' ExecuteScalar returns the first column of the first row, or Nothing when no row
            ' matches. Nothing therefore means no question in this group uses the given QNo.
            Dim ReturnValue As Object = SelectCommand.ExecuteScalar()

            ' Only the no-match case goes on to insert. A match falls through to the Else and
            ' returns -1 without writing anything.
            If ReturnValue Is Nothing Then
                'Determine Q No
                SelectCommand = New OleDbCommand("Select Max(QNo) from Questions Where MediumId=@MediumId and ClassId=@ClassId and SubjectId=@SubjectId and ChapterId=@ChapterId and TopicId=@TopicId and QTypeId=@QTypeId", MyOleDbConnection)
                ' This is a new command, so it needs its own parameter list. It gets six
                ' parameters, and @QNo is left out because the Max query has no QNo condition.
                SelectCommand.Parameters.AddWithValue("@MediumId", InsertRecord.MediumId)
                SelectCommand.Parameters.AddWithValue("@ClassId", InsertRecord.ClassId)
                SelectCommand.Parameters.AddWithValue("@SubjectId", InsertRecord.SubjectId)
                SelectCommand.Parameters.AddWithValue("@ChapterId", InsertRecord.ChapterId)
                SelectCommand.Parameters.AddWithValue("@TopicId", InsertRecord.TopicId)
                SelectCommand.Parameters.AddWithValue("@QTypeId", InsertRecord.QTypeId)

                ' Max over an empty group still returns one row, holding DBNull, so the result is
                ' usually DBNull rather than Nothing. Both are checked below.
                Dim ReturnValue1 As Object = SelectCommand.ExecuteScalar()

                ' An empty group starts numbering at 1.
                If IsDBNull(ReturnValue1) Then
                    InsertRecord.QNo = 1
                ElseIf ReturnValue1 Is Nothing Then
                    InsertRecord.QNo = 1
                Else
                    ' Example: if the group holds QNo 1, 2 and 4, Max gives 4 and the new question
                    ' gets QNo 5. Gaps left by deletes are not reused.
                    InsertRecord.QNo = Convert.ToInt32(ReturnValue1) + 1
                End If

                'Proceed With Insert Operation
                Dim InsertCommand As New OleDbCommand("Insert into Questions(Question, A, B, C, D, Answer, QTypeId, MediumId, ClassId, SubjectId, ChapterId, TopicId, QPriorityId, QNo) values(@Question, @A, @B, @C, @D, @Answer, @QTypeId, @MediumId, @ClassId, @SubjectId, @ChapterId, @TopicId, @QPriorityId, @QNo)", MyOleDbConnection)
                ' These fourteen parameters follow the column order of the Insert statement
                ' exactly, ending with the QNo just computed. Reordering either list would put
                ' values into the wrong columns.
                InsertCommand.Parameters.AddWithValue("@Question", InsertRecord.Question)
                InsertCommand.Parameters.AddWithValue("@A", InsertRecord.A)
                InsertCommand.Parameters.AddWithValue("@B", InsertRecord.B)
                InsertCommand.Parameters.AddWithValue("@C", InsertRecord.C)
                InsertCommand.Parameters.AddWithValue("@D", InsertRecord.D)
                InsertCommand.Parameters.AddWithValue("@Answer", InsertRecord.Answer)
                InsertCommand.Parameters.AddWithValue("@QTypeId", InsertRecord.QTypeId)
                InsertCommand.Parameters.AddWithValue("@MediumId", InsertRecord.MediumId)
                InsertCommand.Parameters.AddWithValue("@ClassId", InsertRecord.ClassId)
                InsertCommand.Parameters.AddWithValue("@SubjectId", InsertRecord.SubjectId)
                InsertCommand.Parameters.AddWithValue("@ChapterId", InsertRecord.ChapterId)
                InsertCommand.Parameters.AddWithValue("@TopicId", InsertRecord.TopicId)
                InsertCommand.Parameters.AddWithValue("@QPriorityId", InsertRecord.QPriorityId)
                InsertCommand.Parameters.AddWithValue("@QNo", InsertRecord.QNo)

                ' ExecuteNonQuery gives the number of rows affected, which is 1 when the insert
                ' succeeds. That is the value handed back to the caller.
                Dim ReturnValue2 As Long = InsertCommand.ExecuteNonQuery()
                Return Convert.ToInt32(ReturnValue2)
            Else
                ' -1 cannot be a row count, so callers can tell a duplicate QNo apart from a
                ' normal result.
                Return -1
            End If
        End Using

    End Function

    ''' <summary>
    ''' Updates the text of an existing question, found by QId. It returns the rows updated, or -1
    ''' when no row has that QId.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As QuestionsClass_Properties) As Integer
        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection

            'Check for existing record
            Dim SelectCommand As New OleDbCommand("Select QId from Questions Where QId=@QId", MyOleDbConnection)
            ' The existence check only asks for QId, so ExecuteScalar returns Nothing exactly when
            ' the id is absent.
            SelectCommand.Parameters.AddWithValue("@QId", ModifyRecord.QId)


            MyOleDbConnection.Open()

            Dim ReturnValue As Object = SelectCommand.ExecuteScalar()

            ' Writing happens only when the check found the row, which keeps the -1 result
            ' separate from an update that matched nothing.
            If Not ReturnValue Is Nothing Then
                'Record Exists So Proceed With Modify Operation
                Dim ModifyCommand As New OleDbCommand("Update Questions set Question=@Question, A=@A, B=@B, C=@C, D=@D, Answer=@Answer Where QId=@QId", MyOleDbConnection)
                ' Only Question, A, B, C, D and Answer are changed. The group keys, QPriorityId
                ' and QNo stay as stored, so a modify never moves a question or renumbers it.
                ModifyCommand.Parameters.AddWithValue("@Question", ModifyRecord.Question)
                ModifyCommand.Parameters.AddWithValue("@A", ModifyRecord.A)
                ModifyCommand.Parameters.AddWithValue("@B", ModifyRecord.B)
                ModifyCommand.Parameters.AddWithValue("@C", ModifyRecord.C)
                ModifyCommand.Parameters.AddWithValue("@D", ModifyRecord.D)
                ModifyCommand.Parameters.AddWithValue("@Answer", ModifyRecord.Answer)
                ' @QId is added last because it is the last placeholder in the statement, after
                ' the six SET values.
                ModifyCommand.Parameters.AddWithValue("@QId", ModifyRecord.QId)

                Dim ReturnValue2 As Long = ModifyCommand.ExecuteNonQuery()
                Return Convert.ToInt32(ReturnValue2)
            Else
                ' The same -1 result Insert uses, here meaning that no question has this QId.
                Return -1
            End If
        End Using

    End Function

    ''' <summary>
    ''' Moves one question to another question type by rewriting QTypeId alone. There is no
    ''' existence check, so a missing QId gives 0, not -1. QNo is left unchanged, so the question
    ''' keeps the number it had under its old type.
    ''' </summary>
    Public Shared Function Modify_QType(ByVal QId As Integer, ByVal QTypeId As Integer) As Integer
        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection
            MyOleDbConnection.Open()

            'change QType
            Dim ModifyCommand1 As New OleDbCommand("Update Questions set QTypeId=@QTypeId Where QId=@QId", MyOleDbConnection)
            ' The placeholders are bound by position: @QTypeId first for SET, then @QId for WHERE.
            ModifyCommand1.Parameters.AddWithValue("@QTypeId", QTypeId)
            ModifyCommand1.Parameters.AddWithValue("@QId", QId)

            Dim ReturnValue As Long = ModifyCommand1.ExecuteNonQuery()
            Return Convert.ToInt32(ReturnValue)
        End Using
    End Function

    ''' <summary>
    ''' Despite its name, this returns the next free number, the group's largest QNo plus one, using
    ''' the same rule as Insert. Example: a group whose highest QNo is 7 gives 8, and an empty group
    ''' gives 1.
    ''' </summary>
    Public Shared Function MaxQNo(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectId As Integer, ByVal ChapterId As Integer, ByVal TopicId As Integer, ByVal QTypeId As Integer) As Integer
        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection
            MyOleDbConnection.Open()
            ' The connection was opened just before this command was created. That order is fine
            ' because the command only needs an open connection when it runs.
            Dim SelectCommand As New OleDbCommand("Select Max(QNo) from Questions Where MediumId=@MediumId and ClassId=@ClassId and SubjectId=@SubjectId and ChapterId=@ChapterId and TopicId=@TopicId and QTypeId=@QTypeId", MyOleDbConnection)
            SelectCommand.Parameters.AddWithValue("@MediumId", MediumId)
            SelectCommand.Parameters.AddWithValue("@ClassId", ClassId)
            SelectCommand.Parameters.AddWithValue("@SubjectId", SubjectId)
            SelectCommand.Parameters.AddWithValue("@ChapterId", ChapterId)
            SelectCommand.Parameters.AddWithValue("@TopicId", TopicId)
            SelectCommand.Parameters.AddWithValue("@QTypeId", QTypeId)

            Dim ReturnValue As Object = SelectCommand.ExecuteScalar()

            ' An empty group makes Max return DBNull, which maps to 1.
            If IsDBNull(ReturnValue) Then
                Return 1
            ElseIf ReturnValue Is Nothing Then
                Return 1
            Else
                Return Convert.ToInt32(ReturnValue) + 1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Deletes one question by QId and returns the rows removed, which is 0 when the id does not
    ''' exist.
    ''' </summary>
    Public Shared Function Delete(ByVal Id As Integer) As Integer
        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection

            MyOleDbConnection.Open()

            Dim DeleteCommand As New OleDbCommand("Delete from Questions where QId=@QId", MyOleDbConnection)
            DeleteCommand.Parameters.AddWithValue("@QId", Id)

            ' Other questions in the group keep their QNo, so deleting leaves a gap in the
            ' numbering, and Insert and MaxQNo never fill it.
            Dim ReturnValue As Long = DeleteCommand.ExecuteNonQuery()
            Return Convert.ToInt32(ReturnValue)
        End Using

    End Function

    ''' <summary>
    ''' Looks up a single question by its group keys and its QNo within the group, and returns
    ''' Nothing when there is no such question.
    ''' </summary>
    Public Shared Function GetQuestionByQNo(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectId As Integer, ByVal ChapterId As Integer, ByVal TopicId As Integer, ByVal QTypeId As Integer, ByVal QNo As Integer) As QuestionsClass_Properties

        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection

            ' Only these eight columns are read. The group keys and QNo on the returned object are
            ' not filled in by this method, and the caller already has them as arguments.
            Dim SelectCommand As New OleDbCommand("Select QId, Question, A, B, C, D, Answer, QPriorityId from Questions Where MediumId=@MediumId and ClassId=@ClassId and SubjectId=@SubjectId and ChapterId=@ChapterId and TopicId=@TopicId and QTypeId=@QTypeId and QNo=@QNo", MyOleDbConnection)
            SelectCommand.Parameters.AddWithValue("@MediumId", MediumId)
            SelectCommand.Parameters.AddWithValue("@ClassId", ClassId)
            SelectCommand.Parameters.AddWithValue("@SubjectId", SubjectId)
            SelectCommand.Parameters.AddWithValue("@ChapterId", ChapterId)
            SelectCommand.Parameters.AddWithValue("@TopicId", TopicId)
            SelectCommand.Parameters.AddWithValue("@QTypeId", QTypeId)
            SelectCommand.Parameters.AddWithValue("@QNo", QNo)

            MyOleDbConnection.Open()

            Using MyOleDbDataReader As OleDbDataReader = SelectCommand.ExecuteReader

                ' HasRows guards the single Read. If more than one row matched, only the first
                ' would be returned.
                If MyOleDbDataReader.HasRows Then

                    MyOleDbDataReader.Read()
                    Dim QuestionsClass_Properties As New QuestionsClass_Properties
                    ' Only QId goes through Convert.ToInt32. The other values are assigned
                    ' straight from the reader and depend on Visual Basic's implicit conversion to
                    ' each property's type.
                    QuestionsClass_Properties.QId = Convert.ToInt32(MyOleDbDataReader("QId"))
                    QuestionsClass_Properties.Question = MyOleDbDataReader("Question")
                    QuestionsClass_Properties.A = MyOleDbDataReader("A")
                    QuestionsClass_Properties.B = MyOleDbDataReader("B")
                    QuestionsClass_Properties.C = MyOleDbDataReader("C")
                    QuestionsClass_Properties.D = MyOleDbDataReader("D")
                    QuestionsClass_Properties.Answer = MyOleDbDataReader("Answer")
                    QuestionsClass_Properties.QPriorityId = MyOleDbDataReader("QPriorityId")

                    Return QuestionsClass_Properties

                Else
                    ' Nothing tells the caller that no question has that number in this group.
                    Return Nothing
                End If
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Returns the QId and QNo of every question in a group, sorted by QNo, for example so a caller
    ''' can list or step through the numbers.
    ''' </summary>
    Public Shared Function GetQuestionNos(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectId As Integer, ByVal ChapterId As Integer, ByVal TopicId As Integer, ByVal QTypeId As Integer) As DataTable

        Dim myDataTable As New DataTable
        ' The connection is handed straight to the adapter. If the connection is closed, Fill
        ' opens it for the query and closes it afterwards.
        Dim myOleDbDataAdapter As New OleDbDataAdapter("Select QId, QNo from Questions Where MediumId=@MediumId and ClassId=@ClassId and SubjectId=@SubjectId and ChapterId=@ChapterId and TopicId=@TopicId and QTypeId=@QTypeId order by QNo", ConnectionClass.GetConnection)
        myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@MediumId", MediumId)
        myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@ClassId", ClassId)
        myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@SubjectId", SubjectId)
        myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@ChapterId", ChapterId)
        myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@TopicId", TopicId)
        myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@QTypeId", QTypeId)

        ' A group with no questions yields an empty table with the QId and QNo columns, not
        ' Nothing.
        myOleDbDataAdapter.Fill(myDataTable)
        Return myDataTable

    End Function

    ''' <summary>
    ''' Reads every column of one question, including group keys, priority and QNo, and returns
    ''' Nothing when the QId is absent.
    ''' </summary>
    Public Shared Function GetQuestionByQId(ByVal QId As Integer) As QuestionsClass_Properties
        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection

            ' Select * is safe here in one sense only: fields are read by column name below, so
            ' their order in the table does not matter. Each name used must still exist as a
            ' column.
            Dim SelectCommand As New OleDbCommand("Select * from Questions Where QId=@QId", MyOleDbConnection)
            SelectCommand.Parameters.AddWithValue("@QId", QId)

            MyOleDbConnection.Open()

            Using MyOleDbDataReader As OleDbDataReader = SelectCommand.ExecuteReader

                If MyOleDbDataReader.HasRows Then

                    MyOleDbDataReader.Read()
                    Dim QuestionsClass_Properties As New QuestionsClass_Properties
                    QuestionsClass_Properties.QId = Convert.ToInt32(MyOleDbDataReader("QId"))
                    QuestionsClass_Properties.Question = MyOleDbDataReader("Question")
                    QuestionsClass_Properties.A = MyOleDbDataReader("A")
                    QuestionsClass_Properties.B = MyOleDbDataReader("B")
                    QuestionsClass_Properties.C = MyOleDbDataReader("C")
                    QuestionsClass_Properties.D = MyOleDbDataReader("D")
                    QuestionsClass_Properties.Answer = MyOleDbDataReader("Answer")
                    QuestionsClass_Properties.QTypeId = MyOleDbDataReader("QTypeId")
                    QuestionsClass_Properties.MediumId = MyOleDbDataReader("MediumId")
                    QuestionsClass_Properties.ClassId = MyOleDbDataReader("ClassId")
                    QuestionsClass_Properties.SubjectId = MyOleDbDataReader("SubjectId")
                    QuestionsClass_Properties.ChapterId = MyOleDbDataReader("ChapterId")
                    QuestionsClass_Properties.TopicId = MyOleDbDataReader("TopicId")
                    QuestionsClass_Properties.QPriorityId = MyOleDbDataReader("QPriorityId")
                    QuestionsClass_Properties.QNo = MyOleDbDataReader("QNo")

                    Return QuestionsClass_Properties

                Else
                    Return Nothing
                End If
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Reads a question with its answer type for export. Because of the inner join, a question
    ''' whose QTypeId has no matching QuestionTypes row returns Nothing, just as a missing QId does.
    ''' </summary>
    Public Shared Function GetQuestionByQId_Export(ByVal QId As Integer) As QuestionsClass_Properties

        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection

            ' The join matches on QuestionTypes.id and takes its AnswerType, the only value here
            ' that does not come from Questions.
            Dim SelectCommand As New OleDbCommand("Select Q.QId, Q.Question, Q.A, Q.B, Q.C, Q.D, Q.Answer, T.AnswerType from Questions Q INNER JOIN QuestionTypes T ON Q.QTypeId=T.id Where Q.QId=@QId", MyOleDbConnection)
            SelectCommand.Parameters.AddWithValue("@QId", QId)

            MyOleDbConnection.Open()

            Using MyOleDbDataReader As OleDbDataReader = SelectCommand.ExecuteReader

                If MyOleDbDataReader.HasRows Then

                    MyOleDbDataReader.Read()
                    Dim QuestionsClass_Properties As New QuestionsClass_Properties
                    QuestionsClass_Properties.QId = Convert.ToInt32(MyOleDbDataReader("QId"))
                    QuestionsClass_Properties.Question = MyOleDbDataReader("Question")
                    QuestionsClass_Properties.A = MyOleDbDataReader("A")
                    QuestionsClass_Properties.B = MyOleDbDataReader("B")
                    QuestionsClass_Properties.C = MyOleDbDataReader("C")
                    QuestionsClass_Properties.D = MyOleDbDataReader("D")
                    QuestionsClass_Properties.Answer = MyOleDbDataReader("Answer")
                    ' AnswerType is filled only by this method. The other Get methods leave it
                    ' unset.
                    QuestionsClass_Properties.AnswerType = MyOleDbDataReader("AnswerType")

                    Return QuestionsClass_Properties

                Else
                    Return Nothing
                End If
            End Using

        End Using

    End Function

    ''' <summary>
    ''' Searches questions within one medium, class and subject. A ChapterId, TopicId or QTypeId of
    ''' 0, the default, applies no filter for that key. An empty Keyword lists every match in order,
    ''' and any other keyword keeps only questions whose text contains it.
    ''' </summary>
    Public Shared Function FindQuestionsByKeyword(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectId As Integer, Optional ByVal ChapterId As Integer = 0, Optional ByVal TopicId As Integer = 0, Optional ByVal QTypeId As Integer = 0, Optional ByVal Keyword As String = "") As DataTable
        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection

            Dim SelectString As String

            ' The three required ids are Integers turned to text, so only digits go into the SQL.
            ' Each fragment ends with a space so the next condition can be joined directly.
            SelectString = "Select Q.QId, Q.Question, Q.A, Q.B, Q.C, Q.D, Q.Answer, Q.QPriorityId, Q.QNo, T.AnswerType, Q.ChapterId, Q.TopicId, Q.QTypeId from Questions Q INNER JOIN QuestionTypes T ON Q.QTypeId=T.Id " & _
                            "Where Q.MediumId=" & MediumId.ToString & " and Q.ClassId=" & ClassId.ToString & " and Q.SubjectId=" & SubjectId.ToString & " "


            ' Example: ChapterId 4 appends "and Q.ChapterId=4 ", while 0 appends nothing, so all
            ' chapters match.
            If ChapterId <> 0 Then
                SelectString = SelectString & "and Q.ChapterId=" & ChapterId.ToString & " "
            End If

            If TopicId <> 0 Then
                SelectString = SelectString & "and Q.TopicId=" & TopicId.ToString & " "
            End If

            If QTypeId <> 0 Then
                SelectString = SelectString & "and Q.QTypeId=" & QTypeId.ToString & " "
            End If

            Dim myOleDbDataAdapter As OleDbDataAdapter

            ' With no keyword the rows are sorted by chapter, topic, type and QNo. The keyword
            ' branch adds no Order By, so its row order is whatever the database returns.
            If Keyword = "" Then
                myOleDbDataAdapter = New OleDbDataAdapter(SelectString & "Order By Q.ChapterId, Q.TopicId, Q.QTypeId, Q.QNo", MyOleDbConnection)
            Else
                myOleDbDataAdapter = New OleDbDataAdapter(SelectString & "and Q.Question like @Keyword", MyOleDbConnection)
                ' The keyword is passed as a parameter, not pasted into the text. The percent
                ' signs around it make LIKE match it anywhere in the question.
                myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@Keyword", "%" & Keyword & "%")
            End If

            Dim myDataTable As New DataTable
            ' The connection from the Using block is still closed here, so Fill opens and closes
            ' it itself.
            myOleDbDataAdapter.Fill(myDataTable)

            Return myDataTable

        End Using
    End Function


    ''' <summary>
    ''' Selects questions for one medium, class and subject whose chapter and type are in the given
    ''' Integer lists. A QPriority of -1 means any priority, and any other value keeps only that
    ''' QPriorityId.
    ''' </summary>
    Public Shared Function GetQuestions(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectId As Integer, ByVal ChapterId As Integer(), ByVal QTypeId As Integer(), ByVal QPriority As Integer) As DataTable
        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection

            Dim ChaptersString As String = ""
            Dim QTypesString As String = ""
            Dim QPriorityIdString As String

            'Get Chapters
            For Each a As Integer In ChapterId
                ' Example: ChapterId {2, 5, 9} builds "2,5,9,", and the check below removes the
                ' final comma to give "2,5,9".
                ChaptersString = ChaptersString & "" & a & ","
            Next

            ' A single id still leaves at least two characters, such as "7,", so the trailing
            ' comma is always removed when the array has any element.
            If ChaptersString.Length > 1 Then
                ChaptersString = ChaptersString.Substring(0, ChaptersString.Length - 1)
            End If

            'Get QType
            For Each a As Integer In QTypeId
                QTypesString = QTypesString & "" & a & ","
            Next

            If QTypesString.Length > 1 Then
                QTypesString = QTypesString.Substring(0, QTypesString.Length - 1)
            End If

            ' The two queries differ only in the extra QPriorityId condition. In both, the id
            ' lists sit inside "in (...)" written in the query text itself.
            If QPriority = -1 Then
                QPriorityIdString = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId=" & SubjectId.ToString() & " and ChapterId in (" & ChaptersString & ") and QTypeId in (" & QTypesString & ") order by ChapterId,TopicId,QTypeId"
            Else
                QPriorityIdString = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId=" & SubjectId.ToString() & " and ChapterId in (" & ChaptersString & ") and QTypeId in (" & QTypesString & ") and QPriorityId=" & QPriority & " order by ChapterId,TopicId,QTypeId"
            End If

            ' The connection is still closed, so Fill opens it for the query and closes it after.
            Dim myOleDbDataAdapter As New OleDbDataAdapter(QPriorityIdString, MyOleDbConnection)
            Dim myDataTable As New DataTable

            myOleDbDataAdapter.Fill(myDataTable)

            Return myDataTable

        End Using
    End Function

    ''' <summary>
    ''' Selects questions for one subject, filtered by chapter, topic, type and priority lists given
    ''' as strings. QPrevious can further restrict the result to questions that Previous_Questions
    ''' records for a date range. The result includes TopicId.
    ''' </summary>
    Public Shared Function GetQuestions(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectId As Integer, ByVal ChapterId As String(), ByVal TopicId As String(), ByVal QTypeId As String(), ByVal QPriorityId As String(), ByVal QPrevious As String()) As DataTable
        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection

            Dim ChaptersString As String = ""
            Dim TopicsString As String = ""
            Dim QTypesString As String = ""
            Dim QPriorityIdString As String = ""
            Dim QExtra As String = ""

            'Get Chapters
            If ChapterId(0) = "" Then
                ChaptersString = "not in (0"
            Else
                For Each str As String In ChapterId
                    ' Assigning the string to an Integer converts it, so a non-numeric entry
                    ' throws instead of reaching the SQL, and " 3" becomes 3.
                    Dim a As Integer = str
                    ChaptersString = ChaptersString & "" & a & ","
                Next

                If ChaptersString.Length > 1 Then
                    ' Example: {"3","8"} becomes "in (3,8", and the query text supplies the
                    ' closing ")".
                    ChaptersString = "in (" & ChaptersString.Substring(0, ChaptersString.Length - 1)
                End If
            End If


            'Get Topics
            If TopicId(0) = "" Then
                ' Topics follow the same rule as chapters: an empty first element gives "not in
                ' (0", and otherwise an "in (" list.
                TopicsString = "not in (0"
            Else
                For Each str As String In TopicId
                    Dim a As Integer = str
                    TopicsString = TopicsString & "" & a & ","
                Next

                If TopicsString.Length > 1 Then
                    TopicsString = "in (" & TopicsString.Substring(0, TopicsString.Length - 1)
                End If
            End If

            'Get QPriorityId
            If QPriorityId(0) = "" Then
                ' Priorities follow the same rule, so an empty first element matches any
                ' QPriorityId except 0.
                QPriorityIdString = "not in (0"
            Else
                For Each str As String In QPriorityId
                    Dim a As Integer = str
                    QPriorityIdString = QPriorityIdString & "" & a & ","
                Next

                If QPriorityIdString.Length > 1 Then
                    QPriorityIdString = "in (" & QPriorityIdString.Substring(0, QPriorityIdString.Length - 1)
                End If
            End If

            'Get QType
            If QTypeId(0) = "" Then
                ' Types follow the same rule, producing the QTypeId part of the Where clause.
                QTypesString = "not in (0"
            Else
                For Each str As String In QTypeId
                    Dim a As Integer = str
                    QTypesString = QTypesString & "" & a & ","
                Next

                If QTypesString.Length > 1 Then
                    QTypesString = "in (" & QTypesString.Substring(0, QTypesString.Length - 1)
                End If
            End If

            ' QPrevious holds either one element, meaning no history filter, or at least three:
            ' the from date, the to date, and a mode in element 2. A two-element array would fail
            ' when element 2 is read.
            If QPrevious.Length = 1 Then
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId, TopicId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId=" & SubjectId.ToString() & " and ChapterId " & ChaptersString & ") and QTypeId " & QTypesString & ") and QPriorityId " & QPriorityIdString & ") and TopicId " & TopicsString & ") order by ChapterId,TopicId,QTypeId"
            ElseIf QPrevious(2) = "R" Then
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId, TopicId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId=" & SubjectId.ToString() & " and ChapterId " & ChaptersString & ") and QTypeId " & QTypesString & ") and QPriorityId " & QPriorityIdString & ") and TopicId " & TopicsString & ") and QId in (select QId from Previous_Questions where tDate between DateValue(@FromDate) and DateValue(@ToDate) and MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId=" & SubjectId.ToString() & ") order by ChapterId,TopicId,QTypeId"
            ElseIf QPrevious(2) = "N" Then
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId, TopicId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId=" & SubjectId.ToString() & " and ChapterId " & ChaptersString & ") and QTypeId " & QTypesString & ") and QPriorityId " & QPriorityIdString & ") and TopicId " & TopicsString & ") and QId not in (select QId from Previous_Questions where tDate between DateValue(@FromDate) and DateValue(@ToDate) and MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId=" & SubjectId.ToString() & ") order by ChapterId,TopicId,QTypeId"
            Else
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId, TopicId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId=" & SubjectId.ToString() & " and ChapterId " & ChaptersString & ") and QTypeId " & QTypesString & ") and QPriorityId " & QPriorityIdString & ") and TopicId " & TopicsString & ") order by ChapterId,TopicId,QTypeId"
            End If

            Dim myOleDbDataAdapter As New OleDbDataAdapter(QExtra, MyOleDbConnection)
            ' Only the "R" and "N" queries contain the date placeholders, so the parameters are
            ' added only when needed.
            If QExtra.Contains("@FromDate") Then
                ' The dates stay strings and the database's DateValue turns them into dates, so
                ' they must be in a form DateValue accepts. From is added before To to match
                ' placeholder order.
                myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@FromDate", QPrevious(0))
                myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@ToDate", QPrevious(1))
            End If
            Dim myDataTable As New DataTable

            myOleDbDataAdapter.Fill(myDataTable)
            Return myDataTable

        End Using
    End Function

    ''' <summary>
    ''' Works like the overload above but takes a comma-separated list of subject ids and matches
    ''' any of them. It does not select the TopicId column, although it still sorts by it.
    ''' </summary>
    Public Shared Function GetQuestions(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectIds As String, ByVal ChapterId As String(), ByVal TopicId As String(), ByVal QTypeId As String(), ByVal QPriorityId As String(), ByVal QPrevious As String()) As DataTable
        ' SubjectIdList turns the text into a checked list of integers before it is placed inside
        ' "SubjectId in (...)", both in the main query and in the Previous_Questions subquery.
        SubjectIds = SubjectIdList(SubjectIds)
        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection

            Dim ChaptersString As String = ""
            Dim TopicsString As String = ""
            Dim QTypesString As String = ""
            Dim QPriorityIdString As String = ""
            Dim QExtra As String = ""

            'Get Chapters
            If ChapterId(0) = "" Then
                ChaptersString = "not in (0"
            Else
                For Each str As String In ChapterId
                    Dim a As Integer = str
                    ChaptersString = ChaptersString & "" & a & ","
                Next

                If ChaptersString.Length > 1 Then
                    ChaptersString = "in (" & ChaptersString.Substring(0, ChaptersString.Length - 1)
                End If
            End If


            'Get Topics
            If TopicId(0) = "" Then
                TopicsString = "not in (0"
            Else
                For Each str As String In TopicId
                    Dim a As Integer = str
                    TopicsString = TopicsString & "" & a & ","
                Next

                If TopicsString.Length > 1 Then
                    TopicsString = "in (" & TopicsString.Substring(0, TopicsString.Length - 1)
                End If
            End If

            'Get QPriorityId
            If QPriorityId(0) = "" Then
                QPriorityIdString = "not in (0"
            Else
                For Each str As String In QPriorityId
                    Dim a As Integer = str
                    QPriorityIdString = QPriorityIdString & "" & a & ","
                Next

                If QPriorityIdString.Length > 1 Then
                    QPriorityIdString = "in (" & QPriorityIdString.Substring(0, QPriorityIdString.Length - 1)
                End If
            End If

            'Get QType
            If QTypeId(0) = "" Then
                QTypesString = "not in (0"
            Else
                For Each str As String In QTypeId
                    Dim a As Integer = str
                    QTypesString = QTypesString & "" & a & ","
                Next

                If QTypesString.Length > 1 Then
                    QTypesString = "in (" & QTypesString.Substring(0, QTypesString.Length - 1)
                End If
            End If

            If QPrevious.Length = 1 Then
                ' Every branch joins all four "in" or "not in" fragments with ")" in the query
                ' text. Each fragment must therefore have been built, even when it only means "not
                ' in (0".
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ") and ChapterId " & ChaptersString & ") and QTypeId " & QTypesString & ") and QPriorityId " & QPriorityIdString & ") and TopicId " & TopicsString & ") order by ChapterId,TopicId,QTypeId"
            ElseIf QPrevious(2) = "R" Then
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ") and ChapterId " & ChaptersString & ") and QTypeId " & QTypesString & ") and QPriorityId " & QPriorityIdString & ") and TopicId " & TopicsString & ") and QId in (select QId from Previous_Questions where tDate between DateValue(@FromDate) and DateValue(@ToDate) and MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ")) order by ChapterId,TopicId,QTypeId"
            ElseIf QPrevious(2) = "N" Then
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ") and ChapterId " & ChaptersString & ") and QTypeId " & QTypesString & ") and QPriorityId " & QPriorityIdString & ") and TopicId " & TopicsString & ") and QId not in (select QId from Previous_Questions where tDate between DateValue(@FromDate) and DateValue(@ToDate) and MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ")) order by ChapterId,TopicId,QTypeId"
            Else
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ") and ChapterId " & ChaptersString & ") and QTypeId " & QTypesString & ") and QPriorityId " & QPriorityIdString & ") and TopicId " & TopicsString & ") order by ChapterId,TopicId,QTypeId"
            End If

            Dim myOleDbDataAdapter As New OleDbDataAdapter(QExtra, MyOleDbConnection)
            If QExtra.Contains("@FromDate") Then
                ' As in the single-subject form, the two dates are bound in From, To order and
                ' parsed by DateValue in the database.
                myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@FromDate", QPrevious(0))
                myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@ToDate", QPrevious(1))
            End If
            Dim myDataTable As New DataTable

            myOleDbDataAdapter.Fill(myDataTable)
            Return myDataTable

        End Using
    End Function

    ''' <summary>
    ''' Selects questions across a subject list filtered by type and priority only, with no chapter
    ''' or topic condition. The result includes TopicId and SubjectId so callers can group the rows.
    ''' </summary>
    Public Shared Function GetQuestions(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectIds As String, ByVal QTypeId As String(), ByVal QPriorityId As String(), ByVal QPrevious As String()) As DataTable
        SubjectIds = SubjectIdList(SubjectIds)
        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection

            Dim ChaptersString As String = ""
            Dim TopicsString As String = ""
            Dim QTypesString As String = ""
            Dim QPriorityIdString As String = ""
            Dim QExtra As String = ""

            'Get QPriorityId
            If QPriorityId(0) = "" Then
                ' Same empty-first-element rule as the other overloads: "not in (0" matches every
                ' priority except 0.
                QPriorityIdString = "not in (0"
            Else
                For Each str As String In QPriorityId
                    Dim a As Integer = str
                    QPriorityIdString = QPriorityIdString & "" & a & ","
                Next

                If QPriorityIdString.Length > 1 Then
                    QPriorityIdString = "in (" & QPriorityIdString.Substring(0, QPriorityIdString.Length - 1)
                End If
            End If

            'Get QType
            If QTypeId(0) = "" Then
                ' Same rule for types, producing the only other list condition this overload
                ' applies.
                QTypesString = "not in (0"
            Else
                For Each str As String In QTypeId
                    Dim a As Integer = str
                    QTypesString = QTypesString & "" & a & ","
                Next

                If QTypesString.Length > 1 Then
                    QTypesString = "in (" & QTypesString.Substring(0, QTypesString.Length - 1)
                End If
            End If

            If QPrevious.Length = 1 Then
                ' With no history filter, every question of the listed subjects that passes the
                ' type and priority lists is returned.
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId, TopicId, SubjectId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ") and QTypeId " & QTypesString & ") and QPriorityId " & QPriorityIdString & ") order by ChapterId,TopicId,QTypeId"
            ElseIf QPrevious(2) = "R" Then
                ' The "R" and "N" branches add the same subquery on Previous_Questions, limited to
                ' the listed subjects.
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId, TopicId, SubjectId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ") and QTypeId " & QTypesString & ") and QPriorityId " & QPriorityIdString & ") and QId in (select QId from Previous_Questions where tDate between DateValue(@FromDate) and DateValue(@ToDate) and MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ")) order by ChapterId,TopicId,QTypeId"
            ElseIf QPrevious(2) = "N" Then
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId, TopicId, SubjectId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ") and QTypeId " & QTypesString & ") and QPriorityId " & QPriorityIdString & ") and QId not in (select QId from Previous_Questions where tDate between DateValue(@FromDate) and DateValue(@ToDate) and MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ")) order by ChapterId,TopicId,QTypeId"
            Else
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId, TopicId, SubjectId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ") and QTypeId " & QTypesString & ") and QPriorityId " & QPriorityIdString & ") order by ChapterId,TopicId,QTypeId"
            End If

            Dim myOleDbDataAdapter As New OleDbDataAdapter(QExtra, MyOleDbConnection)
            If QExtra.Contains("@FromDate") Then
                ' The parameters are added only for queries containing @FromDate, and in the same
                ' order as the placeholders.
                myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@FromDate", QPrevious(0))
                myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@ToDate", QPrevious(1))
            End If
            Dim myDataTable As New DataTable

            myOleDbDataAdapter.Fill(myDataTable)
            Return myDataTable

        End Using
    End Function

    ''' <summary>
    ''' Returns every question of the listed subjects for one medium and class, with no chapter,
    ''' topic, type or priority filter. It uses the same QPrevious layout as the GetQuestions
    ''' overloads.
    ''' </summary>
    Public Shared Function GetQuestions_New(ByVal MediumId As Integer, ByVal ClassId As Integer, ByVal SubjectIds As String, ByVal QPrevious As String()) As DataTable
        SubjectIds = SubjectIdList(SubjectIds)
        Using MyOleDbConnection As OleDbConnection = ConnectionClass.GetConnection

            Dim ChaptersString As String = ""
            Dim TopicsString As String = ""
            Dim QExtra As String = ""

            If QPrevious.Length = 1 Then
                ' One element in QPrevious, or a mode other than "R" or "N", gives this unfiltered
                ' query.
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId, TopicId, SubjectId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ") order by ChapterId,TopicId,QTypeId"
            ElseIf QPrevious(2) = "R" Then
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId, TopicId, SubjectId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ") and QId in (select QId from Previous_Questions where tDate between DateValue(@FromDate) and DateValue(@ToDate) and MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ")) order by ChapterId,TopicId,QTypeId"
            ElseIf QPrevious(2) = "N" Then
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId, TopicId, SubjectId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ") and QId not in (select QId from Previous_Questions where tDate between DateValue(@FromDate) and DateValue(@ToDate) and MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ")) order by ChapterId,TopicId,QTypeId"
            Else
                QExtra = "Select QId, Question, A, B, C, D, Answer, QPriorityId, QNo, ChapterId, QTypeId, TopicId, SubjectId from Questions Where MediumId=" & MediumId.ToString() & " and ClassId=" & ClassId.ToString() & " and SubjectId in (" & SubjectIds & ") order by ChapterId,TopicId,QTypeId"
            End If

            Dim myOleDbDataAdapter As New OleDbDataAdapter(QExtra, MyOleDbConnection)
            If QExtra.Contains("@FromDate") Then
                ' DateValue in the subquery parses these two strings, so they must be dates the
                ' database can read.
                myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@FromDate", QPrevious(0))
                myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@ToDate", QPrevious(1))
            End If
            Dim myDataTable As New DataTable

            myOleDbDataAdapter.Fill(myDataTable)
            Return myDataTable

        End Using
    End Function

    ''' <summary>
    ''' Turns comma-separated subject id text into a normalized integer list. Example: "4, 7,12"
    ''' becomes "4,7,12".
    ''' </summary>
    Private Shared Function SubjectIdList(ByVal Ids As String) As String
        Dim Result As String = ""
        For Each str As String In Ids.Split(","c)
            ' Each part is converted to Integer, so spaces around a number are dropped and a
            ' non-numeric or empty part throws. For example, an empty Ids string or a trailing
            ' comma throws.
            Dim a As Integer = str
            Result = Result & "" & a & ","
        Next
        ' The loop always adds at least one "n," pair, so removing the last character only strips
        ' the final comma.
        Return Result.Substring(0, Result.Length - 1)
    End Function


End Class
