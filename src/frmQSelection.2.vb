Partial Public Class frmQSelection
    Inherits System.Windows.Forms.Form

End Class
