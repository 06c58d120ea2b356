Imports System.Data.OleDb

Public Class ConnectionClass
    ' Output Connection
    ' Most of the time we need "Connection"
    ' Transaction And Command depend on "Connection"
    ' Sometimes we Need only "Connection" or all the 3 object

    Public Shared Function GetConnection() As OleDbConnection
        ' Points at a Jet database file beside the executable. The caller opens the connection and
        ' must dispose it.
        Dim _oc As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & _
                                          Application.StartupPath & "\QuickSetter.mdb; Jet OLEDB:Database Password=<DATABASE_PASSWORD>")
        Return _oc
    End Function
End Class
