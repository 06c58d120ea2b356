Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form


End Class
