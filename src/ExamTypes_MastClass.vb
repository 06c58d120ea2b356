' Maintains a flat list of exam names in ExamTypes_Mast, with no medium grouping and no order
' column. Insert rejects a name already present, and Modify rejects an id that does not exist,
' both by returning -1. Otherwise each write returns the affected row count, and GetExamTypes
' returns every row.
Imports System.Data.OleDb
Public Class ExamTypes_MastClass
    Public Shared Function Insert(ByVal InsertRecord As ExamTypes_MastClass_Properties) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            ' Names are compared across the whole table, so each exam name can be stored once
            ' through Insert.
            Dim C As New OleDbCommand("Select id from ExamTypes_Mast Where examName=@examName", Conn)
            C.Parameters.AddWithValue("@examName", InsertRecord.ExamName)
            Conn.Open()
            Dim _result As Object = C.ExecuteScalar
            If _result Is Nothing Then
                C = New OleDbCommand("Insert into ExamTypes_Mast(examName) values(@examName)", Conn)
                C.Parameters.AddWithValue("@examName", InsertRecord.ExamName)
                Dim _no As Long = C.ExecuteNonQuery()
                Return _no
            Else
                Return -1
            End If
        End Using
    End Function

    Public Shared Function Modify(ByVal ModifyRecord As ExamTypes_MastClass_Properties) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Dim C As New OleDbCommand("Select id from ExamTypes_Mast Where id=@id", Conn)
            C.Parameters.AddWithValue("@id", ModifyRecord.Id)
            Conn.Open()
            Dim _result As Object = C.ExecuteScalar
            ' Checking that the id exists first makes a missing row return -1 rather than 0; the
            ' new name is not checked against existing names.
            If _result IsNot Nothing Then
                C = New OleDbCommand("Update ExamTypes_Mast set examName=@examName where id=@id", Conn)
                C.Parameters.AddWithValue("@examName", ModifyRecord.ExamName)
                C.Parameters.AddWithValue("@id", ModifyRecord.Id)
                Dim _no As Long = C.ExecuteNonQuery()
                Return _no
            Else
                Return -1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Deletes with no dependency check; returns 0 when the id is absent.
    ''' </summary>
    Public Shared Function Delete(ByVal Id As Integer) As Integer
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Conn.Open()
            Dim C As New OleDbCommand("Delete from ExamTypes_Mast where id=@id", Conn)
            C.Parameters.AddWithValue("@id", Id)
            Dim _no As Long = C.ExecuteNonQuery()
            Return _no
        End Using
    End Function

    ''' <summary>
    ''' With no ORDER BY, rows come back in whatever order the database returns them.
    ''' </summary>
    Public Shared Function GetExamTypes() As DataTable
        Using Conn As OleDbConnection = ConnectionClass.GetConnection
            Dim OleDbDA As New OleDbDataAdapter("Select * from ExamTypes_Mast", Conn)
            Dim OleDbDset As New DataTable
            OleDbDA.Fill(OleDbDset)
            Return OleDbDset
        End Using
    End Function
End Class

''' <summary>
''' Holds an exam type's id and name; Insert reads only ExamName, and Modify reads both.
''' </summary>
Public Class ExamTypes_MastClass_Properties
    Private _id As Int32
    Public Property Id() As Int32
        Get
            Return _id
        End Get
        Set(ByVal value As Int32)
            _id = value
        End Set
    End Property


    Private _examName As String
    Public Property ExamName() As String
        Get
            Return _examName
        End Get
        Set(ByVal value As String)
            _examName = value
        End Set
    End Property

End Class
