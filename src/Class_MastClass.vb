' Stores the classes of each medium in Class_Mast, with each shared method opening and disposing
' its own connection. A class name must be unique within its medium, and new classes go after the
' highest orderId in that medium. Two classes can exchange positions, and a class cannot be
' deleted while Subject_Mast rows refer to it. Write methods return a row count, or -1 for a
' refused change.
Imports System.Data.OleDb
Public Class Class_MastClass
    Public Shared Function Insert(ByVal InsertRecord As Class_MastClass_Properties) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            ' Both name and medium must match for a duplicate, so one class name may exist under
            ' different mediums.
            Dim C As New OleDbCommand("Select id from Class_Mast Where ClassName=@ClassName and mediumId=@mediumId", Conn)
            C.Parameters.AddWithValue("@ClassName", InsertRecord.ClassName)
            C.Parameters.AddWithValue("@mediumId", InsertRecord.MediumId)
            Conn.Open()
            Dim _result As Object = C.ExecuteScalar
            If _result Is Nothing Then
                C = New OleDbCommand("Select max(orderId) from Class_Mast Where mediumId=@mediumId", Conn)
                C.Parameters.AddWithValue("@mediumId", InsertRecord.MediumId)
                Dim ID As Object = C.ExecuteScalar
                ' A medium with no classes yet gives DBNull and order 1; otherwise the new class
                ' gets one more than the current highest, e.g. 4 gives 5.
                If IsDBNull(ID) Then
                    ID = 1
                Else
                    ID = ID + 1
                End If

                C = New OleDbCommand("Insert into Class_Mast(ClassName, mediumId, orderId) values(@ClassName, @mediumId, @orderId)", Conn)
                C.Parameters.AddWithValue("@ClassName", InsertRecord.ClassName)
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
    ''' Changes only the name by Id, with no duplicate check; returns the rows updated, 0 for an
    ''' unknown Id.
    ''' </summary>
    Public Shared Function Modify(ByVal ModifyRecord As Class_MastClass_Properties) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Conn.Open()
                Dim C As New OleDbCommand("Update Class_Mast set ClassName=@ClassName where id=@id", Conn)
                C.Parameters.AddWithValue("@ClassName", ModifyRecord.ClassName)
                C.Parameters.AddWithValue("@id", ModifyRecord.Id)
                Dim _no As Long = C.ExecuteNonQuery()
                Return _no
         End Using
    End Function

    ''' <summary>
    ''' Row Id2 receives OrderId1 and row Id1 receives OrderId2 inside one transaction, exchanging
    ''' the two classes' places in GetClasses; the count returned is the second update's.
    ''' </summary>
    Public Shared Function Modify_Order(ByVal Id1 As Integer, ByVal OrderId1 As Integer, ByVal Id2 As Integer, ByVal OrderId2 As Integer) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Conn.Open()
            Dim _t As OleDbTransaction = Conn.BeginTransaction
                Dim C As New OleDbCommand("Update Class_Mast set orderId=@orderId where id=@id", Conn, _t)
                C.Parameters.AddWithValue("@orderId", OrderId1)
                C.Parameters.AddWithValue("@id", Id2)
                Dim _no As Long = C.ExecuteNonQuery()

                C = New OleDbCommand("Update Class_Mast set orderId=@orderId where id=@id", Conn, _t)
                C.Parameters.AddWithValue("@orderId", OrderId2)
                C.Parameters.AddWithValue("@id", Id1)
                _no = C.ExecuteNonQuery()

            _t.Commit()

            Return _no
        End Using
    End Function

    ''' <summary>
    ''' Returns -1 without deleting while any subject row has this classId.
    ''' </summary>
    Public Shared Function Delete(ByVal Id As Integer) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Dim C As New OleDbCommand("Select id from Subject_Mast Where classId=@classId", Conn)
            C.Parameters.AddWithValue("@classId", Id)
            Conn.Open()
            Dim _result As Object = C.ExecuteScalar
            If _result Is Nothing Then
                C = New OleDbCommand("Delete from Class_Mast where id=@id", Conn)
                C.Parameters.AddWithValue("@id", Id)
                Dim _no As Long = C.ExecuteNonQuery()
                Return _no
            Else
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Lists one medium's classes by orderId; Fill opens and closes the connection.
    ''' </summary>
    Public Shared Function GetClasses(ByVal MediumId As Integer) As DataTable
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Dim OraDA As New OleDbDataAdapter("Select * from Class_Mast where mediumId=@mediumId order by orderId", Conn)
            OraDA.SelectCommand.Parameters.AddWithValue("@mediumId", MediumId)
            Dim OraDset As New DataTable
            OraDA.Fill(OraDset)
            Return OraDset
        End Using
    End Function
End Class

''' <summary>
''' Values for one class row; Insert ignores Id, and Modify uses it to find the row.
''' </summary>
Public Class Class_MastClass_Properties
    Private _id As Int32
    Public Property Id() As Int32
        Get
            Return _id
        End Get
        Set(ByVal value As Int32)
            _id = value
        End Set
    End Property

    Private _ClassName As String
    Public Property ClassName() As String
        Get
            Return _ClassName
        End Get
        Set(ByVal value As String)
            _ClassName = value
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
