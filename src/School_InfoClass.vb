''' <summary>
''' Keeps the school's name and logo in the School_Info table and reads them back. Insert is an
''' upsert keyed on the record's Id, and GetSchool returns only the first row, so the code treats
''' the table as holding one school record.
''' </summary>
Public Class School_InfoClass

    Public Shared Function Insert(ByVal InsertRecord As School_InfoClass_Properties) As Integer

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim cm As OleDb.OleDbCommand
            cm = New OleDb.OleDbCommand("Select id from School_Info Where id=@id", cn)
            cm.Parameters.AddWithValue("@id", InsertRecord.Id)

            cn.Open()

            Dim id As Object = cm.ExecuteScalar()
            ' When no row has this Id, for example Id 0 on a new record, a new row is inserted
            ' without setting id; otherwise the existing row is updated.
            If id Is Nothing Then
                cm = New OleDb.OleDbCommand("Insert into School_Info(school_name, Logo) values(@school_name, @Logo)", cn)
                cm.Parameters.AddWithValue("@school_name", InsertRecord.School_Name)
                ' A Nothing logo is sent as DBNull.Value so that the column is written as NULL.
                If InsertRecord.Logo Is Nothing Then
                    cm.Parameters.AddWithValue("@Logo", DBNull.Value)
                Else
                    cm.Parameters.AddWithValue("@Logo", InsertRecord.Logo)
                End If
                Dim retval1 As Long = cm.ExecuteNonQuery
                Return Convert.ToInt32(retval1)
            Else
                cm = New OleDb.OleDbCommand("Update School_Info set school_name=@school_name, Logo=@Logo where id=@Id", cn)
                cm.Parameters.AddWithValue("@school_name", InsertRecord.School_Name)
                If InsertRecord.Logo Is Nothing Then
                    cm.Parameters.AddWithValue("@Logo", DBNull.Value)
                Else
                    cm.Parameters.AddWithValue("@Logo", InsertRecord.Logo)
                End If
                ' Added last to match the placeholder order, since OleDb binds by position.
                cm.Parameters.AddWithValue("@id", Convert.ToInt32(id))
                Dim retval2 As Long = cm.ExecuteNonQuery
                Return Convert.ToInt32(retval2)
            End If

        End Using

    End Function

    Public Shared Function GetSchool() As School_InfoClass_Properties

        Using cn As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim cm As OleDb.OleDbCommand
            cm = New OleDb.OleDbCommand("Select * from School_Info", cn)

            cn.Open()

            Using rdr As OleDb.OleDbDataReader = cm.ExecuteReader
                ' Only the first row is read; an empty table gives Nothing, which callers must
                ' check for.
                If rdr.HasRows Then
                    rdr.Read()
                    Dim School_InfoClass As New School_InfoClass_Properties
                    School_InfoClass.Id = CInt(rdr("id").ToString())
                    School_InfoClass.School_Name = rdr("school_name").ToString()
                    ' A NULL logo leaves Logo as Nothing, the same value Insert turns back into
                    ' NULL.
                    If Not IsDBNull(rdr("logo")) Then
                        School_InfoClass.Logo = CType(rdr("logo"), Byte())
                    End If
                    Return School_InfoClass
                Else
                    Return Nothing
                End If
            End Using
        End Using

    End Function

End Class
