''' <summary>
''' Maintains the Medium_Mast table of mediums, each a name plus an orderId display position,
''' through shared functions that each open their own ConnectionClass connection and dispose it when
''' the Using block ends. Insert and Modify first look the name up and return -1 if a row already
''' has it, which keeps names unique. Delete returns -1 while any Class_Mast row points at the
''' medium. Modify_Order swaps two positions, and GetMediums lists rows sorted by orderId.
''' </summary>
Public Class Medium_MastClass
    Public Shared Function Insert(ByVal InsertRecord As Medium_MastClass_Properties) As Integer
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Command As OleDb.OleDbCommand
            Dim id, newOrder As Object, returnValue As Long
            Command = New OleDb.OleDbCommand("Select id from Medium_Mast Where medium=@medium", Conn)
            ' OleDb binds parameters by the order they are added, not by name, so each
            ' AddWithValue must follow the placeholder order in its SQL.
            Command.Parameters.AddWithValue("@medium", InsertRecord.Medium)

            Conn.Open()
            id = Command.ExecuteScalar
            If id Is Nothing Then
                Command = New OleDb.OleDbCommand("Select max(orderId) from Medium_Mast", Conn)
                newOrder = Command.ExecuteScalar
                ' Max over an empty table yields DBNull rather than Nothing, so the first medium
                ' gets position 1; otherwise the new medium follows the highest, e.g. a largest
                ' orderId of 4 gives 5.
                If IsDBNull(newOrder) Then
                    newOrder = 1
                Else
                    newOrder = newOrder + 1
                End If

                Command = New OleDb.OleDbCommand("Insert into Medium_Mast(medium, orderId) values(@medium, @orderId)", Conn)
                Command.Parameters.AddWithValue("@medium", InsertRecord.Medium)
                Command.Parameters.AddWithValue("@orderId", newOrder)
                ' ExecuteNonQuery returns the affected row count, 1 on success, and the caller
                ' receives that count rather than the new id.
                returnValue = Command.ExecuteNonQuery()

                Return returnValue
            End If
            Return -1
        End Using
    End Function

    Public Shared Function Modify(ByVal ModifyRecord As Medium_MastClass_Properties) As Integer
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Command As OleDb.OleDbCommand
            Dim id As Object, returnValue As Long
            Command = New OleDb.OleDbCommand("Select id from Medium_Mast Where medium=@medium", Conn)
            Command.Parameters.AddWithValue("@medium", ModifyRecord.Medium)

            Conn.Open()
            id = Command.ExecuteScalar
            ' Nothing here means no row, including the one being edited, already carries the new
            ' name; renaming a medium to its current name therefore also returns -1 without
            ' updating.
            If id Is Nothing Then
                Command = New OleDb.OleDbCommand("Update Medium_Mast set medium=@medium where id=@id", Conn)
                Command.Parameters.AddWithValue("@medium", ModifyRecord.Medium)
                Command.Parameters.AddWithValue("@id", ModifyRecord.Id)
                returnValue = Command.ExecuteNonQuery()

                Return returnValue
            End If
            Return -1
        End Using
    End Function

    Public Shared Function Modify_Order(ByVal Id1 As Integer, ByVal OrderId1 As Integer, ByVal Id2 As Integer, ByVal OrderId2 As Integer) As Integer
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Command As OleDb.OleDbCommand
            Dim Tran As OleDb.OleDbTransaction, returnValue As Long
            Conn.Open()
            Tran = Conn.BeginTransaction
            ' Each id receives the other's position: Id2 takes OrderId1 and Id1 takes OrderId2, so
            ' passing rows 7 (order 1) and 9 (order 2) leaves 9 at 1 and 7 at 2, with both updates
            ' in one transaction.
            Command = New OleDb.OleDbCommand("Update Medium_Mast set orderId=@orderId where id=@id", Conn, Tran)
            Command.Parameters.AddWithValue("@orderId", OrderId1)
            Command.Parameters.AddWithValue("@id", Id2)
            returnValue = Command.ExecuteNonQuery()

            Command = New OleDb.OleDbCommand("Update Medium_Mast set orderId=@orderId where id=@id", Conn, Tran)
            Command.Parameters.AddWithValue("@orderId", OrderId2)
            Command.Parameters.AddWithValue("@id", Id1)
            returnValue = Command.ExecuteNonQuery()
            Tran.Commit()

            ' Only the second update's row count is returned.
            Return returnValue
        End Using
    End Function

    Public Shared Function Delete(ByVal Id As Integer) As Integer
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Command As OleDb.OleDbCommand
            Dim Data As Object, returnValue As Long
            Command = New OleDb.OleDbCommand("Select id from Class_Mast Where mediumId=@mediumId", Conn)
            Command.Parameters.AddWithValue("@mediumId", Id)

            Conn.Open()
            Data = Command.ExecuteScalar
            If Data Is Nothing Then
                Command = New OleDb.OleDbCommand("Delete from Medium_Mast where id=@id", Conn)
                Command.Parameters.AddWithValue("@id", Id)
                returnValue = Command.ExecuteNonQuery()

                Return returnValue
            End If
            Return -1
        End Using
    End Function
    Public Shared Function GetMediums() As DataTable
        Using Conn As OleDb.OleDbConnection = ConnectionClass.GetConnection()
            Dim Adapter As OleDb.OleDbDataAdapter
            Dim Table As DataTable
            Adapter = New OleDb.OleDbDataAdapter("Select * from Medium_Mast order by orderId", Conn)
            Table = New DataTable
            ' Fill opens and closes the connection itself, which is why no Open call precedes it.
            Adapter.Fill(Table)

            Return Table
        End Using
    End Function

End Class

Public Class Medium_MastClass_Properties
    Private _id As Integer
    Public Property Id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal Value As Integer)
            _id = Value
        End Set
    End Property

    Private _medium As String
    Public Property Medium() As String
        Get
            Return _medium
        End Get
        Set(ByVal Value As String)
            _medium = Value
        End Set
    End Property

End Class
