' Stand-in for System.Data.OleDb with the Jet provider (Microsoft.Jet.OLEDB.4.0), which Mono does not
' implement: OleDbConnection, OleDbCommand, OleDbParameterCollection, OleDbDataReader, OleDbDataAdapter,
' OleDbCommandBuilder and OleDbTransaction, with only the members the program calls. They hand on to
' SQLite through Mono.Data.Sqlite, on the file named by Data Source (QuickSetter.mdb beside the exe),
' which is made from Schema.sql beside it when missing. Kept from Jet where the program relies on it:
' parameters bind by position, DateValue() in SQL, whole numbers come back as Int32 (Jet's LONG).
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Inner As SqliteConnection
        Private ReadOnly _file As String

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(DateValueFunction))
        End Sub

        ''' <summary>Takes the Jet connection string; only its Data Source is used.</summary>
        Public Sub New(ByVal connectionString As String)
            For Each part As String In connectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso String.Equals(pair(0).Trim, "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    _file = pair(1).Trim.Replace("\"c, Path.DirectorySeparatorChar)
                End If
            Next
            Inner = New SqliteConnection("Data Source=" & _file)
        End Sub

        ''' <summary>Opens the file; a missing one is created from the Schema.sql script beside it.</summary>
        Public Sub Open()
            If File.Exists(_file) Then
                Inner.Open()
                Return
            End If
            Dim script As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(_file), "Schema.sql"))
            Inner.Open()
            Try
                Using tx As SqliteTransaction = Inner.BeginTransaction(), cmd As New SqliteCommand(script, Inner, tx)
                    cmd.ExecuteNonQuery()
                    tx.Commit()
                End Using
            Catch
                Inner.Close()
                File.Delete(_file)
                Throw
            End Try
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Inner.BeginTransaction())
        End Function

        ''' <summary>Closes the file; SQLite rolls back a transaction left uncommitted, as Jet does.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

        ''' <summary>Opens a closed connection for one call and closes it again after, as Fill and Update do.</summary>
        Friend Function OpenForCall() As Boolean
            If Inner.State = ConnectionState.Open Then Return False
            Open()
            Return True
        End Function
    End Class

    Public Class OleDbTransaction
        Friend ReadOnly Inner As SqliteTransaction

        Friend Sub New(ByVal tx As SqliteTransaction)
            Inner = tx
        End Sub

        Public Sub Commit()
            Inner.Commit()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Items As New List(Of SqliteParameter)

        ''' <summary>The name is not used: Jet binds values in the order they are added.</summary>
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As SqliteParameter
            ' Dates are kept as text in one sortable form, the form DateValue() gives in SQL.
            If TypeOf value Is Date Then value = CDate(value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Dim p As New SqliteParameter() With {.Value = value}
            Items.Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Conn As OleDbConnection
        Private ReadOnly _sql As String
        Private ReadOnly _tx As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            Me.New(sql, connection, Nothing)
        End Sub

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            _sql = sql
            Conn = connection
            _tx = transaction
        End Sub

        ''' <summary>The SQLite command: each @name outside quotes becomes a positional ?.</summary>
        Friend Function Make() As SqliteCommand
            Dim sql As String = Regex.Replace(_sql, "'[^']*'|@\w+", Function(m As Match) If(m.Value.StartsWith("'"), m.Value, "?"))
            Dim cmd As New SqliteCommand(sql, Conn.Inner)
            If _tx IsNot Nothing Then cmd.Transaction = _tx.Inner
            For Each p As SqliteParameter In Parameters.Items
                cmd.Parameters.Add(p)
            Next
            Return cmd
        End Function

        ''' <summary>Nothing when there is no row; DBNull for a null value such as Max over none.</summary>
        Public Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = Make()
                Return JetValue(cmd.ExecuteScalar())
            End Using
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = Make()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim cmd As SqliteCommand = Make()
            Return New OleDbDataReader(cmd, cmd.ExecuteReader())
        End Function

        ''' <summary>SQLite's whole numbers are Int64; Jet gives Int32 for its LONG, COUNTER, Max and Count.</summary>
        Friend Shared Function JetValue(ByVal value As Object) As Object
            If TypeOf value Is Long AndAlso CLng(value) >= Integer.MinValue AndAlso CLng(value) <= Integer.MaxValue Then Return CInt(value)
            Return value
        End Function
    End Class

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly _cmd As SqliteCommand
        Friend ReadOnly Inner As SqliteDataReader

        Friend Sub New(ByVal cmd As SqliteCommand, ByVal reader As SqliteDataReader)
            _cmd = cmd
            Inner = reader
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return Inner.HasRows
            End Get
        End Property

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        ''' <summary>The column's value, found by name without regard to case.</summary>
        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return OleDbCommand.JetValue(Inner(name))
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
            _cmd.Dispose()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public ReadOnly Property SelectCommand As OleDbCommand
        Friend HasBuilder As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            SelectCommand = New OleDbCommand(sql, connection)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal tableName As String) As Integer
            If Not dataSet.Tables.Contains(tableName) Then dataSet.Tables.Add(tableName)
            Return Fill(dataSet.Tables(tableName))
        End Function

        ''' <summary>
        ''' Adds the rows, and the columns in the SELECT's order. Columns are writable and not
        ''' autoincrement; whole numbers are Int32 as from Jet.
        ''' </summary>
        Public Function Fill(ByVal table As DataTable) As Integer
            Dim opened As Boolean = SelectCommand.Conn.OpenForCall()
            Try
                Using rdr As OleDbDataReader = SelectCommand.ExecuteReader()
                    Dim r As SqliteDataReader = rdr.Inner
                    Dim rows As New List(Of Object())
                    While r.Read()
                        Dim values(r.FieldCount - 1) As Object
                        For i As Integer = 0 To r.FieldCount - 1
                            values(i) = OleDbCommand.JetValue(r.GetValue(i))
                        Next
                        rows.Add(values)
                    End While
                    Dim columns(r.FieldCount - 1) As DataColumn
                    For i As Integer = 0 To r.FieldCount - 1
                        columns(i) = table.Columns(r.GetName(i))
                        If columns(i) Is Nothing Then
                            Dim type As Type = r.GetFieldType(i)
                            ' An expression over no rows has no type of its own: take it from the values.
                            For Each values As Object() In rows
                                If type Is GetType(Object) AndAlso Not IsDBNull(values(i)) Then type = values(i).GetType
                            Next
                            If type Is GetType(Long) Then type = GetType(Integer)
                            columns(i) = table.Columns.Add(r.GetName(i), type)
                        End If
                    Next
                    For Each values As Object() In rows
                        Dim row As DataRow = table.NewRow()
                        For i As Integer = 0 To columns.Length - 1
                            row(columns(i)) = values(i)
                        Next
                        table.Rows.Add(row)
                        row.AcceptChanges()
                    Next
                    Return rows.Count
                End Using
            Finally
                If opened Then SelectCommand.Conn.Inner.Close()
            End Try
        End Function

        ''' <summary>Writes the table's added, changed and deleted rows with the command builder's SQL.</summary>
        Public Function Update(ByVal table As DataTable) As Integer
            Dim opened As Boolean = SelectCommand.Conn.OpenForCall()
            Try
                Using da As New SqliteDataAdapter(SelectCommand.Make())
                    Dim builder As SqliteCommandBuilder = If(HasBuilder, New SqliteCommandBuilder(da), Nothing)
                    Try
                        Return da.Update(table)
                    Finally
                        If builder IsNot Nothing Then builder.Dispose()
                        da.SelectCommand.Dispose()
                    End Try
                End Using
            Finally
                If opened Then SelectCommand.Conn.Inner.Close()
            End Try
        End Function
    End Class

    ''' <summary>Lets the adapter's Update make INSERT, UPDATE and DELETE from its SELECT and the table's key.</summary>
    Public Class OleDbCommandBuilder
        Public Sub New(ByVal adapter As OleDbDataAdapter)
            adapter.HasBuilder = True
        End Sub
    End Class

    ''' <summary>
    ''' Jet's DateValue(text): the date part of a date written in the current culture (as CStr(Date)
    ''' gives it), as the text form that dates are stored in, e.g. 2025-12-15 00:00:00.
    ''' </summary>
    <SqliteFunction(Name:="DateValue", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class DateValueFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse IsDBNull(args(0)) Then Return DBNull.Value
            Return CDate(args(0)).Date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
