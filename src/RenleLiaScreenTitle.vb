Imports System.ComponentModel

''' <summary>
''' Title label at the top of the program's skinned windows; dragging it moves its window.
''' </summary>
Public Class RenleLiaScreenTitle
    Inherits Label

    Public Sub New(ByVal container As IContainer)
        MyBase.New()
        container.Add(Me)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        Dim f As SkinForm = TryCast(FindForm(), SkinForm)
        If f IsNot Nothing Then f.DragMouse(e, True)
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        Dim f As SkinForm = TryCast(FindForm(), SkinForm)
        If f IsNot Nothing Then f.DragMouse(e, False)
        MyBase.OnMouseMove(e)
    End Sub
End Class
