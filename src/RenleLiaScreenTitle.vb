Imports System.ComponentModel

''' <summary>
''' Title label at the top of the program's skinned windows.
''' </summary>
Public Class RenleLiaScreenTitle
    Inherits Label

    Public Sub New(ByVal container As IContainer)
        MyBase.New()
        container.Add(Me)
    End Sub
End Class
