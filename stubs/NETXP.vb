' Stand-in for the outside library NETXP.Controls (NETXP.*.dll, not available here): only the
' ItemClickedEventArgs that MainScreen's list-bar handler takes.
Namespace Global.NETXP.Controls.Bars

    Public Class ListBarItem
        Public Property Key As String
    End Class

    Public Class ItemClickedEventArgs
        Inherits EventArgs
        Public Property Item As ListBarItem
    End Class
End Namespace
