''' <summary>
''' Adds, renames, deletes and lists rows of the Subjects table, each call on its own connection.
''' Insert refuses a name that already exists and returns -1; the other writers return the rows
''' affected.
''' </summary>
Public Class SubjectClass

    Public Shared Function Insert(ByVal InsertRecord As SubjectClass_Properties) As Integer

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim cm As OleDb.OleDbCommand
            cn.Open()
            cm = New OleDb.OleDbCommand("select * from Subjects where subject=@subject", cn)
            cm.Parameters.AddWithValue("@subject", InsertRecord.subject)
            ' ExecuteScalar returns the first column of the first match, or Nothing when no
            ' subject has this name.
            Dim obj As Object = cm.ExecuteScalar
            If obj IsNot Nothing Then

                Return -1

            End If

            cm = New OleDb.OleDbCommand("Insert into Subjects(subject) values(@subject)", cn)
            cm.Parameters.AddWithValue("@subject", InsertRecord.subject)
            cm.ExecuteNonQuery()
            ' A fixed 1 is returned, not the insert's row count.
            Return 1
        End Using
    End Function


    Public Shared Function Modify(ByVal ModifyRecord As SubjectClass_Properties) As Integer

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            cn.Open()
            Dim cm As New OleDb.OleDbCommand("Update Subjects set subject=@subject where id=@id", cn)

            cm.Parameters.AddWithValue("@subject", ModifyRecord.subject)
            cm.Parameters.AddWithValue("@id", ModifyRecord.id)
            Dim retval As Integer = cm.ExecuteNonQuery
            Return retval
        End Using

    End Function

    Public Shared Function Delete(ByVal Id As Integer) As Integer

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            cn.Open()

            ' No reference check runs before deleting; 0 means no row had this id.
            Dim cm As New OleDb.OleDbCommand("delete from Subjects where id=@id", cn)
            cm.Parameters.AddWithValue("@id", Id)
            Dim retval As Integer = cm.ExecuteNonQuery
            Return retval

        End Using

    End Function


    Public Shared Function GetSubjects() As DataTable

        Dim dt As New DataTable
        Dim da As OleDb.OleDbDataAdapter
        ' Fill opens and closes the connection itself, because it is passed in closed.
        da = New OleDb.OleDbDataAdapter("Select * from Subjects", ConnectionClass.GetConnection)
        da.Fill(dt)
        Return dt

    End Function

End Class
