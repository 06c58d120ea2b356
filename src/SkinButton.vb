Imports System.ComponentModel

''' <summary>
''' Flat button used on the toolbars and dialogs of the program.
''' </summary>
Public Class SkinButton
    Inherits Button

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal container As IContainer)
        MyBase.New()
        container.Add(Me)
    End Sub
End Class
