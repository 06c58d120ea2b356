Imports System.ComponentModel

''' <summary>
''' Command button used on the dialogs of the program.
''' </summary>
Public Class VistaButton
    Inherits Button

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal container As IContainer)
        MyBase.New()
        container.Add(Me)
    End Sub
End Class
