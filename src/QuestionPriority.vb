''' <summary>
''' Manages the QuestionPriority table of priority labels through shared functions that each open
''' and dispose their own connection from ConnectionClass. Insert refuses a label that already
''' exists, and Delete refuses a priority still referenced from Questions; both signal the refusal
''' with -1. GetQuestionPriorities returns all rows with no ordering. Single records travel in
''' QuestionPriorityClass_Properties.
''' </summary>
Public Class QuestionPriorityClass
    Public Shared Function Insert(ByVal InsertRecord As QuestionPriorityClass_Properties) As Integer
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Command As OleDb.OleDbCommand
            Dim id As Object, returnValue As Long
            Command = New OleDb.OleDbCommand("Select id from QuestionPriority Where QPriority=@QPriority", Conn)
            Command.Parameters.AddWithValue("@QPriority", InsertRecord.QPriority)

            Conn.Open()
            id = Command.ExecuteScalar
            ' Nothing means the label is unused; the insert then returns its row count, 1 on
            ' success, not the new id.
            If id Is Nothing Then
                Command = New OleDb.OleDbCommand("Insert into QuestionPriority(QPriority) values(@QPriority)", Conn)
                Command.Parameters.AddWithValue("@QPriority", InsertRecord.QPriority)
                returnValue = Command.ExecuteNonQuery()

                Return returnValue
            End If
            Return -1
        End Using
    End Function

    Public Shared Function Modify(ByVal ModifyRecord As QuestionPriorityClass_Properties) As Integer
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Command As OleDb.OleDbCommand
            Dim id As Object, returnValue As Long
            ' Unlike Insert, this lookup only checks that the id exists, and the new label is not
            ' compared against other rows.
            Command = New OleDb.OleDbCommand("Select id from QuestionPriority Where id=@id", Conn)
            Command.Parameters.AddWithValue("@id", ModifyRecord.Id)

            Conn.Open()
            id = Command.ExecuteScalar
            If id IsNot Nothing Then
                Command = New OleDb.OleDbCommand("Update QuestionPriority set QPriority=@QPriority where id=@id", Conn)
                Command.Parameters.AddWithValue("@QPriority", ModifyRecord.QPriority)
                ' Parameters are added in placeholder order, QPriority then id, because OleDb
                ' binds them by position.
                Command.Parameters.AddWithValue("@id", ModifyRecord.Id)
                returnValue = Command.ExecuteNonQuery()

                Return returnValue
            End If
            Return -1
        End Using
    End Function

    Public Shared Function Delete(ByVal Id As Integer) As Integer
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Command As OleDb.OleDbCommand
            Dim Data As Object, returnValue As Long
            Command = New OleDb.OleDbCommand("Select id from Questions Where QPriorityId=@QPriorityId", Conn)
            Command.Parameters.AddWithValue("@QPriorityId", Id)

            Conn.Open()
            Data = Command.ExecuteScalar
            ' A single referencing question is enough to block the delete and return -1.
            If Data Is Nothing Then
                Command = New OleDb.OleDbCommand("Delete from QuestionPriority where id=@id", Conn)
                Command.Parameters.AddWithValue("@id", Id)
                returnValue = Command.ExecuteNonQuery()

                Return returnValue
            End If
            Return -1
        End Using
    End Function

    Public Shared Function GetQuestionPriorities() As DataTable
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Adapter As OleDb.OleDbDataAdapter
            Dim Table As DataTable
            ' With no Order by clause, row order is whatever the database returns.
            Adapter = New OleDb.OleDbDataAdapter("Select * from QuestionPriority", Conn)
            Table = New DataTable
            Adapter.Fill(Table)

            Return Table
        End Using
    End Function

End Class

''' <summary>
''' Carries one QuestionPriority row: Modify reads Id, and both Insert and Modify read QPriority.
''' </summary>
Public Class QuestionPriorityClass_Properties
    Private _id As Integer
    Public Property Id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal Value As Integer)
            _id = Value
        End Set
    End Property

    Private _QPriority As String
    Public Property QPriority() As String
        Get
            Return _QPriority
        End Get
        Set(ByVal Value As String)
            _QPriority = Value
        End Set
    End Property
End Class
